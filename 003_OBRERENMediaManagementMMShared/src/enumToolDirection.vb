''' <summary>
''' Tool direction values, 0 (None) through 5 in declaration order.
''' </summary>
Public Enum enumToolDirection
  None
  Right
  Left
  DoubleHolder
  RightLeft
  DV
End Enum
