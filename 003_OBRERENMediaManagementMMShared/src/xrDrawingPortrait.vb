''' <summary>
''' One A4 portrait page showing a drawing image (XrPictureBox1). Layout is defined in the designer partial file.
''' </summary>
Public Class xrDrawingPortrait

End Class
