' Extends the single-record theme cart title graphic with a DataTable that lists every graphic
' alongside its theme name, for display. The list is filled in the constructor. It is refilled
' whenever the base class raises Reload, which happens after a successful AddNew, Save or Delete,
' so the list follows edits made through this object. Load calls are passed to the base class,
' which fills the single record's fields.
Imports System.Windows.Forms

Public Class clsThemeCartTitleGfx
    Inherits clsThemeCartTitleGfxBase
    Private _dtThemeCartTitleList As New dsTheme.ThemeCartTitleGfxDataTable
    Public ReadOnly Property ThemeCartTitleList As dsTheme.ThemeCartTitleGfxDataTable
        Get
            Return _dtThemeCartTitleList
        End Get
    End Property
    Public Sub New()
        MyBase.New()
        ' Creating an instance already runs a database query.
        LoadFromDatabase()
    End Sub
    Public Overrides Function Load() As Boolean
        If _itblThemeCartTitleGfxID = -1 Then
            Return False
        Else
            If MyBase.Load(_itblThemeCartTitleGfxID) = True Then
                Return True
            Else
                Return False
            End If
        End If

    End Function
    Public Overrides Function Load(tblHerstellerID As Integer) As Boolean
        Return MyBase.Load(tblHerstellerID)
    End Function
    Private Function LoadFromDatabase() As Boolean
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeCartTitleGfx'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' Selects only ID, picture and theme name; the inner join drops graphics whose theme
            ' has no row in tblTheme.
            Using cmd As New SqlClient.SqlCommand("SELECT ttg.tblThemeCartTitleGfxID,ttg.Picture,t.Name as Theme from tblThemeCartTitleGfx as ttg inner join tblTheme as t on t.tblThemeID=ttg.fk_tblThemeID", cn)
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    _dtThemeCartTitleList.Clear()
                    da.Fill(_dtThemeCartTitleList)
                End Using
            End Using
            cn.Close()
            Return True
        End Using
    End Function
    Private Sub ReloadHandler() Handles MyBase.Reload
        LoadFromDatabase()
    End Sub
    Public Overrides Sub Clear()
        ' The list is emptied before the base fields are reset, and it is refilled only by the
        ' next Reload.
        ClearMe()
        MyBase.Clear()
    End Sub
    Private Sub ClearMe()
        _dtThemeCartTitleList.Clear()
    End Sub
End Class
