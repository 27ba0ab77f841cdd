' Reads, creates, edits, copies and deletes rows of a multilingual translation table whose name is
' given to the constructor. For the loaded row it keeps the ID, the German text and the other
' translated columns in memory. Load or LoadWithName has to run first, because Delete,
' CopyWithReplace, Update and CheckChange all work on the loaded ID, and -1 means nothing is
' loaded. Each database method opens its own SQL connection from the catalog connection string and
' reports most failures in a message box rather than by throwing. The two subclasses extend Load
' so that, after the translation row, they also fill a document table through tblSTSAllocation.
Imports OBREREN.Global.ToolBox.Functions
Imports System.Runtime.Serialization

Imports System.Text
Imports System.ServiceModel
Imports System.Windows.Forms
''' <summary>
''' Only the field marked DataMember below is serialized, under the element name List, so the ID,
''' the German name and the table name are not carried by the contract.
''' </summary>
<DataContract(Namespace:="", Name:="Translations")>
Public Class clsDBTranslationBase
    ''' <summary>
    ''' Table name used in every query; its key column is expected to be this name followed by ID,
    ''' e.g. tblCommentTranslation with tblCommentTranslationID. When it is empty, Load,
    ''' LoadWithName and AddNew return False without touching the database.
    ''' </summary>
    Protected _strTblName = ""
    '' $ID
    Public Event Reload()
    ''' <summary>
    ''' -1 means no row is loaded; ClearMe resets it to -1, and Delete, CopyWithReplace and Update
    ''' return False while it holds.
    ''' </summary>
    Protected _iDBTranslationID As Integer = -1
    ''' <summary>
    ''' German text of the loaded row, read from the de column.
    ''' </summary>
    Private _strName As String = ""
    <DataMember(Name:="List")>
    Private _FullTranslationCollection As New TranslationList(Of String, String)

    Public Sub New(ByVal TabellenName As String)
        _strTblName = TabellenName
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return _strName
        End Get
    End Property
    Public ReadOnly Property DBTranslationID() As Integer
        Get
            Return _iDBTranslationID
        End Get
    End Property
    '' $END


    '$$ Eigenschaften / Properties
    Public Property FullTranslationCollection() As TranslationList(Of String, String)
        Get
            Return _FullTranslationCollection
        End Get
        Set(ByVal value As TranslationList(Of String, String))
            _FullTranslationCollection = value
        End Set
    End Property

    '' $END

    Private Shared Function QuoteIdentifier(ByVal Identifier As String) As String
        ' Wraps a column name in brackets and doubles any closing bracket so it stays one
        ' identifier, e.g. "en]x" becomes "[en]]x]"; Nothing becomes "[]".
        Return "[" & If(Identifier, "").Replace("]", "]]") & "]"
    End Function

    '' $Laden
    Public Overridable Function Load(ByVal ID As Integer) As Boolean

        ' Subclasses override Load and call this base version first, so the translation row is in
        ' memory before their own loading runs.
        Return LoadFromDatabase(ID)
    End Function
    Private Function LoadFromDatabase(ByVal LoadID As Integer) As Boolean
        LoadFromDatabase = False
        ' Clearing first means that on any failure the object is left empty with ID -1, not
        ' holding the previous row.
        ClearMe()
        If _strTblName = "" Then Exit Function
        ' The appended Application Name labels this connection on the SQL server side.
        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' Looks the row up by the key column, table name plus ID, with LoadID passed as an
            ' integer parameter.
            Using Cmd As New SqlClient.SqlCommand("SELECT * from " & _strTblName & " where " & _strTblName & "ID=@ID", MainConnection)
                With Cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = LoadID
                End With
                Using Reader = Cmd.ExecuteReader()
                    With Reader
                        ' No matching row shows a message and returns False, and the object stays
                        ' cleared.
                        If Not .HasRows Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & LoadID & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If
                        ' Only the first row is read; the key is unique, so there is no second
                        ' one.
                        .Read()

                        _iDBTranslationID = LoadID
                        ' Name always comes from the de column, whatever language the caller works
                        ' in.
                        _strName = CStr(.Item("de").ToString)

                        Dim Column As Integer
                        ' The loop starts at 1, so column 0 never enters the collection.
                        For Column = 1 To .FieldCount - 1
                            ' Columns for which CheckColumnName returns True are left out of the
                            ' collection.
                            If DbHelper.CheckColumnName(.GetName(Column)) = True Then Continue For
                            ' NULL becomes "" so users of the collection never have to handle
                            ' DBNull.
                            If IsDBNull(.GetValue(Column)) Then
                                _FullTranslationCollection.Add(.GetName(Column), "")
                            Else
                                _FullTranslationCollection.Add(.GetName(Column), .GetValue(Column))
                            End If
                        Next
                        .Close()
                    End With
                End Using
            End Using
            ' True is set only after the row has been fully read into memory.
            LoadFromDatabase = True
            MainConnection.Close()
        End Using
    End Function
    Public Function LoadWithName(ByVal Value As String, ByVal Language As String) As Boolean
        LoadWithName = False
        ClearMe()
        If _strTblName = "" Then Exit Function
        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' The language column is quoted as an identifier and the searched text is passed as an
            ' NVarChar parameter.
            Using Cmd As New SqlClient.SqlCommand("SELECT * from " & _strTblName & " where " & QuoteIdentifier(Language) & "=@Value", MainConnection)
                With Cmd
                    .Parameters.Add("Value", SqlDbType.NVarChar)
                    .Parameters("Value").Value = Value
                End With
                Using Reader = Cmd.ExecuteReader()
                    With Reader
                        If Not .HasRows Then
                            MessageBox.Show("Kein Quelldatensatz für Name " & Value & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If
                        .Read()

                        ' The ID is not known in advance here, so it is read from the row's key
                        ' column.
                        _iDBTranslationID = CInt(.Item(_strTblName & "Id"))
                        _strName = CStr(.Item("de").ToString)

                        Dim Column As Integer
                        For Column = 1 To .FieldCount - 1
                            If DbHelper.CheckColumnName(.GetName(Column)) = True Then Continue For
                            If IsDBNull(.GetValue(Column)) Then
                                _FullTranslationCollection.Add(.GetName(Column), "")
                            Else
                                _FullTranslationCollection.Add(.GetName(Column), .GetValue(Column))
                            End If
                        Next
                        .Close()
                    End With
                End Using
            End Using
            LoadWithName = True
            MainConnection.Close()
        End Using
    End Function
    ''' <summary>
    ''' Returns True only when wert differs from the database value of column Sprache for the loaded
    ''' ID. It returns False when they are equal, when the connection cannot be opened, or when an
    ''' exception occurs.
    ''' </summary>
    Public Function CheckChange(ByVal wert As String, ByVal Sprache As String) As Boolean
        CheckChange = False
        Try
            Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
                MainConnection.Open()
                If MainConnection.State <> ConnectionState.Open Then Exit Function
                Using Cmd As New SqlClient.SqlCommand("Select " & QuoteIdentifier(Sprache) & " From " & _strTblName & " where " & _strTblName & "ID=@ID", MainConnection)
                    With Cmd
                        .Parameters.Add("ID", SqlDbType.NVarChar).Value = _iDBTranslationID
                    End With
                    Dim Current As Object = Cmd.ExecuteScalar
                    ' NULL is compared as "", so wert "" against a NULL column counts as unchanged
                    ' and gives False.
                    If IsDBNull(Current) Then Current = ""
                    If wert.Equals(CStr(Current)) Then Exit Function
                    Return True

                End Using

            End Using
        Catch ex As Exception
            ' Any error, including a bad column name, is shown to the user and the function
            ' returns False.
            MessageBox.Show(ex.Message)
        End Try
    End Function
    '' $END

    ' $$$$ Neu
    Public Function AddNew(ByVal strDE As String) As Boolean
        ' Inserts a new row holding only the German text, so the other language columns get
        ' whatever the table supplies. An empty strDE or table name returns False at once.
        AddNew = False
        If strDE = "" Then Exit Function
        If _strTblName = "" Then Exit Function
        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using Cmd As New SqlClient.SqlCommand("Insert into " & _strTblName & " (de) Values (@de)", MainConnection)
                With Cmd
                    .Parameters.Add("de", SqlDbType.NVarChar).Value = strDE
                End With

                Try
                    ' The insert is run through ExecuteScalar; its return value is not used.
                    Cmd.ExecuteScalar()
                Catch ex As SqlClient.SqlException
                    ' SQL Server error 2601 is a duplicate key in a unique index. The message
                    ' tells the user this German text already exists, and any other SQL error is
                    ' shown as it is.
                    If ex.Number = 2601 Then
                        MessageBox.Show("Es ist bereits eine Übersetzung mit dem angegebenen deutschen Übersetzung vorhanden.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(ex.Message, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Exit Function
                End Try
            End Using
            MainConnection.Close()

            AddNew = True
            ' The loaded state is not changed and the new row's ID is not read back;
            ' LoadWithName(strDE, "de") can be used to load it.
            RaiseEvent Reload()
        End Using
    End Function

    ''$$$$ Löschen
    Public Function Delete() As Boolean
        Delete = False
        ' Only a loaded row can be deleted; with ID -1 nothing is sent to the database.
        If _iDBTranslationID = -1 Then Exit Function

        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using Cmd As New SqlClient.SqlCommand("delete from " & _strTblName & " where " & _strTblName & "ID=@ID", MainConnection)
                With Cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iDBTranslationID
                End With
                ' The delete runs through ExecuteScalar; whether a row was actually removed is not
                ' checked.
                Cmd.ExecuteScalar()
            End Using
            MainConnection.Close()
            Delete = True
            RaiseEvent Reload()
            ' ClearMe runs after Reload, so the object no longer refers to the deleted ID.
            ClearMe()
        End Using
    End Function
    ''' <summary>
    ''' Inserts a copy of the loaded row with ToReplace replaced by ReplaceWith in every copied
    ''' value. Columns whose names start with the table name are left out, so the key column is not
    ''' copied.
    ''' </summary>
    Public Function CopyWithReplace(ByVal ToReplace As String, ByVal ReplaceWith As String) As Boolean
        CopyWithReplace = False
        Dim column As String = ""
        Dim First As New StringBuilder
        Dim Second As New StringBuilder

        ' First collects the column list and Second the matching parameter list; they are joined
        ' into one INSERT statement.
        First.Append("Insert into " & _strTblName & " (")
        Second.Append(") VALUES (")

        If _iDBTranslationID = -1 Then Exit Function
        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using Cmd As New SqlClient.SqlCommand("SELECT * from " & _strTblName & " where " & _strTblName & "ID=@ID", MainConnection)
                Cmd.Parameters.Add("ID", SqlDbType.Int).Value = _iDBTranslationID
                Using Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader
                    If Reader.HasRows Then
                        Reader.Read()
                        For i As Integer = 0 To Reader.FieldCount - 1

                            column = Reader.GetName(i)
                            ' The key column, table name plus ID, starts with the table name and
                            ' is skipped here and again when the parameters are added below.
                            If column.StartsWith(_strTblName) Then Continue For
                            First.Append(column & ",")
                            Second.Append("@" & column & ",")
                        Next
                        ' Removes the comma after the last column. For example, columns tblXID, de
                        ' and en give "Insert into tblX (de,en" and ") VALUES (@de,@en)".
                        First.Replace(column & ",", column)
                        Second.Replace("@" & column & ",", "@" & column)
                        Second.Append(")")
                        Using Cmd2 As New SqlClient.SqlCommand(First.ToString & Second.ToString, MainConnection)
                            With Cmd2.Parameters
                                For i As Integer = 0 To Reader.FieldCount - 1
                                    column = Reader.GetName(i)
                                    If column.StartsWith(_strTblName) Then Continue For
                                    ' Every copied column is sent as NVarChar, with ToReplace
                                    ' replaced by ReplaceWith in each value; an untranslated
                                    ' (NULL) language is copied as "", as Load reads it.
                                    .Add(column, SqlDbType.NVarChar).Value = If(Reader.IsDBNull(i), "", Reader.GetString(i)).Replace(ToReplace, ReplaceWith)
                                Next
                            End With
                            ' The reader is closed before Cmd2 runs, because a SqlConnection
                            ' without multiple active result sets cannot run another command while
                            ' a reader is open; the values are already in the parameters.
                            Reader.Close()
                            Cmd2.ExecuteNonQuery()
                        End Using
                    End If
                End Using
            End Using
            MainConnection.Close()
            CopyWithReplace = True
            RaiseEvent Reload()
            ' After the copy the object is cleared, so neither the source nor the new row stays
            ' loaded.
            ClearMe()
        End Using
    End Function

    ''$$$$ ÄNDERN
    Public Function Update(ByVal Spalte As String, ByVal Wert As String) As Boolean
        Update = False
        ' Needs a loaded row and a column name; otherwise it returns False without touching the
        ' database.
        If _iDBTranslationID = -1 Or Spalte = "" Then Exit Function

        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' Writes Wert into one quoted column of the loaded row. FullTranslationCollection is
            ' not updated and Reload is not raised, so a reload is needed to see the change.
            Using Cmd As New SqlClient.SqlCommand("update " & _strTblName & " Set " & QuoteIdentifier(Spalte) & "=@Value where " & _strTblName & "ID=@ID", MainConnection)
                With Cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iDBTranslationID
                    .Parameters.Add("Value", SqlDbType.NVarChar)
                    .Parameters("Value").Value = Wert
                End With
                Cmd.ExecuteScalar()
            End Using
            MainConnection.Close()
            Update = True
        End Using
    End Function

    '' $Analyse

    Public Function Analyse(ByVal LanguageCode As String) As DataTable
        ' Lists rows still untranslated for LanguageCode, meaning the value is empty or NULL, with
        ' de, en and the key aliased as ID, sorted by de. If the connection cannot be opened, the
        ' empty table named Analyse is returned.
        Dim dGUI As New DataTable("Analyse")
        Analyse = dGUI
        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using Cmd As New SqlClient.SqlCommand("SELECT de,en," & _strTblName & "ID as ID from " & _strTblName & " where (" & QuoteIdentifier(LanguageCode) & "='' or " & QuoteIdentifier(LanguageCode) & " IS NULL) " & " order by de", MainConnection)
                Using Apt As New SqlClient.SqlDataAdapter(Cmd)
                    Apt.Fill(dGUI)
                End Using
            End Using
            MainConnection.Close()
        End Using
        Analyse = dGUI
    End Function
    '' $END Analyse Start

    Public Overridable Sub Clear()
        ' The public, overridable entry point for clearing; the load methods call the private
        ' ClearMe directly, so an override here does not change their behavior.
        ClearMe()
    End Sub

    ''%% Ende Clear()
    Private Sub ClearMe()
        _iDBTranslationID = -1
        ' Only the collection's entries are removed; the same list object is kept.
        _FullTranslationCollection.Clear()

        _strName = ""
    End Sub
End Class

''' <summary>
''' Comment translations: after the base Load, fills tblDocument with the documents whose allocation
''' refers to this translation as comment or as description 3.
''' </summary>
<DataContract(Namespace:="", Name:="Translations")>
Public Class clsDBTranslationComment
    Inherits clsDBTranslationBase
    ''' <summary>
    ''' Document rows linked to the loaded translation; Clear does not empty it.
    ''' </summary>
    Private _tblDocument As New tool.dsTool.tblDocumentDataTable
    Public Sub New(ByVal TabellenName As String)
        MyBase.New(TabellenName)
    End Sub

    Public ReadOnly Property tblDocument() As tool.dsTool.tblDocumentDataTable
        Get
            Return _tblDocument
        End Get
    End Property

    Public Overrides Function Load(ByVal ID As Integer) As Boolean
        ' If the base Load fails, the function returns the default False and tblDocument keeps
        ' whatever it held before.
        If MyBase.Load(ID) Then
            Return LoadFromDataBase(ID)
        End If
    End Function
    Private Function LoadFromDataBase(ByVal ID As Integer) As Boolean
        LoadFromDataBase = False
        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGUITranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' Documents are found through tblSTSAllocation when either FK_tblCommentTranslationID
            ' or FK_tblDescription3TranslationID equals the ID.
            Using Cmd As New SqlClient.SqlCommand("SELECT  d.* FROM tblDocument AS d INNER JOIN tblSTSAllocation AS s ON d.FK_tblSTSAllocationID = s.tblSTSAllocationID WHERE s.FK_tblCommentTranslationID = @ID OR s.FK_tblDescription3TranslationID= @ID", MainConnection)
                Cmd.Parameters.Add("ID", SqlDbType.Int).Value = ID
                Using Apt As New SqlClient.SqlDataAdapter(Cmd)
                    ' Rows are cleared before Fill so that a repeated Load replaces the document
                    ' list instead of appending to it.
                    _tblDocument.Rows.Clear()
                    Apt.Fill(_tblDocument)
                End Using
            End Using
            MainConnection.Close()
        End Using
        LoadFromDataBase = True
    End Function

End Class

''' <summary>
''' Document translations: same pattern as clsDBTranslationComment, but matches allocations by
''' FK_tblDocumentTranslationID or FK_tblDocument2TranslationID.
''' </summary>
<DataContract(Namespace:="", Name:="Translations")>
Public Class clsDBTranslationDocument
    Inherits clsDBTranslationBase
    Private _tblDocument As New tool.dsTool.tblDocumentDataTable
    Public Sub New(ByVal TabellenName As String)
        MyBase.New(TabellenName)
    End Sub

    Public ReadOnly Property tblDocument() As tool.dsTool.tblDocumentDataTable
        Get
            Return _tblDocument
        End Get
    End Property

    Public Overrides Function Load(ByVal ID As Integer) As Boolean
        ' Documents are loaded only after the translation row loads; otherwise the default False
        ' is returned and tblDocument is left unchanged.
        If MyBase.Load(ID) Then
            Return LoadFromDataBase(ID)
        End If
    End Function
    Private Function LoadFromDataBase(ByVal ID As Integer) As Boolean
        LoadFromDataBase = False
        Using MainConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGUITranslationBase'")
            MainConnection.Open()
            If MainConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using Cmd As New SqlClient.SqlCommand("SELECT  d.* FROM tblDocument AS d INNER JOIN tblSTSAllocation AS s ON d.FK_tblSTSAllocationID = s.tblSTSAllocationID WHERE s.FK_tblDocumentTranslationID = @ID OR s.FK_tblDocument2TranslationID = @ID", MainConnection)
                Cmd.Parameters.Add("ID", SqlDbType.Int).Value = ID
                Using Apt As New SqlClient.SqlDataAdapter(Cmd)
                    ' Clearing before Fill keeps only the documents for the current ID.
                    _tblDocument.Rows.Clear()
                    Apt.Fill(_tblDocument)
                End Using
            End Using
            MainConnection.Close()
        End Using
        LoadFromDataBase = True
    End Function

End Class
