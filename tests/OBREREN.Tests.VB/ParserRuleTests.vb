Imports OBREREN.MediaManagement.Params.Parser

' The rule language of Parser.ParseTables / ParseTablesWithSTS1.
Public Class ParserRuleTests

    ''' <summary>
    ''' Both the single tool row and every rule row take this shape of twenty string columns, STS1
    ''' to STS20.
    ''' </summary>
    Private Shared Function NewSTSTable() As DataTable
        Dim dt As New DataTable
        For i As Integer = 1 To 20
            dt.Columns.Add("STS" & i, GetType(String))
        Next
        Return dt
    End Function

    ' Each dictionary is one row: column number -> value; unnamed columns are "".
    Private Shared Function Table(ParamArray rows As Dictionary(Of Integer, String)()) As DataTable
        Dim dt = NewSTSTable()
        For Each values In rows
            Dim r = dt.NewRow
            For i As Integer = 1 To 20
                r("STS" & i) = If(values.ContainsKey(i), values(i), "")
            Next
            dt.Rows.Add(r)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Arguments alternate between column number and value, so Row(2, "x", 3, "y") gives {2: "x",
    ''' 3: "y"}.
    ''' </summary>
    Private Shared Function Row(ParamArray cells As Object()) As Dictionary(Of Integer, String)
        Dim d As New Dictionary(Of Integer, String)
        For i As Integer = 0 To cells.Length - 1 Step 2
            d(CInt(cells(i))) = CStr(cells(i + 1))
        Next
        Return d
    End Function

    ''' <summary>
    ''' Both parser entry points run on the same tables and must agree. The returned value is the
    ''' chosen rule's zero-based row index, or -1 when no rule fits, as the asserts below expect.
    ''' Row never fills column 1 here, so STS1 is "" on both sides.
    ''' </summary>
    Private Shared Function Pick(tool As Dictionary(Of Integer, String), ParamArray rules As Dictionary(Of Integer, String)()) As Integer
        Dim toolTable = Table(tool)
        Dim rulesTable = Table(rules)
        Dim result = Parser.ParseTables(toolTable, rulesTable)
        Assert.Equal(result, Parser.ParseTablesWithSTS1(toolTable, rulesTable))
        Return result
    End Function

    <Fact>
    Public Sub ExactMatchBeatsPrefixAndTieGoesToLaterRow()
        ' "HSS-E" fits "hss#" at row 0 and "hss-e" at row 1, and the exact match wins regardless
        ' of case. "ab12" fits both "#12" and "#b1#", and the tie goes to row 1. Only "a@z" shares
        ' the leading letter of "abcz".
        Assert.Equal(1, Pick(Row(2, "HSS-E"), Row(2, "hss#"), Row(2, "hss-e"), Row(2, "vhm#")))
        Assert.Equal(1, Pick(Row(2, "ab12"), Row(2, "#12"), Row(2, "#b1#")))
        Assert.Equal(1, Pick(Row(2, "abcz"), Row(2, "x@z"), Row(2, "a@z")))
    End Sub

    <Fact>
    Public Sub NumericRangesCountConditionsWithDecimalComma()
        ' Row 0 has one condition, row 1 has two, and row 2 tests the opposite range.
        Dim rules = {Row(2, "#>10"), Row(2, "#>10", 3, "5<#>20"), Row(2, "#<10")}
        ' Digits are read out of "12mm" and "d=15". 12 > 10 and 5 < 15 < 20, so row 1 meets two
        ' conditions and beats row 0's one.
        Assert.Equal(1, Pick(Row(2, "12mm", 3, "d=15"), rules))
        ' 8 is not above 10, which rules out rows 0 and 1; 8 < 10 leaves row 2.
        Assert.Equal(2, Pick(Row(2, "8", 3, "15"), rules))
        ' 2,5 and 2.5 both fall between 2 and 3, so comma and point are read as the same decimal
        ' separator.
        Assert.Equal(0, Pick(Row(2, "2,5"), Row(2, "2<#>3")))
        Assert.Equal(0, Pick(Row(2, "2.5"), Row(2, "2<#>3")))
    End Sub

    <Fact>
    Public Sub AlternativesAndJoinedParts()
        ' ";" separates alternatives, and "&" joins parts that must all be present.
        Dim rules = {Row(2, "m8;m10"), Row(2, "m#&#x1")}
        ' "M12X1" fits the joined rule at row 1.
        Assert.Equal(1, Pick(Row(2, "M12X1"), rules))
        ' "M10" fits the second alternative of row 0.
        Assert.Equal(0, Pick(Row(2, "M10"), rules))
        ' "M12" is neither alternative and lacks the "x1" part of row 1.
        Assert.Equal(-1, Pick(Row(2, "M12"), rules))
    End Sub

    <Fact>
    Public Sub EmptyAndExclusionRules()
        ' Row 0 excludes exactly "tin", and row 1 asks for an empty value.
        Dim rules = {Row(2, "!=tin"), Row(2, "=_")}
        ' "TIN" is excluded by row 0 regardless of case and is not empty, so no rule fits.
        Assert.Equal(-1, Pick(Row(2, "TIN"), rules))
        ' "ALTIN" contains "tin" but is not equal to it, so the exclusion lets it through.
        Assert.Equal(0, Pick(Row(2, "ALTIN"), rules))
        Assert.Equal(1, Pick(Row(2, ""), rules))
    End Sub

    <Fact>
    Public Sub RegexCountsMatches()
        ' "ab12" holds exactly two digits, which the rule's count of 2 requires; "ab123" holds
        ' three and is refused.
        Assert.Equal(0, Pick(Row(2, "ab12"), Row(2, "+2_\d")))
        Assert.Equal(-1, Pick(Row(2, "ab123"), Row(2, "+2_\d")))
    End Sub

    <Fact>
    Public Sub OnlyTheSTS1VariantChecksSTS1()
        ' Both rule rows fit column 2 with "#".
        Dim tool = Table(Row(1, "bohrer", 2, "x"))
        Dim rules = Table(Row(1, "bohrer", 2, "#"), Row(1, "fraeser", 2, "#"))
        ' ParseTables ignores STS1, so the tie goes to the later row, "fraeser".
        Assert.Equal(1, Parser.ParseTables(tool, rules))
        ' The STS1 variant keeps only the row whose STS1 equals the tool's "bohrer".
        Assert.Equal(0, Parser.ParseTablesWithSTS1(tool, rules))
    End Sub

End Class
