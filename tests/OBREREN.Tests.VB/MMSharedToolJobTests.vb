Imports MM = OBREREN.MediaManagement.MMShared

' Catalogue tools made from ERP articles, synchronised with the ERP's STS fields, their files,
' drawing pages, parameters and allocations, and the tool lists, on the MMKatalog, DORVEREN and
' OBREREN_PSP2011 databases of the SQL Server stand-in. Each test writes its rows under a fresh key.
<Collection("MMShared settings")>
Public Class MMSharedToolJobTests
    Implements IDisposable

    ' Message boxes the program opened during a test: closed at once, and none expected.
    Private ReadOnly _boxes As New MessageBoxWatch

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _boxes.Dispose()
        Assert.Empty(_boxes.Texts)
    End Sub

    <Fact>
    Public Sub NewToolFromErpArticle_TakesStsAndLogsWhatsNew()
        Dim key = MMSharedStandIns.NewKey()
        Dim mnr = "M2-" & key
        MMSharedStandIns.AddAllocation("1.", key, "Bohrhalter " & key, "Innenkuehlung " & key)
        MMSharedStandIns.AddArticle(mnr, "Bohrhalter VDI " & key, "1.", key, "RLRL", "IK", "25 Nm")
        ' The exported drawing of another tool whose MNR begins with this one is left alone.
        Dim otherDrawing = Path.Combine(Directory.CreateDirectory(Path.Combine(MMSharedStandIns.ExportFolder, "PDF")).FullName, mnr & "0_Z01_B.pdf")
        File.WriteAllText(otherDrawing, "x")

        Dim tool As New MM.clsTool("", "de")
        Assert.True(tool.AddNew(mnr, True))
        Assert.True(File.Exists(otherDrawing))

        Dim id = CInt(Execute("MMKatalog", "SELECT tblDocumentID FROM tblDocument WHERE MNR=@p0", mnr))
        Dim loaded As New MM.clsTool(id, "", "de")
        Assert.Equal({"Bohrhalter VDI " & key, "Bohrhalter " & key, "Innenkuehlung " & key, "Ausr14.jpg", "25"},
                     {loaded.KTXT, loaded.Document, loaded.Comment, loaded.WerkzeugAusrichtung, loaded.Torque})
        Assert.True(loaded.ToolEnabled)
        Assert.True(loaded.IK)
        Assert.Equal(MM.enumToolDirection.RightLeft, loaded.ToolDirection)
        Assert.Equal(key, CStr(Execute("MMKatalog", "SELECT STS2 FROM tblDocument WHERE tblDocumentID=@p0", id)))
        Assert.Equal(254, CInt(Execute("MMKatalog", "SELECT fk_tblCatalogGUITranslation FROM tblCatalogWhatsNew WHERE fk_tblDocumentID=@p0", id)))
        ' The new tool waits for its 3D solid.
        Assert.True(MM.clsSolidToDoDataRecord.CeckExists(mnr))
    End Sub

    <Fact>
    Public Sub MnrCheckedInErpPdmAndCatalogue_KtxtPickedInToolSelection()
        Dim key = MMSharedStandIns.NewKey()
        Dim both = "M3A-" & key, erpOnly = "M3B-" & key, unknown = "M3C-" & key
        MMSharedStandIns.AddArticle(both, "Fraeser " & key, "1.", key, "", "", "")
        MMSharedStandIns.AddArticle(erpOnly, "Bohrer " & key, "1.", key, "", "", "")
        SqlStandIn.Execute("OBREREN_PSP2011", "INSERT INTO DOCUMENT (AIMKEY, PART_NUMBER) VALUES ((SELECT COUNT(*) + 1 FROM DOCUMENT), @p0)", both)
        SqlStandIn.Execute("OBREREN_PSP2011", "INSERT INTO ELEMENT (AIMKEY) SELECT AIMKEY FROM DOCUMENT WHERE PART_NUMBER=@p0", both)

        Assert.Equal(MM.SearchCompassDORVERENReturnValue.Dorveren_Compass, MM.clsTool.SearchCompassDORVEREN_MNR(both))
        Assert.Equal(MM.SearchCompassDORVERENReturnValue.Dorveren, MM.clsTool.SearchCompassDORVEREN_MNR(erpOnly))
        Assert.Equal(MM.SearchCompassDORVERENReturnValue.NoResult, MM.clsTool.SearchCompassDORVEREN_MNR(unknown))

        ' Two catalogue tools: the MNR is checked, the MNR of a KTXT found, and a wildcard KTXT that
        ' fits both opens the selection window, where the user picks one with Enter.
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT) VALUES (@p0, @p1)", both, "Fraeser " & key)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT) VALUES (@p0, @p1)", erpOnly, "Bohrer " & key)
        Assert.True(MM.clsTool.CheckMNR(both))
        Assert.False(MM.clsTool.CheckMNR(unknown))
        Dim tool As New MM.clsTool("", "de")
        Assert.Equal(erpOnly, tool.GetMNRforKTXT("Bohrer " & key))

        Dim listed As String() = Nothing
        Dim result As MM.WildcardSearchReturnValue
        Using window = OpenWindow.WhenShown(Of MM.frmToolSelection)(
            Sub(form)
                Dim list = form.Controls.OfType(Of Windows.Forms.ListView)().Single()
                listed = list.Items.Cast(Of Windows.Forms.ListViewItem)().Select(Function(i) i.Text).ToArray()
                list.Items(1).Selected = True
                OpenWindow.PressKey(list, Windows.Forms.Keys.Enter)
            End Sub)
            result = tool.WildcardSearchKTXT("%er " & key)
        End Using
        Assert.Equal({"Bohrer " & key, "Fraeser " & key}, listed)
        Assert.False(result.NoSelection)
        Assert.Equal({"Fraeser " & key}, result.KTXT.ToArray())
    End Sub

    <Fact>
    Public Sub StsSyncFromErp_CopiesStsAndRefreshesAllocation()
        Dim key = MMSharedStandIns.NewKey()
        Dim mnr = "M4-" & key, oldMnr = "M4ALT-" & key
        Dim allocID = MMSharedStandIns.AddAllocation("17.", key, "Stechhalter " & key, "")
        MMSharedStandIns.AddArticle(mnr, "Stechhalter " & key, "17.", key, "L", "", "40 Nm")
        SqlStandIn.Execute("DORVEREN", "UPDATE tblArtikel SET STS14='3000 1/min', STS16_TEXT='80 bar', STS10='Stechen', STS11='X=12 mm' WHERE MNR=@p0", mnr)
        Dim id = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, Category, Enabled) VALUES (@p0, 'Massblatt', 1)", mnr)

        ' A tool without allocation is repaired from the ERP's STS fields.
        Dim tool As New MM.clsTool("", "de")
        Assert.True(tool.STSUpdateForce(mnr, True), tool.ErrorString)
        Assert.Equal(allocID, tool.STSAllocationID)
        Assert.Equal({"Stechhalter " & key, "Stechhalter " & key, "Ausr60L.jpg", "40", "3000", "80"},
                     {tool.KTXT, tool.Document, tool.WerkzeugAusrichtung, tool.Torque, tool.SpindleSpeed, tool.Pressure})
        Assert.Equal(MM.enumToolDirection.Left, tool.ToolDirection)
        Assert.Equal(12.0, tool.X)

        ' The ERP changes the article to a two-sided double holder; the update copies the STS fields,
        ' takes the params file of the CAD export (dimensioning ID;values) and refreshes the allocation.
        SqlStandIn.Execute("DORVEREN", "UPDATE tblArtikel SET STS7='DV', STS4='D', KTXT=@p1 WHERE MNR=@p0", mnr, "Stechhalter DV " & key)
        Dim csv = Path.Combine(MMSharedStandIns.ExportFolder, "Dimensions", mnr & ".csv")
        File.WriteAllText(csv, "7;A=12mm; B=3 ;ersatzC=1")
        Assert.True(tool.DorverenSTSUpdate(True), tool.ErrorString)
        Assert.False(File.Exists(csv))
        Assert.Equal({"DV", "D", "Stechhalter DV " & key, "A=12mm;B=3;C=1", "7", "Ausr60D.jpg"},
                     {CStr(Execute("MMKatalog", "SELECT STS7 FROM tblDocument WHERE tblDocumentID=@p0", id)),
                      CStr(Execute("MMKatalog", "SELECT STS4 FROM tblDocument WHERE tblDocumentID=@p0", id)),
                      CStr(Execute("MMKatalog", "SELECT KTXT FROM tblDocument WHERE tblDocumentID=@p0", id)),
                      CStr(Execute("MMKatalog", "SELECT Dimension FROM tblDocument WHERE tblDocumentID=@p0", id)),
                      CStr(Execute("MMKatalog", "SELECT FK_tblDimensioningID FROM tblDocument WHERE tblDocumentID=@p0", id)),
                      CStr(Execute("MMKatalog", "SELECT Adjustment FROM tblDocument WHERE tblDocumentID=@p0", id))})
        Assert.Equal(CInt(MM.enumToolDirection.DoubleHolder), CInt(Execute("MMKatalog", "SELECT ToolDirection FROM tblDocument WHERE tblDocumentID=@p0", id)))

        ' The catalogue's copy of the STS fields, as the light tool reads it.
        Dim local = MM.clsTool.LoadSTSLokal(mnr)
        Assert.Equal({"17.", key, "DV"}, {local(0).STS1, local(0).STS2, local(0).STS7})

        ' An article of an old STS group finds its allocation but is refused, with the reason.
        MMSharedStandIns.AddArticle(oldMnr, "Alt " & key, "17.", key, "L", "", "")
        SqlStandIn.Execute("DORVEREN", "UPDATE tblArtikel SET STSGroup='Halter-alt' WHERE MNR=@p0", oldMnr)
        Dim preview As New MM.clsTool("", "de")
        Assert.False(preview.PreviewSTSAlloc(oldMnr, True))
        Assert.Equal(oldMnr & " in STS Gruppe alt", preview.ErrorString)

        ' An article of a class without rules gets no allocation: its texts become "-".
        MMSharedStandIns.AddArticle("M4X-" & key, "Ohne Regel " & key, "X" & key, key, "", "", "")
        Dim unmatched As New MM.clsTool("", "de")
        Assert.False(unmatched.PreviewSTSAlloc("M4X-" & key, True))
        Assert.Equal({"-", "-", "Ohne Regel " & key}, {unmatched.Document, unmatched.Comment, unmatched.KTXT})
    End Sub

    <Fact>
    Public Sub ToolParamsAndAllocations_DisabledThenDeleted()
        Dim key = MMSharedStandIns.NewKey()
        Dim allocID = MMSharedStandIns.AddAllocation("2.", key, "Halter " & key, "")
        Dim id = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, Category, Enabled, FK_tblSTSAllocationID) VALUES (@p0, @p1, 'Massblatt', 1, @p2)", "M7-" & key, "Halter " & key, allocID)
        Dim machine = MMSharedStandIns.AddMachine(key)
        Dim sskID = MMSharedStandIns.AddCategory(machine, "Kategorie " & key)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblKategorieSetDocument (KategorieSet, Document) VALUES (@p0, @p1)", sskID, id)
        Dim ispID = Insert("MMKatalog", "INSERT INTO tblSuggestionDefinition (Name, Typ) VALUES (@p0, 0)", "Vorschlag " & key)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblSuggestionTools (Quantity, FK_tblSuggestionDefinitionID, Sort, FK_tblDocumentID) VALUES (1, @p0, 1, @p1)", ispID, id)

        Dim tool As New MM.clsTool(id, "", "de")
        ' Params: one leading and one trailing separator are dropped; the values read back by key.
        tool.SetParamsValue(";D=20mm;L=100;+H=5;", 3)
        Assert.Equal("D=20mm;L=100;+H=5", CStr(Execute("MMKatalog", "SELECT Dimension FROM tblDocument WHERE tblDocumentID=@p0", id)))
        Assert.Equal({"D", "L", "H"}, tool.RetrieveParamsValues().Keys.ToArray())
        Assert.Equal("5", tool.RetrieveParamsValueByKey("H"))
        Assert.Null(tool.RetrieveParamsValueByKey("X"))
        tool.DelParamsValue()
        Assert.IsType(Of DBNull)(Execute("MMKatalog", "SELECT Dimension FROM tblDocument WHERE tblDocumentID=@p0", id))

        ' Where the tool is used: one machine, one suggestion.
        Assert.Equal({machine}, tool.GetMachineVerwendungID().Cast(Of Integer)().ToArray())
        Assert.Equal("Vorschlag " & key & vbNewLine, tool.GetISPVerwendung())

        ' Disabling takes it out of machines and suggestions; then it can be enabled again and deleted.
        tool.disable()
        Assert.Empty(tool.GetMachineVerwendungID())
        Assert.Empty(tool.GetISPVerwendungID())
        Assert.False(CBool(Execute("MMKatalog", "SELECT Enabled FROM tblDocument WHERE tblDocumentID=@p0", id)))
        tool.enable()
        Assert.True(CBool(Execute("MMKatalog", "SELECT Enabled FROM tblDocument WHERE tblDocumentID=@p0", id)))
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblToolFile (fk_tblDocumentID, Name, DocTyp, FileClass, FileSubClass) VALUES (@p0, @p1, 0, 0, 0)", id, "M7-" & key)
        Assert.True(tool.Delete())
        Assert.Equal(0, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblDocument WHERE tblDocumentID=@p0", id)))
        Assert.Equal(0, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblToolFile WHERE fk_tblDocumentID=@p0", id)))
    End Sub

    <Fact>
    Public Sub ToolListsAndViews_CatalogueAgainstErp()
        Dim key = MMSharedStandIns.NewKey()
        Dim allocID = MMSharedStandIns.AddAllocation("3.", key, "Drehhalter " & key, "Kommentar " & key)
        Dim enabled = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, STS1, STS2, Enabled, FK_tblSTSAllocationID, Dimension, Created) VALUES (@p0, @p1, '3.', @p2, 1, @p3, 'D=20;X=35', @p4)",
                                              "M8A-" & key, "Drehhalter " & key, key, allocID, New Date(2004, 6, 1))
        Dim disabled = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, Enabled, Created) VALUES (@p0, @p1, 0, @p2)", "M8B-" & key, "Alt " & key, New Date(2004, 6, 1))
        MMSharedStandIns.AddArticle("M8A-" & key, "Drehhalter neu " & key, "3.", key, "", "", "")
        Dim machine = MMSharedStandIns.AddMachine(key)
        Dim ssk = MMSharedStandIns.AddCategory(machine, "Kategorie " & key)
        ' The web view names the machine's specification and category in every language.
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblSpezifikationTranslation (de, en) VALUES (@p0, @p1)", "Spezifikation " & key, "Specification " & key)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblKategorieTranslation (de, en) VALUES (@p0, @p1)", "Kategorie " & key, "Category " & key)

        ' The category of the machine takes the tool in and gives it back.
        Dim category As New MM.clsToolCat(ssk)
        Assert.Equal("Kategorie " & key, category.Kategorie)
        Assert.True(category.AddDoc(enabled))
        Assert.True(category.Load())
        Assert.Equal({"M8A-" & key}, category.ToolsList.AsEnumerable().Select(Function(r) CStr(r("MNR"))).ToArray())

        ' The light tool matches the ERP's and the catalogue's STS against allocation rules.
        Dim light As New MM.clsToolLight(enabled)
        Assert.Equal({"M8A-" & key, "Drehhalter " & key}, {light.MNR, light.KTXT})
        Dim rules As New DataTable
        For Each column In Enumerable.Range(1, 20)
            rules.Columns.Add("STS" & column)
        Next
        rules.Rows.Add("3.", "anders")
        rules.Rows.Add("3.", key)
        Assert.Equal(1, light.Parse(rules))
        Assert.Equal(1, light.ParseLokal(rules))

        ' The extended tool lists its machines, the web view its dimensions, names and machines.
        Dim ext As New MM.clsToolExt(enabled, "", "de")
        Assert.Equal({"Hersteller " & key & "/Kategorie " & key}, ext.MachineList.AsEnumerable().Select(Function(r) r("Hersteller") & "/" & r("Kategorie")).ToArray())
        Dim web As New MM.clsToolWS(enabled, "", "de")
        Assert.Equal({"D=20", "X=35"}, web.DimensionData.Select(Function(p) p.Key & "=" & p.Value).ToArray())
        Assert.Equal("Drehhalter " & key, web.data.Document)
        Dim serialized As New Text.StringBuilder
        Using writer = System.Xml.XmlWriter.Create(serialized)
            Call New Runtime.Serialization.DataContractSerializer(GetType(MM.clsToolWS)).WriteObject(writer, web)
        End Using
        Assert.Contains("Hersteller " & key, serialized.ToString())
        Assert.Contains("Category " & key, serialized.ToString())

        ' The lists by state, and the catalogue set against the ERP.
        Dim disabledList As New MM.clsToolList(MM.ListTyp.Disabled, MM.DocumentReturnSelection.All)
        Assert.True(disabledList.Load())
        Assert.Contains(disabled, disabledList.ToolList.Select(Function(r) r.tblDocumentID))
        Assert.DoesNotContain(enabled, disabledList.ToolList.Select(Function(r) r.tblDocumentID))
        Dim allocated As New MM.clsToolList(MM.ListTyp.Allocated, MM.DocumentReturnSelection.All)
        Assert.True(allocated.Load())
        Assert.Contains(enabled, allocated.ToolList.Select(Function(r) r.tblDocumentID))
        Dim errors As New List(Of String)
        AddHandler allocated.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        Assert.True(allocated.LoadResultTable(), String.Join("; ", errors))
        Dim compared = allocated.tblResult.Single(Function(r) r.tblDocumentID = enabled)
        Assert.Equal({"Drehhalter " & key, "Drehhalter neu " & key}, {compared.KTXT_Katalog, compared.KTXT_DORVEREN})

        ' Taking the last tool out of the category takes the category off the machine.
        Assert.True(category.RemoveDoc(enabled))
        Assert.Equal(-1, category.SpezifikationSetKategorieID)
        Assert.Equal(0, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblSpezifikationSetKategorie WHERE tblSpezifikationSetKategorieID=@p0", ssk)))
    End Sub

    ''' <summary>A PNG of the given size, as the CAD export writes its pictures.</summary>
    Private Shared Function PngBytes(width As Integer, height As Integer) As Byte()
        Using picture As New Drawing.Bitmap(width, height), stream As New MemoryStream
            Using g = Drawing.Graphics.FromImage(picture)
                g.Clear(Drawing.Color.SteelBlue)
            End Using
            picture.Save(stream, Drawing.Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub ToolFilesFromBuffer_PicturesPreviewsAndZip()
        Dim key = MMSharedStandIns.NewKey()
        Dim mnr = "M5-" & key
        Dim allocID = MMSharedStandIns.AddAllocation("1.", key, "Halter " & key, "")
        Dim id = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, Category, Enabled, FK_tblSTSAllocationID, ToolDirection) VALUES (@p0, @p1, 'Massblatt', 1, @p2, @p3)",
                                         mnr, "Halter " & key, allocID, CInt(MM.enumToolDirection.Right))
        Dim theme = Insert("MMKatalog", "INSERT INTO tblTheme (Name, OverwriteThemeForFile) VALUES (@p0, 0)", "Theme " & key)
        Dim tool As New MM.clsTool(id, "", "de")

        ' The 3D export's pictures, zipped as the export leaves them, wait in the file buffer.
        Dim picturePath = Path.Combine(Path.GetTempPath(), mnr & "_R.png")
        File.WriteAllBytes(picturePath, PngBytes(500, 366))
        Dim zipped = File.ReadAllBytes(tool.ZipFileTmp(picturePath))
        Assert.Equal(File.ReadAllBytes(picturePath), tool.ExtractTmp(New MemoryStream(zipped)).ToArray())
        For Each subClass In {MM.tool.files.clsDefinition.SubFileClass.PictureColorRisikoColor, MM.tool.files.clsDefinition.SubFileClass.PictureGrayRisikoColor}
            SqlStandIn.Execute("MMKatalog", "INSERT INTO tblToolFileBuffer (MNR, CAD_Revision, CAD_Version, [File], Name, Extension, DocTyp, FileClass, FileSubClass, fk_tblThemeID, RevPflicht, GZipCompressed) VALUES (@p0, '', '', @p1, @p2, '.zip', @p3, @p4, @p5, @p6, 0, 0)",
                               mnr, zipped, mnr & "_" & CInt(subClass), CShort(OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture), CShort(MM.tool.files.clsDefinition.FileClass.Picture), CShort(subClass), theme)
        Next

        ' With them the complete set of 3D start templates, which settles the tool's solid to-do.
        For Each template In {MM.tool.files.clsDefinition.SubFileClass.Autodesk_Inventor, MM.tool.files.clsDefinition.SubFileClass.Dassault_Solid_Edge,
                              MM.tool.files.clsDefinition.SubFileClass.Dassault_Solidworks, MM.tool.files.clsDefinition.SubFileClass.Step_File}
            SqlStandIn.Execute("MMKatalog", "INSERT INTO tblToolFileBuffer (MNR, CAD_Revision, CAD_Version, [File], Name, Extension, DocTyp, FileClass, FileSubClass, fk_tblThemeID, RevPflicht, GZipCompressed) VALUES (@p0, '', '', @p1, @p2, '.stp', @p3, @p4, @p5, @p6, 0, 0)",
                               mnr, Text.Encoding.ASCII.GetBytes("ISO-10303-21; " & template), mnr & "_" & CInt(template), CShort(MM.clsToolBase.EnumDocumentType.TM_3DStartvorgabe), CShort(MM.tool.files.clsDefinition.FileClass.CADPresentation), CShort(template), theme)
        Next
        Assert.True(MM.clsSolidToDoDataRecord.AddNew("Halter " & key, mnr, "D" & key))
        Assert.True(MM.clsSolidToDoDataRecord.CeckExists(mnr))

        ' Taken over from the buffer into the tool's files.
        Dim errors As New List(Of String)
        Dim onError As MM.clsTool.ErrorOccurredEventHandler = Sub(e) errors.Add(e.GetFormattedErrorText())
        AddHandler MM.clsTool.ErrorOccurred, onError
        Dim taken = tool.UpdateFromFileBuffer(mnr, "", "")
        RemoveHandler MM.clsTool.ErrorOccurred, onError
        Assert.True(taken = 6, String.Join("; ", errors))
        Assert.Equal(0, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblToolFileBuffer WHERE MNR=@p0", mnr)))
        Assert.True(tool.Files.Exists_PictureColor_R.Exists)
        Assert.True(tool.Files.Exists_PictureGray_R.Exists)
        Assert.False(MM.clsSolidToDoDataRecord.CeckExists(mnr))

        ' The web and print-on-demand pictures were drawn on their templates.
        Assert.Equal({New Drawing.Size(250, 183), New Drawing.Size(189, 148), New Drawing.Size(189, 148)},
                     {tool.Files.File3DPictureWEB.Picture.Size, tool.Files.File3DPictureColorPoD.Picture.Size, tool.Files.File3DPictureGrayPoD.Picture.Size})

        ' From the drawing's original PNG: the thumbnail and the watermarked landscape preview.
        Assert.True(tool.Files.AddPNGOrig(New MemoryStream(PngBytes(1000, 700)), mnr & "_orig", ".png", "notThemeable"))
        Assert.True(tool.Files.LoadList(id))
        tool.RecreateDrawingPNG()
        Assert.True(tool.Files.LoadList(id))
        Assert.Equal({New Drawing.Size(240, 172), New Drawing.Size(1260, 891)}, {tool.Files.FilePreview_Thumb.Picture.Size, tool.Files.FilePreview.Picture.Size})
        Assert.Equal({mnr & "_PreviewThumb", mnr & "_Preview"}, {tool.Files.FilePreview_Thumb.Name, tool.Files.FilePreview.Name})
        File.Delete(picturePath)

        ' The DIN4000 archives, one added from a path and one from a stream, are found after a reload.
        Dim din4000 = Path.Combine(Path.GetTempPath(), mnr & "_DIN4000.zip")
        File.WriteAllBytes(din4000, {80, 75, 5, 6})
        Assert.True(tool.Files.AddZIP_DIN4000_SIMPLE(din4000, "notThemeable"))
        Using stream = File.OpenRead(din4000)
            Assert.True(tool.Files.AddZIP_DIN4000_DIN26100_stream(stream, mnr & "_DIN26100", ".zip", "notThemeable"))
        End Using
        Assert.True(tool.Files.LoadList(id))
        Assert.True(tool.Files.Exists_ZIP_DIN4000_SIMPLE.Exists And tool.Files.Exists_ZIP_DIN4000_DIN26100.Exists)
        File.Delete(din4000)
    End Sub

    <Fact>
    Public Sub DrawingFromBuffer_PdfToPngAndDrawingPages()
        Dim key = MMSharedStandIns.NewKey()
        Dim mnr = "M6-" & key
        Dim allocID = MMSharedStandIns.AddAllocation("1.", key, "Halter " & key, "")
        Dim id = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, Category, Enabled, FK_tblSTSAllocationID) VALUES (@p0, @p1, 'Massblatt', 1, @p2)", mnr, "Halter " & key, allocID)
        Insert("MMKatalog", "INSERT INTO tblTheme (Name) VALUES (@p0)", "Theme " & key)

        ' The drawing as the CAD export puts it into the file buffer (through the program's Add): the
        ' original PDF (landscape A4) and the same file marked as the tool's CAD drawing.
        Dim builder As New UglyToad.PdfPig.Writer.PdfDocumentBuilder
        Dim font = builder.AddStandard14Font(UglyToad.PdfPig.Fonts.Standard14Fonts.Standard14Font.Helvetica)
        Dim page = builder.AddPage(842, 595)
        page.DrawRectangle(New UglyToad.PdfPig.Core.PdfPoint(20, 20), 802, 555, 2)
        page.AddText("Zeichnung " & key, 24, New UglyToad.PdfPig.Core.PdfPoint(60, 520), font)
        Dim pdf = builder.Build()
        For Each kind In {New Short() {CShort(OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF), CShort(MM.tool.files.clsDefinition.FileClass._2D), CShort(MM.tool.files.clsDefinition.SubFileClass.DXF)},
                          New Short() {CShort(MM.clsToolBase.EnumDocumentType.TM_Werkzeugstamm), CShort(MM.tool.files.clsDefinition.FileClass.Graphic), CShort(MM.tool.files.clsDefinition.SubFileClass.CADDrawing)}}
            Assert.Equal(1, New MM.tool.files.clsToolFileBufferBase().Add(pdf, mnr & "_orig.PDF", ".PDF", CType(kind(0), OBREREN.Global.Enums.Definitions.Enums.DocTyp),
                CType(kind(1), MM.tool.files.clsDefinition.FileClass), CType(kind(2), MM.tool.files.clsDefinition.SubFileClass), "Theme " & key, False, False, "", "", mnr))
        Next

        ' Taking the drawing over renders the PDF to the original PNG and builds the catalogue
        ' PNG, the previews and the new PDF from it.
        Dim errors As New List(Of String)
        Dim onError As MM.clsTool.ErrorOccurredEventHandler = Sub(e) errors.Add(e.GetFormattedErrorText())
        AddHandler MM.clsTool.ErrorOccurred, onError
        Dim tool As New MM.clsTool(id, "", "de")
        Dim taken = tool.UpdateFromFileBuffer(mnr, "", "")
        RemoveHandler MM.clsTool.ErrorOccurred, onError
        Assert.True(taken = 2, String.Join("; ", errors))
        Dim original = tool.Files.FilePNGOrig.Picture
        Assert.True(original.Width > original.Height)
        Assert.Equal({New Drawing.Size(2000, 1414), New Drawing.Size(240, 172), New Drawing.Size(1260, 891)},
                     {tool.Files.FilePNG_PDF.Picture.Size, tool.Files.FilePreview_Thumb.Picture.Size, tool.Files.FilePreview.Picture.Size})
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(tool.Files.FilePDF.FileStream.ToArray(), 0, 4))

        ' The drawing page for a catalogue: as drawn, and turned upright for a portrait catalogue.
        Dim landscape = tool.GetDrawingPage()
        Dim portrait = tool.GetDrawingPagePortrait()
        Assert.True(landscape.Width > landscape.Height)
        Assert.Equal(New Drawing.Size(2000, 1414), landscape.Bricks.Single(Function(b) b.Image IsNot Nothing).Image.Size)
        Assert.True(portrait.Height > portrait.Width)
        Assert.Equal(New Drawing.Size(1414, 2000), portrait.Bricks.Single(Function(b) b.Image IsNot Nothing).Image.Size)
    End Sub

End Class

''' <summary>
''' Points part 003's settings (modObjects.AppSettings) at the SQL Server stand-in (catalogue, ERP copy
''' and PDM databases) and at a temporary export folder, and writes the ERP and allocation rows the
''' tool jobs start from.
''' </summary>
Friend Module MMSharedStandIns

    Friend ReadOnly ExportFolder As String = Path.Combine(Path.GetTempPath(), "mmshared-export-" & Process.GetCurrentProcess().Id)

    Private Function Connection(database As String) As String
        Return "Data Source=" & SqlStandIn.Server & ";Initial Catalog=" & database & ";User ID=" & SqlStandIn.User & ";Password=" & SqlStandIn.Password
    End Function

    Friend Sub Connect()
        Dim settings As New MM.clsMyAppSettings
        settings.OverrideKatalogConnectionString = Connection("MMKatalog")
        settings.OverrideDORVERENConnectionString = Connection("DORVEREN")
        settings.CompassServer = SqlStandIn.Server
        settings.CompassDB = "OBREREN_PSP2011"
        settings.CompassUser = SqlStandIn.User
        settings.CompassPassword = SqlStandIn.Password
        For Each folder In {"PDF", "DXF", "PNG", "3D", "3DGraphics", "Dimensions"}
            Directory.CreateDirectory(Path.Combine(ExportFolder, folder))
        Next
        settings.ExportFolder = ExportFolder
        settings.ExportFolder3D = Path.Combine(ExportFolder, "3D")
        settings.ExportFolder3DGraphics = Path.Combine(ExportFolder, "3DGraphics")
        settings.CADDimensionFolder = Path.Combine(ExportFolder, "Dimensions")
        MM.modObjects.AppSettings = New MM.clsAppSettingsWrapper("OBREREN.Tests.MMShared", settings)
    End Sub

    Friend Function NewKey() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>An STS allocation rule for class sts1 whose STS2 rule is sts2, with its name and comment.</summary>
    Friend Function AddAllocation(sts1 As String, sts2 As String, document As String, comment As String) As Integer
        Dim docID = Insert("MMKatalog", "INSERT INTO tblDocumentTranslation (de, en) VALUES (@p0, @p0)", document)
        Dim comID = Insert("MMKatalog", "INSERT INTO tblCommentTranslation (de, en) VALUES (@p0, @p0)", comment)
        Return Insert("MMKatalog", "INSERT INTO tblSTSAllocation (STS1, STS2, FK_tblDocumentTranslationID, FK_tblCommentTranslationID) VALUES (@p0, @p1, @p2, @p3)", sts1, sts2, docID, comID)
    End Function

    ''' <summary>An ERP article (DORVEREN tblArtikel) with the STS fields the allocation rules read.</summary>
    Friend Sub AddArticle(mnr As String, ktxt As String, sts1 As String, sts2 As String, sts7 As String, sts8 As String, sts13 As String)
        SqlStandIn.Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT, STSGroup, STS1, STS1_TEXT, STS2, STS2_TEXT, STS7, STS8, STS13) VALUES (@p0, @p1, 'Werkzeuge', @p2, 'Klasse', @p3, 'Typ', @p4, @p5, @p6)",
                           mnr, ktxt, sts1, sts2, sts7, sts8, sts13)
    End Sub

    ''' <summary>A machine (vendor, type and specification joined in tblSpezifikationTypHersteller); returns its ID.</summary>
    Friend Function AddMachine(key As String) As Integer
        Dim vendor = Insert("MMKatalog", "INSERT INTO tblHersteller (Hersteller) VALUES (@p0)", "Hersteller " & key)
        Dim typ = Insert("MMKatalog", "INSERT INTO tblTyp (Typ) VALUES (@p0)", "Typ " & key)
        Dim spec = Insert("MMKatalog", "INSERT INTO tblSpezifikation (Spezifikation) VALUES (@p0)", "Spezifikation " & key)
        Dim vendorTyp = Insert("MMKatalog", "INSERT INTO tblHerstellerTyp (Hersteller, Typ) VALUES (@p0, @p1)", vendor, typ)
        Return Insert("MMKatalog", "INSERT INTO tblSpezifikationTypHersteller (HerstellerTyp, Spezifikation) VALUES (@p0, @p1)", vendorTyp, spec)
    End Function

    ''' <summary>A new category given to a machine; returns the tblSpezifikationSetKategorie ID.</summary>
    Friend Function AddCategory(machine As Integer, name As String) As Integer
        Dim kategorieTyp = Insert("MMKatalog", "INSERT INTO tblKategorieTyp (Name) VALUES (@p0)", "Typ " & name)
        Dim kategorie = Insert("MMKatalog", "INSERT INTO tblKategorie (Typ, Kategorie) VALUES (@p0, @p1)", kategorieTyp, name)
        Return Insert("MMKatalog", "INSERT INTO tblSpezifikationSetKategorie (SpezifikationSet, Kategorie) VALUES (@p0, @p1)", machine, kategorie)
    End Function

End Module

''' <summary>
''' While alive, closes every message box the program opens on this thread (a WinForms timer ticks inside
''' the box's modal loop) and keeps its text, so a test never blocks on one and can tell what it said.
''' </summary>
Friend NotInheritable Class MessageBoxWatch
    Implements IDisposable

    Friend ReadOnly Texts As New List(Of String)
    Private ReadOnly _timer As New Windows.Forms.Timer With {.Interval = 200}

    Friend Sub New()
        AddHandler _timer.Tick, Sub()
                                    For Each box In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                        Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                        Texts.Add(If(text Is Nothing, box.Text, CStr(text.GetValue(box))))
                                        box.Close()
                                    Next
                                End Sub
        _timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class

''' <summary>
''' Acts on a window of the program once it is shown on this thread (a WinForms timer ticks inside its
''' modal loop), then closes it if the action left it open.
''' </summary>
Friend NotInheritable Class OpenWindow
    Implements IDisposable

    Private ReadOnly _timer As New Windows.Forms.Timer With {.Interval = 200}

    Private Sub New()
    End Sub

    Friend Shared Function WhenShown(Of T As Windows.Forms.Form)(action As Action(Of T)) As OpenWindow
        Dim watch As New OpenWindow
        AddHandler watch._timer.Tick, Sub()
                                          Dim form = Windows.Forms.Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                          If form Is Nothing Then Return
                                          watch._timer.Stop()
                                          action(form)
                                          If Not form.IsDisposed AndAlso form.Visible Then form.Close()
                                      End Sub
        watch._timer.Start()
        Return watch
    End Function

    ''' <summary>A key pressed on a control, as the user would.</summary>
    Friend Shared Sub PressKey(control As Windows.Forms.Control, key As Windows.Forms.Keys)
        GetType(Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New Windows.Forms.KeyEventArgs(key)})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class
