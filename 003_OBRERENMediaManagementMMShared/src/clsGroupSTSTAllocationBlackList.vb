' Keeps a second table that holds the blacklist entries of every group, alongside the single-group
' list of the base class, with each entry joined to its document's MNR and KTXT and its group's
' Name. The constructor fills this table at once, and Load() refreshes it. The base class's Reload
' event, raised after AddNew and Remove, also refreshes it, so both tables show a change together.
' Clear empties the base data first and then this table.
Option Explicit On


Public Class clsGroupSTSTAllocationBlackList
    Inherits clsGroupSTSTAllocationBlackListBase
    ''' <summary>
    ''' All-group blacklist rows. Only LoadList fills this table and only ClearMe empties it.
    ''' </summary>
    Private _dtBlackListComplete As New dsGroupSTSAllocationBlackList.GroupSTSAllocationBlackListCompleteDataTable


    ''' <summary>
    ''' Enthält die zur Gruppe gehörende STS Allocation Blacklist für alles Gruppen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property BlackListComplete() As dsGroupSTSAllocationBlackList.GroupSTSAllocationBlackListCompleteDataTable
        Get
            Return _dtBlackListComplete
        End Get
    End Property


    Public Sub New()
        MyBase.New()
        ' Every new instance queries the database here, so creating a clsGroupMed already costs
        ' one round trip.
        LoadList()
    End Sub

    ''' <summary>
    ''' Parameterless overload next to the base Load(tblGroupID). It reloads only the all-group
    ''' table, not the per-group list.
    ''' </summary>
    Public Overloads Function Load() As Boolean
        Return LoadList()
    End Function

    Private Function LoadList() As Boolean
        LoadList = False
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGroupSTSTAllocationBlackList'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' There is no WHERE clause, and both joins are inner joins, so an entry whose document
            ' or group row is missing does not appear in the table.
            Using cmd As New SqlClient.SqlCommand("SELECT gs.*,d.MNR,d.KTXT,g.Name FROM tblGroupSTSAllocationBlackList AS gs INNER JOIN tblDocument AS d ON gs.fk_tblDocumentID = d.tblDocumentID inner join tblGroup as g on gs.fk_tblGroupID=g.tblGroupID", cn)
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    ' Emptied before Fill so that repeated loads replace the rows instead of
                    ' adding to them.
                    _dtBlackListComplete.Clear()
                    da.Fill(_dtBlackListComplete)
                    LoadList = True
                End Using
            End Using
            cn.Close()
        End Using
    End Function

    ''' <summary>
    ''' Runs after the base AddNew and Remove have re-read the group list, so the all-group table
    ''' matches the database as well.
    ''' </summary>
    Private Sub ReloadList() Handles MyBase.Reload
        LoadList()
    End Sub

    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        _dtBlackListComplete.Clear()
    End Sub

End Class
