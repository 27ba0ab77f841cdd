Imports System.Text.RegularExpressions

Partial Public Class Parser
    ''' <summary>
    ''' Picks the row of STSAllocations whose criteria best fit the tool values, and returns its
    ''' position in STSAllocations.Rows, or -1 when no row balances. The tool values are read from
    ''' row 0 of ToolSTS for every allocation row, so ToolSTS needs at least one row. Both tables
    ''' need columns STS1 through STS20, because indexing a missing column throws. For each row,
    ''' every non-blank criterion column adds one to STSCount and every satisfied criterion adds one
    ''' to FoundSTSs. A row qualifies only when the two are exactly equal after all twenty columns.
    ''' Exceptions from CDbl, CInt or Regex are not caught here and end the whole call.
    ''' </summary>
    Public Shared Function ParseTablesWithSTS1(ToolSTS As DataTable, STSAllocations As DataTable) As Integer
        ' STSCount is also lowered by every exclusion part whose value the tool does not have. It
        ' can therefore end below the number of filled columns, or below zero.
        Dim STSCount As Integer = 0 ' Anzahl der vorhandenen STS
        ' FoundSTSs counts satisfied criteria of the current row. One criterion can add more than
        ' one when several of its alternatives hold. It is set back to 0 after each row.
        Dim FoundSTSs As Integer = 0
        Dim NoEmptyfound As Boolean = False
        ' -1 is what the caller gets when no row qualifies, including when STSAllocations has no
        ' rows.
        Dim CurrentSTSIndex As Integer = -1
        ' RowIndex follows the enumeration order of STSAllocations.Rows, so the returned value
        ' indexes that collection.
        Dim RowIndex As Integer = 0
        ' OldMatchLenght holds the FoundSTSs count of the row currently chosen, not a length. A
        ' later row must reach at least this count to replace it.
        Dim OldMatchLenght As Integer = 0
        ' firstmatch is declared outside the row loop and is never reset, so it counts every
        ' recorded match in every row so far. The final selection only asks whether it is above
        ' zero.
        Dim firstmatch As Integer = 0
        ' MatchingLenght1 to MatchingLenght20 each belong to one column and are never reset,
        ' neither between alternatives nor between rows. Each holds the length of the pattern that
        ' last completed a match in that column. A pattern test in the column counts only when its
        ' own length is at least this value. So down the table, a later row must use a pattern at
        ' least as long as the earlier one. For example, row 0 "#m#" matching "m8" stores 1; row 1
        ' exact "m8" (length 2) still counts and stores 2; row 2 "#8" (length 1) is then not
        ' counted.
        Dim MatchingLenght1 As Integer = 0
        Dim MatchingLenght2 As Integer = 0
        Dim MatchingLenght3 As Integer = 0
        Dim MatchingLenght4 As Integer = 0
        Dim MatchingLenght5 As Integer = 0
        Dim MatchingLenght6 As Integer = 0
        Dim MatchingLenght7 As Integer = 0
        Dim MatchingLenght8 As Integer = 0
        Dim MatchingLenght9 As Integer = 0
        Dim MatchingLenght10 As Integer = 0
        Dim MatchingLenght11 As Integer = 0
        Dim MatchingLenght12 As Integer = 0
        Dim MatchingLenght13 As Integer = 0
        Dim MatchingLenght14 As Integer = 0
        Dim MatchingLenght15 As Integer = 0
        Dim MatchingLenght16 As Integer = 0
        Dim MatchingLenght17 As Integer = 0
        Dim MatchingLenght18 As Integer = 0
        Dim MatchingLenght19 As Integer = 0
        Dim MatchingLenght20 As Integer = 0
        ' These hold the tool values lowercased. Each is reassigned from the same row 0 of ToolSTS
        ' in every allocation row, and is read only inside the block of a non-blank criterion.
        Dim sts1 As String = ""
        Dim sts2 As String = ""
        Dim sts3 As String = ""
        Dim sts4 As String = ""
        Dim sts5 As String = ""
        Dim sts6 As String = ""
        Dim sts7 As String = ""
        Dim sts8 As String = ""
        Dim sts9 As String = ""
        Dim sts10 As String = ""
        Dim sts11 As String = ""
        Dim sts12 As String = ""
        Dim sts13 As String = ""
        Dim sts14 As String = ""
        Dim sts15 As String = ""
        Dim sts16 As String = ""
        Dim sts17 As String = ""
        Dim sts18 As String = ""
        Dim sts19 As String = ""
        Dim sts20 As String = ""

        ' ORs holds the ";" alternatives and ANDs the "&" parts of one alternative. Both are
        ' scratch arrays shared by all twenty columns.
        Dim ORs As String()
        Dim ANDs As String()
        ' ANDsLenght is the number of parts in the current alternative. ANDsMatchLenght counts how
        ' many of them held, and is set to 0 for each alternative, so parts of different
        ' alternatives never add up.
        Dim ANDsLenght As Integer
        Dim ANDsMatchLenght As Integer

        ' Every Continue For inside refers to the innermost loop over parts. RowIndex is therefore
        ' advanced exactly once per row.
        For Each STSAllocation As DataRow In STSAllocations.Rows
            ' Cleared per row, but each is set again before use inside the block of its own
            ' non-blank criterion.
            sts1 = ""
            sts2 = ""
            sts3 = ""
            sts4 = ""
            sts5 = ""
            sts6 = ""
            sts7 = ""
            sts8 = ""
            sts9 = ""
            sts10 = ""
            sts11 = ""
            sts12 = ""
            sts13 = ""
            sts14 = ""
            sts15 = ""
            sts16 = ""
            sts17 = ""
            sts18 = ""
            sts19 = ""
            sts20 = ""

            'sts1
            If STSAllocation("STS1").ToString.Trim <> "" Then
                ' A blank cell, including DBNull, whose ToString is empty, adds no requirement and
                ' can never be matched. A non-blank cell adds one requirement.
                STSCount += 1
                ' Lowercased but not trimmed. Comparison is case-insensitive because each
                ' alternative is lowercased as well. A DBNull tool cell reads as empty. A value of
                ' only spaces is not empty here and takes the pattern path.
                sts1 = ToolSTS.Rows(0)("STS1").ToString.ToLower
                ' With an empty tool value, only two criterion forms can be satisfied, "=_" and
                ' "!=x", and only without "&". Every other criterion leaves this column unmatched.
                ' The tool value is the same for every row, so within one call this column always
                ' takes this branch or always takes the pattern branch.
                If sts1 = "" Then
                    ' Contains is resolved at run time on the cell object, so the cell must hold a
                    ' String. The outer test already ruled out blank and DBNull. The test on the
                    ' next line is always true here, so "=_" anywhere in the cell means the tool
                    ' value must be empty.
                    If STSAllocation("STS1").Contains("=_") AndAlso STSAllocation("STS1").Contains("&") = False Then
                        If sts1.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                ' 9999999 is stored only by this empty-value branch. The length
                                ' gate that reads it belongs to the pattern branch, which runs
                                ' only for a non-empty tool value.
                                MatchingLenght1 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    ' "!=x" holds against the empty tool value for any non-empty x. A cell of
                    ' exactly "!=" leaves "" and does not count. The cell text here is neither
                    ' lowercased nor trimmed. A cell containing both "=_" and "!=" is counted by
                    ' both tests and adds two. The exclusion decrement further down is not reached
                    ' on this path.
                    If STSAllocation("STS1").Contains("!=") AndAlso STSAllocation("STS1").Contains("&") = False Then
                        If sts1.Trim <> STSAllocation("STS1").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght1 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Pattern path: ";" separates alternatives. Matching does not stop after the
                    ' first alternative that holds, and every satisfied alternative adds one to
                    ' FoundSTSs. A tool value that satisfies two alternatives of one criterion
                    ' therefore puts FoundSTSs one above what this criterion added to STSCount.
                    ' This can happen only if the length gate lets the second alternative through.
                    ORs = STSAllocation("STS1").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ' Each alternative is lowercased and trimmed, then split on "&" into parts
                        ' that must all hold. The parts are not trimmed, so "a & b" gives "a " and
                        ' " b". Only the exact-equality test trims a part, and a leading space
                        ' keeps a part from being read as "#x" or "x#".
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ' Within an AND group only the part that completes the group adds to
                        ' FoundSTSs. A single part counts at once.
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            ' A part containing both "#" and "$" does nothing and never counts. A
                            ' single-part alternative of that form never matches, and an AND group
                            ' containing one never completes. The order of this chain matters:
                            ' "<#>" must come before "#>", which it contains, and all numeric
                            ' forms must come before the plain "#" wildcard. "$" is reached only
                            ' by parts without "#", "+" only by parts without "#" or "$", and "@"
                            ' only by parts without "#", "$" or "+".
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' Range "min<#>max". For example, "5<#>10" splits on "<" into "5"
                                ' and "#>10", and stripping letters, umlauts, ß and the marker
                                ' characters leaves "5" and "10". Text after a second "<" is
                                ' ignored.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                ' The tool value is reduced the same way, so "m8" becomes "8", and
                                ' digit groups join up: "a1b2" becomes "12". "-" and "+" are
                                ' removed, so signs are lost and "-5" compares as 5. An empty or
                                ' otherwise non-numeric remainder makes CDbl throw instead of just
                                ' failing to match.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts1, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                ' Only the tool value has "." turned into ",". CDbl parses with
                                ' the current culture, so the comma is read as a decimal separator
                                ' only where the culture uses one. The limits are parsed as
                                ' written.
                                Vergleich = Vergleich.Replace(".", ",")
                                ' Both ends are inclusive. And evaluates every operand, so both
                                ' limits are parsed even when the first comparison fails. The
                                ' limits are not swapped: "20<#>10" accepts nothing.
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    ' A range scores the digit count of both limits. "5<#>10"
                                    ' scores 1 + 2 = 3, and counts only while MatchingLenght1 is 3
                                    ' or less.
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght1 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        ' The length is stored only when every criterion seen so
                                        ' far in this row is satisfied, so a partial match does
                                        ' not raise the bar for later rows. The "$" form is the
                                        ' one exception.
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght1 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<N" holds when the tool value is at most N. "#<20" accepts 20
                                ' and 12, not 25. CheckNumberMIN holds that upper limit.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts1, "").Replace(" ", "").Trim
                                ' The whole part is stripped, so "#<20" leaves "20", which scores
                                ' 2.
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght1 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght1 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>N" holds when the tool value is at least N. "#>5" accepts 5
                                ' and 8, not 3. CheckNumberMAX holds that lower limit.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts1, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght1 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght1 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' Wildcards: "#x#" means contains, "#x" means ends with, and "x#"
                                ' means starts with. Every "#" is removed before comparing, inner
                                ' ones too, so "#a#b#" searches for "ab". A part of only "#"
                                ' becomes "", which every value contains, so it matches anything
                                ' while the stored length is 0. A part with "#" only inside, such
                                ' as "a#b", fits none of the three forms and never counts.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts1.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght1 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght1 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    ' The tool value is trimmed but the part is not, so "#8 "
                                    ' looks for the suffix "8 " and never matches.
                                    If sts1.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght1 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght1 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    ' "x#" requires the trimmed tool value to start with x. The
                                    ' score is the length of x, so "t1#" scores 2.
                                    If sts1.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght1 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght1 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' A part with "$" and no "#" counts for any tool value, with no
                                ' comparison at all. Unlike every other form, it skips both the
                                ' length gate and the balance test. It always overwrites
                                ' MatchingLenght1 with its own length minus the "$" signs and
                                ' always raises firstmatch, even in a row that will not qualify.
                                ' For example, "$" stores 0 and "ab$" stores 2. A lower stored
                                ' length lets shorter patterns count again in later rows.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                ' This assignment is outside any balance test, so it runs even
                                ' when the AND group is incomplete.
                                MatchingLenght1 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' Count form "+count_pattern". For example, "+2_\d" holds when the
                                ' trimmed tool value has exactly two non-overlapping matches of
                                ' \d. Every "+" is removed first, the rest is split on "_", the
                                ' first piece is the count and the second the pattern, and
                                ' anything after a second "_" is dropped. The pattern reaching
                                ' Regex is therefore lowercase and contains no "+", "_", "#", "$",
                                ' "&" or ";".
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                ' A missing "_" throws IndexOutOfRangeException here. An invalid
                                ' pattern throws ArgumentException. A non-numeric count makes CInt
                                ' throw InvalidCastException on the next line. None of these is
                                ' caught.
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts1.Trim).Count = CInt(RegexSplit(0)) Then
                                    ' The gate compares the full part length, including "+" and
                                    ' "_", but the stored length omits them. "+2_\d" is gated at 5
                                    ' and stored as 3.
                                    If AND1.ToString.Length >= MatchingLenght1 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            ' For "+2_\d" the stored value is the length of "2\d",
                                            ' which is 3.
                                            MatchingLenght1 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "start@end". For example, "m@x" needs the tool value to start
                                ' with "m" and end with "x", and only the first two pieces are
                                ' used. The two ends may overlap: "ab@ba" accepts "aba". An empty
                                ' side, as in "m@", constrains only the other end.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts1.StartsWith(RegexSplit(0)) And sts1.EndsWith(RegexSplit(1)) Then
                                    ' The gate uses the full length including "@", while the
                                    ' stored length omits it: "m@x" is gated at 3 and stored as 2.
                                    If AND1.ToString.Length >= MatchingLenght1 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght1 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts1.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght1 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght1 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' Exclusion part "!=x". When the tool value differs from x, the
                            ' requirement this criterion added is withdrawn by lowering STSCount,
                            ' rather than by raising FoundSTSs. When the tool value equals x,
                            ' nothing changes and the criterion stays unmatched, unless another
                            ' alternative matched. Each unhit exclusion lowers STSCount once, so
                            ' "!=a&!=b" lowers it by two, one more than the criterion added. The
                            ' lowered count also applies to the balance tests of the columns that
                            ' follow in this row.
                            If AND1.Contains("!=") Then
                                ' The excluded text is the lowercased part with "!=" removed and
                                ' is not trimmed. "!= x" excludes " x", which the trimmed tool
                                ' value never equals.
                                If sts1.Trim = AND1.ToString.Replace("!=", "") Then
                                    ' This only moves on to the next part. Nothing in the loop
                                    ' follows it, so its only effect is to skip the decrement
                                    ' below.
                                    Continue For
                                Else
                                    ' This is where an unhit exclusion withdraws the requirement,
                                    ' with FoundSTSs left as it is.
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts2
            If STSAllocation("STS2").ToString.Trim <> "" Then
                ' STS2 adds one requirement only when its cell is not blank. Its length bar,
                ' MatchingLenght2, is separate from the other columns and carries from row to row.
                STSCount += 1
                sts2 = ToolSTS.Rows(0)("STS2").ToString.ToLower
                ' For an empty STS2 tool value, only "=_" or "!=x" without "&" can satisfy this
                ' criterion. Any other form leaves the row unable to balance.
                If sts2 = "" Then
                    If STSAllocation("STS2").Contains("=_") AndAlso STSAllocation("STS2").Contains("&") = False Then
                        If sts2.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght2 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS2").Contains("!=") AndAlso STSAllocation("STS2").Contains("&") = False Then
                        If sts2.Trim <> STSAllocation("STS2").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght2 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' With "#m#;m8" and tool value "m8", "#m#" counts and, in a balanced row,
                    ' stores 1. "m8", of length 2, passes the bar and counts again, so this one
                    ' criterion adds two.
                    ORs = STSAllocation("STS2").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "1<#>3" with tool value "r2" reduces to 2, inside the range, and
                                ' scores 1 + 1 = 2.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts2, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    ' With a score of 2, "1<#>3" counts only while MatchingLenght2
                                    ' is at most 2.
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght2 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght2 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<100" accepts 100, since the limit is inclusive, and scores 3.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts2, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght2 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght2 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts2, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght2 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght2 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' "#ab#" accepts "xaby" and scores 2.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts2.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght2 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght2 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts2.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght2 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght2 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts2.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght2 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght2 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "x$" stores 1 in MatchingLenght2 even if this row never
                                ' balances.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght2 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+1_[a-z]" needs exactly one letter from a to z in the
                                ' lowercased tool value. It is gated at 8 and stored as 6.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts2.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght2 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght2 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "a@b" accepts both "a1b" and "ab".
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts2.StartsWith(RegexSplit(0)) And sts2.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght2 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght2 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts2.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght2 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght2 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' With "!=h" and tool value "h", the requirement stays and STS2 is
                            ' unmatched. Any other tool value withdraws it.
                            If AND1.Contains("!=") Then
                                If sts2.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts3
            If STSAllocation("STS3").ToString.Trim <> "" Then
                ' STS3 adds a requirement only for a non-blank cell and uses its own bar,
                ' MatchingLenght3.
                STSCount += 1
                sts3 = ToolSTS.Rows(0)("STS3").ToString.ToLower
                ' An empty STS3 tool value can satisfy only "=_" or "!=x" without "&".
                If sts3 = "" Then
                    If STSAllocation("STS3").Contains("=_") AndAlso STSAllocation("STS3").Contains("&") = False Then
                        If sts3.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght3 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS3").Contains("!=") AndAlso STSAllocation("STS3").Contains("&") = False Then
                        If sts3.Trim <> STSAllocation("STS3").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght3 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS3 that holds adds one to FoundSTSs. Alternatives are
                    ' not stopped after the first hit.
                    ORs = STSAllocation("STS3").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "10<#>20" with tool value "d15" reduces to 15, which is inside,
                                ' and scores 2 + 2 = 4.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts3, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                ' The tool value's point becomes a comma before CDbl, so how "1.5"
                                ' is read depends on the current culture.
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    ' A range scoring 4 counts only while MatchingLenght3 is at
                                    ' most 4.
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght3 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght3 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts3, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght3 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght3 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>3" accepts tool value "3", since the limit is inclusive, and
                                ' scores 1.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts3, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght3 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght3 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts3.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght3 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght3 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts3.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght3 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght3 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    ' "ab#" needs the trimmed tool value to start with "ab" and
                                    ' scores 2.
                                    If sts3.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght3 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght3 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' A lone "$" stores 0, which reopens MatchingLenght3 to every
                                ' pattern in later rows.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght3 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+3_\d" needs exactly three digit matches. It is gated at 5 and
                                ' stored as 3.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts3.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght3 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght3 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "x@y" needs a leading "x" and a trailing "y" on the untrimmed
                                ' tool value.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts3.StartsWith(RegexSplit(0)) And sts3.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght3 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght3 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts3.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght3 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght3 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An unhit STS3 exclusion lowers STSCount, so the balance tests of
                            ' STS4 onward see the lowered count.
                            If AND1.Contains("!=") Then
                                If sts3.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts4
            If STSAllocation("STS4").ToString.Trim <> "" Then
                ' STS4 adds a requirement only for a non-blank cell and uses MatchingLenght4 as
                ' its bar.
                STSCount += 1
                sts4 = ToolSTS.Rows(0)("STS4").ToString.ToLower
                ' An empty STS4 tool value matches only "=_" or "!=x" without "&". Such a cell
                ' containing both markers counts twice.
                If sts4 = "" Then
                    If STSAllocation("STS4").Contains("=_") AndAlso STSAllocation("STS4").Contains("&") = False Then
                        If sts4.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght4 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS4").Contains("!=") AndAlso STSAllocation("STS4").Contains("&") = False Then
                        If sts4.Trim <> STSAllocation("STS4").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght4 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS4 is tried in full, and every one that holds adds
                    ' one.
                    ORs = STSAllocation("STS4").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "2<#>8" accepts "m6" but not "m10", and scores 2.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts4, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght4 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght4 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<12" scores 2 and accepts anything that reduces to 12 or less.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts4, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght4 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght4 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts4, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght4 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght4 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' "#rt#" accepts any tool value containing "rt" and scores 2.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts4.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght4 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght4 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts4.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght4 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght4 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts4.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght4 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght4 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "abc$" always counts and stores 3, regardless of the tool value.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght4 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+2_x" needs exactly two "x". It is gated at 4 and stored as 2.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts4.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght4 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght4 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "t@1" is gated at 3 and stored as 2.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts4.StartsWith(RegexSplit(0)) And sts4.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght4 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght4 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts4.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght4 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght4 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An STS4 exclusion compares the untrimmed excluded text with the
                            ' trimmed tool value.
                            If AND1.Contains("!=") Then
                                If sts4.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts5
            If STSAllocation("STS5").ToString.Trim <> "" Then
                ' STS5 adds a requirement only for a non-blank cell, with MatchingLenght5 as its
                ' bar.
                STSCount += 1
                sts5 = ToolSTS.Rows(0)("STS5").ToString.ToLower
                ' For an empty STS5 tool value, "=_" or "!=x" without "&" are the only forms that
                ' can hold.
                If sts5 = "" Then
                    If STSAllocation("STS5").Contains("=_") AndAlso STSAllocation("STS5").Contains("&") = False Then
                        If sts5.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght5 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS5").Contains("!=") AndAlso STSAllocation("STS5").Contains("&") = False Then
                        If sts5.Trim <> STSAllocation("STS5").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght5 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' If two alternatives of STS5 hold, FoundSTSs rises by two for this one
                    ' criterion.
                    ORs = STSAllocation("STS5").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "100<#>250" scores 3 + 3 = 6. Tool value "120" is inside.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts5, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght5 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght5 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts5, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght5 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght5 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>40" accepts 40, rejects 39, and scores 2.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts5, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght5 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght5 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts5.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght5 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght5 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    ' "#9" needs the trimmed tool value to end with "9".
                                    If sts5.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght5 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght5 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts5.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght5 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght5 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "q$" always counts and stores 1 in MatchingLenght5.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght5 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+0_\s" holds when the trimmed tool value has no whitespace. It
                                ' is gated at 5 and stored as 3.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts5.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght5 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght5 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "ab@" constrains only the start. It is gated at 3 and stored as
                                ' 2.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts5.StartsWith(RegexSplit(0)) And sts5.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght5 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght5 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts5.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght5 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght5 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An STS5 exclusion that is not hit withdraws the requirement without
                            ' adding to FoundSTSs.
                            If AND1.Contains("!=") Then
                                If sts5.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts6
            If STSAllocation("STS6").ToString.Trim <> "" Then
                ' STS6 adds a requirement only for a non-blank cell, with MatchingLenght6 as its
                ' bar.
                STSCount += 1
                sts6 = ToolSTS.Rows(0)("STS6").ToString.ToLower
                ' An empty STS6 tool value can satisfy only "=_" or "!=x" without "&".
                If sts6 = "" Then
                    If STSAllocation("STS6").Contains("=_") AndAlso STSAllocation("STS6").Contains("&") = False Then
                        If sts6.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght6 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS6").Contains("!=") AndAlso STSAllocation("STS6").Contains("&") = False Then
                        If sts6.Trim <> STSAllocation("STS6").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght6 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS6 that holds adds one to FoundSTSs.
                    ORs = STSAllocation("STS6").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            ' Only STS6 tests exclusions before the pattern forms. A part whose
                            ' excluded value equals the tool value is skipped before any form can
                            ' count it. The check after the forms repeats the test and lowers
                            ' STSCount when the exclusion is not hit.
                            If AND1.Contains("!=") Then
                                If sts6.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                End If
                            End If
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "1<#>1" accepts only a value that reduces to exactly 1, and
                                ' scores 2.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts6, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght6 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght6 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<0" accepts only 0, including "-0", since signs are dropped.
                                ' It scores 1.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts6, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght6 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght6 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts6, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght6 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght6 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts6.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght6 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght6 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts6.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght6 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght6 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    ' "x#" needs the trimmed tool value to start with "x".
                                    If sts6.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght6 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght6 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' A "$" part of STS6 counts and overwrites MatchingLenght6 even in
                                ' a row that fails.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght6 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+1_a" needs exactly one "a". It is gated at 4 and stored as 2.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts6.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght6 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght6 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "1@9" accepts "19" and "1x9".
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts6.StartsWith(RegexSplit(0)) And sts6.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght6 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght6 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts6.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght6 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght6 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' This repeats the early test. Only an exclusion that is not hit
                            ' reaches the decrement.
                            If AND1.Contains("!=") Then
                                If sts6.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts7
            If STSAllocation("STS7").ToString.Trim <> "" Then
                ' STS7 adds a requirement only for a non-blank cell, with MatchingLenght7 as its
                ' bar.
                STSCount += 1
                sts7 = ToolSTS.Rows(0)("STS7").ToString.ToLower
                ' An empty STS7 tool value can match only "=_" or "!=x" without "&".
                If sts7 = "" Then
                    If STSAllocation("STS7").Contains("=_") AndAlso STSAllocation("STS7").Contains("&") = False Then
                        If sts7.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght7 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS7").Contains("!=") AndAlso STSAllocation("STS7").Contains("&") = False Then
                        If sts7.Trim <> STSAllocation("STS7").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght7 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS7 that holds adds one. Order the alternatives with
                    ' the bar in mind, because a shorter one after a longer one is not counted.
                    ORs = STSAllocation("STS7").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "20<#>10" never matches, because the limits are used as written.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts7, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght7 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght7 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<5" rejects "-7", read as 7, and accepts "-3", read as 3.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts7, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght7 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght7 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts7, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght7 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght7 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' "##" becomes "", so it matches any tool value while
                                ' MatchingLenght7 is 0.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts7.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght7 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght7 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts7.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght7 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght7 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts7.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght7 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght7 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS7 and resets MatchingLenght7 to the
                                ' part's length without "$".
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght7 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+2_[0-9]" needs exactly two digits. It is gated at 8 and stored
                                ' as 6.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts7.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght7 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght7 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "a@a" accepts the single-character value "a", because the ends
                                ' overlap.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts7.StartsWith(RegexSplit(0)) And sts7.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght7 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght7 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts7.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght7 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght7 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An unhit STS7 exclusion lowers STSCount once per exclusion part.
                            If AND1.Contains("!=") Then
                                If sts7.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts8
            If STSAllocation("STS8").ToString.Trim <> "" Then
                ' STS8 adds a requirement only for a non-blank cell, with MatchingLenght8 as its
                ' bar.
                STSCount += 1
                sts8 = ToolSTS.Rows(0)("STS8").ToString.ToLower
                ' An empty STS8 tool value can satisfy only "=_" or "!=x" without "&".
                If sts8 = "" Then
                    If STSAllocation("STS8").Contains("=_") AndAlso STSAllocation("STS8").Contains("&") = False Then
                        If sts8.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght8 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS8").Contains("!=") AndAlso STSAllocation("STS8").Contains("&") = False Then
                        If sts8.Trim <> STSAllocation("STS8").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght8 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Every alternative of STS8 that holds adds one to FoundSTSs.
                    ORs = STSAllocation("STS8").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "0<#>9" rejects tool value "a1b2", because it reduces to 12.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts8, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght8 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght8 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' With "#<2", tool value "m2x" reduces to 2 and is accepted.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts8, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght8 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght8 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts8, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght8 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght8 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' "#a#b#" loses all its "#" and searches for "ab". It scores 2.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts8.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght8 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght8 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts8.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght8 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght8 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts8.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght8 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght8 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS8 and overwrites MatchingLenght8.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght8 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+2_0" accepts "100", which has two zeros. It is gated at 4 and
                                ' stored as 2.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts8.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght8 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght8 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "a@b@c" uses only "a" and "b". It is gated at 5 and stored as 3.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts8.StartsWith(RegexSplit(0)) And sts8.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght8 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght8 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts8.Trim Then
                                ' Tool value " M8 " equals "m8" after lowercasing and trimming.
                                ' The score is 2.
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght8 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght8 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An STS8 exclusion that is hit leaves the requirement in place.
                            If AND1.Contains("!=") Then
                                If sts8.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts9
            If STSAllocation("STS9").ToString.Trim <> "" Then
                ' STS9 adds a requirement only for a non-blank cell, with MatchingLenght9 as its
                ' bar.
                STSCount += 1
                sts9 = ToolSTS.Rows(0)("STS9").ToString.ToLower
                ' An empty STS9 tool value can match only "=_" or "!=x" without "&".
                If sts9 = "" Then
                    If STSAllocation("STS9").Contains("=_") AndAlso STSAllocation("STS9").Contains("&") = False Then
                        If sts9.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght9 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS9").Contains("!=") AndAlso STSAllocation("STS9").Contains("&") = False Then
                        If sts9.Trim <> STSAllocation("STS9").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght9 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS9 that holds adds one to FoundSTSs.
                    ORs = STSAllocation("STS9").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "5 <#> 10" works the same as "5<#>10", because spaces are
                                ' removed from both limits.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts9, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght9 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght9 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts9, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght9 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght9 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>1000" scores 4 and accepts 1000 or more.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts9, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght9 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght9 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts9.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght9 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght9 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    ' "#a" accepts tool value " ba", because the tool value is
                                    ' trimmed first.
                                    If sts9.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght9 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght9 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts9.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght9 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght9 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS9 and overwrites MatchingLenght9.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght9 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+0_\d" holds when the tool value has no digit. It is gated at 5
                                ' and stored as 3.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts9.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght9 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght9 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "@z" constrains only the end. It is gated at 2 and stored as 1.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts9.StartsWith(RegexSplit(0)) And sts9.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght9 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght9 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts9.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght9 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght9 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' "!=abc" excludes tool value "ABC", because both sides are lowercase.
                            If AND1.Contains("!=") Then
                                If sts9.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts10
            If STSAllocation("STS10").ToString.Trim <> "" Then
                ' STS10 adds a requirement only for a non-blank cell, with MatchingLenght10 as its
                ' bar.
                STSCount += 1
                sts10 = ToolSTS.Rows(0)("STS10").ToString.ToLower
                ' An empty STS10 tool value can satisfy only "=_" or "!=x" without "&".
                If sts10 = "" Then
                    If STSAllocation("STS10").Contains("=_") AndAlso STSAllocation("STS10").Contains("&") = False Then
                        If sts10.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght10 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS10").Contains("!=") AndAlso STSAllocation("STS10").Contains("&") = False Then
                        If sts10.Trim <> STSAllocation("STS10").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght10 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Every alternative of STS10 that holds adds one.
                    ORs = STSAllocation("STS10").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "5<#>" leaves an empty upper limit, so CDbl throws and the call
                                ' ends.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts10, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght10 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght10 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts10, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght10 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght10 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>5" against tool value "x" reduces the value to "", so CDbl
                                ' throws.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts10, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght10 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght10 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts10.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght10 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght10 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    ' "#8 " with a trailing space never matches, because only the
                                    ' tool value is trimmed.
                                    If sts10.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght10 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght10 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts10.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght10 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght10 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS10 and overwrites MatchingLenght10.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght10 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+1_a_b" uses only the pattern "a". It is gated at 6 and stored
                                ' as 3.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts10.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght10 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght10 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "@" alone checks "" at both ends, so it matches anything. It is
                                ' gated at 1 and stored as 0.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts10.StartsWith(RegexSplit(0)) And sts10.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght10 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght10 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts10.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght10 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght10 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An STS10 exclusion that is not hit lowers STSCount.
                            If AND1.Contains("!=") Then
                                If sts10.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts11
            If STSAllocation("STS11").ToString.Trim <> "" Then
                ' STS11 adds a requirement only for a non-blank cell, with MatchingLenght11 as its
                ' bar.
                STSCount += 1
                sts11 = ToolSTS.Rows(0)("STS11").ToString.ToLower
                ' An empty STS11 tool value can satisfy only "=_" or "!=x" without "&".
                If sts11 = "" Then
                    If STSAllocation("STS11").Contains("=_") AndAlso STSAllocation("STS11").Contains("&") = False Then
                        If sts11.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght11 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS11").Contains("!=") AndAlso STSAllocation("STS11").Contains("&") = False Then
                        If sts11.Trim <> STSAllocation("STS11").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght11 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS11 that holds adds one to FoundSTSs.
                    ORs = STSAllocation("STS11").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "0<#>0" accepts only 0 and scores 2.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts11, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght11 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght11 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<10" accepts 10, rejects 11, and scores 2.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts11, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght11 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght11 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts11, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght11 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght11 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' "#" alone matches any value while MatchingLenght11 is 0.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts11.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght11 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght11 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts11.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght11 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght11 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts11.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght11 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght11 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS11 and overwrites MatchingLenght11.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght11 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+2_\w" needs exactly two word characters. It is gated at 5 and
                                ' stored as 3.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts11.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght11 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght11 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "10@" needs a leading "10". It is gated at 3 and stored as 2.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts11.StartsWith(RegexSplit(0)) And sts11.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght11 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght11 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts11.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght11 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght11 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An unhit STS11 exclusion withdraws the requirement.
                            If AND1.Contains("!=") Then
                                If sts11.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts12
            If STSAllocation("STS12").ToString.Trim <> "" Then
                ' STS12 adds a requirement only for a non-blank cell, with MatchingLenght12 as its
                ' bar.
                STSCount += 1
                sts12 = ToolSTS.Rows(0)("STS12").ToString.ToLower
                ' An empty STS12 tool value can match only "=_" or "!=x" without "&".
                If sts12 = "" Then
                    If STSAllocation("STS12").Contains("=_") AndAlso STSAllocation("STS12").Contains("&") = False Then
                        If sts12.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght12 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS12").Contains("!=") AndAlso STSAllocation("STS12").Contains("&") = False Then
                        If sts12.Trim <> STSAllocation("STS12").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght12 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Every alternative of STS12 that holds adds one.
                    ORs = STSAllocation("STS12").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "0<#>100" accepts tool value "h7" and scores 1 + 3 = 4.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts12, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght12 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght12 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts12, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght12 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght12 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>0" accepts every number, since signs are dropped. It scores
                                ' 1.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts12, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght12 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght12 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts12.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght12 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght12 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    ' "#mm" needs a trailing "mm" and scores 2.
                                    If sts12.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght12 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght12 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts12.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght12 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght12 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS12 and overwrites MatchingLenght12.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght12 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+1_\." needs exactly one dot. It is gated at 5 and stored as 3.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts12.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght12 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght12 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "s@e" accepts "se" and "sine".
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts12.StartsWith(RegexSplit(0)) And sts12.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght12 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght12 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts12.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght12 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght12 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An STS12 exclusion that is hit keeps the requirement.
                            If AND1.Contains("!=") Then
                                If sts12.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts13
            If STSAllocation("STS13").ToString.Trim <> "" Then
                ' STS13 adds a requirement only for a non-blank cell, with MatchingLenght13 as its
                ' bar.
                STSCount += 1
                sts13 = ToolSTS.Rows(0)("STS13").ToString.ToLower
                ' An empty STS13 tool value can satisfy only "=_" or "!=x" without "&".
                If sts13 = "" Then
                    If STSAllocation("STS13").Contains("=_") AndAlso STSAllocation("STS13").Contains("&") = False Then
                        If sts13.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght13 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS13").Contains("!=") AndAlso STSAllocation("STS13").Contains("&") = False Then
                        If sts13.Trim <> STSAllocation("STS13").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght13 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS13 that holds adds one to FoundSTSs.
                    ORs = STSAllocation("STS13").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "3<#>4" accepts "v4", since the upper limit is inclusive. It
                                ' scores 2.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts13, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght13 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght13 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts13, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght13 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght13 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>12" accepts "12" and scores 2.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts13, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght13 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght13 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts13.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght13 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght13 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts13.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght13 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght13 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    ' "m#" needs a leading "m" and scores 1.
                                    If sts13.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght13 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght13 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS13 and overwrites MatchingLenght13.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght13 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+4_." accepts "abcd" but not "abc". It is gated at 4 and stored
                                ' as 2.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts13.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght13 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght13 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' The "@" form of STS13 tests the untrimmed tool value.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts13.StartsWith(RegexSplit(0)) And sts13.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght13 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght13 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts13.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght13 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght13 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An unhit STS13 exclusion lowers STSCount.
                            If AND1.Contains("!=") Then
                                If sts13.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts14
            If STSAllocation("STS14").ToString.Trim <> "" Then
                ' STS14 adds a requirement only for a non-blank cell, with MatchingLenght14 as its
                ' bar.
                STSCount += 1
                sts14 = ToolSTS.Rows(0)("STS14").ToString.ToLower
                ' An empty STS14 tool value can match only "=_" or "!=x" without "&".
                If sts14 = "" Then
                    If STSAllocation("STS14").Contains("=_") AndAlso STSAllocation("STS14").Contains("&") = False Then
                        If sts14.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght14 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS14").Contains("!=") AndAlso STSAllocation("STS14").Contains("&") = False Then
                        If sts14.Trim <> STSAllocation("STS14").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght14 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Every alternative of STS14 that holds adds one.
                    ORs = STSAllocation("STS14").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "1<#>99" scores 3.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts14, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght14 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght14 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<3" accepts "2x", which reduces to 2.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts14, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght14 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght14 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts14, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght14 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght14 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' "#ab#" accepts "xab" and scores 2.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts14.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght14 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght14 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts14.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght14 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght14 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts14.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght14 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght14 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS14 and overwrites MatchingLenght14.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght14 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+1_ab" needs exactly one "ab". It is gated at 5 and stored as
                                ' 3.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts14.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght14 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght14 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "a@z" accepts "az".
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts14.StartsWith(RegexSplit(0)) And sts14.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght14 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght14 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts14.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght14 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght14 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An STS14 exclusion that is not hit withdraws the requirement.
                            If AND1.Contains("!=") Then
                                If sts14.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts15
            If STSAllocation("STS15").ToString.Trim <> "" Then
                ' STS15 adds a requirement only for a non-blank cell, with MatchingLenght15 as its
                ' bar.
                STSCount += 1
                sts15 = ToolSTS.Rows(0)("STS15").ToString.ToLower
                ' An empty STS15 tool value can satisfy only "=_" or "!=x" without "&".
                If sts15 = "" Then
                    If STSAllocation("STS15").Contains("=_") AndAlso STSAllocation("STS15").Contains("&") = False Then
                        If sts15.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght15 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS15").Contains("!=") AndAlso STSAllocation("STS15").Contains("&") = False Then
                        If sts15.Trim <> STSAllocation("STS15").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght15 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS15 that holds adds one to FoundSTSs.
                    ORs = STSAllocation("STS15").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "0<#>50" accepts "-20", which is read as 20.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts15, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght15 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght15 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts15, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght15 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght15 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>7" accepts "m7".
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts15, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght15 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght15 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' "#12#" accepts any value containing "12" and scores 2.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts15.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght15 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght15 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts15.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght15 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght15 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts15.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght15 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght15 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS15 and overwrites MatchingLenght15.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght15 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+3_[aeiou]" needs exactly three vowels. It is gated at 10 and
                                ' stored as 8.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts15.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght15 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght15 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' The STS15 "@" form uses only the first two pieces.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts15.StartsWith(RegexSplit(0)) And sts15.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght15 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght15 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts15.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght15 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght15 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An unhit STS15 exclusion lowers STSCount.
                            If AND1.Contains("!=") Then
                                If sts15.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts16
            If STSAllocation("STS16").ToString.Trim <> "" Then
                ' STS16 adds a requirement only for a non-blank cell, with MatchingLenght16 as its
                ' bar.
                STSCount += 1
                sts16 = ToolSTS.Rows(0)("STS16").ToString.ToLower
                ' An empty STS16 tool value can match only "=_" or "!=x" without "&".
                If sts16 = "" Then
                    If STSAllocation("STS16").Contains("=_") AndAlso STSAllocation("STS16").Contains("&") = False Then
                        If sts16.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght16 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS16").Contains("!=") AndAlso STSAllocation("STS16").Contains("&") = False Then
                        If sts16.Trim <> STSAllocation("STS16").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght16 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Every alternative of STS16 that holds adds one.
                    ORs = STSAllocation("STS16").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "2<#>6" accepts "k4" and scores 2.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts16, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght16 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght16 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts16, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght16 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght16 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>2" accepts 2 and more, and scores 1.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts16, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght16 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght16 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts16.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght16 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght16 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts16.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght16 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght16 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    ' "t1#" needs a leading "t1" and scores 2.
                                    If sts16.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght16 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght16 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "12$" always counts and stores 2 in MatchingLenght16.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght16 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+1_^a" holds when the tool value starts with "a". It is gated
                                ' at 5 and stored as 3.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts16.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght16 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght16 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "0@0" accepts "0".
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts16.StartsWith(RegexSplit(0)) And sts16.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght16 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght16 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts16.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght16 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght16 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An STS16 exclusion that is hit keeps the requirement.
                            If AND1.Contains("!=") Then
                                If sts16.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts17
            If STSAllocation("STS17").ToString.Trim <> "" Then
                ' STS17 adds a requirement only for a non-blank cell, with MatchingLenght17 as its
                ' bar.
                STSCount += 1
                sts17 = ToolSTS.Rows(0)("STS17").ToString.ToLower
                ' An empty STS17 tool value can satisfy only "=_" or "!=x" without "&".
                If sts17 = "" Then
                    If STSAllocation("STS17").Contains("=_") AndAlso STSAllocation("STS17").Contains("&") = False Then
                        If sts17.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght17 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS17").Contains("!=") AndAlso STSAllocation("STS17").Contains("&") = False Then
                        If sts17.Trim <> STSAllocation("STS17").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght17 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS17 that holds adds one to FoundSTSs.
                    ORs = STSAllocation("STS17").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "10<#>10" accepts only 10 and scores 4.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts17, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght17 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght17 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<7" accepts "7mm".
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts17, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght17 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght17 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts17, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght17 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght17 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' While MatchingLenght17 is 3, "#ab#" (length 2) is not counted.
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts17.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght17 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght17 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts17.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght17 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght17 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts17.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght17 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght17 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$$" always counts and stores 0.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght17 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+2_a" rejects "banana", which has three "a". It is gated at 4
                                ' and stored as 2.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts17.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght17 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght17 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "b@a" accepts "banana".
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts17.StartsWith(RegexSplit(0)) And sts17.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght17 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght17 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts17.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght17 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght17 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An unhit STS17 exclusion lowers STSCount.
                            If AND1.Contains("!=") Then
                                If sts17.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts18
            If STSAllocation("STS18").ToString.Trim <> "" Then
                ' STS18 adds a requirement only for a non-blank cell, with MatchingLenght18 as its
                ' bar.
                STSCount += 1
                sts18 = ToolSTS.Rows(0)("STS18").ToString.ToLower
                ' An empty STS18 tool value can match only "=_" or "!=x" without "&".
                If sts18 = "" Then
                    If STSAllocation("STS18").Contains("=_") AndAlso STSAllocation("STS18").Contains("&") = False Then
                        If sts18.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght18 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS18").Contains("!=") AndAlso STSAllocation("STS18").Contains("&") = False Then
                        If sts18.Trim <> STSAllocation("STS18").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght18 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Every alternative of STS18 that holds adds one.
                    ORs = STSAllocation("STS18").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "2<#>9" rejects "2-9", because removing "-" leaves 29.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts18, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght18 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght18 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts18, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght18 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght18 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>10" accepts "-12", which is read as 12.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts18, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght18 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght18 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts18.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght18 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght18 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    ' "#er" accepts "cutter".
                                    If sts18.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght18 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght18 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts18.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght18 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght18 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "zz$" always counts and stores 2.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght18 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+1_x$" contains "$", so it takes the "$" branch and always
                                ' counts.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts18.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght18 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght18 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "ab@cd" accepts "abcd". It is gated at 5 and stored as 4.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts18.StartsWith(RegexSplit(0)) And sts18.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght18 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght18 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts18.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght18 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght18 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An STS18 exclusion that is not hit withdraws the requirement.
                            If AND1.Contains("!=") Then
                                If sts18.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts19
            If STSAllocation("STS19").ToString.Trim <> "" Then
                ' STS19 adds a requirement only for a non-blank cell, with MatchingLenght19 as its
                ' bar.
                STSCount += 1
                sts19 = ToolSTS.Rows(0)("STS19").ToString.ToLower
                ' An empty STS19 tool value can satisfy only "=_" or "!=x" without "&".
                If sts19 = "" Then
                    If STSAllocation("STS19").Contains("=_") AndAlso STSAllocation("STS19").Contains("&") = False Then
                        If sts19.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght19 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS19").Contains("!=") AndAlso STSAllocation("STS19").Contains("&") = False Then
                        If sts19.Trim <> STSAllocation("STS19").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght19 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Each alternative of STS19 that holds adds one to FoundSTSs.
                    ORs = STSAllocation("STS19").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "1<#>5" accepts "v3" and scores 2.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts19, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght19 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght19 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                ' "#<100" accepts "99" and scores 3.
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts19, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght19 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght19 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts19, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght19 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght19 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts19.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght19 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght19 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts19.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght19 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght19 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    ' "hm#" needs a leading "hm" and scores 2.
                                    If sts19.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght19 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght19 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' A lone "$" always counts and stores 0.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght19 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+2_\d\d" counts non-overlapping pairs, so it accepts "1234" and
                                ' rejects "123". It is gated at 7 and stored as 5.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts19.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght19 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght19 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "a@" accepts "A1", because the tool value is lowercased.
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts19.StartsWith(RegexSplit(0)) And sts19.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght19 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght19 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts19.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght19 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght19 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' An unhit STS19 exclusion lowers STSCount.
                            If AND1.Contains("!=") Then
                                If sts19.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            'sts20
            If STSAllocation("STS20").ToString.Trim <> "" Then
                ' STS20 adds a requirement only for a non-blank cell, with MatchingLenght20 as its
                ' bar.
                STSCount += 1
                sts20 = ToolSTS.Rows(0)("STS20").ToString.ToLower
                ' An empty STS20 tool value can match only "=_" or "!=x" without "&".
                If sts20 = "" Then
                    If STSAllocation("STS20").Contains("=_") AndAlso STSAllocation("STS20").Contains("&") = False Then
                        If sts20.Trim = "" Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght20 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                    If STSAllocation("STS20").Contains("!=") AndAlso STSAllocation("STS20").Contains("&") = False Then
                        If sts20.Trim <> STSAllocation("STS20").ToString.Replace("!=", "") Then
                            FoundSTSs += 1
                            If FoundSTSs = STSCount Then
                                MatchingLenght20 = 9999999
                                firstmatch += 1
                            End If
                        End If
                    End If
                Else
                    ' Every alternative of STS20 that holds adds one.
                    ORs = STSAllocation("STS20").ToString.Trim.Split(";")
                    For Each OR1 As String In ORs
                        ANDs = OR1.ToString.ToLower.Trim.Split("&")
                        ANDsLenght = ANDs.Length
                        ANDsMatchLenght = 0
                        For Each AND1 As String In ANDs
                            If AND1.ToString.Contains("#") And AND1.ToString.Contains("$") Then
                            ElseIf AND1.ToString.Contains("<#>") Then
                                ' "0<#>1000" scores 5.
                                Dim Zahlencheck As String() = AND1.ToString.Split("<")
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts20, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(0), "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(Zahlencheck(1), "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) <= CDbl(Vergleich) And CDbl(CheckNumberMAX) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length + CheckNumberMAX.Length >= MatchingLenght20 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght20 = CheckNumberMIN.Length + CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#<") Then
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts20, "").Replace(" ", "").Trim
                                Dim CheckNumberMIN As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMIN) >= CDbl(Vergleich) Then
                                    If CheckNumberMIN.Length >= MatchingLenght20 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght20 = CheckNumberMIN.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#>") Then
                                ' "#>100" rejects "99".
                                Dim Vergleich As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(sts20, "").Replace(" ", "").Trim
                                Dim CheckNumberMAX As String = New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]").Replace(AND1.ToString, "").Replace(" ", "").Trim
                                Vergleich = Vergleich.Replace(".", ",")
                                If CDbl(CheckNumberMAX) <= CDbl(Vergleich) Then
                                    If CheckNumberMAX.Length >= MatchingLenght20 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght20 = CheckNumberMAX.Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("#") Then
                                ' "#1#" accepts any value containing "1".
                                If AND1.ToString.StartsWith("#") And AND1.ToString.EndsWith("#") Then
                                    If sts20.ToLower.Trim.Contains(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght20 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght20 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.StartsWith("#") Then
                                    If sts20.Trim.EndsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght20 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght20 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                ElseIf AND1.ToString.EndsWith("#") Then
                                    If sts20.Trim.StartsWith(AND1.ToString.Replace("#", "")) Then
                                        If AND1.ToString.Replace("#", "").Length >= MatchingLenght20 Then
                                            If ANDsLenght = 1 Then
                                                FoundSTSs += 1
                                            Else
                                                ANDsMatchLenght += 1
                                                If ANDsMatchLenght = ANDsLenght Then
                                                    FoundSTSs += 1
                                                End If
                                            End If
                                            If FoundSTSs = STSCount Then
                                                MatchingLenght20 = AND1.ToString.Replace("#", "").Length
                                                firstmatch += 1
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("$") Then
                                ' "$" always counts for STS20 and overwrites MatchingLenght20.
                                If ANDsLenght = 1 Then
                                    FoundSTSs += 1
                                Else
                                    ANDsMatchLenght += 1
                                    If ANDsMatchLenght = ANDsLenght Then
                                        FoundSTSs += 1
                                    End If
                                End If
                                MatchingLenght20 = AND1.ToString.Replace("$", "").Length
                                firstmatch += 1
                            ElseIf AND1.ToString.Contains("+") Then
                                ' "+0_x" holds when there is no "x". It is gated at 4 and stored
                                ' as 2.
                                Dim RegexSplit As String() = AND1.ToString.Replace("+", "").Trim.Split("_")
                                Dim CountRegex As New Regex(RegexSplit(1))
                                If CountRegex.Matches(sts20.Trim).Count = CInt(RegexSplit(0)) Then
                                    If AND1.ToString.Length >= MatchingLenght20 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght20 = AND1.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Contains("@") Then
                                ' "x@x" accepts "x".
                                Dim RegexSplit As String() = AND1.ToString.Trim.Split("@")
                                If sts20.StartsWith(RegexSplit(0)) And sts20.EndsWith(RegexSplit(1)) Then
                                    If AND1.ToString.Length >= MatchingLenght20 Then
                                        If ANDsLenght = 1 Then
                                            FoundSTSs += 1
                                        Else
                                            ANDsMatchLenght += 1
                                            If ANDsMatchLenght = ANDsLenght Then
                                                FoundSTSs += 1
                                            End If
                                        End If
                                        If FoundSTSs = STSCount Then
                                            MatchingLenght20 = AND1.ToString.Replace("@", "").Length
                                            firstmatch += 1
                                        End If
                                    End If
                                End If
                            ElseIf AND1.ToString.Trim = sts20.Trim Then
                                If AND1.ToString.Replace("#", "").Length >= MatchingLenght20 Then
                                    If ANDsLenght = 1 Then
                                        FoundSTSs += 1
                                    Else
                                        ANDsMatchLenght += 1
                                        If ANDsMatchLenght = ANDsLenght Then
                                            FoundSTSs += 1
                                        End If
                                    End If
                                    If FoundSTSs = STSCount Then
                                        MatchingLenght20 = AND1.ToString.Replace("#", "").Length
                                        firstmatch += 1
                                    End If
                                End If
                            End If
                            ' This is the last exclusion check before the row is judged.
                            If AND1.Contains("!=") Then
                                If sts20.Trim = AND1.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    STSCount -= 1
                                End If
                            End If
                        Next
                    Next
                End If
            End If
            ' A row is a candidate only when satisfied criteria exactly equal required criteria. A
            ' row with no filled criterion columns passes as 0 = 0, and so does a row whose only
            ' criteria are exclusions that were not hit.
            If FoundSTSs = STSCount Then
                ' A row with more satisfied criteria than the current choice always wins. Since
                ' OldMatchLenght starts at 0, the first qualifying row with at least one satisfied
                ' criterion is always taken.
                If FoundSTSs > OldMatchLenght Then
                    CurrentSTSIndex = RowIndex
                    OldMatchLenght = FoundSTSs
                Else
                    ' On an equal count the later row replaces the chosen one when firstmatch is
                    ' above zero. Because firstmatch is never reset, this holds for every row
                    ' after the first recorded match anywhere in the table, even a match recorded
                    ' in a row that did not qualify. In practice ties go to the later row.
                    If FoundSTSs = OldMatchLenght And firstmatch > 0 Then
                        CurrentSTSIndex = RowIndex
                        OldMatchLenght = FoundSTSs
                    Else
                        ' A zero-count row is taken here when no match has been recorded yet. The
                        ' branch above takes it when one has. Either way, while nothing with a
                        ' positive count has been chosen, the last zero-count row wins, and any
                        ' later row with a positive count displaces it.
                        If FoundSTSs = 0 And OldMatchLenght = 0 Then
                            CurrentSTSIndex = RowIndex
                        End If
                    End If
                End If
            End If

            ' Only the per-row counters are reset. MatchingLenght1 to MatchingLenght20 and
            ' firstmatch carry into the next row.
            FoundSTSs = 0
            STSCount = 0
            RowIndex += 1
        Next
        ' This is -1 only when no row balanced. A row with all criterion cells blank always
        ' balances.
        Return CurrentSTSIndex

    End Function

End Class
