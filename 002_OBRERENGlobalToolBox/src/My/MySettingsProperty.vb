Option Strict On
Option Explicit On

' The My.Settings module that belongs to MySettings.Designer.vb (its AutoSaveSettings calls My.Settings.Save).
Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings instead of naming MySettingsProperty.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.OBREREN.Global.ToolBox.My.MySettings
            Get
                ' Every access returns the same shared default instance, so changes made through
                ' My.Settings are visible everywhere.
                Return Global.OBREREN.Global.ToolBox.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
