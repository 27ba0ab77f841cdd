Imports OBREREN.Global.ToolBox

' Umlauts to HTML entities (HTMLHelper.ReplaceUmlaut of part 002).
Public Class ToolBoxHtmlHelperTests

    <Fact>
    Public Sub ReplacesUmlautsAndSharpSInTheCallersVariable()
        Dim text = "Größe: Äpfel, Öl, Übung, süß"
        Dim result = New HTMLHelper().ReplaceUmlaut(text)

        Assert.Equal("Gr&ouml;&szlig;e: &Auml;pfel, &Ouml;l, &Uuml;bung, s&uuml;&szlig;", result)
        ' ByRef: the caller's variable holds the result too.
        Assert.Equal(result, text)
    End Sub

End Class
