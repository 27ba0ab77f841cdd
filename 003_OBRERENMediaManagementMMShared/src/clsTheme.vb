' Keeps a full in-memory list of tblTheme rows alongside the single record that clsThemeBase
' holds. The list is filled when the object is created. It is refilled whenever the base raises
' reload after an insert, update or delete, and again on each parameterless Load before the
' current record is read.
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.Data.SqlClient

Public Class clsTheme
    Inherits clsThemeBase

    Private _dtThemeList As dsTheme.tblThemeDataTable
    Public ReadOnly Property ThemeList As dsTheme.tblThemeDataTable
        Get
            Return _dtThemeList
        End Get
    End Property
    ''' <summary>
    ''' Creating the object opens a database connection at once, so ThemeList is filled before any
    ''' record is loaded.
    ''' </summary>
    Public Sub New()
        _dtThemeList = New dsTheme.tblThemeDataTable
        LoadFromDatabase()
    End Sub

    Public Overrides Function Load() As Boolean
        LoadFromDatabase()
        ' The list is refreshed even when no record is selected; with ID -1 the call still returns
        ' False.
        If Not _itblThemeID = -1 Then
            If MyBase.Load(_itblThemeID) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    Public Overrides Function Load(ByVal tblThemeID As Integer) As Boolean
        Return MyBase.Load(tblThemeID)
    End Function

    Private Function LoadFromDatabase() As Boolean

        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTheme'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Using Command As New SqlCommand("SELECT * from tblTheme", Conn)
                Using SqlAdapt As New SqlDataAdapter(Command)
                    ' Clearing first means the table holds only the rows of this query.
                    _dtThemeList.Clear()
                    SqlAdapt.Fill(_dtThemeList)
                End Using
            End Using
            Conn.Close()
            Return True
        End Using
    End Function

    Private Sub ReloadHandler() Handles MyBase.reload

        LoadFromDatabase()


    End Sub

    ''' <summary>
    ''' Empties the list first, then lets the base reset name and ID.
    ''' </summary>
    Public Overrides Sub Clear()

        ClearMe()

        MyBase.Clear()

    End Sub
    Private Sub ClearMe()
        _dtThemeList.Clear()
    End Sub

End Class
