Option Strict Off
Imports System.Text.RegularExpressions


Partial Public Class Parser

    ''' <summary>
    ''' Picks the STSAllocations row whose rule fields STS2 to STS20 best fit the tool values in the
    ''' first row of ToolSTS. It returns that row's zero-based position in STSAllocations.Rows, or
    ''' -1 when no row passes. For every allocation row, each non-blank rule field adds required
    ''' conditions to numberSTS2, and each condition the tool meets adds to numberTrueSTS2. A row
    ''' passes only when both totals are equal after all fields. Both tables need every column from
    ''' STS2 to STS20. The empty-value checks call Contains late-bound on the raw rule value under
    ''' Option Strict Off, so the rule columns must hold strings. An empty ToolSTS throws on
    ''' Rows(0). Exceptions from CDbl, CInt, the Regex constructor or array indexing are not caught
    ''' here and reach the caller.
    ''' </summary>
    Public Shared Function ParseTables(ByVal ToolSTS As DataTable, ByVal STSAllocations As DataTable) As Integer

        ' Number of conditions the current allocation row demands across all fields. It rises by
        ' one for each non-blank rule field and drops for each exclusion part the tool value does
        ' not equal. It is reset after each row.
        Dim numberSTS2 As Integer = 0
        ' Number of the current row's conditions the tool values meet; reset after each row. It
        ' can exceed numberSTS2 when more than one ";" entry of a field passes.
        Dim numberTrueSTS2 As Integer = 0
        Dim success2 As Boolean = False
        ' Zero-based index of the chosen row in STSAllocations.Rows; stays -1 when no row passes.
        Dim IDMatched As Integer = -1
        ' Position of the current row, advanced at the end of every iteration whether the row
        ' passed or not.
        Dim DBItem As Integer = 0
        ' Required-condition count of the row chosen so far. It starts at 0 and only takes a count
        ' that is at least its current value, so it is never negative. Rows whose count ends below
        ' zero are never chosen.
        Dim bestNumberSTS2 As Integer = 0
        ' Counts parts that passed while the row's running totals were equal. It is not reset
        ' between rows and only serves the tie rule after the fields are evaluated.
        Dim signatureCounter As Integer = 0
        Dim numberTrueSTS2Start As Integer = 0
        ' One score per field: the length of the last passing rule part, or 9999999 after an
        ' empty-value check. A part must reach at least this score to count, so parts at least as
        ' long as the stored one keep passing and shorter ones fail. None of these scores is reset
        ' between rows.
        Dim matchValueSTS2 As Integer = 0
        Dim matchValueSTS3 As Integer = 0
        Dim matchValueSTS4 As Integer = 0
        Dim matchValueSTS5 As Integer = 0
        Dim matchValueSTS6 As Integer = 0
        Dim matchValueSTS7 As Integer = 0
        Dim matchValueSTS8 As Integer = 0
        Dim matchValueSTS9 As Integer = 0
        Dim matchValueSTS10 As Integer = 0
        Dim matchValueSTS11 As Integer = 0
        Dim matchValueSTS12 As Integer = 0
        Dim matchValueSTS13 As Integer = 0
        Dim matchValueSTS14 As Integer = 0
        Dim matchValueSTS15 As Integer = 0
        Dim matchValueSTS16 As Integer = 0
        Dim matchValueSTS17 As Integer = 0
        Dim matchValueSTS18 As Integer = 0
        Dim matchValueSTS19 As Integer = 0
        Dim matchValueSTS20 As Integer = 0
        ' Number of "&" parts in the current ";" entry.
        Dim reduction2 As Integer = 0
        ' Passing "&" parts seen so far in the current entry. It is reset for every entry, so
        ' parts combine only within one entry.
        Dim reductionCounter2 As Integer = 0

        ' Lowercased tool value of each field, read from the first ToolSTS row inside that field's
        ' block.
        Dim type2 As String = ""
        Dim type3 As String = ""
        Dim type4 As String = ""
        Dim type5 As String = ""
        Dim type6 As String = ""
        Dim type7 As String = ""
        Dim type8 As String = ""
        Dim type9 As String = ""
        Dim type10 As String = ""
        Dim type11 As String = ""
        Dim type12 As String = ""
        Dim type13 As String = ""
        Dim type14 As String = ""
        Dim type15 As String = ""
        Dim type16 As String = ""
        Dim type17 As String = ""
        Dim type18 As String = ""
        Dim type19 As String = ""
        Dim type20 As String = ""


        Dim AND_type As String() 'Aufteilung der ;
        Dim OR_type As String() 'Aufteilung der &
        ' ToolDataTable refers to the same table object as ToolSTS, not a copy; only its first row
        ' is read.
        Dim ToolDataTable As DataTable = ToolSTS
        ' Rows are processed in collection order, and that order defines the returned index.
        ' Reading a rule from a row in the Deleted state throws.
        For Each row As DataRow In STSAllocations.Rows

            ' Each block assigns its tool value before using it, so clearing here only drops
            ' values left from the previous row.
            type2 = "" : type3 = "" : type4 = "" : type5 = "" : type6 = ""
            type7 = "" : type8 = "" : type9 = "" : type10 = "" : type11 = ""
            type12 = "" : type13 = "" : type14 = "" : type15 = "" : type16 = ""
            type17 = "" : type18 = "" : type19 = "" : type20 = ""


            ' DBNull and blank rules both give "" here and leave the field out entirely. Only a
            ' non-blank rule adds a required condition.
            If row.Item("STS2").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1
                ' Only the first tool row is read. It is lowercased but not trimmed, so a value
                ' made of spaces does not count as empty below.
                type2 = ToolDataTable.Rows(0).Item("STS2").ToString.ToLower
                ' An empty tool value can meet only an "=_" rule or a "!=" rule, and only when the
                ' rule has no "&". Any other rule leaves the added condition unmet and the row
                ' fails.
                If type2 = "" Then
                    ' Late-bound Contains on the raw rule value; a non-string rule column makes
                    ' this call throw.
                    If row.Item("STS2").Contains("=_") AndAlso row.Item("STS2").Contains("&") = False Then
                        ' Always true here because type2 is empty, so "=_" demands an empty tool
                        ' value. With a non-empty value the rule goes to the branch below, where
                        ' "=_" fails plain equality.
                        If type2.Trim = "" Then
                            numberTrueSTS2 += 1
                            ' matchValue and signatureCounter change only while the row's running
                            ' totals are equal, that is, while every condition so far in this row
                            ' has been met.
                            If numberTrueSTS2 = numberSTS2 Then
                                ' 9999999 exceeds any length the other branches can store, and the
                                ' matchValue fields are never reset between rows. Once this is
                                ' set, later rows can only meet STS2 through "$" parts or the
                                ' empty-value checks here. Every other branch needs a score of at
                                ' least matchValueSTS2.
                                matchValueSTS2 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If
                    ' A rule containing both "=_" and "!=", such as "!=_a", passes this test and
                    ' the one above. That raises numberTrueSTS2 twice for the one condition the
                    ' field added.
                    If row.Item("STS2").Contains("!=") AndAlso row.Item("STS2").Contains("&") = False Then
                        ' Compares "" with the rule minus "!=", neither trimmed nor lowercased.
                        ' Any rule with text after "!=" passes; a bare "!=" does not.
                        If type2.Trim <> row.Item("STS2").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS2 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    'Sonst auf ';' spliten
                Else
                    ' Each ";" entry is tested on its own, and each fully passing entry adds one
                    ' to numberTrueSTS2, while the field added only one to numberSTS2. The totals
                    ' stay equal only when exactly one entry passes. "a;b" against "a" gives one
                    ' met for one required. "a#;ab" against "ab" gives two met for one required,
                    ' and the row fails. A trailing ";" yields an empty entry, which passes only a
                    ' tool value made of spaces while matchValueSTS2 is 0.
                    AND_type = row.Item("STS2").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' The entry is lowercased and trimmed before the "&" split, so rule and
                        ' tool value compare case-insensitively. The single parts are not trimmed
                        ' again, so "a & b" yields "a " and " b".
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' An entry with one part counts as soon as that part passes. With more
                        ' parts, numberTrueSTS2 rises only when all of them have passed.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        ' The ElseIf chain below is order-sensitive. Parts holding both "#" and
                        ' "$" are caught first and count as not met. "<#>" must be tested before
                        ' "#<" and "#>", because it contains "#>". The "#" wildcard branch comes
                        ' before "$", "+" and "@". So a part such as "ab@yz#" is treated as the
                        ' prefix "ab@yz", never as a prefix and suffix pair. Each part raises
                        ' reductionCounter2 at most once.
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                ' The bounds come from the text on either side of the first "<".
                                ' "10<#>20" splits into "10" and "#>20". Nothing before "<#>"
                                ' leaves value2 empty, and CDbl then throws.
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' The character class strips ASCII letters, ä ö ü in both cases, ß
                                ' and the signs # = + - < > /. Spaces are removed next. Digits,
                                ' "." and "," remain, so "d=12.5mm" becomes "12.5". The minus sign
                                ' is stripped too, so "-5" compares as 5. A tool value with
                                ' nothing numeric left makes CDbl throw.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type2, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Only the tool value has "." turned into ","; the bounds in the
                                ' rule are parsed as written. CDbl uses the current culture, so
                                ' the comma reads as a decimal separator only where that culture
                                ' uses one.
                                value1 = value1.Replace(".", ",")
                                ' Both bounds are inclusive: "10<#>20" accepts 10, 15 and 20 and
                                ' rejects 21.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' The score is the digit count of both bounds together.
                                    ' "10<#>20" scores 4, and "5<#>100" scores 4 as well.
                                    If (value2.Length + value3.Length) >= matchValueSTS2 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS2 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type2, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' "#<50" keeps tool values up to and including 50. The bound is
                                ' the whole part with letters and signs stripped, so "#<50mm" also
                                ' reads 50 and scores 2.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS2 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS2 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type2, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' "#>50" keeps tool values of 50 and above; the score is again the
                                ' stripped bound's length.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS2 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS2 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                ' "#ab#" means contains, "#ab" means ends with, "ab#" means starts
                                ' with. Every "#" is removed before comparing, so "a#b#" tests for
                                ' the prefix "ab". A part with "#" only inside, such as "a#b",
                                ' fits none of the three and never counts.
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    If type2.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        ' The score is the length without "#", so "#ab#" scores 2.
                                        ' A bare "#" contains "" and scores 0, so it passes only
                                        ' while matchValueSTS2 is 0.
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS2 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS2 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix test on the trimmed tool value: "#mm" accepts "12mm".
                                    If type2.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS2 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS2 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix test on the trimmed tool value: "ab#" accepts "abc"
                                    ' and "ab".
                                    If type2.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS2 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS2 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' A "$" part counts as met whatever the tool value is, even a
                                ' value no other branch would accept.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stores the part length without "$", with no length gate and
                                ' whether or not the row is passing. "$ab" stores 2. A bare "$"
                                ' stores 0, which lets every later part on STS2, in any row, pass
                                ' the length gate again.
                                matchValueSTS2 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                ' "+3_[a-z]" becomes "3" and "[a-z]". Only the text between the
                                ' first and second "_" is the pattern. A part without "_" throws
                                ' on index (1), and a count that is not a number makes CInt throw.
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' The pattern is the rule text after lowercasing and with every
                                ' "+" removed. A "+" quantifier therefore disappears, and
                                ' case-sensitive escapes change meaning: "\D" arrives as "\d",
                                ' "\W" as "\w". A pattern containing "#" or "$" never gets here,
                                ' because those parts go to earlier branches. An invalid pattern
                                ' makes the Regex constructor throw.
                                Dim bew As New Regex(tester(1))
                                ' Non-overlapping matches are counted in the trimmed tool value
                                ' and must equal the count exactly. "+3_[a-z]" accepts "ab1c" and
                                ' rejects "abcd".
                                If bew.Matches(type2.Trim).Count = CInt(tester(0)) Then
                                    ' The gate uses the full part length, 8 for "+3_[a-z]". The
                                    ' score stored below drops "+" and "_" and gives 6.
                                    If listitem2.ToString.Length >= matchValueSTS2 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS2 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                ' "ab@yz" splits into the prefix "ab" and the suffix "yz"; text
                                ' after a second "@" is ignored.
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' The tool value is lowercased but not trimmed here, so leading or
                                ' trailing spaces in it break the test. An empty side, as in
                                ' "@yz", always matches.
                                If type2.StartsWith(ValueStAnd(0)) And type2.EndsWith(ValueStAnd(1)) Then
                                    ' The gate uses the full length, 5 for "ab@yz". The stored
                                    ' score drops the "@" and gives 4.
                                    If listitem2.ToString.Length >= matchValueSTS2 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS2 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Plain equality after trimming both sides. An "=_" part lands
                                ' here and fails against any non-empty value.
                                If listitem2.ToString.Trim = type2.Trim Then
                                    ' No "#" can reach this branch, so the score is simply the
                                    ' part length.
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS2 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS2 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for any part containing "!=". Every "!=" is removed
                            ' and the rest is compared with the trimmed tool value. The part
                            ' itself is lowercased but not trimmed, so "!= ab" compares " ab" and
                            ' never equals "ab".
                            If listitem2.Contains("!=") Then
                                If type2.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A tool value that differs from the excluded text takes back
                                    ' the condition the field added. The field then neither helps
                                    ' nor blocks the row: +1 and -1 give 0 required and 0 met.
                                    ' Each such part subtracts again, so "!=a;!=b" against "c"
                                    ' leaves the field at -1. When the value equals the excluded
                                    ' text, numberSTS2 stays raised with nothing met and the row
                                    ' fails. The Continue For above changes nothing else, because
                                    ' it is the last statement of the loop body.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If


            ' A blank or DBNull STS3 rule adds nothing. A non-blank one demands one more
            ' condition, counted together with every other field of this row.
            If row.Item("STS3").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' STS3 value from the first ToolSTS row, lowercased. Spaces are kept, so a value
                ' of spaces takes the pattern path below.
                type3 = ToolDataTable.Rows(0).Item("STS3").ToString.ToLower
                ' Empty STS3 value: only an "=_" or "!=" rule without "&" can meet the condition.
                If type3 = "" Then
                    If row.Item("STS3").Contains("=_") AndAlso row.Item("STS3").Contains("&") = False Then
                        If type3.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                ' Set only while every condition so far in this row has been met.
                                ' It stays at 9999999 for later rows, where only "$" parts or
                                ' these empty checks can still meet STS3.
                                matchValueSTS3 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS3").Contains("!=") AndAlso row.Item("STS3").Contains("&") = False Then
                        ' "" is compared with the rule minus "!=". "!=x" passes; a bare "!=" does
                        ' not.
                        If type3.Trim <> row.Item("STS3").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS3 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Each ";" entry of the STS3 rule is scored separately. Two passing entries
                    ' raise numberTrueSTS2 by two for the one condition the field added, and the
                    ' row then fails.
                    AND_type = row.Item("STS3").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Lowercased and trimmed as a whole; the "&" parts keep any spaces around
                        ' them.
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        ' Reset for each entry, so "&" parts from one entry never complete
                        ' another.
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Strips letters, umlauts, ß, # = + - < > / and spaces from the
                                ' STS3 value. "l=8.0" leaves "8.0", and the next step turns it
                                ' into "8,0".
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type3, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range between the numbers on either side of "<#>":
                                ' "2<#>8" accepts 2 through 8.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' "2<#>8" scores 2. A later part on STS3 needs at least 2
                                    ' characters of score, so a single-digit bound such as "#<5"
                                    ' then fails.
                                    If (value2.Length + value3.Length) >= matchValueSTS3 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS3 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type3, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Tool values at or below the bound pass. The bound is the part
                                ' with letters and signs removed, so "#<12mm" reads 12.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS3 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS3 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type3, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Tool values at or above the bound pass. A bound with nothing
                                ' numeric left after stripping makes CDbl throw.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS3 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS3 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test on the trimmed STS3 value. The part loses
                                    ' every "#", so "#x1#" looks for "x1".
                                    If type3.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS3 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS3 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type3.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS3 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS3 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type3.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS3 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS3 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Counted as met for any STS3 value, without the length gate.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stores the part length without "$" even when the row is failing.
                                ' "$x" leaves 1 for all later rows.
                                matchValueSTS3 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' The pattern comes from lowercased rule text with every "+"
                                ' removed, so an escape like "\W" arrives as "\w".
                                Dim bew As New Regex(tester(1))
                                ' The match count in the trimmed STS3 value must equal the number
                                ' before "_". "+2_\d" accepts "a1b2" but not "123".
                                If bew.Matches(type3.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS3 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS3 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Both the prefix and the suffix are required; the STS3 value is
                                ' not trimmed for this test.
                                If type3.StartsWith(ValueStAnd(0)) And type3.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS3 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS3 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Whole-part equality after trimming both sides.
                                If listitem2.ToString.Trim = type3.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS3 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS3 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' The exclusion text is the lowercased part with every "!=" removed.
                            If listitem2.Contains("!=") Then
                                If type3.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing STS3 value cancels the field's condition. An
                                    ' equal one leaves it unmet, so the row fails.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If


            ' A non-blank STS4 rule demands one more condition for this row.
            If row.Item("STS4").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS4 value of the first tool row, not trimmed before the empty test.
                type4 = ToolDataTable.Rows(0).Item("STS4").ToString.ToLower
                ' Only "=_" or "!=" rules without "&" can succeed against an empty STS4 value; any
                ' other rule fails the row.
                If type4 = "" Then
                    ' The rule is read through a late-bound call, so the column needs string
                    ' values.
                    If row.Item("STS4").Contains("=_") AndAlso row.Item("STS4").Contains("&") = False Then
                        If type4.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS4 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    ' Rules holding both "=_" and "!=" pass both tests and count twice for one
                    ' condition.
                    If row.Item("STS4").Contains("!=") AndAlso row.Item("STS4").Contains("&") = False Then
                        If type4.Trim <> row.Item("STS4").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS4 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' The ";" entries of STS4 compete, and the counts stay balanced only if
                    ' exactly one entry passes. "m;n" against "m" passes. "m#;m" against "m"
                    ' counts two met for one required and fails the row.
                    AND_type = row.Item("STS4").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' With more than one "&" part, every part of the entry must pass before
                        ' the entry counts.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' The STS4 value is reduced to its numeric characters. Letters,
                                ' umlauts, ß, # = + - < > / and spaces go; digits, "." and ","
                                ' stay.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type4, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' The decimal point becomes a comma for the tool value only.
                                value1 = value1.Replace(".", ",")
                                ' "3<#>6" accepts 3, 4 and 6 and rejects 7.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' The score is the bound digit count: "3<#>6" gives 2,
                                    ' "100<#>250" gives 6.
                                    If (value2.Length + value3.Length) >= matchValueSTS4 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS4 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type4, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' The bound must be at or above the value: "#<3" accepts 2 and 3
                                ' and rejects 4.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS4 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS4 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type4, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' The bound must be at or below the value: "#>3" accepts 3 and 4
                                ' and rejects 2.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS4 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS4 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' A part wrapped in "#" only needs its inner text somewhere in
                                    ' the trimmed STS4 value.
                                    If type4.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS4 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS4 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type4.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS4 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS4 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type4.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS4 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS4 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Counted as met for any STS4 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Unconditional store. It can also lower matchValueSTS4, for
                                ' example to 0 for a bare "$".
                                matchValueSTS4 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' Rule text is compiled as a pattern. An unbalanced bracket such
                                ' as in "+1_[a" makes the constructor throw.
                                Dim bew As New Regex(tester(1))
                                If bew.Matches(type4.Trim).Count = CInt(tester(0)) Then
                                    ' The gate counts the "+" and "_" characters; the stored score
                                    ' does not.
                                    If listitem2.ToString.Length >= matchValueSTS4 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS4 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix against the untrimmed STS4 value.
                                If type4.StartsWith(ValueStAnd(0)) And type4.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS4 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS4 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact match after trimming both sides.
                                If listitem2.ToString.Trim = type4.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS4 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS4 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion check for STS4, using the part with every "!=" removed.
                            If listitem2.Contains("!=") Then
                                If type4.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing STS4 value cancels the field's condition; an
                                    ' equal one keeps the row from passing.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If


            ' A non-blank STS5 rule adds a demanded condition; DBNull or spaces leave the field
            ' out.
            If row.Item("STS5").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS5 value of the first tool row.
                type5 = ToolDataTable.Rows(0).Item("STS5").ToString.ToLower
                ' An empty STS5 value meets only "=_" or "!=" rules that have no "&".
                If type5 = "" Then
                    If row.Item("STS5").Contains("=_") AndAlso row.Item("STS5").Contains("&") = False Then
                        If type5.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS5 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    ' Also passes when the rule holds "=_", so "!=_a" counts twice here.
                    If row.Item("STS5").Contains("!=") AndAlso row.Item("STS5").Contains("&") = False Then
                        ' Any text after "!=" differs from the empty value, so this passes.
                        If type5.Trim <> row.Item("STS5").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS5 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Each passing ";" entry adds one met condition. For the row to pass, exactly
                    ' one STS5 entry should pass, unless other exclusions change the balance.
                    AND_type = row.Item("STS5").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Lowercased for case-insensitive comparison, then split into parts that
                        ' must all pass.
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' 1 means the entry is a single part that counts on its own.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric characters of the STS5 value remain after stripping;
                                ' "-3" loses its sign and reads as 3.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type5, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Only the tool value gets "." turned into ","; rule bounds keep
                                ' their own notation.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive on both ends.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' The combined digit count of both bounds must reach
                                    ' matchValueSTS5.
                                    If (value2.Length + value3.Length) >= matchValueSTS5 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' The stored score for STS5 is the sum of both bound
                                            ' lengths, for example 3 for "5<#>10".
                                            matchValueSTS5 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type5, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Upper bound, inclusive: "#<10" passes 10 and 9.5.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS5 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS5 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type5, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Lower bound, inclusive: "#>10" passes 10 and 11.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS5 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS5 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test; every "#" in the part is dropped first.
                                    If type5.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS5 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS5 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix test for parts that start with "#".
                                    If type5.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS5 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS5 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix test for parts that end with "#".
                                    If type5.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS5 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS5 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' A "$" part on STS5 counts as met without looking at the tool
                                ' value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Score stored without a length check; it can be lower than the
                                ' previous one.
                                matchValueSTS5 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' A pattern built from the rule; underscores inside the pattern
                                ' cut it short.
                                Dim bew As New Regex(tester(1))
                                ' The exact match count is compared with the integer before "_".
                                If bew.Matches(type5.Trim).Count = CInt(tester(0)) Then
                                    ' The full length of the "+" part is compared against the
                                    ' stored score.
                                    If listitem2.ToString.Length >= matchValueSTS5 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' The score without "+" and "_" is what later parts
                                            ' must reach.
                                            matchValueSTS5 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Both sides must match on the lowercased, untrimmed STS5 value.
                                If type5.StartsWith(ValueStAnd(0)) And type5.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS5 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "@": "ab@c" gives 3.
                                            matchValueSTS5 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Plain equality; spaces around the part or the value are ignored.
                                If listitem2.ToString.Trim = type5.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS5 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS5 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' A part containing "!=" is tested as an exclusion after the branches
                            ' above.
                            If listitem2.Contains("!=") Then
                                If type5.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A value different from the excluded one removes the field's
                                    ' demand. An equal one leaves it unmet, so the row fails.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS6 rule demands one more condition.
            If row.Item("STS6").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS6 value of the first tool row, untrimmed.
                type6 = ToolDataTable.Rows(0).Item("STS6").ToString.ToLower
                ' An empty STS6 value meets only an "=_" or "!=" rule without "&".
                If type6 = "" Then
                    If row.Item("STS6").Contains("=_") AndAlso row.Item("STS6").Contains("&") = False Then
                        If type6.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS6 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS6").Contains("!=") AndAlso row.Item("STS6").Contains("&") = False Then
                        ' Passes for any rule with text after "!=", since the tool value is empty
                        ' here.
                        If type6.Trim <> row.Item("STS6").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS6 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Each ";" entry of STS6 that passes adds one met condition; more than one
                    ' passing entry unbalances the row.
                    AND_type = row.Item("STS6").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' The number of "&" parts that must all pass for the entry to count.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            ' Only the STS6 block tests the exclusion before the matching
                            ' branches. When the tool value equals the text after "!=", the part
                            ' skips every branch below and can raise neither reductionCounter2 nor
                            ' numberTrueSTS2. In the other fields the same part still runs through
                            ' the branches before its exclusion test.
                            If listitem2.Contains("!=") Then
                                If type6.Trim = listitem2.ToString.Replace("!=", "") Then
                                    ' Leaves the part without touching any counter, so the
                                    ' condition STS6 added stays unmet and the row fails.
                                    Continue For
                                End If
                            End If

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Letters, umlauts, ß, # = + - < > / and spaces are removed from
                                ' the STS6 value before CDbl.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type6, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range check on STS6.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' The score is the digit count of both bounds.
                                    If (value2.Length + value3.Length) >= matchValueSTS6 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS6 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type6, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Upper bound inclusive: "#<7" keeps 7 and below.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS6 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS6 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type6, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Lower bound inclusive: "#>7" keeps 7 and above.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS6 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS6 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                ' Contains, ends-with and starts-with tests chosen by where the
                                ' "#" stands.
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    If type6.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS6 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS6 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' "#x" needs the trimmed STS6 value to end with "x".
                                    If type6.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS6 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS6 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type6.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS6 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS6 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Counted as met for any STS6 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate; it sets the bar for all later STS6 parts.
                                matchValueSTS6 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' Lowercasing also changes the pattern, and "+" is stripped from
                                ' it.
                                Dim bew As New Regex(tester(1))
                                ' The count before "_" must equal the number of matches exactly.
                                If bew.Matches(type6.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS6 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS6 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix on the untrimmed, lowercased STS6 value.
                                If type6.StartsWith(ValueStAnd(0)) And type6.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS6 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS6 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact equality after trimming.
                                If listitem2.ToString.Trim = type6.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS6 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS6 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Parts with "!=" that reach this point always differ from the
                            ' excluded text, because equal ones already left the loop above. So
                            ' this test always takes the subtracting path.
                            If listitem2.Contains("!=") Then
                                If type6.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' Removes the demand the STS6 field added, once per differing
                                    ' "!=" part.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS7 rule demands one more condition.
            If row.Item("STS7").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS7 value; spaces are not trimmed before the empty test.
                type7 = ToolDataTable.Rows(0).Item("STS7").ToString.ToLower
                ' With an empty STS7 value only "=_" or "!=" rules without "&" can pass.
                If type7 = "" Then
                    If row.Item("STS7").Contains("=_") AndAlso row.Item("STS7").Contains("&") = False Then
                        If type7.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS7 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS7").Contains("!=") AndAlso row.Item("STS7").Contains("&") = False Then
                        ' "" against the rule without "!=": "!=q" passes, a bare "!=" fails.
                        If type7.Trim <> row.Item("STS7").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS7 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Each passing ";" entry of the STS7 rule adds one met condition; exactly one
                    ' should pass.
                    AND_type = row.Item("STS7").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Parts after the "&" split keep their inner spaces.
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' STS7 value stripped to digits, "." and "," plus any characters
                                ' outside the stripped set.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type7, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Tool value only: "." becomes ",".
                                value1 = value1.Replace(".", ",")
                                ' Both bounds are inclusive for STS7.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on the combined bound length against matchValueSTS7.
                                    If (value2.Length + value3.Length) >= matchValueSTS7 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS7 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type7, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' "#<" accepts values not above the bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS7 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS7 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type7, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' "#>" accepts values not below the bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS7 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS7 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                ' Every "#" is removed, so "#a#b#" looks for "ab" anywhere in the
                                ' STS7 value.
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    If type7.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS7 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS7 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix match on the trimmed STS7 value.
                                    If type7.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS7 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS7 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix match on the trimmed STS7 value.
                                    If type7.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS7 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS7 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Counted as met regardless of the STS7 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Overwrites matchValueSTS7 even on a failing row.
                                matchValueSTS7 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' Rule text as pattern; lowercasing turns "\S" into "\s".
                                Dim bew As New Regex(tester(1))
                                If bew.Matches(type7.Trim).Count = CInt(tester(0)) Then
                                    ' Gate uses the full part including "+" and "_".
                                    If listitem2.ToString.Length >= matchValueSTS7 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "+" and "_": "+1_ab" stores 3.
                                            matchValueSTS7 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Needs both the start and the end of the untrimmed STS7 value to
                                ' match.
                                If type7.StartsWith(ValueStAnd(0)) And type7.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS7 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "@".
                                            matchValueSTS7 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Trimmed equality for plain STS7 parts.
                                If listitem2.ToString.Trim = type7.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS7 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS7 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion check with every "!=" removed from the part.
                            If listitem2.Contains("!=") Then
                                If type7.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing STS7 value makes the field neutral; an equal one
                                    ' blocks the row.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS8 rule demands one more condition.
            If row.Item("STS8").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS8 value of the first tool row.
                type8 = ToolDataTable.Rows(0).Item("STS8").ToString.ToLower
                ' An empty STS8 value meets only "=_" or "!=" rules without "&".
                If type8 = "" Then
                    If row.Item("STS8").Contains("=_") AndAlso row.Item("STS8").Contains("&") = False Then
                        If type8.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS8 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS8").Contains("!=") AndAlso row.Item("STS8").Contains("&") = False Then
                        ' Any text after "!=" passes against the empty value.
                        If type8.Trim <> row.Item("STS8").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS8 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' More than one passing ";" entry on STS8 leaves numberTrueSTS2 above
                    ' numberSTS2, and the row fails.
                    AND_type = row.Item("STS8").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' The "&" parts of one entry must all pass before the entry counts once.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' STS8 value with letters and signs stripped; "+" and "-" are
                                ' among the removed signs.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type8, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive between both bounds.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' The combined digit count of the bounds must reach the stored
                                    ' score.
                                    If (value2.Length + value3.Length) >= matchValueSTS8 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' The stored score is the sum of the bound lengths.
                                            matchValueSTS8 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type8, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' At or below the "#<" bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS8 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS8 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type8, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' At or above the "#>" bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS8 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS8 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                ' "#"-wrapped part: substring of the STS8 value.
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    If type8.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS8 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS8 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type8.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS8 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS8 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type8.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS8 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS8 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Always met for "$" parts.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Unconditional store, which can lower the bar for later rows.
                                matchValueSTS8 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                ' "_" separates the count from the pattern; the pattern ends at a
                                ' second "_".
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' An invalid pattern throws here.
                                Dim bew As New Regex(tester(1))
                                If bew.Matches(type8.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS8 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS8 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test on STS8.
                                If type8.StartsWith(ValueStAnd(0)) And type8.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS8 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "@" characters.
                                            matchValueSTS8 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact match after trimming.
                                If listitem2.ToString.Trim = type8.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS8 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS8 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS8 parts.
                            If listitem2.Contains("!=") Then
                                If type8.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value removes the field's demand; an equal value
                                    ' leaves the row failing.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS9 rule demands one more condition.
            If row.Item("STS9").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS9 value of the first tool row.
                type9 = ToolDataTable.Rows(0).Item("STS9").ToString.ToLower
                ' An empty STS9 value meets only "=_" or "!=" rules without "&".
                If type9 = "" Then
                    ' A rule such as "=_" is satisfied only by an empty value.
                    If row.Item("STS9").Contains("=_") AndAlso row.Item("STS9").Contains("&") = False Then
                        If type9.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS9 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS9").Contains("!=") AndAlso row.Item("STS9").Contains("&") = False Then
                        ' Passes whenever text follows "!=".
                        If type9.Trim <> row.Item("STS9").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS9 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Each ";" entry is evaluated separately and counts once when all its "&"
                    ' parts pass.
                    AND_type = row.Item("STS9").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Lowercased so comparisons ignore case.
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric content of the STS9 value; the minus sign is stripped.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type9, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range for STS9.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS9 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS9 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type9, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS9 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS9 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type9, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS9 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS9 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                ' Substring test after removing every "#".
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    If type9.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS9 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS9 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type9.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS9 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS9 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix test for parts ending in "#".
                                    If type9.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS9 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS9 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' "$" parts count as met for any STS9 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' The stored score is the part length without "$", with no gate.
                                matchValueSTS9 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                ' The count is taken before "_" and the pattern after it; every
                                ' "+" is removed first.
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                Dim bew As New Regex(tester(1))
                                ' The number of pattern matches must equal the count exactly.
                                If bew.Matches(type9.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS9 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS9 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Both ends of the untrimmed STS9 value must match.
                                If type9.StartsWith(ValueStAnd(0)) And type9.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS9 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS9 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Plain trimmed equality.
                                If listitem2.ToString.Trim = type9.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS9 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS9 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion check for STS9.
                            If listitem2.Contains("!=") Then
                                If type9.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value cancels the field's demand; each "!=" part
                                    ' subtracts once.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS10 rule demands one more condition.
            If row.Item("STS10").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS10 value of the first tool row.
                type10 = ToolDataTable.Rows(0).Item("STS10").ToString.ToLower
                ' An empty STS10 value meets only "=_" or "!=" rules without "&".
                If type10 = "" Then
                    If row.Item("STS10").Contains("=_") AndAlso row.Item("STS10").Contains("&") = False Then
                        If type10.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS10 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS10").Contains("!=") AndAlso row.Item("STS10").Contains("&") = False Then
                        ' "" compared with the rule minus "!=".
                        If type10.Trim <> row.Item("STS10").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS10 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Exactly one passing ";" entry keeps the counts balanced.
                    AND_type = row.Item("STS10").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' Number of "&" parts required for this entry.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Letters and signs are stripped from the STS10 value; digits and
                                ' decimal marks stay.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type10, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' "." becomes "," in the tool value only.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range test.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Combined bound digits must reach matchValueSTS10.
                                    If (value2.Length + value3.Length) >= matchValueSTS10 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS10 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type10, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' The value must not exceed the "#<" bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS10 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS10 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type10, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' The value must not fall below the "#>" bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS10 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS10 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Contains test after removing every "#" from the part.
                                    If type10.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS10 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS10 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix test for parts starting with "#".
                                    If type10.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS10 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS10 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type10.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS10 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS10 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Counted as met for any STS10 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS10 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' Pattern from lowercased rule text with "+" removed.
                                Dim bew As New Regex(tester(1))
                                ' Exact match count compared with the number before "_".
                                If bew.Matches(type10.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS10 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS10 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix on the untrimmed STS10 value.
                                If type10.StartsWith(ValueStAnd(0)) And type10.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS10 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "@".
                                            matchValueSTS10 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type10.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS10 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS10 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS10.
                            If listitem2.Contains("!=") Then
                                If type10.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value removes the field's demand; an equal one
                                    ' blocks the row.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS11 rule demands one more condition.
            If row.Item("STS11").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS11 value of the first tool row.
                type11 = ToolDataTable.Rows(0).Item("STS11").ToString.ToLower
                ' An empty STS11 value meets only "=_" or "!=" rules without "&".
                If type11 = "" Then
                    If row.Item("STS11").Contains("=_") AndAlso row.Item("STS11").Contains("&") = False Then
                        If type11.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                ' Only set while every condition so far is met; stays for later
                                ' rows.
                                matchValueSTS11 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS11").Contains("!=") AndAlso row.Item("STS11").Contains("&") = False Then
                        ' Passes whenever there is text after "!=".
                        If type11.Trim <> row.Item("STS11").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS11 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' One met condition per passing ";" entry.
                    AND_type = row.Item("STS11").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Lowercased and trimmed, then split on "&".
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric characters of the STS11 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type11, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive on both bounds.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS11 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS11 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type11, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS11 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS11 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type11, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS11 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS11 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test on the trimmed STS11 value.
                                    If type11.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS11 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS11 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type11.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS11 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS11 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix test.
                                    If type11.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS11 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS11 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS11 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate; it can lower the bar.
                                matchValueSTS11 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' An invalid pattern throws here.
                                Dim bew As New Regex(tester(1))
                                ' Exact match count required.
                                If bew.Matches(type11.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS11 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS11 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type11.StartsWith(ValueStAnd(0)) And type11.EndsWith(ValueStAnd(1)) Then
                                    ' Full length including "@" must reach matchValueSTS11.
                                    If listitem2.ToString.Length >= matchValueSTS11 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS11 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type11.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS11 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS11 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS11.
                            If listitem2.Contains("!=") Then
                                If type11.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value removes the field's demand.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS12 rule demands one more condition.
            If row.Item("STS12").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS12 value of the first tool row.
                type12 = ToolDataTable.Rows(0).Item("STS12").ToString.ToLower
                ' An empty STS12 value meets only "=_" or "!=" rules without "&".
                If type12 = "" Then
                    If row.Item("STS12").Contains("=_") AndAlso row.Item("STS12").Contains("&") = False Then
                        If type12.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS12 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS12").Contains("!=") AndAlso row.Item("STS12").Contains("&") = False Then
                        ' Any text after "!=" passes against an empty value.
                        If type12.Trim <> row.Item("STS12").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS12 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Exactly one passing ";" entry keeps the row balanced.
                    AND_type = row.Item("STS12").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' All "&" parts must pass for the entry to count.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Letters, umlauts, ß, signs and spaces are removed from the STS12
                                ' value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type12, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Comma decimal for the tool value only.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined digit count.
                                    If (value2.Length + value3.Length) >= matchValueSTS12 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS12 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type12, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS12 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS12 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type12, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS12 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS12 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test after removing "#".
                                    If type12.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS12 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS12 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix test.
                                    If type12.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS12 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS12 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type12.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS12 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS12 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS12 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS12 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                ' Count before "_", pattern after it.
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                Dim bew As New Regex(tester(1))
                                ' Exact count of non-overlapping matches.
                                If bew.Matches(type12.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS12 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS12 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix on the untrimmed value.
                                If type12.StartsWith(ValueStAnd(0)) And type12.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS12 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS12 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type12.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS12 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS12 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS12.
                            If listitem2.Contains("!=") Then
                                If type12.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value makes the field neutral.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS13 rule demands one more condition.
            If row.Item("STS13").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS13 value of the first tool row.
                type13 = ToolDataTable.Rows(0).Item("STS13").ToString.ToLower
                ' An empty STS13 value meets only "=_" or "!=" rules without "&".
                If type13 = "" Then
                    If row.Item("STS13").Contains("=_") AndAlso row.Item("STS13").Contains("&") = False Then
                        If type13.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS13 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS13").Contains("!=") AndAlso row.Item("STS13").Contains("&") = False Then
                        ' "" against the rule minus "!=".
                        If type13.Trim <> row.Item("STS13").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS13 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Each passing ";" entry adds one met condition.
                    AND_type = row.Item("STS13").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Lowercased so rule and value compare without regard to case.
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric part of the STS13 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type13, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Tool value only: "." becomes ",".
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS13 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS13 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type13, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS13 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS13 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type13, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS13 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS13 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test.
                                    If type13.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS13 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS13 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type13.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS13 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS13 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix test.
                                    If type13.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS13 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS13 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS13 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS13 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' Rule pattern; lowercasing changes uppercase escapes.
                                Dim bew As New Regex(tester(1))
                                ' Exact match count.
                                If bew.Matches(type13.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS13 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS13 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type13.StartsWith(ValueStAnd(0)) And type13.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS13 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "@".
                                            matchValueSTS13 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type13.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS13 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS13 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS13.
                            If listitem2.Contains("!=") Then
                                If type13.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value removes the field's demand.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS14 rule demands one more condition.
            If row.Item("STS14").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS14 value of the first tool row.
                type14 = ToolDataTable.Rows(0).Item("STS14").ToString.ToLower
                ' An empty STS14 value meets only "=_" or "!=" rules without "&".
                If type14 = "" Then
                    If row.Item("STS14").Contains("=_") AndAlso row.Item("STS14").Contains("&") = False Then
                        If type14.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS14 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS14").Contains("!=") AndAlso row.Item("STS14").Contains("&") = False Then
                        ' Passes when text follows "!=".
                        If type14.Trim <> row.Item("STS14").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS14 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Exactly one passing ";" entry should occur.
                    AND_type = row.Item("STS14").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' Part count for the "&" requirement.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric part of the STS14 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type14, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Comma decimal for the tool value.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS14 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS14 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type14, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS14 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS14 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type14, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS14 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS14 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test.
                                    If type14.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS14 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS14 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix test.
                                    If type14.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS14 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS14 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type14.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS14 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS14 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS14 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS14 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                ' Count and pattern split on "_".
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                Dim bew As New Regex(tester(1))
                                ' Exact match count.
                                If bew.Matches(type14.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS14 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS14 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type14.StartsWith(ValueStAnd(0)) And type14.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS14 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS14 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type14.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS14 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS14 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS14.
                            If listitem2.Contains("!=") Then
                                If type14.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value makes the field neutral.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS15 rule demands one more condition.
            If row.Item("STS15").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS15 value of the first tool row.
                type15 = ToolDataTable.Rows(0).Item("STS15").ToString.ToLower
                ' An empty STS15 value meets only "=_" or "!=" rules without "&".
                If type15 = "" Then
                    If row.Item("STS15").Contains("=_") AndAlso row.Item("STS15").Contains("&") = False Then
                        If type15.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS15 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS15").Contains("!=") AndAlso row.Item("STS15").Contains("&") = False Then
                        ' "" compared with the rule minus "!=".
                        If type15.Trim <> row.Item("STS15").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS15 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' One met condition per passing ";" entry.
                    AND_type = row.Item("STS15").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Lowercased and trimmed before the "&" split.
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric part of the STS15 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type15, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Comma decimal for the tool value.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS15 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS15 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type15, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS15 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS15 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type15, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS15 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS15 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test.
                                    If type15.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS15 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS15 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type15.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS15 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS15 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix test.
                                    If type15.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS15 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS15 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS15 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS15 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' An invalid pattern throws here.
                                Dim bew As New Regex(tester(1))
                                ' Exact match count.
                                If bew.Matches(type15.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS15 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS15 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type15.StartsWith(ValueStAnd(0)) And type15.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS15 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "@".
                                            matchValueSTS15 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type15.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS15 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS15 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS15.
                            If listitem2.Contains("!=") Then
                                If type15.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value removes the field's demand.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS16 rule demands one more condition.
            If row.Item("STS16").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS16 value of the first tool row.
                type16 = ToolDataTable.Rows(0).Item("STS16").ToString.ToLower
                ' An empty STS16 value meets only "=_" or "!=" rules without "&".
                If type16 = "" Then
                    If row.Item("STS16").Contains("=_") AndAlso row.Item("STS16").Contains("&") = False Then
                        If type16.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS16 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS16").Contains("!=") AndAlso row.Item("STS16").Contains("&") = False Then
                        ' Passes when text follows "!=".
                        If type16.Trim <> row.Item("STS16").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS16 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Exactly one passing ";" entry keeps the row balanced.
                    AND_type = row.Item("STS16").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' Part count for the "&" requirement.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric part of the STS16 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type16, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Comma decimal for the tool value.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS16 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS16 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type16, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS16 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS16 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type16, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS16 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS16 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test.
                                    If type16.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS16 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS16 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix test.
                                    If type16.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS16 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS16 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type16.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS16 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS16 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS16 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS16 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                ' Count and pattern split on "_".
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                Dim bew As New Regex(tester(1))
                                ' Exact match count.
                                If bew.Matches(type16.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS16 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS16 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type16.StartsWith(ValueStAnd(0)) And type16.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS16 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS16 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type16.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS16 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS16 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS16.
                            If listitem2.Contains("!=") Then
                                If type16.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value makes the field neutral.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS17 rule demands one more condition here, and again in the repeated
            ' block below.
            If row.Item("STS17").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS17 value of the first tool row.
                type17 = ToolDataTable.Rows(0).Item("STS17").ToString.ToLower
                ' An empty STS17 value meets only "=_" or "!=" rules without "&".
                If type17 = "" Then
                    If row.Item("STS17").Contains("=_") AndAlso row.Item("STS17").Contains("&") = False Then
                        If type17.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS17 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS17").Contains("!=") AndAlso row.Item("STS17").Contains("&") = False Then
                        ' "" compared with the rule minus "!=".
                        If type17.Trim <> row.Item("STS17").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS17 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' One met condition per passing ";" entry.
                    AND_type = row.Item("STS17").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Lowercased and trimmed, then split on "&".
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric part of the STS17 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type17, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Comma decimal for the tool value.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type17, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type17, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test.
                                    If type17.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS17 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS17 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type17.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS17 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS17 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix test.
                                    If type17.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS17 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS17 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS17 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate; the repeated block starts from this value.
                                matchValueSTS17 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' An invalid pattern throws here.
                                Dim bew As New Regex(tester(1))
                                ' Exact match count.
                                If bew.Matches(type17.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type17.StartsWith(ValueStAnd(0)) And type17.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "@".
                                            matchValueSTS17 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type17.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS17.
                            If listitem2.Contains("!=") Then
                                If type17.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value removes the field's demand.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' This block evaluates STS17 a second time with the same rule and the same tool value.
            ' A non-blank STS17 rule therefore adds two required conditions to numberSTS2 and must
            ' be met in both passes. matchValueSTS17 from the first pass is already in place for
            ' the second. The length gates use >=, so a part that set that score can pass again.
            If row.Item("STS17").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' The same tool value is read again.
                type17 = ToolDataTable.Rows(0).Item("STS17").ToString.ToLower
                ' The empty-value checks repeat, so an "=_" rule adds two demands and two met
                ' conditions.
                If type17 = "" Then
                    If row.Item("STS17").Contains("=_") AndAlso row.Item("STS17").Contains("&") = False Then
                        If type17.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                ' 9999999 again; it is already set if the first pass reached it.
                                matchValueSTS17 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS17").Contains("!=") AndAlso row.Item("STS17").Contains("&") = False Then
                        If type17.Trim <> row.Item("STS17").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS17 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' The same ";" entries are evaluated a second time.
                    AND_type = row.Item("STS17").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type17, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' The second pass compares against the score left by the
                                    ' first.
                                    If (value2.Length + value3.Length) >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Same score as in the first pass for the same part.
                                            matchValueSTS17 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type17, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type17, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    If type17.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS17 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS17 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type17.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS17 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS17 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type17.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS17 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS17 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Overwrites the score from the first pass.
                                matchValueSTS17 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                Dim bew As New Regex(tester(1))
                                If bew.Matches(type17.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                If type17.StartsWith(ValueStAnd(0)) And type17.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                If listitem2.ToString.Trim = type17.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS17 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS17 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            If listitem2.Contains("!=") Then
                                If type17.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A second subtraction for the same exclusion part.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS18 rule demands one more condition.
            If row.Item("STS18").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS18 value of the first tool row.
                type18 = ToolDataTable.Rows(0).Item("STS18").ToString.ToLower
                ' An empty STS18 value meets only "=_" or "!=" rules without "&".
                If type18 = "" Then
                    If row.Item("STS18").Contains("=_") AndAlso row.Item("STS18").Contains("&") = False Then
                        If type18.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS18 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS18").Contains("!=") AndAlso row.Item("STS18").Contains("&") = False Then
                        ' "" compared with the rule minus "!=".
                        If type18.Trim <> row.Item("STS18").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS18 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' One met condition per passing ";" entry.
                    AND_type = row.Item("STS18").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' Part count for the "&" requirement.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric part of the STS18 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type18, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Comma decimal for the tool value.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS18 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS18 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type18, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS18 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS18 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type18, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS18 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS18 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test.
                                    If type18.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS18 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS18 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix test.
                                    If type18.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS18 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS18 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type18.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS18 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS18 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS18 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS18 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' An invalid pattern throws here.
                                Dim bew As New Regex(tester(1))
                                ' Exact match count.
                                If bew.Matches(type18.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS18 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS18 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type18.StartsWith(ValueStAnd(0)) And type18.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS18 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS18 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type18.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS18 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS18 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS18.
                            If listitem2.Contains("!=") Then
                                If type18.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value makes the field neutral.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS19 rule demands one more condition.
            If row.Item("STS19").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS19 value of the first tool row.
                type19 = ToolDataTable.Rows(0).Item("STS19").ToString.ToLower
                ' An empty STS19 value meets only "=_" or "!=" rules without "&".
                If type19 = "" Then
                    If row.Item("STS19").Contains("=_") AndAlso row.Item("STS19").Contains("&") = False Then
                        If type19.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS19 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS19").Contains("!=") AndAlso row.Item("STS19").Contains("&") = False Then
                        ' Passes when text follows "!=".
                        If type19.Trim <> row.Item("STS19").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS19 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' Exactly one passing ";" entry keeps the row balanced.
                    AND_type = row.Item("STS19").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        ' Lowercased and trimmed, then split on "&".
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric part of the STS19 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type19, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Comma decimal for the tool value.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS19 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS19 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type19, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS19 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS19 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type19, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS19 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS19 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test.
                                    If type19.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS19 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS19 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    If type19.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS19 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS19 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    ' Prefix test.
                                    If type19.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS19 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS19 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS19 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS19 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                ' Count and pattern split on "_".
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                Dim bew As New Regex(tester(1))
                                ' Exact match count.
                                If bew.Matches(type19.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS19 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS19 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type19.StartsWith(ValueStAnd(0)) And type19.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS19 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            ' Score without "@".
                                            matchValueSTS19 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type19.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS19 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS19 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS19.
                            If listitem2.Contains("!=") Then
                                If type19.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value removes the field's demand.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A non-blank STS20 rule demands one more condition; this is the last field evaluated
            ' before the row is judged.
            If row.Item("STS20").ToString.Trim <> "" Then

                'Test null
                numberSTS2 += 1

                ' Lowercased STS20 value of the first tool row.
                type20 = ToolDataTable.Rows(0).Item("STS20").ToString.ToLower
                ' An empty STS20 value meets only "=_" or "!=" rules without "&".
                If type20 = "" Then
                    If row.Item("STS20").Contains("=_") AndAlso row.Item("STS20").Contains("&") = False Then
                        If type20.Trim = "" Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS20 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If

                    If row.Item("STS20").Contains("!=") AndAlso row.Item("STS20").Contains("&") = False Then
                        ' "" compared with the rule minus "!=".
                        If type20.Trim <> row.Item("STS20").ToString.Replace("!=", "") Then
                            numberTrueSTS2 += 1
                            If numberTrueSTS2 = numberSTS2 Then
                                matchValueSTS20 = 9999999
                                signatureCounter += 1
                            End If
                        End If
                    End If


                    'Sonst auf ';' spliten
                Else
                    ' One met condition per passing ";" entry.
                    AND_type = row.Item("STS20").ToString.Trim.Split(";")
                    For Each entry In AND_type
                        OR_type = entry.ToString.ToLower.Trim.Split("&")
                        ' Part count for the "&" requirement.
                        reduction2 = OR_type.Length
                        reductionCounter2 = 0
                        For Each listitem2 As String In OR_type

                            'Test Matrix
                            If listitem2.ToString.Contains("#") And listitem2.ToString.Contains("$") Then

                                'Test Integer
                                'Größergleich kleinergleich
                            ElseIf listitem2.ToString.Contains("<#>") Then
                                Dim value_split As String() = listitem2.ToString.Split("<")
                                ' Numeric part of the STS20 value.
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type20, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(0), "").Replace(" ", "").Trim
                                Dim value3 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(value_split(1), "").Replace(" ", "").Trim
                                ' Comma decimal for the tool value.
                                value1 = value1.Replace(".", ",")
                                ' Inclusive range.
                                If CDbl(value2) <= CDbl(value1) And CDbl(value3) >= CDbl(value1) Then
                                    ' Gate on combined bound length.
                                    If (value2.Length + value3.Length) >= matchValueSTS20 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS20 = value2.Length + value3.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl kleiner als
                            ElseIf listitem2.ToString.Contains("#<") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type20, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive upper bound.
                                If CDbl(value2) >= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS20 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS20 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Zahl größer als
                            ElseIf listitem2.ToString.Contains("#>") Then
                                Dim value1 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(type20, "").Replace(" ", "").Trim
                                Dim value2 As String = (New Regex("[a-zA-ZüöäÜÖÄß#=\+\-\<>/]")).Replace(listitem2.ToString, "").Replace(" ", "").Trim
                                value1 = value1.Replace(".", ",")
                                ' Inclusive lower bound.
                                If CDbl(value2) <= CDbl(value1) Then
                                    If value2.Length >= matchValueSTS20 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS20 = value2.Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal mit Matrix
                            ElseIf listitem2.ToString.Contains("#") Then
                                If listitem2.ToString.StartsWith("#") And listitem2.ToString.EndsWith("#") Then
                                    ' Substring test.
                                    If type20.ToLower.Trim.Contains(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS20 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS20 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.StartsWith("#") Then
                                    ' Suffix test.
                                    If type20.Trim.EndsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS20 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS20 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                ElseIf listitem2.ToString.EndsWith("#") Then
                                    If type20.Trim.StartsWith(listitem2.ToString.Replace("#", "")) Then
                                        If listitem2.ToString.Replace("#", "").Length >= matchValueSTS20 Then
                                            If reduction2 = 1 Then
                                                numberTrueSTS2 += 1
                                            Else
                                                reductionCounter2 += 1
                                                If reductionCounter2 = reduction2 Then
                                                    numberTrueSTS2 += 1
                                                End If
                                            End If
                                            If numberTrueSTS2 = numberSTS2 Then
                                                matchValueSTS20 = listitem2.ToString.Replace("#", "").Length
                                                signatureCounter += 1
                                            End If
                                        End If
                                    End If
                                End If

                                'Only Type
                            ElseIf listitem2.ToString.Contains("$") Then
                                ' Met for any STS20 value.
                                If reduction2 = 1 Then
                                    numberTrueSTS2 += 1
                                Else
                                    reductionCounter2 += 1
                                    If reductionCounter2 = reduction2 Then
                                        numberTrueSTS2 += 1
                                    End If
                                End If
                                ' Stored without gate.
                                matchValueSTS20 = listitem2.ToString.Replace("$", "").Length
                                signatureCounter += 1

                                'Anzahl Buchstaben
                            ElseIf listitem2.ToString.Contains("+") Then
                                Dim tester As String() = listitem2.ToString.Replace("+", "").Trim.Split("_")
                                ' An invalid pattern throws here.
                                Dim bew As New Regex(tester(1))
                                ' Exact match count.
                                If bew.Matches(type20.Trim).Count = CInt(tester(0)) Then
                                    If listitem2.ToString.Length >= matchValueSTS20 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS20 = listitem2.ToString.Replace("+", "").ToString.Replace("_", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Starts with ends with
                            ElseIf listitem2.ToString.Contains("@") Then
                                Dim ValueStAnd As String() = listitem2.ToString.Trim.Split("@")
                                ' Prefix and suffix test.
                                If type20.StartsWith(ValueStAnd(0)) And type20.EndsWith(ValueStAnd(1)) Then
                                    If listitem2.ToString.Length >= matchValueSTS20 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS20 = listitem2.ToString.Replace("@", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If

                                'Normal ohne
                            Else
                                ' Exact trimmed equality.
                                If listitem2.ToString.Trim = type20.Trim Then
                                    If listitem2.ToString.Replace("#", "").Length >= matchValueSTS20 Then
                                        If reduction2 = 1 Then
                                            numberTrueSTS2 += 1
                                        Else
                                            reductionCounter2 += 1
                                            If reductionCounter2 = reduction2 Then
                                                numberTrueSTS2 += 1
                                            End If
                                        End If
                                        If numberTrueSTS2 = numberSTS2 Then
                                            matchValueSTS20 = listitem2.ToString.Replace("#", "").Length
                                            signatureCounter += 1
                                        End If
                                    End If
                                End If
                            End If

                            ' Exclusion test for STS20.
                            If listitem2.Contains("!=") Then
                                If type20.Trim = listitem2.ToString.Replace("!=", "") Then
                                    Continue For
                                Else
                                    ' A differing value makes the field neutral; an equal one
                                    ' leaves the row failing.
                                    numberSTS2 -= 1

                                End If
                            End If
                        Next
                    Next
                End If
            End If

            ' A row passes only when every condition it demanded was met. Example: STS2 rule "ab#"
            ' and STS3 rule "#>10" against tool values "abc" and "12" give numberSTS2 = 2 and
            ' numberTrueSTS2 = 2. A row with every rule field blank gives 0 = 0 and passes as
            ' well.
            If numberSTS2 = numberTrueSTS2 Then
                ' More demanded conditions win. A passing row that pins down more fields replaces
                ' a passing row that pins down fewer. In the example above, a row holding only the
                ' STS2 rule would count 1 and lose.
                If numberSTS2 > bestNumberSTS2 Then
                    IDMatched = DBItem
                    bestNumberSTS2 = numberSTS2
                ElseIf numberSTS2 = bestNumberSTS2 And signatureCounter > 0 Then
                    ' Ties go to the later row whenever signatureCounter is above zero.
                    ' signatureCounter is declared outside the row loop and never reset. Once any
                    ' earlier row has raised it, every later passing row with the same count takes
                    ' over.
                    IDMatched = DBItem
                    bestNumberSTS2 = numberSTS2
                ElseIf numberSTS2 = 0 And bestNumberSTS2 = 0 Then
                    ' A passing row that demands nothing, or whose exclusions brought its count
                    ' back to zero, is chosen only while no row with a positive count has been
                    ' chosen. Among several such rows the last one wins.
                    IDMatched = DBItem

                End If
            End If

            ' Only the running totals are reset per row. matchValueSTS2 to matchValueSTS20 and
            ' signatureCounter carry over into the next row.
            numberTrueSTS2 = 0
            numberSTS2 = 0
            ' Advanced for every row, so the index matches the row's position even when rows fail.
            DBItem += 1
        Next
        ' Drops the local reference only; the caller's ToolSTS table is left as it was.
        ToolDataTable = Nothing
        ' -1 when no row passed; otherwise the position of the chosen row in STSAllocations.Rows.
        Return IDMatched
    End Function


End Class
