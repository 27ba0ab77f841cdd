' Holds the blacklist entries of one group, as document references read from
' tblGroupSTSAllocationBlackList, and writes inserts and deletes back to that table. _itblGroupID
' is -1 until Load succeeds and again after Clear. In that state Exists, AddNew and Remove return
' False without touching the database, so Load must come first. Each method opens and closes its
' own connection. After a change the list is re-read and Reload is raised, and an insert also
' raises NewBlacklist, which clsGroupMed handles by writing today's date to the group's
' BlacklistDate.
Option Explicit On


Public Class clsGroupSTSTAllocationBlackListBase
    ''' <summary>
    ''' Entries of the currently loaded group only.
    ''' </summary>
    Private _dtBlackList As New dsGroupSTSAllocationBlackList.GroupSTSAllocationBlackListDataTable
    ''' <summary>
    ''' -1 means no group has been loaded. It acts as the guard for every writing method.
    ''' </summary>
    Private _itblGroupID As Integer = -1


#Region "Public Events"
    ''' <summary>
    ''' Raised after AddNew and Remove, once the group list has been re-read, so that derived
    ''' classes can refresh their own data.
    ''' </summary>
    Public Event Reload()
    ''' <summary>
    ''' Raised only after a successful insert and never on removal, so only additions update the
    ''' group's BlacklistDate.
    ''' </summary>
    Public Event NewBlacklist()

#End Region


    ''' <summary>
    ''' Enthält die zur Gruppe gehörende STS Allocation Blacklist
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property BlackList() As dsGroupSTSAllocationBlackList.GroupSTSAllocationBlackListDataTable
        Get
            Return _dtBlackList
        End Get
    End Property

    ''' <summary>
    ''' Kompetenzgruppen ID
    ''' </summary>
    ''' <returns>-1 wenn nicht geladen, ansonsten tblGroupID</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GroupID() As Integer
        Get
            Return _itblGroupID
        End Get
    End Property


    ''' <summary>
    ''' Lädt 
    ''' </summary>
    ''' <param name="tblGroupID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Load(ByVal tblGroupID As Integer) As Boolean
        Return LoadList(tblGroupID)
    End Function

    ''' <summary>
    ''' Sets the current group as a side effect. The value passed here is the group that AddNew and
    ''' Remove will later write to.
    ''' </summary>
    Private Function LoadList(ByVal tblGroupID As Integer) As Boolean
        LoadList = False
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGroupSTSTAllocationBlackListBase'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' The join adds MNR and KTXT from tblDocument. Entries whose document row is missing
            ' are left out.
            Using cmd As New SqlClient.SqlCommand("SELECT gs.*,d.MNR,d.KTXT FROM tblGroupSTSAllocationBlackList AS gs INNER JOIN tblDocument AS d ON gs.fk_tblDocumentID = d.tblDocumentID where gs.fk_tblGroupID=@ID", cn)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = tblGroupID
                End With
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    ' Cleared first so that no rows from a previously loaded group remain after
                    ' switching groups.
                    _dtBlackList.Clear()
                    da.Fill(_dtBlackList)
                    LoadList = True
                    ' The group ID changes only after Fill has returned.
                    _itblGroupID = tblGroupID
                End Using
            End Using
            cn.Close()
        End Using
    End Function

    ''' <summary>
    ''' Checks the database, not the loaded table, so it also sees rows written by other processes
    ''' since the last load.
    ''' </summary>
    Public Function Exists(ByVal tblDocumentID As Integer) As Boolean
        Exists = False
        If _itblGroupID = -1 Then
            Exit Function
        End If
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGroupSTSTAllocationBlackListBase'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlClient.SqlCommand("Select Count(tblGroupSTSAllocationBlackListID) from tblGroupSTSAllocationBlackList where fk_tblDocumentID=@tblDocumentID and fk_tblGroupID=@tblGroupID", cn)
                With cmd
                    .Parameters.Add("tblDocumentID", SqlDbType.Int)
                    .Parameters("tblDocumentID").Value = tblDocumentID
                    .Parameters.Add("tblGroupID", SqlDbType.Int)
                    .Parameters("tblGroupID").Value = _itblGroupID
                End With

                ' The count is turned into a flag. For example, 0 rows gives False, and 1 or more
                ' rows gives True.
                If CInt(cmd.ExecuteScalar) <> 0 Then
                    Exists = True
                Else
                    Exists = False
                End If
            End Using
            cn.Close()
        End Using
    End Function

    ''' <summary>
    ''' Returns False when no group is loaded or when the document is already on the list. The
    ''' Exists check is what keeps the same document from being added twice to one group.
    ''' </summary>
    Public Function AddNew(ByVal tblDocumentID As Integer) As Boolean
        AddNew = False
        If _itblGroupID = -1 Then
            Exit Function
        End If
        If Exists(tblDocumentID) Then
            Exit Function
        End If
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGroupSTSTAllocationBlackListBase'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlClient.SqlCommand("Insert into tblGroupSTSAllocationBlackList (fk_tblDocumentID,fk_tblGroupID) Values (@tblDocumentID,@tblGroupID)", cn)
                With cmd
                    .Parameters.Add("tblDocumentID", SqlDbType.Int)
                    .Parameters("tblDocumentID").Value = tblDocumentID
                    .Parameters.Add("tblGroupID", SqlDbType.Int)
                    .Parameters("tblGroupID").Value = _itblGroupID
                End With

                cmd.ExecuteScalar()
            End Using
            cn.Close()
            AddNew = True
            ' The list is reloaded before the events are raised, so that handlers already see the
            ' new row.
            LoadList(_itblGroupID)
            RaiseEvent Reload()
            RaiseEvent NewBlacklist()
        End Using
    End Function

    ''' <summary>
    ''' Takes the entry's own key (tblGroupSTSAllocationBlackListID from a BlackList row), not a
    ''' document ID. The delete filters by that key alone.
    ''' </summary>
    Public Function Remove(ByVal tblGroupSTSAllocationBlackListID As Integer) As Boolean
        Remove = False
        If _itblGroupID = -1 Then
            Exit Function
        End If
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGroupSTSTAllocationBlackListBase'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlClient.SqlCommand("delete from tblGroupSTSAllocationBlackList where tblGroupSTSAllocationBlackListID=@ID", cn)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = tblGroupSTSAllocationBlackListID
                End With
                cmd.ExecuteScalar()
            End Using
            cn.Close()
            Remove = True
            LoadList(_itblGroupID)
            ' No NewBlacklist event here, so removing an entry leaves the group's BlacklistDate
            ' unchanged.
            RaiseEvent Reload()
        End Using
    End Function

    ''' <summary>
    ''' Overridable so that derived classes can call this first and then empty their own tables.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        _dtBlackList.Clear()
        ' Returns the object to the unloaded state, in which Exists, AddNew and Remove refuse to
        ' run.
        _itblGroupID = -1
    End Sub

End Class
