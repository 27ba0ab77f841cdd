Imports OBREREN.Global.ToolBox.Dorveren.Artikel
Imports OBREREN.Global.ToolBox.Dorveren.DorverenDefinition
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.Global.ToolBox.Settings

' The article master in DORVEREN (tblArtikel, tblArtikelOBTAVEX) read by DorverenArtikel and
' DorverenArtikelBase (part 002) over the SQL Server stand-in, with the connection string that the
' settings (SettingsSQL, SQL login) build.
Public Class ToolBoxArticleMasterTests

    ''' <summary>
    ''' The connection string is built the same way the program builds it from its settings, with
    ''' SQL login. A password passed in replaces the configured one, so a test can make the login
    ''' fail.
    ''' </summary>
    Private Shared Function Connection(Optional password As String = Nothing) As String
        Return New SettingsSQL With {.Server = SqlStandIn.Server, .Database = "DORVEREN", .User = SqlStandIn.User,
                                     .Password = If(password, SqlStandIn.Password), .AuthTyp = SettingsDefinition.SqlAuthType.SQL}.ConnectionString
    End Function

    Private Shared Function NewKey() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    <Fact>
    Public Sub ArticlesAreListedSearchedAndLookedUp()
        Dim key = NewKey()
        ' The B row fills every field that DorverenArtikelBase.Load is checked for below; the A
        ' row gets only MNR and KTXT.
        SqlStandIn.Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT, STS1, Gewicht, SETFLAG, CREATEDATE, Eigenfertigung) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                           "B" & key, "Bohrer " & key, "bo", 1.25D, 90, New Date(2024, 3, 5), True)
        SqlStandIn.Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT) VALUES (@p0, @p1)", "A" & key, "Fraeser " & key)

        Dim artikel As New DorverenArtikel(Company.OBREREN, Connection())

        Assert.True(artikel.LoadList())
        Dim listed = artikel.tblArtikel.Select(Function(r) r.MNR).ToList()
        ' With the same key, "A" & key sorts before "B" & key, so comparing their positions checks
        ' the order by MNR. Rows from other runs may lie between them.
        Assert.True(listed.IndexOf("A" & key) >= 0 AndAlso listed.IndexOf("A" & key) < listed.IndexOf("B" & key), "ordered by MNR")

        ' Single also asserts that exactly one article has this KTXT, which the random key
        ' ensures.
        Dim found = artikel.Search(Artikel_Search.SearchForKTXT, "Bohrer " & key)
        Assert.Equal("B" & key, found.Single().MNR)
        Assert.Equal("Fraeser " & key, artikel.Search(Artikel_Search.SearchForMNR, "A" & key).Single().KTXT)

        Assert.True(artikel.Exist_MNR("A" & key))
        Assert.True(artikel.Exist_KTXT("Bohrer " & key))
        Assert.Equal("B" & key, artikel.Get_MNR_For_KTXT("Bohrer " & key))
        Assert.Equal("Fraeser " & key, artikel.Get_KTXT_For_MNR("A" & key))

        ' Clear empties the table that LoadList filled.
        artikel.Clear()
        Assert.Equal(0, artikel.tblArtikel.Count)

        Dim one As New DorverenArtikelBase(Connection())
        Assert.True(one.Load("B" & key))
        Assert.Equal("Bohrer " & key, one.KTXT)
        Assert.Equal("bo", one.STS1)
        ' Gewicht was written as Decimal 1.25 and is compared as a Double.
        Assert.Equal(1.25, one.Gewicht)
        Assert.Equal(90, one.SETFLAG)
        Assert.Equal(New Date(2024, 3, 5), one.CreateDate)
        Assert.True(one.Eigenfertigung)
    End Sub

    <Fact>
    Public Sub CompanyObtavexReadsItsOwnTable()
        Dim key = NewKey()
        ' Both rows go into the OBTAVEX table only: O has SETFLAG 90 and P has SETFLAG 10.
        SqlStandIn.Execute("DORVEREN", "INSERT INTO tblArtikelOBTAVEX (MNR, KTXT, SETFLAG) VALUES (@p0, @p1, 90)", "O" & key, "Gewindebohrer " & key)
        SqlStandIn.Execute("DORVEREN", "INSERT INTO tblArtikelOBTAVEX (MNR, KTXT, SETFLAG) VALUES (@p0, @p1, 10)", "P" & key, "Senker " & key)

        Dim obtavex As New DorverenArtikel(Company.OBTAVEX, Connection())
        Assert.True(obtavex.Exist_MNR("O" & key))
        Assert.Equal("Gewindebohrer " & key, obtavex.Get_KTXT_For_MNR("O" & key))
        ' A reader built for OBREREN looks in tblArtikel and does not see the OBTAVEX row.
        Assert.False(New DorverenArtikel(Company.OBREREN, Connection()).Exist_MNR("O" & key))

        ' The obsolete overload's SETFLAG_90 filter keeps only the rows with SETFLAG 90.
#Disable Warning BC40000
        Assert.True(obtavex.LoadList(Artikel_LoadFilter.SETFLAG_90))
#Enable Warning BC40000
        ' P has SETFLAG 10, so the filtered list must hold O and leave P out.
        Dim listed = obtavex.tblArtikel.Select(Function(r) r.MNR).ToList()
        Assert.Contains("O" & key, listed)
        Assert.DoesNotContain("P" & key, listed)
    End Sub

    <Fact>
    Public Sub UnknownArticleGivesEmptyResultsAndLoadResetsTheProperties()
        Dim key = NewKey()
        ' The C row gives the single-article loader a successful Load first, so the failed Load
        ' after it shows whether the properties are reset.
        SqlStandIn.Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT, SETFLAG) VALUES (@p0, @p1, 90)", "C" & key, "Reibahle " & key)
        Dim artikel As New DorverenArtikel(Company.OBREREN, Connection())

        ' Unknown keys give False, "" or an empty list rather than an exception.
        Assert.False(artikel.Exist_MNR("X" & key))
        Assert.False(artikel.Exist_KTXT("nichts " & key))
        Assert.Equal("", artikel.Get_KTXT_For_MNR("X" & key))
        Assert.Equal("", artikel.Get_MNR_For_KTXT("nichts " & key))
        Assert.Equal(0, artikel.Search(Artikel_Search.SearchForMNR, "X" & key).Count)

        ' A failed Load leaves the defaults, not the previous article's values.
        Dim one As New DorverenArtikelBase(Connection())
        Assert.True(one.Load("C" & key))
        Assert.False(one.Load("X" & key))
        Assert.Equal("", one.KTXT)
        ' A failed Load resets SETFLAG to -1, not to the 90 loaded for C.
        Assert.Equal(-1, one.SETFLAG)
    End Sub

    <Fact>
    Public Sub FailedLoginIsThrownAsErrorArgsExceptionWithTheValue()
        ' The wrong password "falsch" makes opening the connection fail on the first query.
        Dim artikel As New DorverenArtikel(Company.OBREREN, Connection("falsch"))

        ' The failure comes back wrapped: the SqlException becomes InnerException, and
        ' FriendlyErrorText names the MNR that was looked up.
        Dim ex = Assert.Throws(Of ErrorArgsException)(Function() artikel.Exist_MNR("M4711"))
        Assert.Contains("M4711", ex.FriendlyErrorText)
        Assert.IsAssignableFrom(Of SqlClient.SqlException)(ex.InnerException)
        ' The single-article loader wraps the failed login the same way.
        Assert.Throws(Of ErrorArgsException)(Function() New DorverenArtikelBase(Connection("falsch")).Load("M4711"))
    End Sub

End Class
