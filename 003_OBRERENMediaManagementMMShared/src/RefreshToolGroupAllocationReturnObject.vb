''' <summary>
''' Wraps a list of group STS allocation records as one return value.
''' </summary>
Public Structure RefreshToolGroupAllocationReturnObject
  Public GroupSTSAllocationRecord As List(Of clsGroupSTSAllocationDataRecord)
End Structure
