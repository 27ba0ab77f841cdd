Imports MM = OBREREN.MediaManagement.MMShared

' The five-level tool catalogue (ToolCatalog) loaded from rows the test writes on the MMKatalog
' database of the SQL Server stand-in (127.0.0.1:14330, SQL login from SQLSTUB_USER / SQLSTUB_PASSWORD).
' Tests that set 003's modObjects.AppSettings share one collection, so they run one after the other.
<Collection("MMShared settings")>
Public Class ToolCatalogTests

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    <Fact>
    Public Sub FiveLevels_JoinedAndToolsFilteredBySTS()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim dimID = Insert("MMKatalog", "INSERT INTO tblDimensioning (Comment, Dimensioning) VALUES (@p0, @p1)", "Fraeser " & key, "D1;L1")
        Dim mainID = Insert("MMKatalog", "INSERT INTO tblPCMainCategory (Name, SchemaType) VALUES (@p0, 0)", "Main " & key)
        Dim toolCatID = Insert("MMKatalog", "INSERT INTO tblPCToolCategory (Name, fk_tblPCMainCategoryID) VALUES (@p0, @p1)", "Tools " & key, mainID)
        Dim subID = Insert("MMKatalog", "INSERT INTO tblPCToolSubCategory (Name, fk_tblPCToolCategoryID, fk_tblDimensioningID) VALUES (@p0, @p1, @p2)", "Sub " & key, toolCatID, dimID)
        Dim step4ID = Insert("MMKatalog", "INSERT INTO tblPCStep4STS (Name, fk_tblPCToolSubCategoryID, STS2) VALUES (@p0, @p1, @p2)", "STS " & key, subID, "FR" & key)
        Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, STS2, FK_tblDimensioningID, Enabled, Created) VALUES (@p0, @p1, @p2, @p3, 1, @p4)", "M" & key, "Fraeser " & key, "FR" & key, dimID, Date.Now)
        Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, STS2, FK_tblDimensioningID, Enabled, Created) VALUES (@p0, @p1, @p2, @p3, 1, @p4)", "B" & key, "Bohrer " & key, "BO" & key, dimID, Date.Now)

        Dim errors As New List(Of String)
        Dim catalog As New MM.ToolCatalog.clsToolCatalog(MM.ToolCatalog.clsDefinition.CatalogSchema.MachinigCloud, "de", "")
        AddHandler catalog.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        catalog.LoadList()

        ' Levels one to four, joined into one flat row.
        Dim row = catalog.tblPCComplete.Select("tblPCStep4STSID=" & step4ID).Single()
        Assert.Equal(New Object() {mainID, "Main " & key, toolCatID, "Tools " & key, subID, "Sub " & key, "STS " & key},
                     New Object() {row("tblPCMainCategoryID"), row("Name"), row("tblPCToolCategoryID"), row("Name1"), row("tblPCToolSubCategoryID"), row("Name2"), row("Name3")})

        ' Level five: of the tools with the sub-category's dimensioning, only the one whose STS2 matches.
        Assert.True(catalog.Step5.LoadList(step4ID), String.Join("; ", errors))
        Assert.Equal({"M" & key}, catalog.Step5.tblDocument.AsEnumerable().Select(Function(r) CStr(r("MNR"))).ToArray())
    End Sub

End Class
