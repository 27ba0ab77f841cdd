Imports OBREREN.MediaManagement.MMShared

' M1: a catalogue tool (tblDocument with its STS allocation and document name) loaded by MNR and found
' by KTXT, on the MMKatalog database of the SQL Server stand-in.
<Collection("MMShared settings")>
Public Class MMSharedToolTests

    Public Sub New()
        MMSharedCatalog.Connect()
    End Sub

    <Fact>
    Public Sub M1_Tool_LoadedByMnr_FoundByKtxt()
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

''' <summary>
''' Points part 003's settings (modObjects.AppSettings) at the MMKatalog database of the SQL Server stand-in.
''' </summary>
Friend Module MMSharedCatalog
    Friend Sub Connect()
        Dim settings As New clsMyAppSettings
        settings.OverrideKatalogConnectionString = "Data Source=" & SqlStandIn.Server & ";Initial Catalog=MMKatalog;User ID=" & SqlStandIn.User & ";Password=" & SqlStandIn.Password
        ' clsTool keeps the ERP connection of its first use for the whole process, so every test points it at the stand-in.
        settings.OverrideDORVERENConnectionString = "Data Source=" & SqlStandIn.Server & ";Initial Catalog=DORVEREN;User ID=" & SqlStandIn.User & ";Password=" & SqlStandIn.Password
        OBREREN.MediaManagement.MMShared.modObjects.AppSettings = New clsAppSettingsWrapper("OBREREN.Tests.MMShared", settings)
    End Sub
End Module
