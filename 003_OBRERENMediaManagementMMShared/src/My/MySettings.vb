Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The project's application settings (it defines none; the settings live in clsMyAppSettings).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the single instance, which is created when the type initialises, so
        ''' reads and writes from several threads go through one lock.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Because of HideModuleName, the property is reached as My.Settings.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.OBREREN.MediaManagement.MMShared.My.MySettings
            Get
                ' It returns the shared synchronized instance, which is never a fresh copy, so
                ' every caller sees the same settings object.
                Return Global.OBREREN.MediaManagement.MMShared.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
