''' <summary>
''' Result of Parser.Parse: the dimensioning found for an MNR.
''' </summary>
Public Class ParseReturnObject
    Public Property HasErrors As Boolean
    Public Property Description As String
    Public Property Params As String
    Public Property DimensioningID As Integer
End Class
