Imports MM = OBREREN.MediaManagement.MMShared

' The CAD-export analysis (tool.files.clsToolCadExport.AnalyzeDimensions) over a folder of
' exported drawing PDFs: each name MNR_Doc_Version is split, its KTXT read from the ERP database
' (DORVEREN on the SQL Server stand-in), the catalogue tool looked up (MMKatalog) and the matching
' DXF and PNG found in their folders.
<Collection("MMShared settings")>
Public Class ToolCadExportTests

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    <Fact>
    Public Sub ExportedDrawings_MatchedWithErpCatalogueAndFiles()
        ' The ten-character key makes the MNR and KTXT values unique to this run, so rows left
        ' from earlier runs cannot break the Single lookups.
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim root = Path.Combine(Path.GetTempPath(), "cadexport" & key)
        Dim pdfDir = Directory.CreateDirectory(Path.Combine(root, "PDF")).FullName
        Dim dxfDir = Directory.CreateDirectory(Path.Combine(root, "DXF")).FullName
        Dim pngDir = Directory.CreateDirectory(Path.Combine(root, "PNG")).FullName
        Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT) VALUES (@p0, @p1)", "M" & key, "VHM-Fraeser D8 " & key)
        Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT) VALUES (@p0, @p1)", "N" & key, "Bohrer D10 " & key)
        ' Builds the chain a catalogue tool needs: a translation row, an allocation pointing to
        ' it, then the document pointing to the allocation; SCOPE_IDENTITY returns each new ID as
        ' a number, hence CInt.
        Dim sal = CInt(Execute("MMKatalog", "INSERT INTO tblSTSAllocation (FK_tblDocumentTranslationID) VALUES (@p0); SELECT SCOPE_IDENTITY()",
                               CInt(Execute("MMKatalog", "INSERT INTO tblDocumentTranslation (de) VALUES (@p0); SELECT SCOPE_IDENTITY()", "Fraeser"))))
        Dim toolID = CInt(Execute("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, FK_tblSTSAllocationID, Enabled) VALUES (@p0, @p1, @p2, 1); SELECT SCOPE_IDENTITY()",
                                  "M" & key, "VHM-Fraeser D8 " & key, sal))
        ' A PDF whose name is not MNR_Doc_Version is passed over.
        For Each name In {"M" & key & "_Z01_B.PDF", "N" & key & "_Z02_.PDF", "Notiz.PDF", "Thumbs.db"}
            File.WriteAllText(Path.Combine(pdfDir, name), "x")
        Next
        ' Only M gets a DXF and only N gets a PNG, so each result row has one file found and one
        ' left null.
        File.WriteAllText(Path.Combine(dxfDir, "M" & key & "_Z01_B.DXF"), "x")
        File.WriteAllText(Path.Combine(pngDir, "N" & key & "_Z02_.PNG"), "x")

        Dim export As New MM.tool.files.clsToolCadExport
        Dim progress As New List(Of Integer)
        AddHandler export.AnalyzeProgress, Sub(p) progress.Add(p)
        ' Files are sorted by name so they are analysed in a fixed order.
        export.AnalyzeDimensions(New DirectoryInfo(pdfDir).GetFiles().OrderBy(Function(f) f.Name).ToArray(), dxfDir, pngDir)

        ' Progress is reported once per matching drawing, 1 and 2, so Notiz.PDF and Thumbs.db add
        ' no steps.
        Assert.Equal({1, 2}, progress.ToArray())
        Dim inCatalogue = export.CadExport.Single(Function(r) r.MNR = "M" & key)
        ' The M drawing is in the catalogue: Katalog is True, tblDocumentID is the inserted tool's
        ' ID, and its PNG is null.
        Assert.Equal(New Object() {"Z01", "B", "VHM-Fraeser D8 " & key, True, toolID, "M" & key & "_Z01_B.DXF", True},
                     {inCatalogue.Doc, inCatalogue.Version, inCatalogue.KTXT, inCatalogue.Katalog, inCatalogue.tblDocumentID, inCatalogue.DXFFile, inCatalogue.IsPNGFileNull()})
        Dim notInCatalogue = export.CadExport.Single(Function(r) r.MNR = "N" & key)
        ' The empty part after "_Z02_" gives a null Version; N is not in the catalogue and has
        ' only a PNG.
        Assert.Equal(New Object() {"Z02", True, "Bohrer D10 " & key, False, True, "N" & key & "_Z02_.PNG"},
                     {notInCatalogue.Doc, notInCatalogue.IsVersionNull(), notInCatalogue.KTXT, notInCatalogue.Katalog, notInCatalogue.IsDXFFileNull(), notInCatalogue.PNGFile})
        Directory.Delete(root, True)
    End Sub

End Class
