' Wraps one row of a translation table in a SQL Server catalog database, where the table name is
' given at construction and the loaded row's ID, Name and Description are kept in fields. Each
' public method opens its own connection from the application settings. It builds SQL text from
' the table name and, where needed, a column name, and binds row values as parameters. Load(),
' Delete and Update act on the currently loaded ID, so a successful load has to come first. AddNew
' and Delete raise Reload so listeners can refresh, and most failures are shown in message boxes
' instead of being thrown.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Public Class clsGUITranslationBase
    ''' <summary>
    ''' -1 means no row is loaded; Load() with no argument, Delete and Update return False without
    ''' touching the database while it holds this value.
    ''' </summary>
    Protected _iGUITranslationID As Integer = -1
    Private _strName As String = ""
    Private _strDescription As String = ""
    ''' <summary>
    ''' Used both as the FROM target and as the prefix of the key column, so a table named "X" is
    ''' expected to have a key column "XID".
    ''' </summary>
    Private _strTblName As String = ""

    ''' <summary>
    ''' Raised only after a successful AddNew or Delete, not after Update.
    ''' </summary>
    Public Event Reload()

    Public ReadOnly Property Name As String
        Get
            Return _strName
        End Get
    End Property
    Public ReadOnly Property GUITranslationID As Integer
        Get
            Return _iGUITranslationID
        End Get
    End Property

    Public Sub New(Table As String)
        _strTblName = Table
    End Sub
    Public Overridable Function Load() As Boolean
        Load = False

        If _iGUITranslationID = -1 Then Exit Function

        Load = LoadFromDatabase(_iGUITranslationID)
    End Function

    ''' <summary>
    ''' Returns True when the text stored in language column Sprache for the current row differs
    ''' from wert. A missing row makes ExecuteScalar return Nothing, which never equals wert, so it
    ''' counts as changed. A NULL cell makes CStr throw; the exception is shown and the result stays
    ''' False.
    ''' </summary>
    Public Function CheckChange(wert As String, Sprache As String) As Boolean
        CheckChange = False
        Try
            ' Sprache becomes a column name in the SQL text and cannot be passed as a parameter,
            ' so it has to be a plain identifier.
            If Not IsSqlIdentifier(Sprache) Then Exit Function

            Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBTranslationBase'")
                con.Open()
                If con.State <> ConnectionState.Open Then
                    Exit Function
                End If

                Using cmd As New SqlCommand("Select " & Sprache & " From " & _strTblName & " where " & _strTblName & "ID=@ID", con)
                    cmd.Parameters.Add("ID", SqlDbType.NVarChar).Value = _iGUITranslationID

                    If wert.Equals(CStr(cmd.ExecuteScalar())) Then
                        Exit Function
                    End If

                    Return True
                End Using

            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function
    Public Overridable Function Load(ID As Integer) As Boolean
        Load = LoadFromDatabase(ID)
    End Function
    ''' <summary>
    ''' The fields are overwritten only when a row is found. If no row matches, the message is
    ''' shown, False is returned and the previously loaded state stays unchanged.
    ''' </summary>
    Private Function LoadFromDatabase(LoadID As Integer) As Boolean

        LoadFromDatabase = False

        If _strTblName = "" Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGUITranslationBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As New SqlCommand("SELECT Name,Description from " & _strTblName & " where " & _strTblName & "ID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = LoadID
                End With


                Using reader As SqlDataReader = cmd.ExecuteReader
                    With reader
                        If .HasRows = False Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & LoadID & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            LoadFromDatabase = False
                            Exit Function
                        Else
                            ' The filter is on the key column, so at most one row is expected and
                            ' only the first is read.
                            .Read()

                            _iGUITranslationID = LoadID

                            ' Name goes through ToString, so a NULL name becomes an empty string,
                            ' while Description is checked for DBNull explicitly.
                            _strName = .Item("Name").ToString

                            If Not IsDBNull(.Item("Description")) Then
                                _strDescription = CStr(.Item("Description"))
                            Else
                                _strDescription = ""
                            End If

                            .Close()
                        End If

                    End With
                End Using
            End Using

            LoadFromDatabase = True

            con.Close()
        End Using


    End Function
    ''' <summary>
    ''' Inserts a row with only Name set, so other columns take their database defaults. The new row
    ''' is not loaded into this object, and Reload is raised only when the insert succeeds.
    ''' </summary>
    Public Function AddNew(Name As String) As Boolean

        AddNew = False

        If Name = "" Then Exit Function

        If _strTblName = "" Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGUITranslationBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As New SqlCommand("Insert into " & _strTblName & " (Name) Values (@Name)", con)
                With cmd
                    .Parameters.Add("Name", SqlDbType.NVarChar)
                    .Parameters("Name").Value = Name
                End With


                Try
                    cmd.ExecuteScalar()
                Catch ex As SqlException
                    ' 2601 is SQL Server's error for a duplicate key in a unique index, which here
                    ' means the Name already exists.
                    If ex.Number = 2601 Then
                        'Doppelte Daten
                        MessageBox.Show("Es ist bereits eine Übersetzung mit dem angegebenen Namen vorhanden.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(ex.Message, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    Exit Function
                End Try

            End Using

            con.Close()

            AddNew = True

            RaiseEvent Reload()
        End Using

    End Function
    ''' <summary>
    ''' Reload is raised before ClearMe, so handlers that read GUITranslationID during the event
    ''' still see the deleted row's ID. The result is True once the statement runs, whether or not a
    ''' row was actually removed.
    ''' </summary>
    Public Function Delete() As Boolean
        Delete = False

        If _iGUITranslationID = -1 Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGUITranslationBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As New SqlCommand("delete from " & _strTblName & " where " & _strTblName & "ID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iGUITranslationID
                End With

                cmd.ExecuteScalar()
            End Using

            con.Close()

            Delete = True

            RaiseEvent Reload()

            ClearMe()
        End Using
    End Function
    ''' <summary>
    ''' Writes Wert as NVarChar into column Spalte of the loaded row, and Spalte must pass
    ''' IsSqlIdentifier because it is spliced into the statement. The fields are not refreshed and
    ''' Reload is not raised, so Name held here can be stale after the Name column is updated.
    ''' </summary>
    Public Function Update(Spalte As String, Wert As String) As Boolean
        Update = False

        If _iGUITranslationID = -1 Or Spalte = "" Then Exit Function

        If Not IsSqlIdentifier(Spalte) Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGUITranslationBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As New SqlCommand("update " & _strTblName & " Set " & Spalte & "=@Value where " & _strTblName & "ID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iGUITranslationID

                    .Parameters.Add("Value", SqlDbType.NVarChar)
                    .Parameters("Value").Value = Wert
                End With

                cmd.ExecuteScalar()
            End Using

            con.Close()

            Update = True
        End Using
    End Function
    ''' <summary>
    ''' Looks up by Name instead of ID and returns the text in column LanguageCode, e.g.
    ''' GetByName("X", "en") reads column en of the row named X. Any exception, such as an unknown
    ''' column or a NULL cell that CStr cannot convert, is swallowed and leaves the result "". When
    ''' no row matches, ExecuteScalar gives Nothing, so the result is Nothing rather than "".
    ''' </summary>
    Public Function GetByName(Name As String, LanguageCode As String) As String

        GetByName = ""

        If Name = "" Or LanguageCode = "" Then Exit Function

        If Not IsSqlIdentifier(LanguageCode) Then Exit Function

        Try

            Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGUITranslationBase'")
                con.Open()
                If con.State <> ConnectionState.Open Then
                    Exit Function
                End If

                Using cmd As New SqlCommand("Select " & LanguageCode & " from " & _strTblName & " where Name=@Value", con)
                    With cmd
                        .Parameters.Add("Value", SqlDbType.NVarChar)
                        .Parameters("Value").Value = Name
                    End With

                    GetByName = CStr(cmd.ExecuteScalar)

                End Using
                con.Close()
            End Using

        Catch ex As Exception

        End Try


    End Function
    Public Function GetByNameHTML(Name As String, LanguageCode As String) As String
        ' The If(..., "") covers the Nothing result from GetByName, and CR/LF pairs become break
        ' tags for HTML display.
        GetByNameHTML = If(GetByName(Name, LanguageCode), "").Replace(vbCrLf, "</br>")
    End Function
    ''' <summary>
    ''' Lists rows whose LanguageCode column is empty or NULL, ordered by Name, with columns de, en
    ''' and the key aliased as ID. An invalid LanguageCode returns the new table with no columns or
    ''' rows.
    ''' </summary>
    Public Function Analyse(LanguageCode As String) As DataTable
        Dim tbl As New DataTable("Analyse")

        Analyse = tbl

        If Not IsSqlIdentifier(LanguageCode) Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTranslations'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As New SqlCommand("SELECT de,en," & _strTblName & "ID as ID from " & _strTblName & " where (" & LanguageCode & "='' or " & LanguageCode & " IS NULL)  order by Name", con)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(tbl)
                End Using
            End Using
            con.Close()
        End Using

        Analyse = tbl
    End Function
    ''' <summary>
    ''' Overridable so subclasses can reset their own state. Delete calls ClearMe directly, so an
    ''' override does not run on delete.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub
    ''' <summary>
    ''' _strTblName is left untouched, so the object stays bound to its table and can load another
    ''' ID afterwards.
    ''' </summary>
    Private Sub ClearMe()
        _iGUITranslationID = -1
        _strName = ""
        _strDescription = ""
    End Sub

    Private Shared Function IsSqlIdentifier(value As String) As Boolean
        ' For example, "de" and "en_GB" pass, while "de-DE", "1de" and "" fail.
        Return Not String.IsNullOrEmpty(value) AndAlso Regex.IsMatch(value, "^[A-Za-z_][A-Za-z0-9_]*$")
    End Function

End Class
