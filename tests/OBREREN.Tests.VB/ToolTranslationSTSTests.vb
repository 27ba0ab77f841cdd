Imports OBREREN.Global.Enums.Definitions
Imports MM = OBREREN.MediaManagement.MMShared

' STS translations (tool.translations.clsToolTranslationSTS): an STS pattern in tblSTSAllocation
' linked to its document translation, changed, copied, unlinked and deleted on the MMKatalog database
' of the SQL Server stand-in; the list shows each allocation with its German texts.
<Collection("MMShared settings")>
Public Class ToolTranslationSTSTests

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    Private Shared Function Listed(sts As MM.tool.translations.clsToolTranslationSTS, description As String) As DataRow
        Return sts.tblSTSAllocation.AsEnumerable().SingleOrDefault(Function(r) r("Description").ToString() = description)
    End Function

    <Fact>
    Public Sub Allocation_LinkedChangedCopiedAndDeleted()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim docID = Insert("MMKatalog", "INSERT INTO tblDocumentTranslation (de, en) VALUES (@p0, @p1)", "Schaftfräser " & key, "End mill " & key)
        Dim comID = Insert("MMKatalog", "INSERT INTO tblCommentTranslation (de, en) VALUES (@p0, @p1)", "mit Radius " & key, "with radius " & key)

        Dim errors As New List(Of String)
        Dim sts As New MM.tool.translations.clsToolTranslationSTS
        AddHandler sts.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        AddHandler CType(sts, MM.tool.translations.clsToolTranslationSTSBase).ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())

        ' A new allocation appears in the list at once (DataChanged reloads it).
        Dim id = sts.Add("SF " & key)
        Assert.True(id > 0, String.Join("; ", errors))
        Assert.NotNull(Listed(sts, "SF " & key))

        ' Pattern and links saved; the list carries the German texts of the links.
        Assert.True(sts.Load(id), String.Join("; ", errors))
        sts.STS1 = "SF"
        sts.STS2 = "R" & key
        sts.FK_tblDocumentTranslationID = docID
        sts.FK_tblCommentTranslationID = comID
        Assert.True(sts.Update(), String.Join("; ", errors))
        Dim row = Listed(sts, "SF " & key)
        Assert.Equal(New Object() {"SF", "R" & key, "Schaftfräser " & key, "mit Radius " & key}, {row("STS1"), row("STS2"), row("Document"), row("Comment")})

        ' One STS slot and the description changed in the database only.
        Assert.True(sts.UpdateSTSField("VHM", Enums.STSFields.STS3), String.Join("; ", errors))
        Assert.True(sts.UpdateDescriptionField("SF neu " & key), String.Join("; ", errors))
        Assert.Equal("VHM", Listed(sts, "SF neu " & key)("STS3"))

        ' A plain copy keeps the pattern and the document link but not the comment link.
        Assert.True(sts.Copy("SF Kopie " & key, False), String.Join("; ", errors))
        Dim copy = Listed(sts, "SF Kopie " & key)
        Assert.Equal(New Object() {"SF", "R" & key, "Schaftfräser " & key, DBNull.Value}, {copy("STS1"), copy("STS2"), copy("Document"), copy("Comment")})
        ' An advanced copy takes the comment link too; a link that was never set stays NULL.
        Assert.True(sts.Copy("SF Kopie2 " & key, True), String.Join("; ", errors))
        Assert.Equal("mit Radius " & key, Listed(sts, "SF Kopie2 " & key)("Comment"))
        Assert.IsType(Of DBNull)(Execute("MMKatalog", "SELECT FK_tblDescription3TranslationID FROM tblSTSAllocation WHERE Description=@p0", "SF Kopie2 " & key))

        ' Unlinking the comment, then deleting the allocation.
        Assert.True(sts.DeleteForeignKeys(MM.tool.translations.clsToolTranslationSTSBase.ForeignKeys.FK_tblCommentTranslationID), String.Join("; ", errors))
        Assert.Equal(DBNull.Value, Listed(sts, "SF neu " & key)("Comment"))
        Assert.True(sts.Delete(), String.Join("; ", errors))
        Assert.Null(Listed(sts, "SF neu " & key))
        Assert.NotNull(Listed(sts, "SF Kopie " & key))
    End Sub

End Class
