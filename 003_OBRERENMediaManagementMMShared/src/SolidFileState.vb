''' <summary>
''' Like DrawingFileState without MultipleResult; value 1 is never defined.
''' </summary>
Public Enum SolidFileState
  ''' <summary>
  ''' no document 
  ''' </summary>
  None
  ''' <summary>
  ''' document cant be saved
  ''' </summary>
  Done = 2
  ''' <summary>
  ''' document already exits, do you want to overwrite
  ''' </summary>
  Overwrite
End Enum
