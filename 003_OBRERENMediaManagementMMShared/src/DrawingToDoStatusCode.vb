''' <summary>
''' pictures in tblPictureToDo
''' </summary>
Public Enum DrawingToDoStatusCode
  ''' <summary>
  ''' Values run 0 to 8 by position, same names and numbers as SolidToDoStatusCode.
  ''' </summary>
  Open = 0
  ReleaseDrivenTool
  ReleaseStaticTool
  ErrorDrivenTool
  ErrorStaticTool
  ErrorEDV
  HelpCAD
  MissingDrivenTool
  MissingStaticTool
End Enum
