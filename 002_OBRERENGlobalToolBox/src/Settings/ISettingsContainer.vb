' Contract for the stored settings object; AppSettingsWrapperBase.Load calls CheckDBVersion and
' ValidateSettings.
Namespace Settings


Public Interface ISettingsContainer

    Function CheckDBVersion() As Boolean
    Function ValidateSettings() As Boolean

End Interface
End Namespace
