''' <summary>
''' Pairs a progress step's integer position with its text description.
''' </summary>
Public Structure LoadProgressStepEventArg
  Public StepPosition As Integer
  Public StepDescription As String
End Structure
