Public Enum DrawingFileState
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
  ''' <summary>
  ''' Follows Overwrite, so its value is 4; value 1 is never defined.
  ''' </summary>
  MultipleResult
End Enum
