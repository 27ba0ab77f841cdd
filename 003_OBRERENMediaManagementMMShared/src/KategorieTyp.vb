''' <summary>
''' Category enums; the UShort KategorieTyp adds AllKategories as 99, apart from its 0 and 1.
''' </summary>
Public Enum CategoryTyp As Integer
  StaticTools
  DrivenTools
End Enum

Public Enum SubCategoryTyp As Integer
  None
  Subkat1
  Subkat2
End Enum

Public Enum KategorieTyp As UShort
  StaticTools
  Driventools
  AllKategories = 99
End Enum
