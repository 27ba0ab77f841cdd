Imports System.Windows.Forms
Imports DevExpress.XtraPrinting
Imports MM = OBREREN.MediaManagement.MMShared

' Suggestions, common catalogue, machine catalogue, drawing to-do, solid to-do and 3D
' inventory: rows written first on the stand-in databases (MMKatalog, DORVEREN, OBREREN_PSP2011), then
' part 003's own lists and reports; previews are read and closed by the test, PDFs read back with PdfPig.
<Collection("MMShared settings")>
Public Class MMSharedReportTests

    ''' <summary>Export folders of this test class (the drawing to-do list reads its PNG folder once per process).</summary>
    Private Shared ReadOnly ExportRoot As String = Path.Combine(Path.GetTempPath(), "mmshared-reports-" & Process.GetCurrentProcess().Id)

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this constructor rebuilds the settings before
    ''' each one. The result goes into a shared module field, `MM.modObjects.AppSettings`. That is
    ''' why the class sits in the "MMShared settings" collection: xUnit does not run tests of one
    ''' collection in parallel, so no test can swap the settings under another.
    ''' </summary>
    Public Sub New()
        Dim settings As New MM.clsMyAppSettings
        ' The catalogue and DORVEREN databases are reached through full SQL-login connection
        ' strings. OBREREN_PSP2011 is configured field by field through the Compass settings
        ' below.
        settings.OverrideKatalogConnectionString = "Data Source=" & Server & ";Initial Catalog=MMKatalog;User ID=" & User & ";Password=" & Password
        settings.OverrideDORVERENConnectionString = "Data Source=" & Server & ";Initial Catalog=DORVEREN;User ID=" & User & ";Password=" & Password
        settings.CompassServer = Server
        settings.CompassDB = "OBREREN_PSP2011"
        settings.CompassUser = User
        settings.CompassPassword = Password
        settings.ExportFolder = ExportRoot
        settings.ExportFolder3D = Path.Combine(ExportRoot, "3D")
        settings.ExportFolder3DGraphics = Path.Combine(ExportRoot, "3D_Graphics")
        ' `CreateDirectory` does nothing when the folder already exists, so repeating it for every
        ' test is harmless. It guarantees that the tests which write PNG, 3D and graphics files
        ' straight into these folders find them in place.
        For Each folder In {"PNG", "3D", "3D_Graphics"}
            Directory.CreateDirectory(Path.Combine(ExportRoot, folder))
        Next
        MM.modObjects.AppSettings = New MM.clsAppSettingsWrapper("OBREREN.Tests.MMShared", settings)
    End Sub

    Private Shared Function NewKey() As String
        ' The ten hex characters of a fresh GUID make every row and file name of a test distinct.
        ' Data from earlier runs and from other tests therefore never matches this test's
        ' assertions.
        Return Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>A catalogue tool as the program loads it: tblDocument with its STS allocation and document name.</summary>
    Private Shared Function NewTool(mnr As String, ktxt As String, document As String, Optional comment As String = Nothing, Optional sts1 As String = Nothing) As Integer
        ' The tool is built from the inside out: name translation, optional comment translation,
        ' the STS allocation that links both, then the `tblDocument` row whose ID is returned.
        ' Category is always 'Massblatt' and Enabled is 1.
        Dim nameID = Insert("MMKatalog", "INSERT INTO tblDocumentTranslation (de) VALUES (@p0)", document)
        ' `CObj` gives both branches of the `If` the type Object, so a missing comment can be
        ' passed on as `DBNull`.
        Dim commentID = If(comment Is Nothing, CObj(DBNull.Value), Insert("MMKatalog", "INSERT INTO tblCommentTranslation (de) VALUES (@p0)", comment))
        Dim stsID = Insert("MMKatalog", "INSERT INTO tblSTSAllocation (FK_tblDocumentTranslationID, FK_tblCommentTranslationID) VALUES (@p0, @p1)", nameID, commentID)
        ' The two-argument `If` returns `sts1` unless it is Nothing, in which case the column gets
        ' `DBNull`. The suggestion test relies on STS1 for its sort order.
        Return Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, Category, FK_tblSTSAllocationID, Enabled, STS1) VALUES (@p0, @p1, 'Massblatt', @p2, 1, @p3)", mnr, ktxt, stsID, If(sts1, CObj(DBNull.Value)))
    End Function

    ''' <summary>Stores a picture of a tool through the program's file store (theme OBREREN).</summary>
    Private Shared Sub AddPicture(docID As Integer, add As Func(Of MM.tool.files.clsToolFile, String, Boolean), color As Drawing.Color)
        ' The theme row is created only when no row of that name exists, so the many pictures
        ' added across tests share one theme.
        If CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblTheme WHERE Name=@p0", "OBREREN")) = 0 Then Execute("MMKatalog", "INSERT INTO tblTheme (Name) VALUES (@p0)", "OBREREN")
        Dim file = Path.Combine(Path.GetTempPath(), NewKey() & ".png")
        ' A 40×30 bitmap filled with one colour is enough for a picture slot. The colour only
        ' tells the pictures apart.
        Using bmp As New Drawing.Bitmap(40, 30)
            Using g = Drawing.Graphics.FromImage(bmp)
                g.Clear(color)
            End Using
            bmp.Save(file, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' `LoadList` must succeed for the document before `add` runs. The delegate chooses which
        ' slot the file goes to: 3D web colour, print-on-demand, original PNG or PNG for PDF.
        Dim files As New MM.tool.files.clsToolFile("OBREREN")
        Assert.True(files.LoadList(docID))
        Assert.True(add(files, file))
        ' The temporary PNG is deleted once the store has taken it; no later step reads it.
        IO.File.Delete(file)
    End Sub

    ''' <summary>The words of a PDF, read back with PdfPig.</summary>
    Private Shared Function PdfText(file As String) As String
        Using pdf = UglyToad.PdfPig.PdfDocument.Open(file)
            ' Words are joined with single spaces. Multi-word expectations such as "Kommentar A…"
            ' therefore match only when PdfPig reads those words next to each other and in order.
            Return String.Join(" ", pdf.GetPages().SelectMany(Function(p) p.GetWords()).Select(Function(w) w.Text))
        End Using
    End Function

    ''' <summary>A machine (vendor, type, specification) as tblSpezifikationTypHersteller; returns its ID.</summary>
    Private Shared Function NewMachine(key As String) As Integer
        ' Each of the five rows carries the key, so "Hersteller", "Typ" and "Spec" plus the key
        ' can later be found in reports. The returned ID is the one that suggestions and catalogue
        ' sets refer to.
        Dim vendorID = Insert("MMKatalog", "INSERT INTO tblHersteller (Hersteller) VALUES (@p0)", "Hersteller" & key)
        Dim typID = Insert("MMKatalog", "INSERT INTO tblTyp (Typ) VALUES (@p0)", "Typ" & key)
        Dim vendorTypID = Insert("MMKatalog", "INSERT INTO tblHerstellerTyp (Hersteller, Typ) VALUES (@p0, @p1)", vendorID, typID)
        Dim specID = Insert("MMKatalog", "INSERT INTO tblSpezifikation (Spezifikation) VALUES (@p0)", "Spec" & key)
        Return Insert("MMKatalog", "INSERT INTO tblSpezifikationTypHersteller (HerstellerTyp, Spezifikation) VALUES (@p0, @p1)", vendorTypID, specID)
    End Function

    ''' <summary>Runs show (which opens a modal print preview), reads the texts of the previewed pages and closes the preview.</summary>
    Private Shared Function PreviewTexts(show As Action, Optional messages As List(Of String) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        ' This is a Windows Forms timer, so its `Tick` runs on the UI thread inside the message
        ' loop of the modal preview that `show()` opens. That is the only way to reach the preview
        ' while `show()` has not returned.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    ' The open forms are copied to a list first, because closing a form while
                    ' enumerating `Application.OpenForms` itself would change the collection.
                    For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                        If TypeOf open.Tag Is PrintingSystem Then
                            For Each page In CType(open.Tag, PrintingSystem).Pages
                                ' Bricks with empty text, such as pictures, are skipped. What is
                                ' collected is the printable text of every page of the preview.
                                texts.AddRange(page.Bricks.Where(Function(b) Not String.IsNullOrEmpty(b.Text)).Select(Function(b) b.Text))
                            Next
                            ' Stopping the timer and closing the preview ends its modal loop, so
                            ' `show()` returns and the collected texts can be handed back.
                            timer.Stop()
                            open.Close()
                        ElseIf messages IsNot Nothing Then
                            ' A message box on the way (only where the caller allows them).
                            messages.Add(open.Text)
                            open.Close()
                        End If
                    Next
                End Sub
            ' The timer starts before `show()` because `show()` blocks until the preview is
            ' closed.
            timer.Start()
            show()
        End Using
        Return texts
    End Function

    <Fact>
    Public Sub Suggestion_EditedAllocatedCheckedAndPrintedAsPdf()
        Dim key = NewKey()
        Dim machineID = NewMachine(key)
        Dim toolA = NewTool("A" & key, "Bohrhalter A" & key, "Bohrhalter", "Kommentar A" & key, "20")
        Dim toolB = NewTool("B" & key, "Fraeser B" & key, "Fraeser", "Kommentar B" & key, "10")
        AddPicture(toolA, Function(f, file) f.Add3DWEBColor(file, "OBREREN"), Drawing.Color.Green)
        AddPicture(toolA, Function(f, file) f.Add3DPicturePoDColor(file, "OBREREN"), Drawing.Color.Green)
        If CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblCatalogGUITranslation WHERE Name='GenericISP'")) = 0 Then
            Execute("MMKatalog", "INSERT INTO tblCatalogGUITranslation (Name, de) VALUES ('GenericISP', @p0)", "Werkzeugvorschlag")
        End If

        ' Edit: a new suggestion gets its ISP number; tools are added and sorted by STS1.
        Dim suggestion As New MM.clsSuggestion
        ' `EAVNumber` is "ISP" plus the ID in format "0000", which pads but never cuts: ID 42
        ' gives "ISP0042", ID 12345 gives "ISP12345".
        Assert.True(suggestion.AddNew("Vorschlag" & key, "Beschreibung" & key, "Titel" & key))
        Assert.Equal("ISP" & suggestion.SuggestionID.ToString("0000"), suggestion.EAVNumber)
        Assert.Contains(suggestion.SuggestionList.AsEnumerable(), Function(r) CInt(r("tblSuggestionDefinitionID")) = suggestion.SuggestionID)
        Assert.True(suggestion.AddTool(toolA, 2))
        Assert.True(suggestion.AddTool(toolB, 5))
        ' The positions 2 and 5 given to `AddTool` do not decide the final order. After `Sort`,
        ' tool B (STS1 "10") comes before tool A (STS1 "20").
        suggestion.Sort()
        Assert.Equal({"B" & key, "A" & key}, suggestion.DetailsList.AsEnumerable().Select(Function(r) CStr(r("MNR"))).ToArray())

        ' Allocate to a machine.
        Assert.True(suggestion.AllocateMachineSuggestion(machineID))
        ' The suggestion is reloaded after allocation, so `SuggestionMachines` reflects what was
        ' stored rather than what is held in memory.
        Assert.True(suggestion.Load())
        Assert.Equal("Hersteller" & key, CStr(suggestion.SuggestionMachines.Rows.Cast(Of DataRow)().Single()("Hersteller")))
        Assert.Equal(suggestion.SuggestionID, CInt(MM.clsSuggestionBase.FindSuggestionsForMaschine(machineID, MM.SuggestionTyp.standard).Rows.Cast(Of DataRow)().Single()("tblSuggestionDefinitionID")))

        ' Preflight check: tool B lacks its 3D picture, both lack drawings, no quotation yet; the
        ' missing pieces land on the solid and drawing to-do lists, linked to the suggestion.
        Dim found = suggestion.PreFlightCheck("OBREREN").Select(Function(r) r.StatusCodeText & ":" & r.MNR).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray()
        Assert.Equal({"Changed:", "No3DPicture:B" & key, "NoDrawing:A" & key, "NoDrawing:B" & key, "NoQuotation:"}, found)
        Dim solidRecord As New MM.clsSolidToDoDataRecord
        Assert.True(solidRecord.Load("B" & key))
        Assert.True(MM.clsSolidToDoDataRecord.CeckExistsSuggestion(solidRecord.tblSolidToDoID, suggestion.SuggestionID))
        ' Tool A got a print-on-demand 3D picture, so only B lands on the solid to-do list. Both
        ' tools lack drawings, so both are on the drawing list.
        Assert.False(MM.clsSolidToDoDataRecord.CeckExists("A" & key))
        Assert.True(MM.clsDrawingToDoDataRecord.CeckExists("A" & key))
        Assert.True(suggestion.SetQuoteDone())
        ' After `SetQuoteDone`, a second check must report neither the missing quotation nor the
        ' changed state.
        Assert.DoesNotContain(suggestion.PreFlightCheck("OBREREN"), Function(r) r.StatusCodeText = "NoQuotation" OrElse r.StatusCodeText = "Changed")

        ' The preflight report over all suggestions.
        Dim texts = PreviewTexts(Sub() suggestion.PreflightComplete(), New List(Of String))
        Assert.Contains("Vorschlag" & key, texts)
        Assert.Contains("B" & key, texts)

        ' The suggestion PDF: title page with machine and number, one row per tool.
        ' The file name's "/" becomes "-"; folders are written with backslashes, as on Windows.
        Dim pdf = Path.Combine(Path.GetTempPath(), "ISP-" & key & ".pdf")
        suggestion.CreateReport(Path.GetTempPath().Replace("/", "\") & "ISP/" & key & ".pdf", False, "de", New MM.clsMachineSpecBase(machineID, "de"), "OBREREN", False, "https://katalog.example/tool")
        Dim text = PdfText(pdf)
        ' The number stands turned by 90 degrees on the title page, so its letters come bottom to top.
        Assert.Contains(StrReverse(suggestion.EAVNumber), text.Replace(" ", ""))
        For Each expected In {"Werkzeugvorschlag", "Hersteller" & key, "Typ" & key, "Spec" & key, "Titel" & key,
                              "Bohrhalter", "Kommentar A" & key, "Bohrhalter A" & key, "Fraeser B" & key, "Kommentar B" & key}
            Assert.Contains(expected, text)
        Next
        ' Writing the report stores exactly one statistic row for this machine, specification and
        ' language.
        Assert.Equal(1, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblSuggestionStatistic WHERE Machine=@p0 AND Spezification=@p1 AND Language='de'", "Hersteller" & key, "Spec" & key)))
        File.Delete(pdf)

        ' Removing the machine leaves the suggestion without allocation.
        Assert.True(suggestion.RemoveMachine(machineID))
        Assert.Equal(0, suggestion.SuggestionMachines.Rows.Count)
        ' The machine count is checked through the static lookup as well, not just the loaded
        ' table.
        Assert.Equal(0, MM.clsSuggestionBase.GetSuggestionCountForMaschine(machineID, MM.SuggestionTyp.standard))
    End Sub

    <Fact>
    Public Sub SuggestionForTheWeb_TitlePageIsAPicture()
        Dim key = NewKey()
        Dim machineID = NewMachine(key)
        Dim tool = NewTool("W" & key, "Spannfutter W" & key, "Spannfutter")
        ' `True` selects web mode, in which refusals show only in return values and no message
        ' boxes appear.
        Dim suggestion As New MM.clsSuggestionBase(True)
        Try
            Assert.True(suggestion.AddNew("Web" & key, "", "Titel" & key))
            Assert.True(suggestion.AddTool(tool, 1))
            ' This overload returns the report object with its pages instead of writing a file, so
            ' bricks can be inspected directly.
            Dim report = suggestion.CreateReport(False, "de", New MM.clsMachineSpecBase(machineID, "de"), "OBREREN", False, "https://katalog.example/tool")
            Dim textsOf = Function(page As Page) page.Bricks.Where(Function(b) Not String.IsNullOrEmpty(b.Text)).Select(Function(b) b.Text).ToList()
            ' The title comes as one picture, without its texts; the tool rows follow as text with their link.
            Assert.Contains(report.Pages(0).Bricks, Function(b) b.Image IsNot Nothing)
            Assert.DoesNotContain(textsOf(report.Pages(0)), Function(t) t.Contains("Titel" & key))
            Assert.Contains(report.Pages.Skip(1).SelectMany(Function(p) textsOf(p)), Function(t) t.Contains("Spannfutter W" & key))
            ' The link of a tool row is the given base address plus "?documentId=" and the tool's
            ' `tblDocument` ID.
            Assert.Contains(report.Pages.SelectMany(Function(p) p.Bricks), Function(b) b.Url = "https://katalog.example/tool?documentId=" & tool)

            ' With drawings: a tool with a drawing gets a page of its own, one without is left out.
            Dim drawn = NewTool("V" & key, "Spannfutter V" & key, "Spannfutter")
            AddPicture(drawn, Function(f, file) f.AddPNGOrig(file, "OBREREN"), Drawing.Color.White)
            AddPicture(drawn, Function(f, file) f.AddPNG_PDF(file, "OBREREN"), Drawing.Color.White)
            Assert.True(suggestion.AddTool(drawn, 1))
            ' The page counts of two reports differ by exactly one. Tool W has no drawing and gets
            ' no page; tool V, with both drawing pictures, gets one.
            Dim withoutDrawings = suggestion.CreateReport(False, "de", New MM.clsMachineSpecBase(machineID, "de"), "OBREREN", False, "").Pages.Count
            report = suggestion.CreateReport(True, "de", New MM.clsMachineSpecBase(machineID, "de"), "OBREREN", False, "")
            Assert.Equal(withoutDrawings + 1, report.Pages.Count)
            Assert.Contains(report.Pages.Last().Bricks, Function(b) b.Image IsNot Nothing)
        Finally
            ' The object is discarded; it is created only to put the mode back to desktop for the
            ' tests that follow.
            Dim desktop As New MM.clsSuggestionBase(False)
        End Try
    End Sub

    <Fact>
    Public Sub SuggestionNotLoaded_RefusesToolsAndMachines()
        ' Web mode: no message boxes, the refusal shows in the return values only.
        Dim suggestion As New MM.clsSuggestionBase(True)
        Try
            ' Nothing was created or loaded, so all three calls must return False.
            Assert.False(suggestion.AddTool(1, 1))
            Assert.False(suggestion.AllocateMachineSuggestion(1))
            Assert.False(suggestion.Load())
        Finally
            ' As in the web report test, constructing a desktop instance restores desktop mode
            ' after the test.
            Dim desktop As New MM.clsSuggestionBase(False)
        End Try
    End Sub

    <Fact>
    Public Sub CommonCatalogue_PdfWithTitleAndTools()
        Dim key = NewKey()
        Dim toolA = NewTool("C" & key, "Spannzange C" & key, "Spannzange", "Kommentar C" & key)
        Dim toolB = NewTool("E" & key, "Reduzierung E" & key, "Reduzierung")
        AddPicture(toolA, Function(f, file) f.Add3DWEBColor(file, "OBREREN"), Drawing.Color.Orange)
        Dim catalogue As New MM.clsCommonCatalogBase
        ' The second argument is passed as a string ("3", "7"), unlike the integer position that
        ' suggestions take.
        catalogue.AddTool(toolA, "3")
        catalogue.AddTool(toolB, "7")
        Dim pdf = Path.Combine(Path.GetTempPath(), "Katalog" & key & ".pdf")
        catalogue.CreateReport(pdf, False, "de", "OBREREN", False, "")
        Dim text = PdfText(pdf)
        For Each expected In {"Spannzange", "Kommentar C" & key, "Spannzange C" & key, "Reduzierung", "Reduzierung E" & key}
            Assert.Contains(expected, text)
        Next
        Using doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
            Assert.True(doc.NumberOfPages >= 2)
            ' Page 2 is expected to carry tool C's 3D web picture, so the catalogue has at least a
            ' title page and a tool page.
            Assert.True(doc.GetPage(2).GetImages().Any())
        End Using

        ' With drawings, the tool's drawing follows as a last page of its own.
        AddPicture(toolA, Function(f, file) f.AddPNGOrig(file, "OBREREN"), Drawing.Color.White)
        AddPicture(toolA, Function(f, file) f.AddPNG_PDF(file, "OBREREN"), Drawing.Color.White)
        ' A fresh catalogue holding only tool C is used, so the single extra page can only be C's
        ' drawing: three pages in all, the last one an image in portrait format (taller than
        ' wide).
        Dim withDrawing As New MM.clsCommonCatalogBase
        withDrawing.AddTool(toolA, "3")
        withDrawing.CreateReport(pdf, True, "de", "OBREREN", False, "")
        Using doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
            Assert.Equal(3, doc.NumberOfPages)
            Assert.True(doc.GetPage(3).GetImages().Any())
            Assert.True(doc.GetPage(3).Height > doc.GetPage(3).Width)
        End Using
        File.Delete(pdf)
    End Sub

    <Fact>
    Public Sub MachineCatalogue_PrintOnDemandPdfWithDimensions()
        Dim key = NewKey()
        Dim machineID = NewMachine(key)
        ' A category set points at the machine's `tblSpezifikationTypHersteller` ID. Only
        ' documents linked to this set belong to the machine. The second set, on another machine,
        ' holds O1.
        Dim setID = Insert("MMKatalog", "INSERT INTO tblSpezifikationSetKategorie (SpezifikationSet) VALUES (@p0)", machineID)
        Dim otherSetID = Insert("MMKatalog", "INSERT INTO tblSpezifikationSetKategorie (SpezifikationSet) VALUES (@p0)", NewMachine("X" & key))
        ' The dimensioning template "D;L;" names the columns, and each tool's Dimension string
        ' ("D=16;L=120;") gives the values. So G1 prints 16 and 120, G2 20 and 150, and F1 under
        ' "D;B;" 8 and 30.
        Dim boreID = Insert("MMKatalog", "INSERT INTO tblDimensioning (Comment, Dimensioning, PrintOnDemandTyp) VALUES (@p0, @p1, 1)", "Bohrstange" & key, "D;L;")
        Dim millID = Insert("MMKatalog", "INSERT INTO tblDimensioning (Comment, Dimensioning, PrintOnDemandTyp) VALUES (@p0, @p1, 1)", "Fräser" & key, "D;B;")
        ' Tools G1, G2 (D;L) and F1 (D;B) of the machine; O1 belongs to another machine.
        For Each t In {("G1", boreID, "D=16;L=120;", setID), ("G2", boreID, "D=20;L=150;", setID), ("F1", millID, "D=8;B=30;", setID), ("O1", boreID, "D=99;L=999;", otherSetID)}
            Dim tool = NewTool(t.Item1 & key, t.Item1 & key, "Werkzeug")
            Execute("MMKatalog", "UPDATE tblDocument SET FK_tblDimensioningID=@p0, Dimension=@p1 WHERE tblDocumentID=@p2", t.Item2, t.Item3, tool)
            AddPicture(tool, Function(f, file) f.Add3DWEBColor(file, "OBREREN"), Drawing.Color.Gray)
            Insert("MMKatalog", "INSERT INTO tblKategorieSetDocument (KategorieSet, Document) VALUES (@p0, @p1)", t.Item4, tool)
        Next

        Dim spec As New MM.clsMachineSpecBase(machineID, "de")
        Dim catalogue As New MM.clsCatalogBase(False, spec, "de")
        Dim pdf = Path.Combine(Path.GetTempPath(), "PoD" & key & ".pdf")
        ' `CreateCatalog` returns with the PDF written and a non-modal preview left open. The
        ' previews are therefore found and closed right after the call instead of through
        ' `PreviewTexts`.
        catalogue.CreateCatalog(pdf, False, False, "")
        ' The preview opens beside the PDF; the test closes it.
        Dim previews = Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f.Tag Is PrintingSystem).ToList()
        Assert.NotEmpty(previews)
        previews.ForEach(Sub(f) f.Close())
        Dim text = PdfText(pdf)
        For Each expected In {"Hersteller" & key, "Typ" & key, "Spec" & key, "Bohrstange" & key, "Fräser" & key, "16", "120", "150", "30"}
            Assert.True(text.Contains(expected), expected & " not in: " & text)
        Next
        ' Each tool row prints once; pages: title, one per dimension definition, contents (no empty page).
        Dim words = text.Split(" "c)
        ' MNR and KTXT are the same string for these tools, so a count of 1 counts every printed
        ' occurrence of either. O1, from the other machine's set, must not appear at all.
        Assert.Equal({1, 1, 1, 0}, {"G1", "G2", "F1", "O1"}.Select(Function(t) words.Count(Function(w) w = t & key)))
        Using doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
            ' Four pages: title, one per dimension definition (bore bar, mill), and contents on
            ' the last page.
            Assert.Equal(4, doc.NumberOfPages)
            Assert.Contains("Inhaltsverzeichnis", doc.GetPage(4).Text)
        End Using
        File.Delete(pdf)
    End Sub

    <Fact>
    Public Sub DrawingToDo_RecordedLinkedAndReported()
        Dim key = NewKey()
        Dim mnr = "D" & key
        Dim suggestionID = Insert("MMKatalog", "INSERT INTO tblSuggestionDefinition (Name, Typ) VALUES (@p0, 0)", "ISP " & key)
        Assert.False(MM.clsDrawingToDoDataRecord.CeckExists(mnr))
        ' The record is added through the static method and found by MNR. A new record counts as
        ' Open, since the Open report lists it right away.
        Assert.True(MM.clsDrawingToDoDataRecord.AddNew("Bohrhalter " & key, mnr, "DOC-" & key))
        Assert.True(MM.clsDrawingToDoDataRecord.CeckExists(mnr))
        ' In VB, `Call` is needed to invoke a method on a newly constructed object as a statement.
        Assert.Contains(mnr, PreviewTexts(Sub() Call New MM.clsDrawingToDo().GenerateReport(MM.DrawingToDoStatusCode.Open)))

        Dim record As New MM.clsDrawingToDoDataRecord
        Assert.True(record.Load(mnr))
        record.SetSuggestion(suggestionID)
        Assert.True(MM.clsDrawingToDoDataRecord.CeckExistsSuggestion(record.tblDrawingToDoID, suggestionID))
        Assert.True(record.SetComment("Zeichnung fehlt " & key))
        ' After the status change, the record moves from the Open report to the ErrorDrivenTool
        ' report, as the assertions below check.
        Assert.True(record.SetStatus(MM.DrawingToDoStatusCode.ErrorDrivenTool))

        Dim todo As New MM.clsDrawingToDo
        ' The list is expected to join the suggestion's name through the link set by
        ' `SetSuggestion`.
        Dim listed = todo.DrawingToDoList.Single(Function(r) r.MNR = mnr)
        Assert.Equal({"Bohrhalter " & key, "ISP " & key, "Zeichnung fehlt " & key}, {listed.KTXT, listed.SuggestionName, listed.Comment})
        Assert.Equal(CInt(MM.DrawingToDoStatusCode.ErrorDrivenTool), listed.Status)

        ' The report lists the entries of one status, with the status name as heading.
        Dim texts = PreviewTexts(Sub() todo.GenerateReport(MM.DrawingToDoStatusCode.ErrorDrivenTool))
        Assert.Contains("ErrorDrivenTool", texts)
        Assert.Contains(mnr, texts)
        Assert.Contains("Bohrhalter " & key, texts)
        Assert.Contains("DOC-" & key, texts)
        Assert.Contains("ISP " & key, texts)
        Assert.Contains("Zeichnung fehlt " & key, texts)
        Assert.DoesNotContain(mnr, PreviewTexts(Sub() todo.GenerateReport(MM.DrawingToDoStatusCode.Open)))

        ' Deleting removes the record, so the MNR is no longer found.
        Assert.True(record.Delete())
        Assert.False(MM.clsDrawingToDoDataRecord.CeckExists(mnr))
    End Sub

    <Fact>
    Public Sub DrawingFileState_FollowsExportedPngs()
        Dim key = NewKey()
        Dim mnr = "P" & key
        ' Without a record the state is None. It stays None with a record but no matching PNG in
        ' the export folder's PNG subfolder.
        Assert.Equal(MM.DrawingFileState.None, MM.clsDrawingToDo.CheckFileState(mnr))
        ' The record is dated five minutes in the past, before the PNG files written next.
        Execute("MMKatalog", "INSERT INTO tblDrawingToDo (MNR, Date) VALUES (@p0, @p1)", mnr, Date.Now.AddMinutes(-5))
        Assert.Equal(MM.DrawingFileState.None, MM.clsDrawingToDo.CheckFileState(mnr))
        File.WriteAllBytes(Path.Combine(ExportRoot, "PNG", mnr & "_1.PNG"), {0})
        ' One PNG whose name starts with the MNR gives Done.
        Assert.Equal(MM.DrawingFileState.Done, MM.clsDrawingToDo.CheckFileState(mnr))
        File.WriteAllBytes(Path.Combine(ExportRoot, "PNG", "X" & mnr & ".PNG"), {0})
        ' A second PNG that also contains the MNR makes the match ambiguous, so the state becomes
        ' MultipleResult.
        Assert.Equal(MM.DrawingFileState.MultipleResult, MM.clsDrawingToDo.CheckFileState(mnr))
    End Sub

    <Fact>
    Public Sub SolidToDo_RecordedLinkedAndReported()
        Dim key = NewKey()
        Dim mnr = "S" & key
        Dim suggestionID = Insert("MMKatalog", "INSERT INTO tblSuggestionDefinition (Name, Typ) VALUES (@p0, 0)", "ISP " & key)
        ' The last argument is stored as the record's `PlmIdentity`, as the query below reads
        ' back.
        Assert.True(MM.clsSolidToDoDataRecord.AddNew("Winkelkopf " & key, mnr, "DOC-" & key, 4711))
        Assert.True(MM.clsSolidToDoDataRecord.CeckExists(mnr))
        Assert.Equal(4711, CInt(Execute("MMKatalog", "SELECT PlmIdentity FROM tblSolidToDo WHERE MNR=@p0", mnr)))
        Assert.Contains(mnr, PreviewTexts(Sub() Call New MM.clsSolidToDo().GenerateReport(MM.SolidToDoStatusCode.Open)))

        Dim record As New MM.clsSolidToDoDataRecord
        Assert.True(record.Load(mnr))
        record.SetSuggestion(suggestionID)
        Assert.True(MM.clsSolidToDoDataRecord.CeckExistsSuggestion(record.tblSolidToDoID, suggestionID))
        Assert.True(record.SetComment("3D fehlt " & key))
        ' As with drawings, the status change moves the record into the MissingStaticTool report
        ' with all its fields.
        Assert.True(record.SetStatus(MM.SolidToDoStatusCode.MissingStaticTool))

        Dim todo As New MM.clsSolidToDo
        Dim listed = todo.SolidToDoList.Single(Function(r) r.MNR = mnr)
        Assert.Equal({"Winkelkopf " & key, "ISP " & key, "3D fehlt " & key}, {listed.KTXT, listed.SuggestionName, listed.Comment})

        Dim texts = PreviewTexts(Sub() todo.GenerateReport(MM.SolidToDoStatusCode.MissingStaticTool))
        Assert.Contains("MissingStaticTool", texts)
        Assert.Contains(mnr, texts)
        Assert.Contains("Winkelkopf " & key, texts)
        Assert.Contains("DOC-" & key, texts)
        Assert.Contains("ISP " & key, texts)
        Assert.Contains("3D fehlt " & key, texts)
    End Sub

    <Fact>
    Public Sub Solid3DInventory_ListsExportedFilesWithErpAndCatalogueState()
        Dim key = NewKey()
        Dim known = "K" & key, unknown = "U" & key
        ' The known MNR gets an ERP article and a catalogue document. The unknown one exists only
        ' as an exported file.
        Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT) VALUES (@p0, @p1)", known, "Schrumpffutter " & key)
        Dim docID = NewTool(known, "Schrumpffutter " & key, "Schrumpffutter")
        Dim folder3D = Path.Combine(ExportRoot, "3D"), folderGfx = Path.Combine(ExportRoot, "3D_Graphics")
        ' File names decide the columns: ".sat.zip" gives SAT, ".stp.zip" STEP, "_A.gif" the
        ' animation, and "_G.bmp" in the graphics folder the first CAD picture. No STL file is
        ' written, so STL stays null.
        For Each name In {known & ".sat.zip", known & ".stp.zip", known & "_A.gif", unknown & ".sat.zip"}
            File.WriteAllBytes(Path.Combine(folder3D, name), {0})
        Next
        File.WriteAllBytes(Path.Combine(folderGfx, known & "_G.bmp"), {0})

        Dim solid As New MM.clsSolid
        Dim steps As New List(Of String)
        ' `Load` reports one step per MNR it analyses, in the form "MNR <mnr> analysiert...".
        AddHandler solid.LoadProgressStep, Sub(e) steps.Add(e.StepDescription)
        solid.Load()

        Dim row = solid.SolidTable.Single(Function(r) r.MNR = known)
        Assert.Equal({known & ".sat.zip", known & ".stp.zip", known & "_A.gif", known & "_G.bmp", "Schrumpffutter " & key},
                     {row.SAT, row._STEP, row.Animation, row.Pict_CAD_G_1, row.KTXT})
        Assert.True(row.Katalog)
        Assert.Equal(docID, row.tblDocumentID)
        Assert.True(row.IsSTLNull())
        Dim other = solid.SolidTable.Single(Function(r) r.MNR = unknown)
        ' The unknown MNR has no catalogue document and no ERP article, so Katalog is False and
        ' KTXT is null.
        Assert.False(other.Katalog)
        Assert.True(other.IsKTXTNull())
        Assert.Contains("MNR " & known & " analysiert...", steps)
        ' Two SAT files were written, one for each of the two MNRs.
        Assert.True(solid.GetSATCount >= 2)

        ' Deleting an MNR's exported data removes its files from both folders, no other MNR's.
        MM.clsSolid.DeleteExportedData(known)
        Assert.Empty(Directory.GetFiles(folder3D, known & "*").Concat(Directory.GetFiles(folderGfx, known & "*")))
        Assert.True(File.Exists(Path.Combine(folder3D, unknown & ".sat.zip")))
    End Sub

End Class
