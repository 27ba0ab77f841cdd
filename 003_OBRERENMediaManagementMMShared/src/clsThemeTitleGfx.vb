''' <summary>
''' Holds the list of theme title graphics from the catalog database, with each row's ID, picture,
''' theme name and specification joined from the theme and specification tables. The list is filled
''' in the constructor and refilled whenever the base class raises Reload. Clear empties it before
''' the base clears its own state, and the Load overrides pass single-record loading to the base
''' class.
''' </summary>
Public Class clsThemeTitleGfx
    Inherits clsThemeTitleGfxBase

    Dim _dtThemeTitleList As New dsTheme.ThemeTitleGfxDataTable
    ReadOnly Property ThemeTitleList As dsTheme.ThemeTitleGfxDataTable
        Get
            Return _dtThemeTitleList
        End Get
    End Property
    Public Sub New()
        MyBase.New()
        LoadFromDatabase()
    End Sub
    Public Overloads Overrides Function Load() As Boolean
        ' -1 marks that no record is selected, in which case the base is not asked to load.
        If _itblThemeTitleGfxID <> -1 Then
            If MyBase.Load(_itblThemeTitleGfxID) Then
                Return True
            Else
                Return False
            End If
        Else
        End If
    End Function
    Public Overloads Overrides Function Load(tblHerstellerID As Integer) As Boolean
        Return MyBase.Load(tblHerstellerID)
    End Function
    Private Function LoadFromDatabase() As Boolean
        ' The application name is appended to the configured connection string so the connection
        ' can be told apart on the server.
        Using _SQLConnection As New Data.SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeTitleGfx'")
            _SQLConnection.Open()
            If _SQLConnection.State <> Data.ConnectionState.Open Then
                System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Return False
            End If
            Using _SQLcmd As New Data.SqlClient.SqlCommand("SELECT ttg.tblThemeTitleGfxID,ttg.Picture,t.Name as Theme,s.Spezifikation from tblThemeTitleGfx as ttg inner join tblTheme as t on t.tblThemeID=ttg.fk_tblThemeID inner join tblSpezifikation as s on s.tblSpezifikationID=ttg.fk_tblSpezifikationID", _SQLConnection)
                Using _SQLAdapter As New Data.SqlClient.SqlDataAdapter(_SQLcmd)
                    ' Clearing before Fill makes a reload replace the rows instead of appending to
                    ' them.
                    _dtThemeTitleList.Clear()
                    _SQLAdapter.Fill(_dtThemeTitleList)
                End Using
            End Using
            _SQLConnection.Close()
            Return True
        End Using
    End Function
    ''' <summary>
    ''' Keeps the list in step with the base class each time it signals a reload.
    ''' </summary>
    Private Sub ReloadHandler() Handles MyBase.Reload
        LoadFromDatabase()
    End Sub

    Public Overloads Overrides Sub Clear()
        ' The own list is emptied first, then the base state.
        ClearMe()
        MyBase.Clear()
    End Sub

    Private Sub ClearMe()
        Me._dtThemeTitleList.Clear()
    End Sub

End Class
