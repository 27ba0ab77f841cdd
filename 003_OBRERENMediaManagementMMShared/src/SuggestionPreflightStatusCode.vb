''' <summary>
''' Preflight status codes start at 1, so 0 matches no defined status.
''' </summary>
Public Enum SuggestionPreflightStatusCode
  NoDrawing = 1
  No3DPicture = 2
  NoMachineAllocation = 3
  NoQuotation = 4
  Changed = 5
End Enum
