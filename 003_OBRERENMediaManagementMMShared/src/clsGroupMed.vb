Option Explicit On
Public Class clsGroupMed
    Inherits clsGroupBase

    Protected WithEvents _STSAllocationBlackList As clsGroupSTSTAllocationBlackList


    Public ReadOnly Property STSAllocationBlackList As clsGroupSTSTAllocationBlackList
        Get
            Return _STSAllocationBlackList
        End Get
    End Property

    Public Overrides Function Load() As Boolean
        Load = False
        If MyBase.Load Then
            ' -1 means a new, unsaved group. Load succeeds without loading a blacklist.
            If _iGroupID = -1 Then
                '  classe wurde neu angelegt
                Return True
            End If
            Load = _STSAllocationBlackList.Load(Me.GroupID)
        End If
    End Function

    Public Overrides Function Load(ByVal GroupIDLoad As Integer) As Boolean
        Load = False
        If MyBase.Load(GroupIDLoad) Then
            ' Uses Me.GroupID as set by the base load, not the parameter.
            Load = _STSAllocationBlackList.Load(Me.GroupID)
        End If
    End Function

    ''' <summary>
    ''' Only new entries stamp the group's blacklist date. Removing entries leaves the date
    ''' unchanged.
    ''' </summary>
    Private Sub HandleNewBlacklistEntry() Handles _STSAllocationBlackList.NewBlacklist
        SetBlacklistDate()
    End Sub
    Public Sub SetBlacklistDate()
        If _iGroupID = -1 Then
            ' Bei neuer Gruppe, nichts speichern
            Exit Sub
        End If
        ' Hole eine Verbindung zu SQL Server
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGroupBase'")
            ' Öffne die SQL Datenbank
            cn.Open()
            ' Frage ab, ob die SQL Engine bereit ist
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Erstelle ein Kommando
            Using cmd As New SqlClient.SqlCommand("update tblGroup Set BlacklistDate=@BlacklistDate  where tblGroupID=@GroupID", cn)
                With cmd
                    'Die Parameter entsprechend übertragen
                    .Parameters.Add("GroupID", SqlDbType.Int).Value = _iGroupID
                    ' Only the date is stored, with the time part set to zero. For example, an
                    ' entry added at 14:35 is stored as midnight of that day, using the local
                    ' clock.
                    .Parameters.Add("BlacklistDate", SqlDbType.DateTime).Value = New Date(Now.Year, Now.Month, Now.Day)
                End With

                ' Führe das Befehl durch
                cmd.ExecuteNonQuery()


            End Using
            ' Die SQL Datenbank kann hier für andere Prozesse freigegeben werden 
            cn.Close()

        End Using
    End Sub


    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
    End Sub

    ''' <summary>
    ''' Reloads the blacklist of the current group whenever the base raises Reload.
    ''' </summary>
    Private Sub ReloadMe() Handles MyBase.Reload
        If _iGroupID = -1 Then
            ' bei neuer Gruppe, nichts laden
            Exit Sub
        End If

        _STSAllocationBlackList.Load(Me.GroupID)
    End Sub

    Public Sub New()
        MyBase.New()
        ' The constructor of clsGroupSTSTAllocationBlackList already loads the complete list of
        ' all groups. Creating a clsGroupMed therefore queries the database.
        _STSAllocationBlackList = New clsGroupSTSTAllocationBlackList()
    End Sub


End Class
