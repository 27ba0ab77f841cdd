''' <summary>
''' List of the solid to-do entries (tblSolidToDo) of one status. Layout, data bindings and styles
''' are defined in the designer partial file.
''' </summary>
Public Class xrSolidToDoList

End Class
