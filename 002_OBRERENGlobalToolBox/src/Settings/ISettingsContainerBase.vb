' Holds the ClearTemp flag that AppSettingsWrapperBase.BaseCheck reads to decide whether temp is
' emptied.
Namespace Settings


Public Interface ISettingsContainerBase

    Property ClearTemp As Boolean

End Interface
End Namespace
