Imports MM = OBREREN.MediaManagement.MMShared

' API credentials (API.clsAPIBase) written, read back, changed and deleted in tblApi on the
' MMKatalog database of the SQL Server stand-in.
<Collection("MMShared settings")>
Public Class ApiCredentialTests

    Public Sub New()
        ' Each instance connects the shared settings before it touches tblApi.
        MMSharedStandIns.Connect()
    End Sub

    <Fact>
    Public Sub Credentials_AddedLoadedUpdatedDeleted()
        ' Ten hex characters from a new GUID make the user name, password and URL unique, so rows
        ' left by other runs cannot match.
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim errors As New List(Of String)
        Dim api As New MM.API.clsAPIBase
        ' Errors raised by the class are collected and put into the first assertion's message, so
        ' a failed Add shows its cause.
        AddHandler api.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())

        ' Add returns the new tblApiID; a value above zero means the row was stored.
        Dim id = api.Add("user" & key, "pw" & key, True, "https://catalog.example/api/" & key)
        Assert.True(id > 0, String.Join("; ", errors))

        Dim loaded As New MM.API.clsAPIBase
        Assert.True(loaded.Load(id))
        ' Comparing one array checks all five loaded fields in a single assertion.
        Assert.Equal(New Object() {id, "user" & key, "pw" & key, True, "https://catalog.example/api/" & key},
                     New Object() {loaded.tblApiID, loaded.UserName, loaded.Password, loaded.DirectAuthentication, loaded.UrlBasePath})

        loaded.Password = "neu" & key
        loaded.DirectAuthentication = False
        Assert.True(loaded.Update())
        ' The values are read back from tblApi itself, so Update is checked against the database,
        ' not against the object.
        Assert.Equal(New Object() {"neu" & key, False}, {Execute("MMKatalog", "SELECT Password FROM tblApi WHERE tblApiID=@p0", id),
                                                          CBool(Execute("MMKatalog", "SELECT DirectAuthentication FROM tblApi WHERE tblApiID=@p0", id))})

        Assert.True(loaded.Delete())
        ' After Delete, the object holds -1 as its ID.
        Assert.Equal(-1, loaded.tblApiID)
        Assert.Equal(0, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblApi WHERE tblApiID=@p0", id)))
        ' Nothing loaded any more: a second delete is refused.
        Assert.False(loaded.Delete())
    End Sub

    <Fact>
    Public Sub IncompleteCredentials_AreNotStored()
        Dim before = CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblApi"))
        Dim api As New MM.API.clsAPIBase
        ' An empty password makes Add return 0, and the row count taken before shows that nothing
        ' was written.
        Assert.Equal(0, api.Add("user", "", False, "https://catalog.example/api"))
        Assert.Equal(before, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblApi")))
    End Sub

End Class
