' Handles one row of tblThemeTitleGfx, which ties a theme and a specification ID to a picture
' stored as bytes. The row ID starts at -1. Load sets it, while Save and Delete do nothing as long
' as it is -1. AddNew inserts a row and returns its new ID without loading it, so a caller loads
' that ID before setting a picture and saving. Writes raise the protected Reload event for derived
' classes, and the shared GetPicture fetches a picture by theme name and specification ID without
' an instance.
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class clsThemeTitleGfxBase
#Region "Declarations "
    ''' <summary>
    ''' -1 means no row is loaded; Protected so derived classes can read the current ID.
    ''' </summary>
    Protected _itblThemeTitleGfxID As Integer = -1
    ''' <summary>
    ''' Filled from and saved to the fk_tblSpezifikationID column.
    ''' </summary>
    Private _itblSpezifikationTypHerstellerID As Integer = -1
    Private _iThemeID As Integer = -1
    ''' <summary>
    ''' Bytes of the Picture column; Nothing or an empty array both mean no picture.
    ''' </summary>
    Private _abPicture() As Byte
    ''' <summary>
    ''' Protected, so only derived classes can handle it; raised after AddNew, Save and Delete.
    ''' </summary>
    Protected Event Reload()

#End Region

#Region "Properties Spezifikation"

    Public ReadOnly Property tblSpezifikationTypHerstellerID As Integer
        Get
            Return _itblSpezifikationTypHerstellerID
        End Get
    End Property

    Public ReadOnly Property ThemeTitleGfxID As Integer
        Get
            Return _itblThemeTitleGfxID
        End Get
    End Property

    ''' <summary>
    ''' Each read decodes the bytes into a new Image, so callers get a separate object each time and
    ''' should dispose it; bytes that aren't a valid image make Image.FromStream throw.
    ''' </summary>
    Public ReadOnly Property Picture As Image
        Get
            If _abPicture Is Nothing OrElse _abPicture.Length = 0 Then
                Return Nothing
            Else
                ' The stream stays open for the lifetime of the image, as GDI+ requires.
                Return Image.FromStream(New IO.MemoryStream(_abPicture))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Gets and sets the array itself, so changes made to it after setting are written by the next
    ''' Save.
    ''' </summary>
    Public Property PictureBinary As Byte()
        Get
            Return _abPicture
        End Get
        Set(value As Byte())
            _abPicture = value
        End Set
    End Property
    Public Property ThemeID As Integer
        Get
            Return _iThemeID
        End Get
        Set(value As Integer)
            _iThemeID = value
        End Set
    End Property

#End Region

