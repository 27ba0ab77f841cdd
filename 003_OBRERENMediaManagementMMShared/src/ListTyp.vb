''' <summary>
''' List modes numbered 0 (Default) to 6 (Filter) by declaration order.
''' </summary>
Public Enum ListTyp As Integer
  [Default]
  NotAllocated
  Allocated
  Disabled
  Complete
  FilterCreatedBefore
  Filter
End Enum
