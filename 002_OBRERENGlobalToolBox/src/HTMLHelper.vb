''' <summary>
''' Replaces German umlauts and ß with HTML named entities and returns the result. Because text is
''' ByRef, the caller's variable changes too, and a text of Nothing throws.
''' </summary>
Public Class HTMLHelper
    Public Function ReplaceUmlaut(ByRef text As String) As String
        If text.Contains("ä") Then text = text.Replace("ä", "&auml;")
        If text.Contains("Ä") Then text = text.Replace("Ä", "&Auml;")
        If text.Contains("ö") Then text = text.Replace("ö", "&ouml;")
        If text.Contains("Ö") Then text = text.Replace("Ö", "&Ouml;")
        If text.Contains("ü") Then text = text.Replace("ü", "&uuml;")
        If text.Contains("Ü") Then text = text.Replace("Ü", "&Uuml;")
        If text.Contains("ß") Then text = text.Replace("ß", "&szlig;")
        Return text
    End Function
End Class
