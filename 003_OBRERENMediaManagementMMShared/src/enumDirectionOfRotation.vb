''' <summary>
''' Short-backed rotation direction where None is 0 and the others 1 and 2.
''' </summary>
Public Enum enumDirectionOfRotation As Short

  None = 0
  Gleichlauf
  Gegenlauf
End Enum
