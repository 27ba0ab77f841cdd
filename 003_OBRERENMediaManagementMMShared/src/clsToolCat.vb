' Represents one category assigned to a specification set (a tblSpezifikationSetKategorie row) and
' the documents linked to it. LoadFromDatabase reads the category header and then fills ToolsList
' with the linked documents. AddDoc and RemoveDoc change the links and then reload through it, so
' ToolsList matches the database after each call. The set-category ID is the shared key: -1 means
' nothing is loaded, and each instance method that writes checks it first. Removing the last
' document deletes the set-category row itself and clears the object, while the shared Add creates
' new set-category rows without needing an instance.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class clsToolCat
    Private _iKategorieID As Integer = -1
    Private _iSpezifikationSetKategorieID As Integer = -1
    Private _strKategorie As String = ""
    Private _strKategorieTyp As String = ""
    ''' <summary>
    ''' Holds the document rows of the set. Fill creates its columns from the second query on the
    ''' first load.
    ''' </summary>
    Private _dtTools As New Data.DataTable("ToolList")

    ReadOnly Property KategorieID() As Integer
        Get
            Return _iKategorieID
        End Get
    End Property

    ReadOnly Property Kategorie() As String
        Get
            Return _strKategorie
        End Get
    End Property

    ReadOnly Property KategorieTyp() As String
        Get
            Return _strKategorieTyp
        End Get
    End Property

    ReadOnly Property ToolsList() As DataTable
        Get
            Return _dtTools
        End Get
    End Property

    ReadOnly Property SpezifikationSetKategorieID As Integer
        Get
            Return _iSpezifikationSetKategorieID
        End Get
    End Property

    ''' <summary>
    ''' Loads at once. If no row matches, a message is shown and the IDs stay -1.
    ''' </summary>
    Public Sub New(ByVal tblSpezifikationSetKategorieID As Integer)
        LoadFromDatabase(tblSpezifikationSetKategorieID)
    End Sub

    ''' <summary>
    ''' Reloads the current set. Returns False without querying when the object is empty or was
    ''' deleted.
    ''' </summary>
    Public Function Load() As Boolean
        Load = False
        If _iSpezifikationSetKategorieID <> -1 Then Load = LoadFromDatabase(_iSpezifikationSetKategorieID)
    End Function

    Public Function Load(ByVal SpezifikationSetKategorieIDLoad As Integer) As Boolean
        Return LoadFromDatabase(SpezifikationSetKategorieIDLoad)
    End Function


    Private Function LoadFromDatabase(ByVal LoadID As Integer) As Boolean
        Dim strSQL As String = ""

        LoadFromDatabase = False
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolCat'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' Joins the category, its type name and the set link, so the link ID must point to a
            ' category whose type row exists, or nothing is found.
            strSQL = "SELECT K.Kategorie, KT.Name, SSK.tblSpezifikationSetKategorieID, K.tblKategorieID FROM tblKategorie AS K INNER JOIN tblSpezifikationSetKategorie AS SSK ON K.tblKategorieID = SSK.Kategorie INNER JOIN tblKategorieTyp AS KT ON KT.tblKategorieTypID = K.Typ where SSK.tblSpezifikationSetKategorieID=@SSKID"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("SSKID", SqlDbType.Int)
                    .Parameters("SSKID").Value = LoadID
                End With
                Using reader As SqlClient.SqlDataReader = oCom.ExecuteReader
                    With reader
                        If Not .HasRows Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & LoadID & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If
                        .Read()

                        _iKategorieID = CInt(reader("tblKategorieID"))
                        _iSpezifikationSetKategorieID = CInt(reader("tblSpezifikationSetKategorieID"))
                        _strKategorie = reader("Kategorie").ToString()
                        _strKategorieTyp = reader("Name").ToString()
                        ' The reader is closed before the next command because a SqlConnection
                        ' without multiple active result sets allows only one open reader at a
                        ' time.
                        .Close()
                    End With
                End Using
            End Using

            ' Documents are looked up by KategorieSet, which holds the set-category ID, so each
            ' ToolsList row is one linked document together with its link ID.
            strSQL = "SELECT D.KTXT, D.MNR, D.[Document], D.Comment, D.Description3, KSD.tblKategorieSetDocumentID, D.tblDocumentID FROM tblKategorieSetDocument AS KSD INNER JOIN tblDocument AS D ON KSD.[Document] = D.tblDocumentID where KSD.KategorieSet=@SSKID"
            Using objSqlCommand As SqlCommand = New SqlCommand(strSQL, objSqlConn)
                With objSqlCommand
                    .Parameters.Add("SSKID", SqlDbType.Int)
                    ' Uses the ID just read from the header row, which equals LoadID when the
                    ' header was found.
                    .Parameters("SSKID").Value = _iSpezifikationSetKategorieID
                End With
                Using objSqlAdpt As SqlDataAdapter = New SqlDataAdapter(objSqlCommand)
                    ' Clear removes the previous rows because Fill appends, so only the current
                    ' set's documents remain.
                    _dtTools.Clear()
                    objSqlAdpt.Fill(_dtTools)
                    LoadFromDatabase = True
                End Using
            End Using

            objSqlConn.Close()
        End Using
    End Function

    ''' <summary>
    ''' Shared. Inserts a link between a specification type-manufacturer ID (stored as
    ''' SpezifikationSet) and a category without loading it. The new row's ID is not returned, so a
    ''' caller must find it separately to construct an instance.
    ''' </summary>
    Public Shared Function Add(ByVal tblSpezifkationTypHerstellerID As Integer, ByVal tblKategorieID As Integer) As Boolean
        Dim strSQL As String

        Add = False
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolCat'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            strSQL = "insert into tblSpezifikationSetKategorie (SpezifikationSet,Kategorie) Values (@SpezifikationTypHerstellerID,@Kategorie)"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("SpezifikationTypHerstellerID", SqlDbType.Int)
                    .Parameters("SpezifikationTypHerstellerID").Value = tblSpezifkationTypHerstellerID
                    .Parameters.Add("Kategorie", SqlDbType.Int)
                    .Parameters("Kategorie").Value = tblKategorieID
                End With
                oCom.ExecuteNonQuery()
            End Using
            objSqlConn.Close()
        End Using
    End Function

    Public Function delete() As Boolean
        Dim strSQL As String

        delete = False
        ' Needs a loaded set, otherwise nothing is deleted and False is returned.
        If _iSpezifikationSetKategorieID = -1 Then Exit Function
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolCat'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' Document links are deleted first, so no tblKategorieSetDocument row is left pointing
            ' at the set row removed next.
            strSQL = "delete from tblKategorieSetDocument where KategorieSet=@SSKID"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("SSKID", SqlDbType.Int)
                    .Parameters("SSKID").Value = _iSpezifikationSetKategorieID
                End With
                oCom.ExecuteNonQuery()
            End Using

            strSQL = "delete from tblSpezifikationSetKategorie where tblSpezifikationSetKategorieID=@SSKID"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("SSKID", SqlDbType.Int)
                    .Parameters("SSKID").Value = _iSpezifikationSetKategorieID
                End With
                oCom.ExecuteNonQuery()
            End Using
            objSqlConn.Close()
        End Using

        ' Resets the object so its ID is -1, after which AddDoc, RemoveDoc and Load() return
        ' False.
        Me.ClearMe()

        delete = True
    End Function

    Public Function AddDoc(ByVal tblDocumentID As Integer) As Boolean
        Dim strSQL As String

        AddDoc = False
        If _iSpezifikationSetKategorieID = -1 Then Exit Function
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolCat'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            strSQL = "insert into tblKategorieSetDocument (KategorieSet,Document) Values (@SSKID,@DocID)"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("SSKID", SqlDbType.Int)
                    .Parameters("SSKID").Value = _iSpezifikationSetKategorieID
                    .Parameters.Add("DocID", SqlDbType.Int)
                    .Parameters("DocID").Value = tblDocumentID
                End With
                oCom.ExecuteNonQuery()
            End Using

            objSqlConn.Close()
        End Using

        ' Reloading refreshes both the header and ToolsList from the database after the insert.
        LoadFromDatabase(_iSpezifikationSetKategorieID)

        AddDoc = True
    End Function

    Public Function RemoveDoc(ByVal tblDocumentID As Integer) As Boolean
        Dim strSQL As String

        RemoveDoc = False
        If _iSpezifikationSetKategorieID = -1 Then Exit Function
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolCat'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' Removes only the link; the tblDocument row itself stays.
            strSQL = "delete from tblKategorieSetDocument where KategorieSet=@SSKID and Document=@DocID"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("SSKID", SqlDbType.Int)
                    .Parameters("SSKID").Value = _iSpezifikationSetKategorieID
                    .Parameters.Add("DocID", SqlDbType.Int)
                    .Parameters("DocID").Value = tblDocumentID
                End With
                oCom.ExecuteNonQuery()
            End Using
            objSqlConn.Close()
        End Using

        Me.LoadFromDatabase(_iSpezifikationSetKategorieID)

        ' If no document is left, the whole set-category is deleted and the object cleared. For
        ' example, removing the only document of a set leaves 0 rows, delete runs, and
        ' SpezifikationSetKategorieID becomes -1.
        If _dtTools.Rows.Count = 0 Then Me.delete()

        RemoveDoc = True
    End Function

    Public Sub Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Clears only the object; the database is untouched, and the tool table keeps its columns.
    ''' </summary>
    Private Sub ClearMe()
        _iSpezifikationSetKategorieID = -1
        _iKategorieID = -1
        _dtTools.Clear()
        _strKategorie = ""
        _strKategorieTyp = ""
    End Sub
End Class
