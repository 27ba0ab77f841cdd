Imports OBREREN.MediaManagement.Params.Parser

' Parser.Parse(MNR) and GetMNRforKTXT against DORVEREN and the catalogue (SQL Server stand-in).
Public Class ParserDatabaseTests

    ''' <summary>
    ''' The first four arguments reach DORVEREN and the last four reach MMKatalog, both on the same
    ''' server with the same login.
    ''' </summary>
    Private Shared Function NewParser() As Parser
        Return New Parser(Server, "DORVEREN", User, Password, Server, "MMKatalog", User, Password)
    End Function

    ''' <summary>
    ''' Inserts the dimensioning row and reads its identity back with SCOPE_IDENTITY in the same
    ''' batch. It then allocates that row to the given STS1 value, and the returned id is what Parse
    ''' is expected to report.
    ''' </summary>
    Private Shared Function AddDimensioning(comment As String, dimensioning As String, sts1 As String) As Integer
        Dim id = CInt(Execute("MMKatalog", "INSERT INTO tblDimensioning (Comment, Dimensioning) VALUES (@p0, @p1); SELECT SCOPE_IDENTITY()", comment, dimensioning))
        Execute("MMKatalog", "INSERT INTO tblDimensionAllocation (fk_tblDimensioningID, STS1) VALUES (@p0, @p1)", id, sts1)
        Return id
    End Function

    <Fact>
    Public Sub Parse_PicksTheDimensioningAllocatedToTheToolsSTS1()
        ' Ten hex characters of a fresh GUID keep this run's rows apart from the rows earlier runs
        ' left in the shared databases.
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        ' The tool's STS1 has a space on each side, yet the test expects the allocation stored for
        ' "FR" & key to be found.
        Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT, STS1) VALUES (@p0, @p1, @p2)", "M" & key, "Fraeser " & key, " FR" & key & " ")
        ' This decoy allocation carries the same key under another STS1, and Parse must not choose
        ' it.
        AddDimensioning("other tool", "D;L", "BO" & key)
        Dim id = AddDimensioning("Fraeser", "D1;D2;L1", "FR" & key)

        Dim result = NewParser().Parse("M" & key)

        Assert.False(result.HasErrors)
        Assert.Equal(id, result.DimensioningID)
        Assert.Equal("Fraeser", result.Description)
        Assert.Equal("D1;D2;L1", result.Params)
    End Sub

    <Fact>
    Public Sub GetMNRforKTXT_ReturnsTheArticleNumber()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT) VALUES (@p0, @p1)", "M" & key, "Bohrer " & key)

        ' The lookup text is lower-case while the stored KTXT starts with "Fraeser"'s sibling
        ' "Bohrer" capitalised, so the expected result requires a case-insensitive KTXT match.
        Assert.Equal("M" & key, NewParser().GetMNRforKTXT("bohrer " & key))
    End Sub

End Class
