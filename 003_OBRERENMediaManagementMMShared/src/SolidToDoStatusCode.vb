''' <summary>
''' for 3D models in tblSolidToDo
''' </summary>
Public Enum SolidToDoStatusCode
  ''' <summary>
  ''' Open is 0; the later codes follow in order as 1 to 8.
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

''' <summary>
''' PLM status codes, numbered 0 to 7 by declaration order.
''' </summary>
Public Enum SolidToDoPLMStatusCode
  NichtGefunden
  InArbeit
  ZuPrüfen
  Freigegeben
  InAenderung
  Veraltet
  NichtImplementiert
  NotValidKtxtMNR
End Enum
