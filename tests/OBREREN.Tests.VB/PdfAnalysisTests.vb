Imports OBREREN.Global.PDFBox.Analyse.Dorveren.Auftrag
Imports OBREREN.Global.PDFBox.Analyse.Dorveren.Kommissionierliste
Imports UglyToad.PdfPig.Writer

' Order remarks and pick-list positions, read from PDFs written here with text at known places.
Public Class PdfAnalysisTests

    ' Writes 10 pt Helvetica text; y is measured from the top of an A4 page to the baseline.
    Private Class TestPdf
        ''' <summary>
        ''' One builder collects every page; Save turns its content into the file.
        ''' </summary>
        Private ReadOnly _builder As New PdfDocumentBuilder
        ''' <summary>
        ''' The font is registered once on the builder and reused by every Text call.
        ''' </summary>
        Private ReadOnly _font As PdfDocumentBuilder.AddedFont = _builder.AddStandard14Font(UglyToad.PdfPig.Fonts.Standard14Fonts.Standard14Font.Helvetica)
        ''' <summary>
        ''' The page that Text writes to is set by NewPage, so NewPage must come before the first
        ''' Text.
        ''' </summary>
        Private _page As PdfPageBuilder

        ''' <summary>
        ''' Every later Text call goes to the new page until NewPage is called again.
        ''' </summary>
        Function NewPage() As TestPdf
            _page = _builder.AddPage(UglyToad.PdfPig.Content.PageSize.A4)
            Return Me
        End Function

        Function Text(x As Double, y As Double, s As String) As TestPdf
            ' PDF coordinates count up from the bottom edge. The top-based y is therefore
            ' subtracted from the page height, so larger y values in the tests lie further down
            ' the page.
            _page.AddText(s, 10, New UglyToad.PdfPig.Core.PdfPoint(x, _page.PageSize.Height - y), _font)
            Return Me
        End Function

        Function Save() As FileInfo
            ' Each call writes a new file under a GUID name in the temp folder.
            Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
            File.WriteAllBytes(path, _builder.Build())
            Return New FileInfo(path)
        End Function
    End Class

    <Fact>
    Public Sub ReadBemerkung_ReadsSecondColumnRemarkUpToNettowarenwert()
        ' There are two "BEMERKUNGEN" headings, and only the column under the second one, at x
        ' 354.7, is expected in the result, so "Kunde" at x 100 stays out. The two fragments at y
        ' 320 join into one line, and "Rueckruf erbeten" becomes a second line after vbNewLine.
        ' "Nettowarenwert" ends the remark, so neither it nor the text below it appears.
        Dim pdf = New TestPdf().NewPage() _
            .Text(185, 300, "BEMERKUNGEN").Text(354.7, 300, "BEMERKUNGEN") _
            .Text(100, 320, "Kunde").Text(360, 320, "Bitte bis").Text(420, 320, " Freitag liefern") _
            .Text(360, 335, "Rueckruf erbeten") _
            .Text(360, 400, "Nettowarenwert").Text(360, 420, "nicht mehr gelesen").Save()
        Dim reader As New OrderReader
        reader.PDF = pdf

        Assert.True(reader.ReadBemerkung())

        Assert.Equal({"Bemerkung1"}, reader.Bemerkungen.Keys.ToArray())
        Assert.Equal("Bitte bis Freitag liefern" & vbNewLine & "Rueckruf erbeten", reader.Bemerkungen("Bemerkung1"))
    End Sub

    <Fact>
    Public Sub ReadBemerkung_ContinuesOnFollowPageBelowHeaderAndEndsAtStk()
        ' The heading sits low on page 1, and the remark goes on to page 2. There, "Kopf Seite 2"
        ' at y 100 is expected to be skipped, "Zweite Zeile" is read, and "Stk" ends the remark.
        Dim pdf = New TestPdf() _
            .NewPage().Text(354.7, 700, "BEMERKUNGEN").Text(360, 720, "Erste Zeile") _
            .NewPage().Text(360, 100, "Kopf Seite 2").Text(360, 300, "Zweite Zeile").Text(360, 350, "Stk").Save()
        Dim reader As New OrderReader
        reader.PDF = pdf

        Assert.True(reader.ReadBemerkung())

        Assert.Equal(1, reader.Bemerkungen.Count)
        Assert.Equal("Erste Zeile" & vbNewLine & "Zweite Zeile", reader.Bemerkungen("Bemerkung1"))
    End Sub

    <Fact>
    Public Sub ReadBemerkung_WithoutPdf_ThrowsErrorArgsException()
        ' ReadBemerkung is called without PDF ever being set.
        Assert.Throws(Of OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException)(Function() New OrderReader().ReadBemerkung())
    End Sub

    <Fact>
    Public Sub GetPositionsOnPicklist_BuildsPositionsFromColumns()
        ' The headings "Ressource", "Kurztext" and "Menge" mark the columns. The bracketed number
        ' under each resource gives LFDNR, and an "S/N" line under a position becomes its SN with
        ' a trailing ";". The resource written in two pieces, "AB12" and "3456", is joined into
        ' "AB123456". The position whose short text begins with "Bemerkung" and the page footer
        ' "Seite 1 von 1" are expected not to appear among the positions.
        Dim pdf = New TestPdf().NewPage() _
            .Text(50, 150, "Ressource").Text(130, 150, "Kurztext").Text(520, 150, "Menge") _
            .Text(50, 200, "123456789").Text(50, 212, "(0010)").Text(130, 200, "Schaftfraeser").Text(520, 200, "2").Text(50, 224, "S/N 4711") _
            .Text(50, 250, "987654").Text(50, 262, "(0020)").Text(130, 250, "Bohrer").Text(520, 250, "5") _
            .Text(50, 300, "555555").Text(50, 312, "(0030)").Text(130, 300, "Bemerkung Versand").Text(520, 300, "1") _
            .Text(50, 350, "AB12").Text(90, 350, "3456").Text(130, 350, "Fraeser").Text(50, 362, "(0040)").Text(520, 350, "3") _
            .Text(50, 820, "Seite 1 von 1") _
            .NewPage().Text(50, 150, "Gesamtmenge 11").Save() ' a last page without column headings is passed over
        Dim reader As New PicklistReader
        reader.PDF = pdf

        Assert.True(reader.GetPositionsOnPicklist())

        ' Each position is flattened to MNR|LFDNR|Stückzahl|SN, and a null SN is written as "".
        Dim rows = reader.tblPositions.Select(Function(r) String.Join("|", r.MNR, r.LFDNR, r.Stückzahl, If(r.IsSNNull, "", r.SN))).ToArray()
        Assert.Equal({"123456789|0010|2|S/N 4711;", "987654|0020|5|", "AB123456|0040|3|"}, rows)
    End Sub

End Class
