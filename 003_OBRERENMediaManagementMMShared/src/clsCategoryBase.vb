Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' One tblKategorie row. A CategoryID of -1 means new or not loaded, and Save and Delete then
''' return False.
''' </summary>
Public Class clsCategoryBase
    ''' <summary>
    ''' The only row ID this class holds. It is set only after a successful load and reset by
    ''' ClearMe. Being Protected, derived classes can read and change it. Save and Delete use it as
    ''' the key of the row they change.
    ''' </summary>
    Protected _iCategoryID As Integer = -1
    Private _strName As String = ""
    ''' <summary>
    ''' Fixed at construction and kept by ClearMe. "de" selects the Kategorie column of
    ''' tblKategorie; any other code is used as a column name in tblKategorieTranslation, with each
    ''' "]" doubled so the name stays inside its brackets.
    ''' </summary>
    Private _strLanguageCode As String = ""
    ''' <summary>
    ''' Nothing on an enum is its zero value.
    ''' </summary>
    Private _enuctTyp As CategoryTyp = Nothing
    ''' <summary>
    ''' Filled by LoadFromDatabase and cleared by ClearMe. SaveToDatabase does not read it; it finds
    ''' the translation row again through a subquery on tblKategorie.
    ''' </summary>
    Private _iFk_tblKategorieTranslationID As Integer = -1


    ''' <summary>
    ''' Takes no arguments, so a handler learns nothing about what changed and has to query the data
    ''' again itself.
    ''' </summary>
    Protected Delegate Sub ReloadEventHandler()

    ''' <summary>
    ''' Raised after AddNew, Save and Delete. Being Protected, only derived classes can handle
    ''' it.
    ''' </summary>
    Protected Event Reload As ReloadEventHandler

    ReadOnly Property CategoryID() As Integer
        Get
            Return _iCategoryID
        End Get
    End Property

    Property Name() As String
        Get
            Return _strName
        End Get
        Set(ByVal Nam As String)
            _strName = Nam
        End Set
    End Property

    Property CategoryTyp() As CategoryTyp
        Get
            Return _enuctTyp
        End Get

        Set(ByVal Typ As CategoryTyp)
            _enuctTyp = Typ
        End Set
    End Property

    ReadOnly Property CategoryTypText() As String
        Get
            ' Gives the enum member name, or just the number if the stored Typ has no matching
            ' member.
            Return _enuctTyp.ToString
        End Get
    End Property

    ''' <summary>
    ''' Creates an empty object with CategoryID -1, so Save and Delete return False until a Load(ID)
    ''' succeeds.
    ''' </summary>
    Public Sub New(ByVal LanguageCode As String)
        _strLanguageCode = LanguageCode
    End Sub

    ''' <summary>
    ''' Loads at once. If the row is not found, a message box is shown and the object stays at ID
    ''' -1, since constructors cannot return the failure.
    ''' </summary>
    Public Sub New(ByVal CategoryID As Integer, ByVal LanguageCode As String)
        _strLanguageCode = LanguageCode
        LoadFromDatabase(CategoryID)
    End Sub

    ''' <summary>
    ''' Reloads the current row, so unsaved changes to Name and CategoryTyp are lost. With ID -1 it
    ''' returns False without opening a connection.
    ''' </summary>
    Public Overridable Function Load() As Boolean
        Load = False
        If _iCategoryID <> -1 Then
            Load = LoadFromDatabase(_iCategoryID)
        End If
    End Function

    ''' <summary>
    ''' Switches the object to another row. If that ID is not found, every field keeps its previous
    ''' value and False is returned.
    ''' </summary>
    Public Overridable Function Load(ByVal CategoryID As Integer) As Boolean
        Load = LoadFromDatabase(CategoryID)
    End Function

    Private Function LoadFromDatabase(ByVal LoadID As Integer) As Boolean
        Dim objBase As New clsMachineBase
        Dim strSQL As String = "SELECT tblKategorieID,Typ, Kategorie, Fk_tblKategorieTranslationID from tblKategorie where tblKategorieID=@ID"

        LoadFromDatabase = False
        ' Each call opens its own connection and disposes it at End Using. The Application Name
        ' suffix labels these connections on the SQL Server side.
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCategoryBase'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            'Anderen Sprache verlangt 
            If _strLanguageCode <> "de" Then strSQL = "SELECT K.tblKategorieID,K.Typ,KT.[" & Replace(_strLanguageCode, "]", "]]") & "] as Kategorie, K.Fk_tblKategorieTranslationID FROM tblKategorie AS K INNER JOIN tblKategorieTranslation AS KT ON K.Fk_tblKategorieTranslationID = KT.tblKategorieTranslationID where K.tblKategorieID=@ID"
            ' Both query forms return the same four columns, so the reading code below does not
            ' depend on the language. For a language other than "de", the INNER JOIN means a
            ' category whose Fk_tblKategorieTranslationID is NULL returns no row and is reported
            ' as not found.
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = LoadID
                End With
                Using reader As SqlClient.SqlDataReader = oCom.ExecuteReader
                    With reader
                        ' Returns before any field is assigned, so a failed lookup leaves the
                        ' object's earlier state untouched.
                        If Not .HasRows Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & LoadID & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If
                        .Read()
                        ' The ID comes from the argument, not the reader; the two are equal by
                        ' the WHERE clause.
                        _iCategoryID = LoadID
                        ' CType accepts any integer, including values not defined in
                        ' CategoryTyp.
                        _enuctTyp = CType(reader("Typ"), CategoryTyp)
                        ' ToString turns a NULL name into "", so Name is never Nothing after a
                        ' load.
                        _strName = reader("Kategorie").ToString
                        ' A NULL translation link is kept as -1.
                        If Not IsDBNull(reader("Fk_tblKategorieTranslationID")) Then
                            _iFk_tblKategorieTranslationID = CInt(reader("Fk_tblKategorieTranslationID"))
                        Else
                            _iFk_tblKategorieTranslationID = -1
                        End If
                        .Close()
                    End With
                End Using
            End Using
            ' Reached only after a row was read. A failed Open or query throws instead of
            ' returning False.
            LoadFromDatabase = True

            objSqlConn.Close()
        End Using  'Dispose Objekt
    End Function

    ''' <summary>
    ''' Overridable wrapper, so a derived class can add its own steps around the database write.
    ''' </summary>
    Public Overridable Function Save() As Boolean
        Return SaveToDatabase()
    End Function

    ''' <summary>
    ''' Inserts a new category without loading it, so this object's ID and fields stay
    ''' unchanged. An empty name returns False without touching the database.
    ''' </summary>
    Public Function AddNew(ByVal Category As String, CategoryTyp As CategoryTyp) As Boolean
        Dim strSQL As String
        Dim objResult As Object

        AddNew = False
        ' In VB a Nothing string also compares equal to "", so both are rejected.
        If Category = "" Then Exit Function
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCategoryBase'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' Writes only the base Kategorie column and Typ. The new row gets no translation link,
            ' so loading it in a language other than "de" finds no row.
            strSQL = "Insert into tblKategorie (Kategorie,Typ) Values (@Kategorie,@Typ)"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("Kategorie", SqlDbType.NVarChar)
                    .Parameters("Kategorie").Value = Category
                    .Parameters.Add("Typ", SqlDbType.Int)
                    .Parameters("Typ").Value = CategoryTyp
                End With
                ' The statement returns no value, so the new row's ID is not known here; to edit
                ' the row, a caller must find its ID and call Load.
                objResult = oCom.ExecuteScalar()
            End Using
            objSqlConn.Close()
        End Using
        ' Set only after the insert ran without an exception; database errors propagate to the
        ' caller rather than returning False.
        AddNew = True
        RaiseEvent Reload()
    End Function

    Public Function Delete() As Boolean
        Dim strSQL As String
        Dim objResult As Object


        Delete = False
        ' Guards against deleting with the "not loaded" marker as key.
        If _iCategoryID = -1 Then Exit Function
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCategoryBase'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' Removes only the tblKategorie row; this statement does not change the linked
            ' tblKategorieTranslation row.
            strSQL = "delete from tblKategorie where tblKategorieID=@ID"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iCategoryID
                End With
                objResult = oCom.ExecuteScalar()
            End Using
            objSqlConn.Close()
        End Using
        Delete = True
        ' Raised before ClearMe, so handlers still see the deleted CategoryID.
        RaiseEvent Reload()
        ' Resetting to ID -1 makes any later Save or Delete on this object return False instead of
        ' addressing a row that no longer exists.
        ClearMe()
    End Function

    Private Function SaveToDatabase() As Boolean
        Dim strSQL As String
        Dim objResult As Object


        SaveToDatabase = False
        If _iCategoryID = -1 Then Exit Function
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCategoryBase'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' Name is written to the column of the language it was loaded in: Kategorie for
            ' "de", otherwise the matching column of tblKategorieTranslation.
            strSQL = "Update tblKategorie Set Kategorie=@Kategorie,Typ=@Typ where tblKategorieID=@ID"
            ' Two statements in one batch share @ID. Typ is always updated. If the category's
            ' translation link is NULL, the subquery yields NULL and the second update changes no
            ' row, so the name is not stored.
            If _strLanguageCode <> "de" Then strSQL = "Update tblKategorie Set Typ=@Typ where tblKategorieID=@ID;Update tblKategorieTranslation Set [" & Replace(_strLanguageCode, "]", "]]") & "]=@Kategorie where tblKategorieTranslationID=(select Fk_tblKategorieTranslationID from tblKategorie where tblKategorieID=@ID)"
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iCategoryID
                    .Parameters.Add("Kategorie", SqlDbType.NVarChar)
                    .Parameters("Kategorie").Value = _strName
                    .Parameters.Add("Typ", SqlDbType.Int)
                    ' The enum is sent as its integer value, matching how LoadFromDatabase reads
                    ' Typ back with CType.
                    .Parameters("Typ").Value = _enuctTyp
                End With
                objResult = oCom.ExecuteScalar()
            End Using

            objSqlConn.Close()
        End Using
        SaveToDatabase = True
        RaiseEvent Reload()
    End Function

    ''' <summary>
    ''' Public Clear is overridable, while Delete calls the private ClearMe directly, so a derived
    ''' override of Clear is not run after a delete.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Resets every loaded field but keeps the language code, so the same object can be reused with
    ''' Load(ID) in that language.
    ''' </summary>
    Private Sub ClearMe()
        _iCategoryID = -1
        _enuctTyp = Nothing
        _strName = ""
        _iFk_tblKategorieTranslationID = -1
    End Sub
End Class
