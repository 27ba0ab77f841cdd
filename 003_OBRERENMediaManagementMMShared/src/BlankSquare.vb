Imports System.Drawing
''' <summary>
''' Keeps the STS allocation rows of one group in a typed table and writes every change straight to
''' tblGroupSTSAllocation. Each method opens its own connection. Most write methods then call
''' LoadFromDatabase, so GroupAllocation matches the database again once they return.
''' </summary>
Public Class clsGroupSTSAllocation

#Region "Declarations"

    ''' <summary>
    ''' Liste mit allgemeinen STS Zuordnungen
    ''' </summary>
    ''' <remarks></remarks>
    Private _dtGroupAllocation As New dsZuordnungenMaschinen.GroupSTSAllocationListDataTable

    ''' <summary>
    ''' Group whose allocations are loaded. A value of -1 means no group is active: that is the
    ''' initial value, ClearMe sets it back, and AddNew refuses to insert while it is -1. Load sets
    ''' it, and both AddNew and the group-wide delete rely on it.
    ''' </summary>
    Private _iGroupID As Integer = -1

#End Region

#Region "Properties"


    ''' <summary>
    ''' Gruppen STS Zuordnung
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GroupAllocation As dsZuordnungenMaschinen.GroupSTSAllocationListDataTable
        Get
            ' Returns the same table object that LoadFromDatabase clears and refills, so anything
            ' bound to it sees each reload without being rebound.
            Return _dtGroupAllocation
        End Get
    End Property

#End Region

