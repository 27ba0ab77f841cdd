Imports OBREREN.Global.ToolBox.Settings

''' <summary>
''' Same as MMShared's (003) wrapper; NativSettingsObject hands out 006's own clsMyAppSettings.
''' </summary>
Public Class clsAppSettingsWrapper
    Inherits AppSettingsWrapperBase

    Public ReadOnly Property NativSettingsObject As clsMyAppSettings
        Get
            ' Throws InvalidCastException unless the base was given a clsMyAppSettings
            ' settings object.
            Return DirectCast(SettingsObject, clsMyAppSettings)
        End Get
    End Property

    Public Sub New(ByVal Progname As String, SettingsContainer As ISettingsContainer, Optional ByVal Hosting As Boolean = False)
        MyBase.New(Progname, SettingsContainer, Hosting)
    End Sub
End Class
