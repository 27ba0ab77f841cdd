''' <summary>
''' One A4 landscape page showing a drawing image (XrPictureBox1). Layout is defined in the designer partial file.
''' </summary>
Public Class xrDrawingLandscape

End Class
