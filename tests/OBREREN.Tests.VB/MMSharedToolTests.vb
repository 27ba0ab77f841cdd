Imports OBREREN.MediaManagement.MMShared

' A catalogue tool (tblDocument with its STS allocation and document name) loaded by MNR and found
' by KTXT, on the MMKatalog database of the SQL Server stand-in.
<Collection("MMShared settings")>
Public Class MMSharedToolTests

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    <Fact>
    Public Sub Tool_LoadedByMnr_FoundByKtxt()
        Dim mnr = "M1-" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim ktxt = "Bohrhalter " & mnr
        Dim nameId = SqlStandIn.Execute("MMKatalog", "INSERT INTO tblDocumentTranslation (de) VALUES (@p0); SELECT CAST(SCOPE_IDENTITY() AS int)", "Bohrhalter")
        Dim stsId = SqlStandIn.Execute("MMKatalog", "INSERT INTO tblSTSAllocation (FK_tblDocumentTranslationID) VALUES (@p0); SELECT CAST(SCOPE_IDENTITY() AS int)", nameId)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, Category, FK_tblSTSAllocationID, Enabled) VALUES (@p0, @p1, 'Massblatt', @p2, 1)", mnr, ktxt, stsId)

        Dim tool As New clsTool(mnr, "", "de")
        Assert.Equal(mnr, tool.MNR)
        Assert.Equal(ktxt, tool.KTXT)
        Assert.Equal("Bohrhalter", tool.Document)

        Dim found = clsToolBase.SearchKTXT(ktxt)
        Assert.Equal({mnr}, found.Select(Function(r) r.MNR).ToArray())
        Assert.Empty(clsToolBase.SearchKTXT(ktxt & "-nicht-vorhanden"))
    End Sub

End Class
