' Copies status fields from an article row in the Dorveren SQL database onto the loaded catalogue
' document record. PreviewSTSAlloc stores an article number in strMNR and hands off to
' RefreshSTSAllocation. DoDorverenUpdate then combines that strMNR with the loaded record ID _iID.
' It selects the matching tblArtikel rows and writes their STS1 to STS20 codes and texts, STSGroup
' and KTXT into tblDocument in the catalogue database. Both values are shared instance state, so a
' record must be loaded and an article number set before the update can write anything. Missing
' preconditions and a failed lookup are reported to the user through message boxes, and the method
' returns False.
Imports System.Text
Imports OBREREN.Cad.Profile.Logic.Web.ServiceApi
Imports OBREREN.Cad.Profile.Logic.Web.ServiceApi.Document
Imports OBREREN.MediaManagement.MMShared.clsExternalCommonDB
Imports OBREREN.MediaManagement.MMShared.modObjects
Imports OBREREN.MediaManagement.MMShared.sqlTool
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports OBREREN.MediaManagement.Params.ParamsShared.ParamsShared
Imports OBREREN.Global.ToolBox

Partial Public Class clsTool
    Inherits clsToolBase

#Region "Update Dorveren"


    ''' <summary>
    ''' Pushes the status values of article strMNR onto catalogue document _iID. The result is True
    ''' once at least one UPDATE has been executed. It is False on a missing record, an empty MNR, a
    ''' closed connection or no matching article, each after a message box.
    ''' </summary>
    Private Function DoDorverenUpdate() As Boolean
        ' The function name serves as the result variable. It stays False unless ExecuteNonQuery
        ' below is reached, so every early exit before that point yields False.
        DoDorverenUpdate = False
        'Inforupdate
        If _iID = 0 Then
            ' An _iID of 0 means no record is loaded. _iID becomes the key in the UPDATE's WHERE
            ' clause, so without it there is no document to target.
            System.Windows.Forms.MessageBox.Show("Vor der Dorveren Aktualisierung muss ein Datensatz geladen werden.", "Hinweis...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        End If
        'Dorveren Update
        If strMNR = "" Then
            ' strMNR is the lookup key for tblArtikel, and PreviewSTSAlloc is one place that sets
            ' it. An empty value stops here before any connection is opened.
            System.Windows.Forms.MessageBox.Show("Achtung leere MNR für ID " & _iID, "Hinweis...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        End If

        ' Because this connection is in a Using block, it is disposed on every Return inside it,
        ' including the early exits from within the reader loop further down.
        Using cnnDorveren As SqlClient.SqlConnection = New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedDorverenSQLConnection)
            ' * Open the connection.
            cnnDorveren.Open()
            ' * Make sure the connection opened successfully.
            If cnnDorveren.State <> ConnectionState.Open Then
                ' Reached only if Open returns without the connection reaching the Open state; the
                ' method then ends with False before any query is built.
                System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL-Dorveren Datenbank möglich.", "Hinweis...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Return False
            Else
                ' * Create command object
                Using cmDorveren As SqlClient.SqlCommand = New SqlClient.SqlCommand("Select * from tblArtikel where MNR = @MNR", cnnDorveren)
                    With cmDorveren
                        ' The parameter name has no @ prefix, and SqlClient matches it to @MNR in
                        ' the command text. No size is given, so the length comes from the
                        ' assigned value.
                        .Parameters.Add("MNR", SqlDbType.NVarChar)
                        .Parameters("MNR").Value = strMNR
                    End With
                    Dim drfd As SqlClient.SqlDataReader

                    ' The reader is forward-only and keeps cnnDorveren busy until it is closed.
                    ' The Using on the next line closes it even when the loop is left through a
                    ' Return.
                    drfd = cmDorveren.ExecuteReader()
                    Using drfd
                        ' HasRows is tested before the first Read, so the no-match case is
                        ' reported once. The reader stays positioned before the first row for the
                        ' loop below.
                        If drfd.HasRows = False Then
                            System.Windows.Forms.MessageBox.Show("Kein Quelldatensatz für MNR " & strMNR & " gefunden", "Hinweis...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                            Return False
                        Else
                            ' Declared once outside the loop but replaced with a fresh builder for
                            ' each source row, so the text never accumulates across iterations.
                            Dim sbUpdateDorverenInDB As StringBuilder
                            ' Every matching source row triggers its own UPDATE against the same
                            ' tblDocumentID, so with duplicate MNRs the last row read wins. For
                            ' example, if the MNR matches rows A then B, document _iID is updated
                            ' twice and ends up holding B's values.
                            While drfd.Read
                                ' A new catalogue connection is opened for every source row
                                ' because the update targets a different database from the reader,
                                ' which keeps cnnDorveren busy until it closes. The appended
                                ' Application Name tags these sessions as coming from this class.
                                Using cnnKatalog As SqlClient.SqlConnection = New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")

                                    ' Opened inside the loop and closed at the end of each
                                    ' iteration, so at most one catalogue connection is open at a
                                    ' time.
                                    cnnKatalog.Open()
                                    ' * Make sure the connection opened successfully.
                                    If cnnKatalog.State <> ConnectionState.Open Then
                                        System.Windows.Forms.MessageBox.Show("Keine Verbindung zur Katalog Datenbank möglich.", "Hinweis...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                                        ' Returning here discards any True set by an earlier row.
                                        ' Updates already executed for previous rows remain in the
                                        ' catalogue, because no transaction spans the loop.
                                        Return False
                                    Else
                                        sbUpdateDorverenInDB = New StringBuilder
                                        ' The statement sets 20 status code/text pairs plus
                                        ' STSGroup and KTXT on one document. The target text
                                        ' columns have no underscore, while the source columns and
                                        ' parameter names do: STS1Text is filled from @STS1_Text.
                                        sbUpdateDorverenInDB.Append("Update tblDocument ")
                                        sbUpdateDorverenInDB.Append("Set STS1=@STS1,")
                                        sbUpdateDorverenInDB.Append("STS1Text=@STS1_Text,")
                                        sbUpdateDorverenInDB.Append("STSGroup=@STSGroup,")
                                        sbUpdateDorverenInDB.Append("STS2=@STS2,")
                                        sbUpdateDorverenInDB.Append("STS2Text=@STS2_Text,")
                                        sbUpdateDorverenInDB.Append("STS3=@STS3,")
                                        sbUpdateDorverenInDB.Append("STS3Text=@STS3_Text,")
                                        sbUpdateDorverenInDB.Append("STS4=@STS4,")
                                        sbUpdateDorverenInDB.Append("STS4Text=@STS4_Text,")
                                        sbUpdateDorverenInDB.Append("STS5=@STS5,")
                                        sbUpdateDorverenInDB.Append("STS5Text=@STS5_Text,")
                                        sbUpdateDorverenInDB.Append("STS6=@STS6,")
                                        sbUpdateDorverenInDB.Append("STS6Text=@STS6_Text,")
                                        sbUpdateDorverenInDB.Append("STS7=@STS7,")
                                        sbUpdateDorverenInDB.Append("STS7Text=@STS7_Text,")
                                        sbUpdateDorverenInDB.Append("STS8=@STS8,")
                                        sbUpdateDorverenInDB.Append("STS8Text=@STS8_Text,")
                                        sbUpdateDorverenInDB.Append("STS9=@STS9,")
                                        sbUpdateDorverenInDB.Append("STS9Text=@STS9_Text,")
                                        sbUpdateDorverenInDB.Append("STS10=@STS10,")
                                        sbUpdateDorverenInDB.Append("STS10Text=@STS10_Text,")
                                        sbUpdateDorverenInDB.Append("STS11=@STS11,")
                                        sbUpdateDorverenInDB.Append("STS11Text=@STS11_Text,")
                                        sbUpdateDorverenInDB.Append("STS12=@STS12,")
                                        sbUpdateDorverenInDB.Append("STS12Text=@STS12_Text,")
                                        sbUpdateDorverenInDB.Append("STS13=@STS13,")
                                        sbUpdateDorverenInDB.Append("STS13Text=@STS13_Text,")
                                        sbUpdateDorverenInDB.Append("STS14=@STS14,")
                                        sbUpdateDorverenInDB.Append("STS14Text=@STS14_Text,")
                                        sbUpdateDorverenInDB.Append("STS15=@STS15,")
                                        sbUpdateDorverenInDB.Append("STS15Text=@STS15_Text,")
                                        sbUpdateDorverenInDB.Append("STS16=@STS16,")
                                        sbUpdateDorverenInDB.Append("STS16Text=@STS16_Text,")
                                        ' KTXT sits between STS16Text and STS17 in the SET list,
                                        ' but its parameter is added near the end. Order does not
                                        ' matter because every parameter is bound by name.
                                        sbUpdateDorverenInDB.Append("KTXT=@KTXT,")
                                        sbUpdateDorverenInDB.Append("STS17=@STS17,")
                                        sbUpdateDorverenInDB.Append("STS17Text=@STS17_Text,")
                                        sbUpdateDorverenInDB.Append("STS18=@STS18,")
                                        sbUpdateDorverenInDB.Append("STS18Text=@STS18_Text,")
                                        sbUpdateDorverenInDB.Append("STS19=@STS19,")
                                        sbUpdateDorverenInDB.Append("STS19Text=@STS19_Text,")
                                        sbUpdateDorverenInDB.Append("STS20=@STS20,")
                                        ' The last pair has no trailing comma, and the WHERE
                                        ' clause below starts with a space, so the concatenated
                                        ' text stays valid SQL.
                                        sbUpdateDorverenInDB.Append("STS20Text=@STS20_Text")
                                        ' @KatalogID is bound to _iID rather than to any value
                                        ' from the source row, so every source row targets the
                                        ' same document.
                                        sbUpdateDorverenInDB.Append(" where tblDocumentID=@KatalogID")

                                        Using cmAvailable As SqlClient.SqlCommand = New SqlClient.SqlCommand(sbUpdateDorverenInDB.ToString, cnnKatalog)
                                            ' Inside this With, .Item reads columns of the current
                                            ' reader row by name; a column name absent from
                                            ' tblArtikel makes that Item call throw. DBNull values
                                            ' are passed through unchanged and are written to the
                                            ' target as SQL NULL.
                                            With drfd
                                                cmAvailable.Parameters.Add("STS1", SqlDbType.NVarChar)
                                                ' Every status and text parameter is declared
                                                ' NVarChar without a size, whatever the source
                                                ' column type. SqlClient converts the object
                                                ' returned by Item to that type when the command
                                                ' runs.
                                                cmAvailable.Parameters("STS1").Value = .Item("STS1")
                                                cmAvailable.Parameters.Add("STS1_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS1_Text").Value = .Item("STS1_Text")
                                                cmAvailable.Parameters.Add("STSGroup", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STSGroup").Value = .Item("STSGroup")

                                                cmAvailable.Parameters.Add("STS2", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS2").Value = .Item("STS2")
                                                cmAvailable.Parameters.Add("STS2_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS2_Text").Value = .Item("STS2_Text")
                                                cmAvailable.Parameters.Add("STS3", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS3").Value = .Item("STS3")
                                                cmAvailable.Parameters.Add("STS3_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS3_Text").Value = .Item("STS3_Text")

                                                cmAvailable.Parameters.Add("STS4", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS4").Value = .Item("STS4")
                                                cmAvailable.Parameters.Add("STS4_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS4_Text").Value = .Item("STS4_Text")
                                                cmAvailable.Parameters.Add("STS5", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS5").Value = .Item("STS5")
                                                cmAvailable.Parameters.Add("STS5_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS5_Text").Value = .Item("STS5_Text")


                                                cmAvailable.Parameters.Add("STS6", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS6").Value = .Item("STS6")
                                                cmAvailable.Parameters.Add("STS6_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS6_Text").Value = .Item("STS6_Text")
                                                cmAvailable.Parameters.Add("STS7", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS7").Value = .Item("STS7")
                                                cmAvailable.Parameters.Add("STS7_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS7_Text").Value = .Item("STS7_Text")


                                                cmAvailable.Parameters.Add("STS8", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS8").Value = .Item("STS8")
                                                cmAvailable.Parameters.Add("STS8_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS8_Text").Value = .Item("STS8_Text")
                                                cmAvailable.Parameters.Add("STS9", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS9").Value = .Item("STS9")
                                                cmAvailable.Parameters.Add("STS9_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS9_Text").Value = .Item("STS9_Text")


                                                cmAvailable.Parameters.Add("STS10", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS10").Value = .Item("STS10")
                                                cmAvailable.Parameters.Add("STS10_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS10_Text").Value = .Item("STS10_Text")
                                                cmAvailable.Parameters.Add("STS11", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS11").Value = .Item("STS11")
                                                cmAvailable.Parameters.Add("STS11_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS11_Text").Value = .Item("STS11_Text")


                                                cmAvailable.Parameters.Add("STS12", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS12").Value = .Item("STS12")
                                                cmAvailable.Parameters.Add("STS12_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS12_Text").Value = .Item("STS12_Text")
                                                cmAvailable.Parameters.Add("STS13", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS13").Value = .Item("STS13")
                                                cmAvailable.Parameters.Add("STS13_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS13_Text").Value = .Item("STS13_Text")


                                                cmAvailable.Parameters.Add("STS14", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS14").Value = .Item("STS14")
                                                cmAvailable.Parameters.Add("STS14_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS14_Text").Value = .Item("STS14_Text")
                                                cmAvailable.Parameters.Add("STS15", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS15").Value = .Item("STS15")
                                                cmAvailable.Parameters.Add("STS15_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS15_Text").Value = .Item("STS15_Text")


                                                cmAvailable.Parameters.Add("STS16", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS16").Value = .Item("STS16")
                                                cmAvailable.Parameters.Add("STS16_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS16_Text").Value = .Item("STS16_Text")
                                                cmAvailable.Parameters.Add("STS17", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS17").Value = .Item("STS17")
                                                cmAvailable.Parameters.Add("STS17_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS17_Text").Value = .Item("STS17_Text")

                                                cmAvailable.Parameters.Add("STS18", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS18").Value = .Item("STS18")
                                                cmAvailable.Parameters.Add("STS18_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS18_Text").Value = .Item("STS18_Text")
                                                cmAvailable.Parameters.Add("STS19", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS19").Value = .Item("STS19")
                                                cmAvailable.Parameters.Add("STS19_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS19_Text").Value = .Item("STS19_Text")
                                                cmAvailable.Parameters.Add("STS20", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS20").Value = .Item("STS20")
                                                cmAvailable.Parameters.Add("STS20_Text", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("STS20_Text").Value = .Item("STS20_Text")
                                                ' KTXT is bound last, although it appears mid-list
                                                ' in the SET clause; name-based binding keeps the
                                                ' pairing correct.
                                                cmAvailable.Parameters.Add("KTXT", SqlDbType.NVarChar)
                                                cmAvailable.Parameters("KTXT").Value = .Item("KTXT")
                                                cmAvailable.Parameters.Add("KatalogID", SqlDbType.Int)
                                                ' The only Int parameter. It carries the record ID
                                                ' loaded into this instance, not a column of the
                                                ' reader.
                                                cmAvailable.Parameters("KatalogID").Value = _iID
                                            End With

                                            ' The affected-row count returned here is not used. A
                                            ' tblDocumentID with no matching row therefore still
                                            ' counts as a successful update.
                                            cmAvailable.ExecuteNonQuery()
                                            ' Set after each executed UPDATE, so True means at
                                            ' least one statement ran for the last completed set
                                            ' of rows.
                                            DoDorverenUpdate = True
                                        End Using
                                    End If
                                    ' Explicit Close before End Using; the Using disposal would
                                    ' also close the connection if an exception skipped this line.
                                    cnnKatalog.Close()
                                End Using
                            End While
                            ' The loop has consumed all rows by this point. Closing here releases
                            ' cnnDorveren before the surrounding Using blocks dispose the command
                            ' and connection.
                            drfd.Close()
                        End If
                    End Using
                End Using
                ' Reached only on the normal path; the early Returns rely on the enclosing Using
                ' to close the connection.
                cnnDorveren.Close()
            End If
        End Using
    End Function

    ''' <summary>
    ''' Sets the article number for this instance and runs the status allocation refresh for it. The
    ''' result of RefreshSTSAllocation becomes this method's return value, and ReturnErrStr is
    ''' passed through unchanged.
    ''' </summary>
    Public Function PreviewSTSAlloc(ByVal MNR As String, Optional ByVal ReturnErrStr As Boolean = False) As Boolean
        ' For an empty MNR, Nothing converts to False for a Boolean result. _strErr and strMNR are
        ' then left as they were, so an earlier article number stays in place.
        If MNR = "" Then Return Nothing
        ' Cleared before the refresh so that any error text afterwards belongs to this call only.
        _strErr = "" 'Setzt den Error-String zurüc!
        ' Setting strMNR here is a side effect that outlasts the preview. A later DoDorverenUpdate on
        ' this instance uses this number as its lookup key.
        strMNR = MNR
        ' The return value and any error text left in _strErr come from RefreshSTSAllocation,
        ' which runs after strMNR has been updated.
        PreviewSTSAlloc = RefreshSTSAllocation(ReturnErrStr)

    End Function

#End Region

End Class
