' Carries one public picture string, initialised to empty rather than Nothing.
Option Strict On
Option Explicit On

Public Class clsUnusedDrawingsEventArgs
    Public strPicture As String = ""
End Class