#Region "Methodes"

    ''' <summary>
    ''' Inserts one allocation for the active group, using the given category and a description
    ''' typed by the user. It returns True only when the insert ran, and then reloads the table.
    ''' </summary>
    Public Function AddNew(ByVal tblKategorieID As Integer) As Boolean
        Dim bReturn As Boolean = False

        ' An active group is required, which means Load must have been called first. Without one,
        ' the user gets a message and the method returns False.
        If _iGroupID = -1 Then
            MessageBox.Show("Kein Gruppe aktiv.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim sDescription As String = InputBox("Beschreibung eingeben", "Eingabe erforderlich...")
            ' InputBox returns an empty string both when the user cancels and when nothing is
            ' typed. Either way no row is written and the result stays False.
            If sDescription <> "" Then
                ' ###################################################################
                ' ## DB schreiben
                ' ###################################################################

                Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
                    SQLConn.Open()
                    If SQLConn.State <> ConnectionState.Open Then
                        MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' Only the description, category and group are set. STS1 to STS16 are left
                        ' out of the column list, so the new row gets whatever the table defines
                        ' for them.
                        Using SQLCMD As New SqlClient.SqlCommand("Insert into tblGroupSTSAllocation (Description,fk_tblKategorieID,fk_tblGroupID) Values (@Description,@Kategorie,@GroupID)", SQLConn)
                            SQLCMD.Parameters.Add("Description", SqlDbType.NVarChar)
                            SQLCMD.Parameters("Description").Value = sDescription

                            SQLCMD.Parameters.Add("Kategorie", SqlDbType.Int)
                            SQLCMD.Parameters("Kategorie").Value = tblKategorieID

                            SQLCMD.Parameters.Add("GroupID", SqlDbType.Int)
                            SQLCMD.Parameters("GroupID").Value = _iGroupID

                            SQLCMD.ExecuteNonQuery()

                        End Using

                        ' Success is recorded right after the insert. The reload that follows does
                        ' not change the result.
                        bReturn = True

                        ' The connection is closed before reloading because LoadFromDatabase opens
                        ' its own connection.
                        SQLConn.Close()
                        LoadFromDatabase()
                    End If
                End Using
                ' ###################################################################
            End If
        End If


        Return bReturn
    End Function

    ''' <summary>
    ''' Löschen der STS Zuordnungen von einer Gruppe
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function delete() As Boolean
        ' Deletes every allocation row whose fk_tblGroupID equals the active group, then empties
        ' the local state. It returns False only if the connection is not open.
        Dim bReturn As Boolean = False

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Returning here skips ClearMe, so the active group and the loaded rows stay as
                ' they were.
                Return bReturn
            Else
                Using SQLCMD As New SqlClient.SqlCommand("delete from tblGroupSTSAllocation where fk_tblGroupID=@GroupID", SQLConn)
                    SQLCMD.Parameters.Add("GroupID", SqlDbType.Int)
                    ' If no group is active, the delete runs with -1 as the group value.
                    SQLCMD.Parameters("GroupID").Value = _iGroupID

                    SQLCMD.ExecuteNonQuery()

                End Using
                SQLConn.Close()
            End If
        End Using

        ' ClearMe sets the active group back to -1 and empties the table. After this, AddNew
        ' reports that no group is active until Load is called again.
        ClearMe()

        bReturn = True
        Return bReturn
    End Function


    ''' <summary>
    ''' Löschen einer STS Zuordnung
    ''' </summary>
    ''' <param name="tblGroupSTSAllocationID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function delete(ByVal tblGroupSTSAllocationID As Integer) As Boolean
        ' Deletes a single allocation by its own key, whatever group it belongs to. It then
        ' reloads the rows of the active group, so a row from another group simply never showed up
        ' locally.
        Dim bReturn As Boolean = False

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Using SQLCMD As New SqlClient.SqlCommand("Delete from tblGroupSTSAllocation where tblGroupSTSAllocationID=@ID", SQLConn)
                    SQLCMD.Parameters.Add("ID", SqlDbType.Int)
                    SQLCMD.Parameters("ID").Value = tblGroupSTSAllocationID

                    SQLCMD.ExecuteNonQuery()

                End Using

                bReturn = True

                SQLConn.Close()
                ' The reload keeps GroupAllocation in step with the deletion just made.
                LoadFromDatabase()
            End If
        End Using
        Return bReturn
    End Function


    ''' <summary>
    ''' Wandelt die Kategorie einer GroupSTSAllocation
    ''' </summary>
    ''' <param name="tblGroupSTSAllocationID"></param>
    ''' <param name="tblKategorieID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ChangeCategory(ByVal tblGroupSTSAllocationID As Integer, ByVal tblKategorieID As Integer) As Boolean

        ' Moves one allocation to another category by rewriting its fk_tblKategorieID. No check is
        ' made that the allocation belongs to the active group.
        Dim bReturn As Boolean = False

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The early return also skips the reload further down, so a failed connection
                ' leaves the table unchanged.
                Return bReturn
            Else
                Using SQLCMD As New SqlClient.SqlCommand("Update tblGroupSTSAllocation Set fk_tblKategorieID=@fk_tblKategorieID where tblGroupSTSAllocationID=@ID", SQLConn)
                    SQLCMD.Parameters.Add("ID", SqlDbType.Int)
                    SQLCMD.Parameters("ID").Value = tblGroupSTSAllocationID

                    SQLCMD.Parameters.Add("fk_tblKategorieID", SqlDbType.Int)
                    SQLCMD.Parameters("fk_tblKategorieID").Value = tblKategorieID

                    SQLCMD.ExecuteNonQuery()
                End Using

                bReturn = True

                SQLConn.Close()
            End If
        End Using

        ' Because LoadFromDatabase joins on tblKategorie, the row stays visible after the reload
        ' only if the new category ID matches a row in that table.
        LoadFromDatabase()

        Return bReturn
    End Function


    ''' <summary>
    ''' Updaten einer Spalte eines Datensatzes
    ''' </summary>
    ''' <param name="tblGroupSTSAllocationID"></param>
    ''' <param name="Column"></param>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Update(ByVal tblGroupSTSAllocationID As Integer, ByVal Column As String, ByVal Value As String) As Boolean
        ' Writes one string value into a column chosen by name for a single allocation. Unlike the
        ' other write methods, it does not reload GroupAllocation, so local rows show old values
        ' until the next reload.
        Dim bReturn As Boolean = False

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The column name cannot be passed as a parameter, so it is wrapped in brackets
                ' and any closing bracket inside it is doubled. For example, STS3 becomes [STS3],
                ' and a]b becomes [a]]b].
                Dim sColumn As String = "[" & Replace(Column, "]", "]]") & "]"
                Using SQLCMD As New SqlClient.SqlCommand("Update tblGroupSTSAllocation Set " & sColumn & "=@Value where tblGroupSTSAllocationID=@ID", SQLConn)
                    SQLCMD.Parameters.Add("ID", SqlDbType.Int)
                    SQLCMD.Parameters("ID").Value = tblGroupSTSAllocationID

                    SQLCMD.Parameters.Add("Value", SqlDbType.NVarChar)
                    ' A Nothing value is stored as SQL NULL. An empty string is stored as an empty
                    ' string, not as NULL.
                    If Value Is Nothing Then
                        SQLCMD.Parameters("Value").Value = DBNull.Value
                    Else
                        ' The parameter is typed NVarChar, so any non-text column relies on the
                        ' database converting the string.
                        SQLCMD.Parameters("Value").Value = Value
                    End If


                    SQLCMD.ExecuteNonQuery()

                End Using

                bReturn = True

                SQLConn.Close()
            End If
        End Using

        Return bReturn
    End Function


    ''' <summary>
    ''' Kopieren einer Zuordnung in die Aktive Gruppe
    ''' </summary>
    ''' <param name="tblGroupSTSAllocationID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy(ByVal tblGroupSTSAllocationID As Integer) As Boolean
        ' Duplicates one allocation by copying its columns in a single INSERT…SELECT. The copy
        ' takes the fk_tblGroupID of the source row, so it lands in the source's own group, which
        ' is not necessarily the active group.
        Dim bReturn As Boolean = False

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' ###################################################################
                ' ## DB schreiben
                ' ###################################################################

                Using SQLCMD As New SqlClient.SqlCommand("Insert into tblGroupSTSAllocation (fk_tblGroupID,Description,STS1,STS2,STS3,STS4,STS5,STS6,STS7,STS8,STS9,STS10,STS11,STS12,STS13,STS14,STS15,STS16,fk_tblKategorieID) Select fk_tblGroupID,Description,STS1,STS2,STS3,STS4,STS5,STS6,STS7,STS8,STS9,STS10,STS11,STS12,STS13,STS14,STS15,STS16,fk_tblKategorieID from tblGroupSTSAllocation where tblGroupSTSAllocationID=@ID", SQLConn)
                    SQLCMD.Parameters.Add("ID", SqlDbType.Int)
                    SQLCMD.Parameters("ID").Value = tblGroupSTSAllocationID

                    SQLCMD.ExecuteNonQuery()

                End Using

                bReturn = True

                SQLConn.Close()
                ' The reload shows the copy only when the source row belongs to the active group.
                LoadFromDatabase()
            End If
        End Using

        Return bReturn
    End Function


    ''' <summary>
    ''' Kopieren einer Zuordnung in eine andere Gruppe
    ''' </summary>
    ''' <param name="SrcGroupSTSAllocationID"></param>
    ''' <param name="TargetGroupSTSAllocationID">Ziel Gruppe</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CopySel(ByVal SrcGroupSTSAllocationID As Integer, ByVal TargetGroupSTSAllocationID As Integer) As Boolean
        ' Copies one allocation into the group given as the second argument. That argument is
        ' written into fk_tblGroupID, so it is a group ID even though its name says otherwise. The
        ' source row is read first and then inserted again with the new group.
        Dim bReturn As Boolean = False

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Using SQLCMD As New SqlClient.SqlCommand("Select fk_tblGroupID,Description,STS1,STS2,STS3,STS4,STS5,STS6,STS7,STS8,STS9,STS10,STS11,STS12,STS13,STS14,STS15,STS16,fk_tblKategorieID from tblGroupSTSAllocation where tblGroupSTSAllocationID=@ID", SQLConn)
                    SQLCMD.Parameters.Add("ID", SqlDbType.Int).Value = SrcGroupSTSAllocationID
                    Using SQLRead As SqlClient.SqlDataReader = SQLCMD.ExecuteReader

                        ' If the source ID matches no row, nothing is inserted and the method
                        ' still returns True.
                        If SQLRead.HasRows Then

                            SQLRead.Read()

                            ' ###################################################################
                            ' ## DB schreiben
                            ' ###################################################################
                            Using sqlcmd2 As New SqlClient.SqlCommand("Insert into tblGroupSTSAllocation (fk_tblGroupID,Description,STS1,STS2,STS3,STS4,STS5,STS6,STS7,STS8,STS9,STS10,STS11,STS12,STS13,STS14,STS15,STS16,fk_tblKategorieID) VALUES (@Target, @Description,@STS1,@STS2,@STS3,@STS4,@STS5,@STS6,@STS7,@STS8,@STS9,@STS10,@STS11,@STS12,@STS13,@STS14,@STS15,@STS16,@fk_tblKategorieID)", SQLConn)
                                With sqlcmd2.Parameters
                                    ' The target group replaces the source's fk_tblGroupID. Every
                                    ' other column comes unchanged from the row read above.
                                    .Add("Target", SqlDbType.Int).Value = TargetGroupSTSAllocationID

                                    ' Reader values are passed as objects, so a NULL column
                                    ' arrives as DBNull and is written back as NULL.
                                    .Add("Description", SqlDbType.NVarChar).Value = SQLRead("Description")
                                    .Add("STS1", SqlDbType.NVarChar).Value = SQLRead("STS1")
                                    .Add("STS2", SqlDbType.NVarChar).Value = SQLRead("STS2")
                                    .Add("STS3", SqlDbType.NVarChar).Value = SQLRead("STS3")
                                    .Add("STS4", SqlDbType.NVarChar).Value = SQLRead("STS4")
                                    .Add("STS5", SqlDbType.NVarChar).Value = SQLRead("STS5")
                                    .Add("STS6", SqlDbType.NVarChar).Value = SQLRead("STS6")
                                    .Add("STS7", SqlDbType.NVarChar).Value = SQLRead("STS7")
                                    .Add("STS8", SqlDbType.NVarChar).Value = SQLRead("STS8")
                                    .Add("STS9", SqlDbType.NVarChar).Value = SQLRead("STS9")
                                    .Add("STS10", SqlDbType.NVarChar).Value = SQLRead("STS10")
                                    .Add("STS11", SqlDbType.NVarChar).Value = SQLRead("STS11")
                                    .Add("STS12", SqlDbType.NVarChar).Value = SQLRead("STS12")
                                    .Add("STS13", SqlDbType.NVarChar).Value = SQLRead("STS13")
                                    .Add("STS14", SqlDbType.NVarChar).Value = SQLRead("STS14")
                                    .Add("STS15", SqlDbType.NVarChar).Value = SQLRead("STS15")
                                    .Add("STS16", SqlDbType.NVarChar).Value = SQLRead("STS16")
                                    .Add("fk_tblKategorieID", SqlDbType.Int).Value = SQLRead("fk_tblKategorieID")
                                End With

                                ' The reader must be closed before the second command runs,
                                ' because both use the same connection. All values have already
                                ' been copied into parameters, so closing here loses nothing.
                                SQLRead.Close()

                                sqlcmd2.ExecuteNonQuery()

                            End Using
                        End If
                    End Using

                End Using

                bReturn = True

                ' The table is not reloaded, because the copy goes to a different group than the
                ' one shown.
                SQLConn.Close()
            End If
        End Using

        Return bReturn
    End Function

    ''' <summary>
    ''' Hinzufügen einer oder mehrer Zuordnungen in die aktive Gruppe
    ''' </summary>
    ''' <returns>Wenn hinzugefügt geliefert wird die ID des Stamps geliefert ansonsten -1</returns>
    ''' <remarks></remarks>
    Public Function CopyAdvanced() As Integer
        ' Asks the user for a target group, then inserts a copy of every row currently loaded in
        ' GroupAllocation into that group. It returns the target group ID when at least one row
        ' was written, and -1 otherwise.
        Dim iReturn As Integer = -1

        Dim iGroupID As Integer
        Using frmGroupSel As New dlgMachineGroupSelection()
            ' Cancelling the dialog returns -1 before any connection is opened.
            If frmGroupSel.ShowDialog() = Windows.Forms.DialogResult.OK Then
                iGroupID = frmGroupSel.GroupID

            Else
                Return iReturn
            End If
        End Using

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' ###################################################################
                ' ## DB schreiben
                ' ###################################################################
                Dim row As DataRow

                ' The copies come from the locally loaded rows, not a fresh query, so edits made
                ' through Update since the last reload are not included. Each row is inserted by
                ' its own command.
                For Each row In _dtGroupAllocation.Rows
                    Using SQLCMD As New SqlClient.SqlCommand("Insert into tblGroupSTSAllocation (fk_tblGroupID,Description,STS1,STS2,STS3,STS4,STS5,STS6,STS7,STS8,STS9,STS10,STS11,STS12,STS13,STS14,STS15,STS16,fk_tblKategorieID) Values (@TargetID,@Description,@STS1,@STS2,@STS3,@STS4,@STS5,@STS6,@STS7,@STS8,@STS9,@STS10,@STS11,@STS12,@STS13,@STS14,@STS15,@STS16,@fk_tblKategorieID)", SQLConn)
                        SQLCMD.Parameters.Add("TargetID", SqlDbType.Int)
                        ' The target group replaces the original group on every copy. All other
                        ' values come from the loaded row.
                        SQLCMD.Parameters("TargetID").Value = iGroupID

                        SQLCMD.Parameters.Add("Description", SqlDbType.NVarChar)
                        SQLCMD.Parameters("Description").Value = row.Item("Description")

                        SQLCMD.Parameters.Add("STS1", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS1").Value = row.Item("STS1")

                        SQLCMD.Parameters.Add("STS2", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS2").Value = row.Item("STS2")

                        SQLCMD.Parameters.Add("STS3", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS3").Value = row.Item("STS3")

                        SQLCMD.Parameters.Add("STS4", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS4").Value = row.Item("STS4")

                        SQLCMD.Parameters.Add("STS5", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS5").Value = row.Item("STS5")

                        SQLCMD.Parameters.Add("STS6", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS6").Value = row.Item("STS6")

                        SQLCMD.Parameters.Add("STS7", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS7").Value = row.Item("STS7")

                        SQLCMD.Parameters.Add("STS8", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS8").Value = row.Item("STS8")

                        SQLCMD.Parameters.Add("STS9", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS9").Value = row.Item("STS9")

                        SQLCMD.Parameters.Add("STS10", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS10").Value = row.Item("STS10")

                        SQLCMD.Parameters.Add("STS11", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS11").Value = row.Item("STS11")

                        SQLCMD.Parameters.Add("STS12", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS12").Value = row.Item("STS12")

                        SQLCMD.Parameters.Add("STS13", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS13").Value = row.Item("STS13")

                        SQLCMD.Parameters.Add("STS14", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS14").Value = row.Item("STS14")

                        SQLCMD.Parameters.Add("STS15", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS15").Value = row.Item("STS15")

                        SQLCMD.Parameters.Add("STS16", SqlDbType.NVarChar)
                        SQLCMD.Parameters("STS16").Value = row.Item("STS16")

                        SQLCMD.Parameters.Add("fk_tblKategorieID", SqlDbType.Int)
                        SQLCMD.Parameters("fk_tblKategorieID").Value = row.Item("fk_tblKategorieID")

                        SQLCMD.ExecuteNonQuery()
                        ' For example, if group 7 is chosen and three rows are loaded, three
                        ' inserts run and 7 is returned. If no rows are loaded, the loop never
                        ' runs and -1 is returned.
                        iReturn = iGroupID

                    End Using
                Next

                ' GroupAllocation still shows the active group afterwards, even when the target is
                ' a different group.
                SQLConn.Close()
            End If

        End Using


        Return iReturn

    End Function


    ''' <summary>
    ''' Lädt alle Zuordnungen einer Gruppe
    ''' </summary>
    ''' <param name="tblGroupID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Friend Function Load(ByVal tblGroupID As Integer) As Boolean
        ' The group is stored before loading, so later calls to AddNew, delete and the reloads all
        ' work on this group.
        _iGroupID = tblGroupID

        Return LoadFromDatabase()
    End Function

    ''' <summary>
    ''' Laden aller STS Zuordnungen einer Gruppe
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadFromDatabase() As Boolean
        ' Refills GroupAllocation with all allocations of the active group, plus the category name
        ' and type taken from tblKategorie. It returns True on success and False if the connection
        ' is not open.
        Dim bReturn As Boolean = False

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocation'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' On this path the table keeps its previous rows.
                Return bReturn
            Else
                ' Because of the inner join, an allocation whose fk_tblKategorieID has no row in
                ' tblKategorie is not loaded at all.
                Using SQLCMD As New SqlClient.SqlCommand("Select STS.tblGroupSTSAllocationID,STS.fk_tblGroupID,STS.Description,STS.STS1,STS.STS2,STS.STS3,STS.STS4," _
                                                         & "STS.STS5,STS.STS6,STS.STS7,STS.STS8,STS.STS9,STS.STS10,STS.STS11,STS.STS12,STS.STS13,STS.STS14," _
                                                         & "STS.STS15,STS.STS16,STS.fk_tblKategorieID,K.Kategorie,K.Typ " _
                                                         & "from tblGroupSTSAllocation as STS " _
                                                         & "inner join tblKategorie as K on STS.fk_tblKategorieID=K.tblKategorieID " _
                                                         & "where STS.fk_tblGroupID=@GID", SQLConn)
                    With SQLCMD
                        .Parameters.Add("GID", SqlDbType.Int)
                        .Parameters("GID").Value = _iGroupID
                    End With

                    Using SQLAD As New SqlClient.SqlDataAdapter(SQLCMD)
                        ' The table is emptied before Fill, so rows deleted in the database
                        ' disappear here and repeated reloads do not pile up duplicates.
                        _dtGroupAllocation.Rows.Clear()
                        SQLAD.Fill(_dtGroupAllocation)
                    End Using
                End Using

                SQLConn.Close()
            End If
        End Using

        bReturn = True
        Return bReturn
    End Function

    ''' <summary>
    ''' Löschen aller STS Zuordnungen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Sets the active group back to -1 and empties the loaded rows. The group-wide delete and
    ''' Clear both use this shared reset.
    ''' </summary>
    Private Sub ClearMe()
        _iGroupID = -1
        _dtGroupAllocation.Rows.Clear()
    End Sub
#End Region

End Class

''' <summary>
''' Basisklasse für eine STS Zuordnung
''' </summary>
Public Class clsGroupSTSAllocationDataRecord

#Region "Declarations"

    ''' <summary>
    ''' Group and category start as empty instances that LoadFromDatabase fills in place. Their
    ''' references only change through the setters.
    ''' </summary>
    Private _Group As New clsGroupBase
    Private _Category As New clsCategoryBase("de")
    ''' <summary>
    ''' Key of the allocation this record describes. A value of -1 means none is set, both initially
    ''' and after ClearMe.
    ''' </summary>
    Private _itblGroupSTSAllocationID As Integer = -1
    ''' <summary>
    ''' The tool is only stored, here and in Load. Loading does not read or change it.
    ''' </summary>
    Private _Tool As clsToolLight
#End Region

#Region "Properties"

    ''' <summary>
    ''' Gibt die ID der STS Zuordnung
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property tblGroupSTSAllocationID() As Integer
        Get
            Return _itblGroupSTSAllocationID
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the tool.
    ''' </summary>
    ''' <value>
    ''' The tool.
    ''' </value>
    Public Property Tool() As clsToolLight
        Get
            Return _Tool
        End Get
        Set(clsToolLight As clsToolLight)
            _Tool = clsToolLight
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the category.
    ''' </summary>
    ''' <value>
    ''' The category.
    ''' </value>
    Public Property Category() As clsCategoryBase
        Get
            Return _Category
        End Get
        Set(ByVal value As clsCategoryBase)
            _Category = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the machine group.
    ''' </summary>
    ''' <value>
    ''' The machine group.
    ''' </value>
    Public Property Group() As clsGroupBase
        Get
            Return _Group
        End Get
        Set(ByVal value As clsGroupBase)
            _Group = value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Sets the key and tool and loads the data straight away, so a record built this way already
    ''' has its group and category filled in.
    ''' </summary>
    Public Sub New(ByVal tblGroupSTSAllocationID As Integer, ByVal tool As clsToolLight)
        MyBase.New()

        _itblGroupSTSAllocationID = tblGroupSTSAllocationID
        _Tool = tool
        LoadFromDatabase()
    End Sub
#End Region

#Region "Methodes"

    ''' <summary>
    ''' Lädt die Daten der übergebenen tblGroupSTSAllocationID
    ''' </summary>
    ''' <param name="tblGroupSTSAllocationID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Load(ByVal tblGroupSTSAllocationID As Integer, ByVal tool As clsToolLight) As Boolean
        ' The key is set before loading because LoadFromDatabase reads it from the field.
        _itblGroupSTSAllocationID = tblGroupSTSAllocationID
        _Tool = tool
        Return LoadFromDatabase()

    End Function


    Private Function LoadFromDatabase() As Boolean
        ' Looks up the allocation by key and fills the group and category objects from its two
        ' foreign keys. It returns True in every case shown.
        Dim bReturn As Boolean = True

        Using SQLConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupSTSAllocationDataRecord'")
            SQLConn.Open()
            If SQLConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Using SQLCMD As New SqlClient.SqlCommand("Select * from tblGroupSTSAllocation where tblGroupSTSAllocationID=@ID", SQLConn)
                    With SQLCMD
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = _itblGroupSTSAllocationID
                    End With

                    Using SQLRead As SqlClient.SqlDataReader = SQLCMD.ExecuteReader
                        With SQLRead
                            ' If no row matches, the group and category keep whatever they held
                            ' before.
                            If .HasRows Then
                                .Read()
                                ' CInt cannot convert a NULL foreign key, so a row with an empty
                                ' group or category column makes this call fail.
                                _Group.Load(CInt(SQLRead.Item("fk_tblGroupID")))
                                _Category.Load(CInt(SQLRead.Item("fk_tblKategorieID")))
                                ' The reader is closed after both foreign keys have been used.
                                .Close()
                            End If
                        End With
                    End Using
                End Using

                SQLConn.Close()
            End If
        End Using

        bReturn = True
        Return bReturn
    End Function


    ''' <summary>
    ''' Alle Werte Löschen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        ' Resets the key, group and category but leaves the tool as it was.
        _itblGroupSTSAllocationID = -1
        _Group.Clear()
        _Category.Clear()
    End Sub

#End Region

End Class

''' <summary>
''' Klasse zur Erstellung eines Hash Strings für die Anmeldung.
''' </summary>
''' <remarks></remarks>
Public Class clsHash

    ''' <summary>
    ''' Wandelt den Übergebenen Wert in einem Hash um.
    ''' </summary>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetHash(ByVal Value As String) As String
        ' Returns the SHA-1 digest of the UTF-8 bytes of Value as a Base64 string. The same input
        ' always gives the same string, so stored and freshly computed values can be compared as
        ' text.
        Dim sReturn As String

        Dim byteArray() As Byte
        ' Encoding is fixed to UTF-8, so characters outside ASCII produce the same bytes on every
        ' machine. A Nothing value makes GetBytes throw.
        byteArray = System.Text.Encoding.UTF8.GetBytes(Value)

        Dim objHash As New Security.Cryptography.SHA1CryptoServiceProvider
        ' A SHA-1 digest is always 20 bytes long, whatever the length of the input.
        Dim Hash() As Byte = objHash.ComputeHash(byteArray)
        sReturn = ""

        ' Clear releases the provider's resources. The digest array stays valid afterwards.
        objHash.Clear()

        ' Base64 turns 20 bytes into 28 characters, and the last one is a single '=' pad. The
        ' empty string assigned earlier is always overwritten here.
        sReturn = Convert.ToBase64String(Hash)

        Return sReturn
    End Function

End Class
