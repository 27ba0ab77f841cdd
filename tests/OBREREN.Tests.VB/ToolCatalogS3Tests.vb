Imports System.Runtime.Serialization
Imports MM = OBREREN.MediaManagement.MMShared
Imports S3 = OBREREN.MediaManagement.MMShared.ToolCatalogS3

' The schema-3 tool catalogue (ToolCatalogS3) built through its own AddNew/Save on the MMKatalog
' database of the SQL Server stand-in, loaded as a joined table, filtered down to the tools of a
' step-3 entry and exported as the web-service contract (clsToolCatalogWS).
<Collection("MMShared settings")>
Public Class ToolCatalogS3Tests

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    <Fact>
    Public Sub Schema3Catalog_BuiltJoinedFilteredAndExported()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim dimID = Insert("MMKatalog", "INSERT INTO tblDimensioning (Comment, Dimensioning) VALUES (@p0, @p1)", "Bohrer " & key, "D1;L1")
        Dim kt1 = Insert("MMKatalog", "INSERT INTO tblKategorieTranslation (de, en) VALUES (@p0, @p1)", "Bohren " & key, "Drilling " & key)
        Dim kt2 = Insert("MMKatalog", "INSERT INTO tblKategorieTranslation (de, en) VALUES (@p0, @p1)", "Spiralbohrer " & key, "Twist drill " & key)
        Dim dt = Insert("MMKatalog", "INSERT INTO tblDocumentTranslation (de, en) VALUES (@p0, @p1)", "Bohrer " & key, "Drill " & key)
        Dim sal = Insert("MMKatalog", "INSERT INTO tblSTSAllocation (FK_tblDocumentTranslationID) VALUES (@p0)", dt)
        For Each tool In {({"M", "VHM"}), ({"H", "HSS"})}
            Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, STS3, FK_tblDimensioningID, FK_tblSTSAllocationID, Dimension, Category, Enabled, Created) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 'Massblatt', 1, @p6)",
                   tool(0) & key, "Bohrer " & tool(1) & " " & key, tool(1) & key, dimID, sal, "D1=8;L1=79", Date.Now)
        Next

        Dim errors As New List(Of String)
        Dim catalog As New S3.clsToolCatalogS3(S3.clsDefinition.CatalogSchema.WSW, "de", "")
        AddHandler catalog.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())

        ' Steps 1-3 written through the catalogue's own step objects; step 3 gets its STS filter by Save.
        Dim id1 = catalog.Step1.AddNew("Bohren " & key, kt1, S3.clsDefinition.CatalogSchema.WSW)
        Dim id2 = catalog.Step2.AddNew("Spiralbohrer " & key, id1, kt2, dimID)
        Dim id3 = catalog.Step3.AddNew("VHM " & key, id2, dt)
        Assert.True(id1 > 0 AndAlso id2 > 0 AndAlso id3 > 0, String.Join("; ", errors))
        Assert.True(catalog.Step3.Load(id3), String.Join("; ", errors))
        catalog.Step3.STS3 = "VHM" & key
        Assert.True(catalog.Step3.Save(), String.Join("; ", errors))

        ' The joined table was reloaded by DataChanged and holds levels 1 to 3 in one row.
        Dim row = catalog.tblPCS3Complete.Select("tblPCS3Step3ID=" & id3).Single()
        Assert.Equal(New Object() {id1, "Bohren " & key, id2, "Spiralbohrer " & key, "VHM " & key, "VHM" & key},
                     New Object() {row("tblPCS3Step1ID"), row("Name"), row("tblPCS3Step2ID"), row("Name1"), row("Name2"), row("STS3")})

        ' Step 4: of the tools with the step-2 dimensioning, only the one whose STS3 matches.
        Assert.True(catalog.Step4.LoadList(id3), String.Join("; ", errors))
        Assert.Equal({"M" & key}, catalog.Step4.tblDocument.AsEnumerable().Select(Function(r) CStr(r("MNR"))).ToArray())

        ' The web-service object carries the same four levels through its data contract.
        Dim ws As New S3.clsToolCatalogWS(S3.clsDefinition.CatalogSchema.WSW, "de", "")
        AddHandler ws.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        ws.Load()
        Assert.True(ws.Step1.ContainsKey("Bohren " & key), String.Join("; ", errors))
        Assert.True(ws.Step2.ContainsKey("Spiralbohrer " & key), String.Join("; ", errors))
        Assert.True(ws.Step3.ContainsKey("VHM " & key), String.Join("; ", errors))
        Assert.True(ws.Step4.ContainsKey("VHM " & key), String.Join("; ", errors))
        Using stream As New MemoryStream
            Call New DataContractSerializer(GetType(S3.clsToolCatalogWS)).WriteObject(stream, ws)
            Dim xml = Text.Encoding.UTF8.GetString(stream.ToArray())
            Assert.Contains("M" & key, xml)
            Assert.DoesNotContain("H" & key, xml)
        End Using
    End Sub

    <Fact>
    Public Sub Step3ByLanguage_KeepsOnlyEntriesWithAMatchingTool()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim dimID = Insert("MMKatalog", "INSERT INTO tblDimensioning (Comment, Dimensioning) VALUES (@p0, @p1)", "Fraeser " & key, "D1;L1")
        Dim sal = Insert("MMKatalog", "INSERT INTO tblSTSAllocation (FK_tblDocumentTranslationID) VALUES (@p0)", Insert("MMKatalog", "INSERT INTO tblDocumentTranslation (de) VALUES (@p0)", "Fraeser"))
        Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, STS3, FK_tblDimensioningID, FK_tblSTSAllocationID, Dimension, Category, Enabled, Created) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 'Massblatt', 1, @p6)",
               "M" & key, "Fraeser " & key, "VHM" & key, dimID, sal, "D1=8;L1=63", Date.Now)

        Dim errors As New List(Of String)
        Dim step3 As New S3.clsStep3Main(S3.clsDefinition.CatalogSchema.OBTAVEX)
        AddHandler step3.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        Dim id1 = New S3.clsStep1Main(S3.clsDefinition.CatalogSchema.OBTAVEX).AddNew("Fraesen " & key, -1, S3.clsDefinition.CatalogSchema.OBTAVEX)
        Dim id2 = New S3.clsStep2Main(S3.clsDefinition.CatalogSchema.OBTAVEX).AddNew("Schaftfraeser " & key, id1, -1, dimID)
        Dim withTool = step3.AddNew("VHM " & key, id2, -1)
        Dim withoutTool = step3.AddNew("CBN " & key, id2, -1)
        For Each entry In {({withTool, "VHM" & key}), ({withoutTool, "CBN" & key})}
            Assert.True(step3.Load(CInt(entry(0))))
            step3.STS3 = CStr(entry(1))
            Assert.True(step3.Save(), String.Join("; ", errors))
        Next

        ' Without a language every entry of the parameter set is listed ...
        Assert.True(step3.LoadList(id2), String.Join("; ", errors))
        Assert.Equal({withTool, withoutTool}, step3.tblPCS3Step3.Select(Function(r) r.tblPCS3Step3ID).OrderBy(Function(i) i).ToArray())
        ' ... for a language only those that a tool of the set matches.
        Assert.True(step3.LoadList("de", id2), String.Join("; ", errors))
        Assert.Equal({withTool}, step3.tblPCS3Step3.Select(Function(r) r.tblPCS3Step3ID).ToArray())
    End Sub

End Class
