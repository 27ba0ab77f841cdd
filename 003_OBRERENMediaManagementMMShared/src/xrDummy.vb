''' <summary>
''' One A4 portrait page showing a ready-made page image (XrPictureBox2), e.g. a title page exported as a picture. Layout is defined in the designer partial file.
''' </summary>
Public Class xrDummy

End Class
