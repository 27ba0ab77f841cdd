Imports OBREREN.Global.Enums
Imports OBREREN.Global.ToolBox
Imports OBREREN.MediaManagement
Imports OBREREN.Tools
Imports OBRERENWeb
Imports OBRERENWeb.DataItems
Imports OBRERENWeb.optimizations
Imports Xfinium.Pdf
Imports Xfinium.Pdf.Graphics

Partial Public Class clsTool
    Inherits clsToolBase

    ''' <summary>
    ''' Reloads this article's STS data and picks the matching tblSTSAllocation row. It then
    ''' fills the document, comment, Doc2 and Desc3 texts, the orientation image, direction, X
    ''' value, internal coolant flag, rotation sense, torque, spindle speed, transmission and
    ''' pressure. It returns True only when a row matched and the STS group is neither "-alt"
    ''' nor "-deleted"; orientation and X value errors do not change the result. With
    ''' ReturnErrStr set, messages are appended to _strErr with no separator between them.
    ''' Otherwise each message opens a modal MsgBox and waits for the user.
    ''' </summary>
    Public Function RefreshSTSAllocation(Optional ByVal ReturnErrStr As Boolean = False) As Boolean

        Dim id As Integer = 0
        ' A fresh table on every call, so candidate rows from an earlier refresh never mix
        ' into the match.
        Dim dtTmpSTSAlloc As New DataTable
        ' -1 is the no-match value that the ParseTables result is compared against below, so the
        ' variable starts out meaning that no allocation row was found.
        Dim ipruefe As Integer = -1
        ' One instance is reused for the four unit fields near the end. Each use passes it a
        ' trimmed field text and an empty replacement, then trims the result again.
        Dim lc As New LeaveDigits

        ' Stays False on every early exit. True is set only after the orientation, X value and
        ' unit steps have run.
        RefreshSTSAllocation = False

        ' Must run before the empty check, because every later step reads dtToolSTS. Only its
        ' first row is ever used.
        RefreshLiveToolSTS(False)

        ' With no STS row there is nothing to match against. The message shows strKTXT from
        ' the previous refresh, because KTXT is read again only at the end of this function.
        If dtToolSTS.Rows.Count = 0 Then
            ' In batch mode the caller gets only the False result here and must read _strErr
            ' afterwards. Nothing in this function clears _strErr, so messages from earlier calls
            ' stay in front of this one.
            If ReturnErrStr Then
                _strErr += "Keine STS Zuordnung für Refresh Allocation vorhanden " & strKTXT
            Else
                ' Without ReturnErrStr this MsgBox blocks the calling thread until the user closes
                ' it, so a loop over many articles stops at each article that has no STS row.
                MsgBox("Keine STS Zuordnung für Refresh Allocation vorhanden " & strKTXT)
            End If
            ' Exit Function returns the False set above. The texts, orientation, dX, bIK and unit
            ' values all keep the previous refresh's values, and no database connection has been
            ' opened yet.
            Exit Function
        End If

        ' The appended Application Name labels these sessions on the SQL server. It is
        ' repeated unchanged for the second connection.
        Using connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsTool'")
            ' SqlConnection.Open throws when the server cannot be reached, so such a failure
            ' leaves this function as an exception rather than through the State test below.
            connection.Open()
            If Not connection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' This failure always shows a MessageBox, even when ReturnErrStr is set, and
                ' adds nothing to _strErr.
                Return False
            End If
            ' Select * brings every column of tblSTSAllocation into dtTmpSTSAlloc. The code below
            ' reads tblSTSAllocationID and the four translation foreign keys from it by name, and
            ' ParseTables receives all columns.
            Using commandSTS As New SqlClient.SqlCommand("Select * from tblSTSAllocation where STS1=@STS1", connection)
                With commandSTS
                    .Parameters.Add("STS1", SqlDbType.NVarChar)
                    ' Candidates are selected by the trimmed STS1 alone. Any finer matching
                    ' happens in ParseTables.
                    .Parameters("STS1").Value = dtToolSTS.Rows(0).Item("STS1").ToString.Trim
                    ' The adapter works on the connection that is already open. Fill leaves it
                    ' open, and the Close after this Using block closes it.
                    Using AdapterSTSAlloc As New SqlClient.SqlDataAdapter(commandSTS)
                        ' Fill appends only the rows whose STS1 equals the trimmed value. With no
                        ' such row the table stays empty, and the match result below decides what
                        ' follows.
                        AdapterSTSAlloc.Fill(dtTmpSTSAlloc)
                    End Using
                End With
            End Using
            ' Closed before ParseTables runs. The second connection is opened only when a row
            ' matched.
            connection.Close()
        End Using

        ' ParseTables yields either -1 or a row index into dtTmpSTSAlloc. Every foreign-key
        ' read below uses this same index, so dtTmpSTSAlloc must not be filtered, sorted or
        ' refilled until the last FK read is done.
        ipruefe = Params.Parser.Parser.ParseTables(dtToolSTS, dtTmpSTSAlloc)
        ' Inside this block .Rows(0) always means the first row of dtToolSTS, never of
        ' dtTmpSTSAlloc. The allocation table is always addressed by its own name with the ipruefe
        ' index.
        With dtToolSTS
            ' No allocation matched. The text fields get "-", which differs from the "" used
            ' when a matched allocation simply has no optional text. dX becomes 0 and bIK
            ' becomes False. Orientation, direction, rotation sense, torque, speed,
            ' transmission and pressure keep the previous refresh's values. strKTXT is still
            ' refreshed after this If.
            If ipruefe = -1 Then
                ' WriteToDatabase would store these "-" values, with their hashes, if Save is
                ' called after a failed match. iSTSAllocationID is not reset here, so it still
                ' carries the ID of an earlier successful match and would be written as
                ' FK_tblSTSAllocationID unless it is 0.
                strDocument = "-"
                strComment = "-"
                strDesc3 = "-"
                strDoc2 = "-"
                ' WriteToDatabase stores dX as the X column, so a Save after a failed match
                ' overwrites any earlier X value with this 0.
                dX = 0
                bIK = False
                RefreshSTSAllocation = False
            Else
                ' The ID is stored before the group check, so it is set even when the article
                ' is then rejected as "-alt" or "-deleted".
                iSTSAllocationID = dtTmpSTSAlloc.Rows(ipruefe).Item("tblSTSAllocationID")

                ' A new connection is opened because the first one was closed before ParseTables.
                ' All four text lookups below share this one connection.
                Using connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsTool'")
                    connection.Open()
                    If Not connection.State = ConnectionState.Open Then
                        ' Same rule as the first connection: a MessageBox regardless of
                        ' ReturnErrStr. The texts loaded so far stay as they were.
                        MessageBox.Show("Keine Verbindung zur Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' This Return also skips the strKTXT refresh at the end. iSTSAllocationID
                        ' already holds the new ID, although no text was loaded for it.
                        Return False
                    End If
                    ' The main document text is mandatory here: FK_tblDocumentTranslationID is
                    ' used without a NULL check.
                    Using commandTexts As New SqlClient.SqlCommand("Select * from tblDocumentTranslation where tblDocumentTranslationID=@DocID", connection)
                        With commandTexts
                            .Parameters.Add("DocID", SqlDbType.Int)
                            ' The ID comes from the row chosen by ParseTables. If the column is
                            ' NULL, DBNull is passed, the query finds no row, and the Item access
                            ' after the unchecked Read below fails.
                            .Parameters("DocID").Value = dtTmpSTSAlloc.Rows(ipruefe).Item("FK_tblDocumentTranslationID")
                            Using readerText As SqlClient.SqlDataReader = commandTexts.ExecuteReader
                                ' The result of Read is not checked. If no translation row
                                ' exists, the Item access throws InvalidOperationException and
                                ' the exception leaves this function. A NULL in "de" cannot be
                                ' converted to String and throws as well. Only the German
                                ' column is loaded, and the class "18." rule compares against
                                ' German words.
                                readerText.Read()
                                ' The Object from the reader is converted to String implicitly.
                                ' WriteToDatabase later writes strDocument as Document and also
                                ' hashes it into DocumentHash.
                                strDocument = readerText.Item("de")
                                ' The reader is closed here, and at the latest by End Using,
                                ' before the next command runs on the same connection. Without
                                ' multiple active result sets, an open reader would make the next
                                ' ExecuteReader on this connection throw.
                                readerText.Close()
                            End Using
                        End With
                    End Using
                    ' The comment is optional. A NULL foreign key gives "" rather than the "-"
                    ' used when no allocation matched.
                    If Not IsDBNull(dtTmpSTSAlloc.Rows(ipruefe).Item("FK_tblCommentTranslationID")) Then
                        ' The comment text comes from its own table, tblCommentTranslation, keyed
                        ' by tblCommentTranslationID, while the two document texts come from
                        ' tblDocumentTranslation.
                        Using commandCom As New SqlClient.SqlCommand("Select * from tblCommentTranslation where tblCommentTranslationID=@CommentID", connection)
                            With commandCom
                                .Parameters.Add("CommentID", SqlDbType.Int)
                                .Parameters("CommentID").Value = dtTmpSTSAlloc.Rows(ipruefe).Item("FK_tblCommentTranslationID")
                                Using readerComment As SqlClient.SqlDataReader = commandCom.ExecuteReader
                                    ' As with the main document, a foreign key that points to no
                                    ' row makes the Item access after this unchecked Read throw,
                                    ' and the exception leaves the function.
                                    readerComment.Read()
                                    ' WriteToDatabase also hashes strComment into CommentHash,
                                    ' next to writing it as Comment.
                                    strComment = readerComment.Item("de")
                                    readerComment.Close()
                                End Using
                            End With
                        End Using
                    Else
                        ' An allocation without a comment is written by WriteToDatabase as an
                        ' empty string, not as NULL.
                        strComment = ""
                    End If
                    ' The second document text also comes from tblDocumentTranslation and
                    ' follows the same reader rules as the main document.
                    If Not IsDBNull(dtTmpSTSAlloc.Rows(ipruefe).Item("FK_tblDocument2TranslationID")) Then
                        Using commandDoc2 As New SqlClient.SqlCommand("Select * from tblDocumentTranslation where tblDocumentTranslationID=@Doc2ID", connection)
                            With commandDoc2
                                .Parameters.Add("Doc2ID", SqlDbType.Int)
                                .Parameters("Doc2ID").Value = dtTmpSTSAlloc.Rows(ipruefe).Item("FK_tblDocument2TranslationID")
                                Using Doc2 As SqlClient.SqlDataReader = commandDoc2.ExecuteReader
                                    Doc2.Read()
                                    ' WriteToDatabase writes strDoc2 as Document2 but, unlike
                                    ' strDocument and strComment, computes no hash for it.
                                    strDoc2 = Doc2.Item("de")
                                    Doc2.Close()
                                End Using
                            End With
                        End Using
                    Else
                        ' A missing second document gives "" here, while the no-match branch gives
                        ' "-". A caller can therefore tell "matched without Doc2" from "not
                        ' matched" by this value.
                        strDoc2 = ""
                    End If
                    ' Description 3 is read from tblCommentTranslation, the same table as the
                    ' comment. It must be loaded before the orientation switch, because class
                    ' "18." takes its direction from this text.
                    If Not IsDBNull(dtTmpSTSAlloc.Rows(ipruefe).Item("FK_tblDescription3TranslationID")) Then
                        Using commandDesc3 As New SqlClient.SqlCommand("Select * from tblCommentTranslation where tblCommentTranslationID=@Desc3ID", connection)
                            With commandDesc3
                                .Parameters.Add("Desc3ID", SqlDbType.Int)
                                .Parameters("Desc3ID").Value = dtTmpSTSAlloc.Rows(ipruefe).Item("FK_tblDescription3TranslationID")
                                Using Desc3 As SqlClient.SqlDataReader = commandDesc3.ExecuteReader
                                    Desc3.Read()
                                    ' WriteToDatabase writes strDesc3 as the Description3 column.
                                    strDesc3 = Desc3.Item("de")
                                    Desc3.Close()
                                End Using
                            End With
                        End Using
                    Else
                        strDesc3 = ""
                    End If
                    ' All four lookups are done at this point, so the connection is closed before
                    ' the group, orientation, X value and unit steps. None of those steps touches
                    ' the database.
                    connection.Close()
                End Using

                ' This test runs only after the texts are loaded. A rejected article therefore
                ' keeps the new document, comment, Doc2 and Desc3 texts and the new
                ' iSTSAllocationID. Its orientation, direction, dX, bIK and the unit values
                ' keep the previous refresh's values, and strKTXT is not refreshed because the
                ' Return skips the end of the function. The match ignores case and can sit
                ' anywhere in the group name, so "X-ALT" counts.
                If .Rows(0).Item("STSGroup").ToString.Trim.ToLower.Contains("-alt") Then
                    ' This path shows no MsgBox. Without ReturnErrStr the rejection is silent,
                    ' and only the False result tells the caller.
                    If ReturnErrStr Then _strErr += strMNR & " in STS Gruppe alt"
                    ' A caller that gets False cannot tell this rejection from a failed match or a
                    ' missing STS row, unless ReturnErrStr was set and _strErr is read.
                    Return False
                End If
                ' This test runs only when the group did not contain "-alt". A group name holding
                ' both markers is therefore reported as alt only.
                If .Rows(0).Item("STSGroup").ToString.Trim.ToLower.Contains("-deleted") Then
                    If ReturnErrStr Then _strErr += strMNR & " in STS Gruppe deleted"
                    Return False
                End If
                ' Keys are compared exactly after Trim. Classes 1. to 31. carry a trailing dot
                ' and 50 to 82 do not. An unlisted STS1 only clears strAusrichtung, and
                ' enutdDirection then keeps its previous value. Classes up to 31. read the
                ' direction code from STS7, and classes 50 and up read it from STS6.
                Select Case .Rows(0).Item("STS1").ToString.Trim
                    ' For classes 1. and 2., only "RLRL" gives a two-sided tool (Ausr14.jpg).
                    ' Every other STS7 value, including empty, falls back to right with
                    ' Ausr1.jpg and no message.
                    Case "1."
                        ' STS7 is trimmed before the comparison, so " RLRL " still counts as RLRL.
                        ' "RL" alone falls into Case Else for this class.
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RLRL"
                                ' With RightLeft, Refresh3DPictures builds the web and print
                                ' images from the right-hand pictures, and Get3DGifA returns the
                                ' right GIF.
                                strAusrichtung = "Ausr14.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case Else
                                strAusrichtung = "Ausr1.jpg"
                                ' Right with Ausr1.jpg is also the result for a NULL STS7, because
                                ' ToString turns NULL into an empty string, which lands in Case
                                ' Else.
                                enutdDirection = enumToolDirection.Right
                        End Select
                    Case "2."
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RLRL"
                                strAusrichtung = "Ausr14.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case Else
                                strAusrichtung = "Ausr1.jpg"
                                enutdDirection = enumToolDirection.Right
                        End Select
                    ' Like 1. and 2., but the fallback for 3. and 4. is left with Ausr4.jpg.
                    Case "3."
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RLRL"
                                strAusrichtung = "Ausr14.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case Else
                                strAusrichtung = "Ausr4.jpg"
                                ' With Left, Refresh3DPictures uses the left-hand color and gray
                                ' pictures, and Get3DGifA returns the left GIF.
                                enutdDirection = enumToolDirection.Left
                        End Select
                    Case "4."
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RLRL"
                                strAusrichtung = "Ausr14.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case Else
                                strAusrichtung = "Ausr4.jpg"
                                enutdDirection = enumToolDirection.Left
                        End Select
                    ' Shared pattern for 5., 6., 11. and 12.: "RLRL" gives Ausr58.jpg, and
                    ' anything else gives right with Ausr5.jpg.
                    Case "5."
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RLRL"
                                ' Classes 5., 6., 11. and 12. each repeat this image pair.
                                ' Changing one of these images means changing it in all four
                                ' cases.
                                strAusrichtung = "Ausr58.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case Else
                                strAusrichtung = "Ausr5.jpg"
                                enutdDirection = enumToolDirection.Right
                        End Select
                    Case "6."
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RLRL"
                                strAusrichtung = "Ausr58.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case Else
                                strAusrichtung = "Ausr5.jpg"
                                enutdDirection = enumToolDirection.Right
                        End Select
                    ' Classes 8. and 15. ignore STS7 entirely and always get the same image
                    ' and direction.
                    Case "8."
                        ' STS7 is never read for class 8., so a two-sided code there has no effect
                        ' on image or direction.
                        strAusrichtung = "Ausr8.jpg"
                        enutdDirection = enumToolDirection.Left
                    Case "11."
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RLRL"
                                strAusrichtung = "Ausr58.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case Else
                                strAusrichtung = "Ausr5.jpg"
                                enutdDirection = enumToolDirection.Right
                        End Select
                    Case "12."
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RLRL"
                                strAusrichtung = "Ausr58.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case Else
                                strAusrichtung = "Ausr5.jpg"
                                enutdDirection = enumToolDirection.Right
                        End Select
                    Case "15."
                        strAusrichtung = "Ausr15.jpg"
                        ' Refresh3DPictures handles DoubleHolder with the right-hand pictures, and
                        ' Get3DGifA returns the right GIF for it. Class 15. therefore draws only
                        ' on right-hand files.
                        enutdDirection = enumToolDirection.DoubleHolder
                    ' For 17., 19. and 31., the STS7 code picks side and image. An STS7 value
                    ' not listed here leaves both strAusrichtung and enutdDirection unchanged,
                    ' with no message. "D" in STS4 is a case-sensitive test ("d" does not
                    ' count) and swaps only the image to Ausr60D.jpg.
                    Case "17."
                        ' Worked example: STS7 "LLL" with STS4 "BD" first sets Left and
                        ' Ausr60L.jpg, then the STS4 test swaps the image to Ausr60D.jpg. The
                        ' image shows the D variant while the pictures still come from the
                        ' left-hand files.
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            ' RRR and R give the same result, as do LLL and L, and RL and RLRL.
                            ' Only the side matters, not how often the letter is repeated.
                            Case "RRR"
                                strAusrichtung = "Ausr60R.jpg"
                                enutdDirection = enumToolDirection.Right
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "R"
                                strAusrichtung = "Ausr60R.jpg"
                                enutdDirection = enumToolDirection.Right
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "LLL"
                                strAusrichtung = "Ausr60L.jpg"
                                enutdDirection = enumToolDirection.Left
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "L"
                                strAusrichtung = "Ausr60L.jpg"
                                enutdDirection = enumToolDirection.Left
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "RL"
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "RLRL"
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            ' Only DV also changes the direction when STS4 holds "D", to
                            ' DoubleHolder. RL or RLRL with "D" stay RightLeft and only get
                            ' the Ausr60D.jpg image.
                            Case "DV"
                                ' Worked example: STS7 "DV" with STS4 "12" gives Ausr60LR.jpg and
                                ' DV. With STS4 "D12" it gives Ausr60D.jpg and DoubleHolder.
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.DV
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                                    strAusrichtung = "Ausr60D.jpg"
                                    enutdDirection = enumToolDirection.DoubleHolder
                                End If
                        End Select
                    ' Class 18. sets no image, so strAusrichtung keeps whatever the previous
                    ' refresh left. Direction comes from the Desc3 text, compared exactly and
                    ' case-sensitively with the German words. Any other text leaves the
                    ' previous direction, and so does "" when the allocation has no Desc3.
                    Case "18."
                        ' strDesc3 is compared untrimmed. A stored "rechts " with a trailing space
                        ' matches neither case, and the direction stays as it was.
                        Select Case strDesc3
                            Case "rechts"
                                enutdDirection = enumToolDirection.Right
                            Case "links"
                                enutdDirection = enumToolDirection.Left
                        End Select
                    ' Same table and "D" rule as class 17.
                    Case "19."
                        ' Class 19. repeats the class 17. table line for line, and class 31. does
                        ' the same. A change to any of the three tables has to be repeated in the
                        ' other two.
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RRR"
                                strAusrichtung = "Ausr60R.jpg"
                                enutdDirection = enumToolDirection.Right
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "R"
                                strAusrichtung = "Ausr60R.jpg"
                                enutdDirection = enumToolDirection.Right
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "LLL"
                                strAusrichtung = "Ausr60L.jpg"
                                enutdDirection = enumToolDirection.Left
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "L"
                                strAusrichtung = "Ausr60L.jpg"
                                enutdDirection = enumToolDirection.Left
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "RL"
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "RLRL"
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "DV"
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.DV
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                                    strAusrichtung = "Ausr60D.jpg"
                                    enutdDirection = enumToolDirection.DoubleHolder
                                End If
                        End Select
                    ' Same table and "D" rule as class 17.
                    Case "31."
                        Select Case .Rows(0).Item("STS7").ToString.Trim
                            Case "RRR"
                                strAusrichtung = "Ausr60R.jpg"
                                enutdDirection = enumToolDirection.Right
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "R"
                                strAusrichtung = "Ausr60R.jpg"
                                enutdDirection = enumToolDirection.Right
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "LLL"
                                strAusrichtung = "Ausr60L.jpg"
                                enutdDirection = enumToolDirection.Left
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "L"
                                strAusrichtung = "Ausr60L.jpg"
                                enutdDirection = enumToolDirection.Left
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "RL"
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "RLRL"
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then strAusrichtung = "Ausr60D.jpg"
                            Case "DV"
                                strAusrichtung = "Ausr60LR.jpg"
                                enutdDirection = enumToolDirection.DV
                                If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                                    strAusrichtung = "Ausr60D.jpg"
                                    enutdDirection = enumToolDirection.DoubleHolder
                                End If
                        End Select

                    ' For 50 the direction code is in STS6. Unlike 51 and 52, an STS6 value
                    ' not listed gets a second chance: STS18 equal to "BMT" is treated like
                    ' DV.
                    Case "50"
                        ' Unlike classes 17., 19. and 31., classes 50, 51 and 52 never consult
                        ' STS4, so a "D" there changes neither image nor direction.
                        Select Case .Rows(0).Item("STS6").ToString.Trim
                            Case "RRR"
                                strAusrichtung = "Ausr50R.jpg"
                                enutdDirection = enumToolDirection.Right
                            Case "R"
                                strAusrichtung = "Ausr50R.jpg"
                                enutdDirection = enumToolDirection.Right
                            Case "LLL"
                                strAusrichtung = "Ausr50L.jpg"
                                enutdDirection = enumToolDirection.Left
                            Case "L"
                                strAusrichtung = "Ausr50L.jpg"
                                enutdDirection = enumToolDirection.Left
                            Case "RL"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case "RLRL"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case "DV"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.DV
                            Case Else
                                ' Worked example: an empty STS6 with STS18 " BMT " trims to "BMT"
                                ' and gives Ausr50LR.jpg with DV. STS18 "BMT2" does not match and
                                ' leads to the orientation error.
                                Select Case .Rows(0).Item("STS18").ToString.Trim
                                    Case "BMT"
                                        strAusrichtung = "Ausr50LR.jpg"
                                        enutdDirection = enumToolDirection.DV
                                    ' An orientation error clears the image and sets None but
                                    ' does not stop the function. The method still returns
                                    ' True at the end, and the message is the only trace of
                                    ' the error.
                                    Case Else
                                        ' WriteToDatabase stores None as ToolDirection.
                                        ' Refresh3DPictures and Get3DGifA both treat None like
                                        ' Right, using the right-hand pictures and the right GIF.
                                        strAusrichtung = ""
                                        enutdDirection = enumToolDirection.None
                                        If ReturnErrStr Then
                                            ' The message carries strMNR, which this function
                                            ' never changes, rather than strKTXT, which is only
                                            ' refreshed at the end.
                                            _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                        Else
                                            MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                        End If
                                End Select
                        End Select
                    ' Same table as 50, but without the STS18 fallback.
                    Case "51"
                        Select Case .Rows(0).Item("STS6").ToString.Trim
                            Case "RRR"
                                strAusrichtung = "Ausr50R.jpg"
                                enutdDirection = enumToolDirection.Right
                            Case "R"
                                strAusrichtung = "Ausr50R.jpg"
                                enutdDirection = enumToolDirection.Right
                            Case "LLL"
                                strAusrichtung = "Ausr50L.jpg"
                                enutdDirection = enumToolDirection.Left
                            Case "L"
                                strAusrichtung = "Ausr50L.jpg"
                                enutdDirection = enumToolDirection.Left
                            Case "RL"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case "RLRL"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case "DV"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.DV
                            ' For 51, any STS6 value outside the table, including an empty one, is
                            ' reported as an orientation error at once.
                            Case Else
                                strAusrichtung = ""
                                enutdDirection = enumToolDirection.None
                                If ReturnErrStr Then
                                    _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                Else
                                    MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                End If
                        End Select
                    ' Same table as 51.
                    Case "52"
                        Select Case .Rows(0).Item("STS6").ToString.Trim
                            Case "RRR"
                                strAusrichtung = "Ausr50R.jpg"
                                enutdDirection = enumToolDirection.Right
                            Case "R"
                                strAusrichtung = "Ausr50R.jpg"
                                enutdDirection = enumToolDirection.Right
                            Case "LLL"
                                strAusrichtung = "Ausr50L.jpg"
                                enutdDirection = enumToolDirection.Left
                            Case "L"
                                strAusrichtung = "Ausr50L.jpg"
                                enutdDirection = enumToolDirection.Left
                            Case "RL"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case "RLRL"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.RightLeft
                            Case "DV"
                                strAusrichtung = "Ausr50LR.jpg"
                                enutdDirection = enumToolDirection.DV
                            Case Else
                                strAusrichtung = ""
                                enutdDirection = enumToolDirection.None
                                If ReturnErrStr Then
                                    _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                Else
                                    MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                End If
                        End Select
                    ' For 60 to 82, "D" in STS4 (case-sensitive) is checked before STS6 and
                    ' replaces only the image. enutdDirection keeps its previous value in that
                    ' case. STS6 is not looked at, so no orientation error is raised even when
                    ' STS6 is empty.
                    Case "60"
                        ' Worked example: STS4 "D", an empty STS6 and a previous direction of Left
                        ' give Ausr60D.jpg with Left and no error message. Refresh3DPictures would
                        ' then use the left-hand pictures.
                        If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                            strAusrichtung = "Ausr60D.jpg"
                        Else
                            ' Without "D", the lookup follows the class 50 codes but uses the
                            ' Ausr60 images.
                            Select Case .Rows(0).Item("STS6").ToString.Trim
                                Case "RRR"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "R"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "LLL"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "L"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "RL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "RLRL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "DV"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.DV
                                ' An empty or unlisted STS6, such as "RR", ends here: the image is
                                ' cleared, the direction becomes None and one message is produced.
                                Case Else
                                    strAusrichtung = ""
                                    enutdDirection = enumToolDirection.None
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                    End If
                            End Select
                        End If
                    ' Classes 61, 62, 80, 81 and 82 repeat the class 60 block unchanged. A change
                    ' to the 60 rules has to be made in all six cases.
                    Case "61"
                        If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                            strAusrichtung = "Ausr60D.jpg"
                        Else
                            Select Case .Rows(0).Item("STS6").ToString.Trim
                                Case "RRR"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "R"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "LLL"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "L"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "RL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "RLRL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "DV"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.DV
                                Case Else
                                    strAusrichtung = ""
                                    enutdDirection = enumToolDirection.None
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                    End If
                            End Select
                        End If
                    Case "62"
                        If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                            strAusrichtung = "Ausr60D.jpg"
                        Else
                            Select Case .Rows(0).Item("STS6").ToString.Trim
                                Case "RRR"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "R"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "LLL"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "L"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "RL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "RLRL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "DV"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.DV
                                Case Else
                                    strAusrichtung = ""
                                    enutdDirection = enumToolDirection.None
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                    End If
                            End Select
                        End If
                    Case "80"
                        If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                            strAusrichtung = "Ausr60D.jpg"
                        Else
                            Select Case .Rows(0).Item("STS6").ToString.Trim
                                Case "RRR"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "R"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "LLL"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "L"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "RL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "RLRL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "DV"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.DV
                                Case Else
                                    strAusrichtung = ""
                                    enutdDirection = enumToolDirection.None
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                    End If
                            End Select
                        End If
                    Case "81"
                        If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                            strAusrichtung = "Ausr60D.jpg"
                        Else
                            Select Case .Rows(0).Item("STS6").ToString.Trim
                                Case "RRR"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "R"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "LLL"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "L"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "RL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "RLRL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "DV"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.DV
                                Case Else
                                    strAusrichtung = ""
                                    enutdDirection = enumToolDirection.None
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                    End If
                            End Select
                        End If
                    Case "82"
                        If .Rows(0).Item("STS4").ToString.Trim.Contains("D") Then
                            strAusrichtung = "Ausr60D.jpg"
                        Else
                            Select Case .Rows(0).Item("STS6").ToString.Trim
                                Case "RRR"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "R"
                                    strAusrichtung = "Ausr60R.jpg"
                                    enutdDirection = enumToolDirection.Right
                                Case "LLL"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "L"
                                    strAusrichtung = "Ausr60L.jpg"
                                    enutdDirection = enumToolDirection.Left
                                Case "RL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "RLRL"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.RightLeft
                                Case "DV"
                                    strAusrichtung = "Ausr60LR.jpg"
                                    enutdDirection = enumToolDirection.DV
                                Case Else
                                    strAusrichtung = ""
                                    enutdDirection = enumToolDirection.None
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafte Werkzeug-Ausrichtung in STS6 für Artikel " & strMNR)
                                    End If
                            End Select
                        End If
                    ' This also catches a class written with the other dot form, such as "50." or
                    ' "17". Such a class gets no image and keeps its previous direction, and
                    ' WriteToDatabase then stores an empty Adjustment.
                    Case Else
                        strAusrichtung = ""
                End Select
                ' If STS10 is NULL, the whole X block is skipped and dX keeps the value from
                ' the previous refresh; it is not reset to 0. If STS10 contains "TKW"
                ' (case-sensitive), dX is forced to 0 whatever the class.
                If IsDBNull(.Rows(0).Item("STS10")) = False Then
                    ' A non-NULL but empty STS10 passes this test and goes on to the class switch.
                    If .Rows(0).Item("STS10").ToString.Contains("TKW") = False Then
                        ' The keys are written as in the orientation switch above ("17.",
                        ' "19.", "31.", "50" and so on), and matching is exact after Trim. An
                        ' unlisted class falls into Case Else, which leaves dX as it was.
                        Select Case .Rows(0).Item("STS1").ToString.Trim
                            ' Source order for the X value: the dimension text via
                            ' GetXValueFromDimensions when strDimension is not empty, then
                            ' STS11, then STS12. Each later source is consulted only while dX
                            ' is still 0. A real 0 from an earlier source cannot be told apart
                            ' from "nothing found", so the later sources still run.
                            Case "17."
                                ' The value from GetXValueFromDimensions replaces dX outright.
                                ' Only a result of 0 lets the STS11 and STS12 steps run.
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    ' Setting 0 here drops the previous refresh's dX for a listed
                                    ' class, unlike a NULL STS10, which keeps it.
                                    dX = 0
                                End If
                                Try
                                    ' Worked example: the dimension text gives 0 and STS11 holds
                                    ' "X=7", so dX becomes 7. The STS12 step is then skipped
                                    ' because dX is no longer 0.
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        ' A text without "=", such as "7 mm", is not parsed at all
                                        ' and gives 0, even though it holds a number.
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            ' Only the part between the first and the second "="
                                            ' is used; "A=5=6" yields "5". Because the text
                                            ' contains "=", Split always returns at least two
                                            ' parts here.
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                ' Worked example: "X=" and "X==5" both give an empty
                                                ' second part, so dX is 0, and the 5 in the second
                                                ' case is ignored.
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    ' Worked example: STS11 "X = 12.5 mm" is trimmed and
                                                    ' split to " 12.5 mm", lowercased, loses "mm",
                                                    ' becomes " 12,5 " and is trimmed to "12,5". The
                                                    ' implicit conversion to Double uses the current
                                                    ' culture, so this gives 12.5 only where comma is
                                                    ' the decimal separator. Non-numeric text such as
                                                    ' "X=ca. 12" throws and lands in the Catch below.
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' Resetting dX to 0 also keeps the STS12 step below open,
                                    ' because that step runs only while dX is 0.
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                ' STS12 is tried only when the dimension text and STS11 both
                                ' left dX at 0. Errors here use the same STS11 wording, so the
                                ' message alone does not tell which field failed.
                                Try
                                    ' STS12 is read here for the X value and again later for the
                                    ' internal coolant test, so one text feeds both results.
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            ' Same source order and error handling as "17".
                            Case "19."
                                If strDimension <> "" Then
                                    ' Worked example: a dimension text that yields 9 leaves dX at
                                    ' 9 and skips both field steps, whatever STS11 and STS12
                                    ' contain.
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    ' Worked example: STS11 "X=8MM" is lowercased to
                                                    ' "8mm", loses "mm" and converts to 8. "X=10 cm"
                                                    ' keeps "10 cm", fails to convert and lands in the
                                                    ' Catch.
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                ' Worked example: STS12 "Y=3" also counts, because only the "="
                                ' and the text after it are used, not the label in front. dX
                                ' becomes 3.
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            ' Classes 17., 19., 31., 50 and 51 share this exact sequence, and the
                            ' six classes from 52 on add only the early report. An edit to the
                            ' parsing has to be applied to every one of these cases.
                            Case "31."
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            Case "50"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            Case "51"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            ' From class 52 on, a dX of 0 after the STS11 step is reported at
                            ' once, before STS12 is tried. The message therefore also appears
                            ' when STS11 is NULL or has no "=", and even when STS12 then
                            ' supplies the value.
                            Case "52"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                    ' When the dimension text already gave a nonzero dX, the STS11
                                    ' step is skipped and this test stays silent.
                                    If dX = 0 Then
                                        If ReturnErrStr Then
                                            _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                        Else
                                            MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' A conversion error jumps straight here and skips the dX = 0
                                    ' report above, so a bad STS11 gives one message, not two. A
                                    ' failing STS12 below can still add a second message.
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            ' Same as "52": a 0 after STS11 is reported before STS12 is tried.
                            Case "60"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                    If dX = 0 Then
                                        If ReturnErrStr Then
                                            _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                        Else
                                            MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            Case "61"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                    If dX = 0 Then
                                        If ReturnErrStr Then
                                            _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                        Else
                                            MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            Case "62"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                    If dX = 0 Then
                                        If ReturnErrStr Then
                                            _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                        Else
                                            MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            Case "80"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                    If dX = 0 Then
                                        If ReturnErrStr Then
                                            _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                        Else
                                            MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            Case "81"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                    If dX = 0 Then
                                        If ReturnErrStr Then
                                            _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                        Else
                                            MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            Case "82"
                                If strDimension <> "" Then
                                    dX = GetXValueFromDimensions("x")
                                Else
                                    dX = 0
                                End If
                                Try
                                    If IsDBNull(.Rows(0).Item("STS11")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS11").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS11").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                    If dX = 0 Then
                                        If ReturnErrStr Then
                                            _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                        Else
                                            MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                                Try
                                    If IsDBNull(.Rows(0).Item("STS12")) = False And dX = 0 Then
                                        If .Rows(0).Item("STS12").ToString.Contains("=") Then
                                            Dim strDX() As String = .Rows(0).Item("STS12").ToString.Trim.Split("=")
                                            If strDX(1) IsNot Nothing Then
                                                If strDX(1) = "" Then
                                                    dX = 0
                                                Else
                                                    dX = strDX(1).ToLower.Replace("mm", "").Replace(".", ",").Trim
                                                End If
                                            Else
                                                dX = 0
                                            End If
                                        Else
                                            dX = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    dX = 0
                                    If ReturnErrStr Then
                                        _strErr += "Fehlerhafter X Value in STS11 für Artikel " & strMNR
                                    Else
                                        MsgBox("Fehlerhafter X Value in STS11 für Artikel " & strMNR)
                                    End If
                                End Try
                            ' Classes not listed here keep dX unchanged, including those with
                            ' a trailing dot.
                            Case Else

                        End Select
                    Else
                        ' "TKW" in STS10 forces 0.
                        dX = 0
                    End If
                End If

                ' The internal coolant test is a case-insensitive substring match for "ik"
                ' over STS7, STS8, STS10, STS12 and STS13. Any text containing those two
                ' letters sets the flag. NULL fields become "" through ToString and count as
                ' not set.
                If .Rows(0).Item("STS7").ToString.ToLower.Contains("ik") Then
                    ' Worked example: STS7 "RLRL" holds no "ik", but STS8 "Technik" does, so bIK
                    ' becomes True from the second test and the later fields are not read.
                    bIK = True
                ElseIf .Rows(0).Item("STS8").ToString.ToLower.Contains("ik") Then
                    bIK = True
                ElseIf .Rows(0).Item("STS10").ToString.ToLower.Contains("ik") Then
                    ' STS10 is tested here even when its "TKW" marker forced dX to 0 above. The
                    ' two tests read the same field independently.
                    bIK = True
                ElseIf .Rows(0).Item("STS12").ToString.ToLower.Contains("ik") Then
                    bIK = True
                ElseIf .Rows(0).Item("STS13").ToString.ToLower.Contains("ik") Then
                    bIK = True
                Else
                    ' False is set explicitly, so once a row has matched, an IK flag from an
                    ' earlier refresh does not carry over.
                    bIK = False
                End If

                ' "gl" is tested before "gg", so a text containing both gives Gleichlauf. The
                ' test ignores case. Neither marker sets None rather than keeping the old
                ' value.
                If .Rows(0).Item("STS8").ToString.ToLower.Contains("gl") Then
                    ' WriteToDatabase writes this enum value to the DirectionOfRotation column
                    ' through an Int parameter.
                    dorDirectionOfRotation = enumDirectionOfRotation.Gleichlauf
                ElseIf .Rows(0).Item("STS8").ToString.ToLower.Contains("gg") Then
                    dorDirectionOfRotation = enumDirectionOfRotation.Gegenlauf
                Else
                    dorDirectionOfRotation = enumDirectionOfRotation.None
                End If

                ' Torque, spindle speed, transmission and pressure are written only when their
                ' unit marker is present; otherwise they keep the previous refresh's value.
                ' Each marker test ignores case.
                If .Rows(0).Item("STS13").ToString.ToLower.Contains("nm") Then
                    ' The marker test uses the lowercased text, but lc.Replace receives the
                    ' trimmed text in its original case.
                    strTorque = lc.Replace(dtToolSTS.Rows(0).Item("STS13").ToString.Trim, "").Trim
                End If

                ' "1/min" is removed after lowercasing and before the lc step. For example,
                ' "3000 1/min" becomes "3000 ", which is trimmed to "3000".
                If .Rows(0).Item("STS14").ToString.ToLower.Contains("1/min") Then
                    ' Here the lowercased form is passed on, unlike the torque, transmission and
                    ' pressure texts, which is why "1/MIN" is removed as well.
                    strSpindleSpeed = lc.Replace(dtToolSTS.Rows(0).Item("STS14").ToString.ToLower.Replace("1/min", "").Trim, "").Trim
                End If

                ' The marker needs exactly one space before "="; "i=" does not match. The text
                ' passed on is the original STS8_Text, trimmed but not lowercased.
                If .Rows(0).Item("STS8_Text").ToString.ToLower.Contains("i =") Then
                    ' STS8_Text is a separate column from STS8, which drives the coolant and
                    ' rotation tests above.
                    strTransmission = lc.Replace(dtToolSTS.Rows(0).Item("STS8_Text").ToString.Trim, "").Trim
                End If

                ' Worked example: "6 BAR" lowercases to "6 bar" and matches. A text holding only
                ' "6" has no marker and keeps the previous strPressure.
                If .Rows(0).Item("STS16_Text").ToString.ToLower.Contains("bar") Then
                    strPressure = lc.Replace(dtToolSTS.Rows(0).Item("STS16_Text").ToString.Trim, "").Trim
                End If

                ' Reached even when orientation or X value errors were reported above.
                RefreshSTSAllocation = True
            End If

            ' Runs after both branches, so also when no allocation matched; only the early
            ' Returns skip it. A NULL KTXT cannot be converted to String and throws here.
            strKTXT = dtToolSTS.Rows(0).Item("KTXT")

            ipruefe = -1
        End With

    End Function

End Class
