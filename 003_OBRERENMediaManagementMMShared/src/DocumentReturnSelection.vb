''' <summary>
''' Selects which document kinds to return, numbered 0 (All) through 4.
''' </summary>
Public Enum DocumentReturnSelection As Integer
  All
  Drawing_Catalog
  Drawing
  Catalog
  SupportPictures
End Enum
