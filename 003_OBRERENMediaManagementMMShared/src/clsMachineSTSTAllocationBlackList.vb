' Keeps one table of machine blacklist entries across all machines, each joined to its document's
' MNR and KTXT. The table is filled in the constructor and refreshed by Load() and whenever the
' base class raises Reload. Clear runs the base clear first and then empties this table.
Option Explicit On


Public Class clsMachineSTSTAllocationBlackList
    Inherits clsMachineSTSTAllocationBlackListBase
    ''' <summary>
    ''' All-machine rows. Only LoadList fills this table and only ClearMe empties it.
    ''' </summary>
    Private _dtBlackListComplete As New dsMachineSTSAllocationBlackList.MachineSTSAllocationBlackListDataTable


    ''' <summary>
    ''' Enthält die zur Gruppe gehörende STS Allocation Blacklist für alles Gruppen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property BlackListComplete() As dsMachineSTSAllocationBlackList.MachineSTSAllocationBlackListDataTable
        Get
            Return _dtBlackListComplete
        End Get
    End Property


    Public Sub New()
        MyBase.New()
        ' Each construction queries the database immediately.
        LoadList()
    End Sub

    Public Overloads Function Load() As Boolean
        Return LoadList()
    End Function

    Private Function LoadList() As Boolean
        LoadList = False
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachineSTSTAllocationBlackList'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' Unfiltered, and with an inner join, so entries whose document row is missing are not
            ' listed.
            Using cmd As New SqlClient.SqlCommand("SELECT ms.*,d.MNR,d.KTXT FROM tblMachineSTSAllocationBlackList AS ms INNER JOIN tblDocument AS d ON ms.fk_tblDocumentID = d.tblDocumentID", cn)
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    ' Cleared before Fill so that reloading replaces the rows instead of appending
                    ' them.
                    _dtBlackListComplete.Clear()
                    da.Fill(_dtBlackListComplete)
                    LoadList = True
                End Using
            End Using
            cn.Close()
        End Using
    End Function

    ''' <summary>
    ''' Keeps the all-machine table in step whenever the base class raises Reload.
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
