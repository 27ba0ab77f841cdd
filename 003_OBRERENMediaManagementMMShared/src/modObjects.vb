''' <summary>
''' Exposes one module-level settings wrapper as shared, mutable state.
''' </summary>
Public Module modObjects
  Public AppSettings As clsAppSettingsWrapper
End Module
