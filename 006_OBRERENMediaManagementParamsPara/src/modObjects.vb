''' <summary>
''' Module-wide field, Nothing until assigned; every caller sees the same reference. Same as in
''' MMShared (003), but holding 006's own wrapper.
''' </summary>
Public Module modObjects
  Public AppSettings As clsAppSettingsWrapper
End Module
