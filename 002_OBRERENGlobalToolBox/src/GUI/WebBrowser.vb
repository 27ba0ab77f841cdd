' Declares an empty WebBrowser class in the GUI namespace.
Namespace GUI
Public Class WebBrowser

End Class
End Namespace