#Region "SpezifikationTyp Functions"
    Public Overridable Function Save() As Boolean
        'TitleGfx hinzufügen
        Return SaveToDatabase()

    End Function

    ''' <summary>
    ''' Rereads the row of the stored ID, replacing theme, specification and picture; returns False
    ''' if no row is loaded or the row is missing.
    ''' </summary>
    Public Overridable Function Load() As Boolean

        If Not _itblThemeTitleGfxID = -1 Then
            'kein Fehler beim Laden
            If LoadFromDatabase(_itblThemeTitleGfxID) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function
    Public Overridable Function Load(ByVal tblThemeTitleGfxID As Integer) As Boolean
        Return LoadFromDatabase(tblThemeTitleGfxID)
    End Function
    Private Function LoadFromDatabase(ByVal IDLoad As Object) As Boolean

        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeTitleGfxID'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Using Command As New SqlCommand("SELECT * from tblThemeTitleGfx where tblThemeTitleGfxID=@ID", Conn)
                With Command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = IDLoad
                End With
                Using dr As SqlDataReader = Command.ExecuteReader
                    With dr
                        If Not .HasRows Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If

                        .Read()
                        _iThemeID = CType(.Item("fk_tblThemeID"), Integer)

                        ' The specification column's value lands in the field exposed as
                        ' tblSpezifikationTypHerstellerID.
                        _itblSpezifikationTypHerstellerID = CType(.Item("fk_tblSpezifikationID"), Integer)
                        ' A NULL picture empties the array instead of leaving the bytes of a
                        ' previously loaded row.
                        If IsDBNull(.Item("Picture")) Then
                            ClearPicture()
                        Else
                            _abPicture = CType(.Item("Picture"), Byte())
                        End If

                        ' The ID is set only after all columns were read, so a missing row leaves
                        ' the old ID and data untouched.
                        _itblThemeTitleGfxID = CType(IDLoad, Integer)

                        .Close()
                    End With
                End Using
            End Using
            Conn.Close()
            Return True
        End Using
    End Function
    ''' <summary>
    ''' Looks up the picture for the theme with this name and the given specification; returns
    ''' Nothing when the connection check fails, no row matches or the picture is NULL. If several
    ''' rows match, only the first is used.
    ''' </summary>
    Public Shared Function GetPicture(ThemeName As String, ByVal tblSpezifikationID As Integer) As Image
        Dim strm() As Byte = New Byte(0) {}
        GetPicture = Nothing

        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeTitleGfxID'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' The theme is matched by name through the join on fk_tblThemeID, so the caller needs
            ' no theme ID.
            Using Command As New SqlCommand("SELECT ttg.Picture from tblThemeTitleGfx as ttg inner join tblTheme as t on t.tblThemeID=ttg.fk_tblThemeID where ttg.fk_tblSpezifikationID=@Spezifikation and t.Name=@Theme", Conn)
                With Command
                    .Parameters.Add("Spezifikation", SqlDbType.Int).Value = tblSpezifikationID
                    .Parameters.Add("Theme", SqlDbType.NVarChar).Value = ThemeName
                End With
                Using dr As SqlDataReader = Command.ExecuteReader
                    With dr
                        ' Leaving here disposes reader and connection through the Using blocks,
                        ' with the result still Nothing.
                        If Not .HasRows Then
                            Exit Function
                        End If

                        .Read()
                        If Not IsDBNull(.Item("Picture")) Then

                            strm = CType(.Item("Picture"), Byte())
                            ' The stream stays open for the lifetime of the image, as GDI+ requires.
                            GetPicture = Image.FromStream(New IO.MemoryStream(strm))
                        End If
                        .Close()
                    End With
                End Using
            End Using
            Conn.Close()
        End Using
    End Function
    ''' <summary>
    ''' Inserts a row linking theme and specification without a picture and returns its new ID, or
    ''' -1 if the connection check fails. The instance's fields aren't changed, so Load with the
    ''' returned ID is needed before Save. Example: theme 3 with specification 7 inserts (7, 3) and
    ''' returns the identity the database assigned.
    ''' </summary>
    Public Function AddNew(ByVal tblThemeID As Integer, ByVal tblSpezifikationTypHerstellerID As Integer) As Integer
        AddNew = -1
        'in der Datenbank speichern
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeTitleGfxID'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' SCOPE_IDENTITY in the same batch returns the identity created by this insert, not
            ' one made by another session.
            Using Command As New SqlCommand("Insert into tblThemeTitleGfx (fk_tblSpezifikationID,fk_tblThemeID) Values (@fk_tblSpezifikationID,@fk_tblThemeID);Select scope_identity();", Conn)
                With Command
                    .Parameters.Add("fk_tblSpezifikationID", SqlDbType.Int)
                    .Parameters("fk_tblSpezifikationID").Value = tblSpezifikationTypHerstellerID
                    .Parameters.Add("fk_tblThemeID", SqlDbType.Int)
                    .Parameters("fk_tblThemeID").Value = tblThemeID

                End With
                ' SCOPE_IDENTITY comes back as a decimal, which CType narrows to Integer.
                AddNew = CType(Command.ExecuteScalar(), Integer)
            End Using
            Conn.Close()
            RaiseEvent Reload()

        End Using
    End Function

    ''' <summary>
    ''' Overwrites theme, specification and picture of the loaded row; returns False without a query
    ''' while the ID is -1.
    ''' </summary>
    Private Function SaveToDatabase() As Boolean
        Dim RetValue As Boolean = False
        'Speichern des SpezifikationTab
        If _itblThemeTitleGfxID = -1 Then
            Exit Function
        End If

        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeTitleGfxID'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using Command As New SqlCommand("Update tblThemeTitleGfx Set fk_tblSpezifikationID=@fk_tblSpezifikationID,fk_tblThemeID=@fk_tblThemeID,Picture=@Picture where tblThemeTitleGfxID=@tblThemeTitleGfxID", Conn)
                With Command
                    .Parameters.Add("tblThemeTitleGfxID", SqlDbType.Int)
                    .Parameters("tblThemeTitleGfxID").Value = _itblThemeTitleGfxID
                    .Parameters.Add("fk_tblThemeID", SqlDbType.Int)
                    .Parameters("fk_tblThemeID").Value = _iThemeID
                    .Parameters.Add("fk_tblSpezifikationID", SqlDbType.Int)
                    .Parameters("fk_tblSpezifikationID").Value = _itblSpezifikationTypHerstellerID

                    .Parameters.Add("Picture", SqlDbType.VarBinary)
                    ' After ClearPicture this is a zero-length array, so an empty value is written
                    ' rather than NULL.
                    .Parameters("Picture").Value = _abPicture

                End With
                Command.ExecuteScalar()
            End Using
            Conn.Close()
            RetValue = True
            RaiseEvent Reload()
        End Using

        Return RetValue

    End Function

    ''' <summary>
    ''' Deletes the loaded row, raises Reload and then resets every field, so the instance must be
    ''' loaded again before Save.
    ''' </summary>
    Public Function Delete() As Boolean
        Delete = False
        If _itblThemeTitleGfxID = -1 Then
            Exit Function
        End If


        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeTitleGfxID'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using Command As New SqlCommand("delete from tblThemeTitleGfx where tblThemeTitleGfxID=@ID", Conn)
                With Command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblThemeTitleGfxID
                End With
                Command.ExecuteScalar()
            End Using
            Conn.Close()
            Delete = True
            RaiseEvent Reload()

            ClearMe()
        End Using

    End Function

    Public Sub ClearPicture()
        ' Array.Resize on Nothing creates a new empty array, so after this call the field isn't
        ' Nothing and Picture returns Nothing through its length test.
        Array.Resize(_abPicture, 0)
    End Sub

    Public Overridable Sub Clear()
        ClearMe()
    End Sub
    ''' <summary>
    ''' Resets all four fields to the state of a new object, except that the picture is an empty
    ''' array rather than Nothing.
    ''' </summary>
    Private Sub ClearMe()

        _iThemeID = -1
        _itblSpezifikationTypHerstellerID = -1
        _itblThemeTitleGfxID = -1
        ClearPicture()

    End Sub

#End Region


End Class
