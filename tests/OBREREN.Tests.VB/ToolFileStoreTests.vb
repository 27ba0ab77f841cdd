Imports OBREREN.Global.Enums.Definitions
Imports MM = OBREREN.MediaManagement.MMShared

' A file stored for a tool (tool.files.clsToolFile) and read back, on the MMKatalog database of the
' SQL Server stand-in (127.0.0.1:14330, SQL login from SQLSTUB_USER / SQLSTUB_PASSWORD).
' Tests that set 003's modObjects.AppSettings share one collection, so they run one after the other.
<Collection("MMShared settings")>
Public Class ToolFileStoreTests

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    <Fact>
    Public Sub StepFileStoredForATool_IsReadBack()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim theme = "Theme " & key
        Execute("MMKatalog", "INSERT INTO tblTheme (Name) VALUES (@p0)", theme)
        Dim docID = CInt(Execute("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT) VALUES (@p0, @p1); SELECT SCOPE_IDENTITY()", "M" & key, "Tool " & key))
        Dim stepFile = Path.Combine(Path.GetTempPath(), key & ".stp")
        Dim content = Text.Encoding.ASCII.GetBytes("ISO-10303-21; " & key)
        File.WriteAllBytes(stepFile, content)

        Dim errors As New List(Of String)
        Dim files As New MM.tool.files.clsToolFile(theme)
        AddHandler files.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        Assert.True(files.LoadList(docID), String.Join("; ", errors))
        Assert.False(files.Exists_STEP.Exists)

        Assert.True(files.AddSTEP(stepFile, theme), String.Join("; ", errors))
        Assert.True(files.LoadList(docID), String.Join("; ", errors))

        Assert.True(files.Exists_STEP.Exists)
        Dim stored = files.FileSTEP_Solid
        Assert.NotNull(stored)
        Assert.Equal(content, stored.FileStream.ToArray())
        Assert.Equal(docID, stored.fk_tblDocumentID)
        Assert.Equal(Enums.DocTyp.STEP_2DView, CType(stored.DocTyp, Enums.DocTyp))

        ' The listing with theme names; a new entry keeps the file name without its folder.
        Dim extended As New MM.tool.files.clsToolFileExtended(theme)
        Assert.True(extended.Load(docID))
        Dim listed = extended.tblToolFileExtended.Single()
        Assert.Equal({key & ".stp", theme}, {listed.FileName, listed.ThemeName})
        File.Delete(stepFile)
    End Sub

End Class
