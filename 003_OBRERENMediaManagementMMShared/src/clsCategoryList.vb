' Holds an in-memory table of every category (ID, type, name, translation key) read from the
' catalog database, sorted by category name. The constructor fills it at once. Load refills it and
' replaces the old rows, and Clear empties it without touching the database.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class clsCategoryList
    Private _dtKategorieList As New Data.DataTable("tblKategorie")

    ReadOnly Property KategorieList() As DataTable
        Get
            Return _dtKategorieList
        End Get
    End Property

    Public Sub New()
        LoadList()
    End Sub

    Public Function Load() As Boolean
        Return LoadList()
    End Function

    ''' <summary>
    ''' Builds the connection from the catalog connection string in the application settings plus an
    ''' Application Name tag. Returns False only after a message if the connection is not open, and
    ''' True once the table is filled.
    ''' </summary>
    Private Function LoadList() As Boolean
        Dim strSQL As String = "SELECT tblKategorieID,Typ, Kategorie, Fk_tblKategorieTranslationID from tblKategorie order by Kategorie"

        LoadList = False
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCategoryList'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using oCom As New SqlCommand(strSQL, objSqlConn)
                Using adapt As New SqlDataAdapter(oCom)
                    ' Rows are cleared first because Fill appends to an existing table, so without
                    ' this a second Load would list every category twice.
                    _dtKategorieList.Rows.Clear()

                    adapt.Fill(_dtKategorieList)
                    LoadList = True
                End Using
            End Using

            objSqlConn.Close()
        End Using  'Dispose Objekt
    End Function

    Public Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        _dtKategorieList.Rows.Clear()
    End Sub
End Class
