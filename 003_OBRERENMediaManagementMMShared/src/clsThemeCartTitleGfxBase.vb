' Represents one row of tblThemeCartTitleGfx: its ID, the theme it belongs to and the picture as
' raw bytes. Load copies a row into the fields, Save writes the fields back to the row with the
' stored ID, AddNew inserts a row holding only a theme ID, and Delete removes the stored row.
' AddNew, Save and Delete raise the protected Reload event on success so that derived classes can
' refresh. A stored ID of -1 means no row is loaded, and Save, Delete and the parameterless Load
' then return False without running a query. The shared GetPicture looks up a picture by theme
' name without using any instance state.
Imports System.Drawing
Imports System.Windows.Forms

Public Class clsThemeCartTitleGfxBase
    ''' <summary>
    ''' Protected so the derived class can test it; it is set only by a successful load and reset to
    ''' -1 by ClearMe.
    ''' </summary>
    Protected _itblThemeCartTitleGfxID As Integer = -1
    Private _iThemeID As Integer = -1

    ''' <summary>
    ''' Nothing until a picture is loaded or set; ClearPicture turns it into a zero-length array,
    ''' and both states read as no picture.
    ''' </summary>
    Private _abPicture() As Byte
    Public ReadOnly Property ThemeCartTitleGfxID As Integer
        Get
            Return _itblThemeCartTitleGfxID
        End Get
    End Property
    ''' <summary>
    ''' Each read decodes a new Image from the bytes, so every caller gets a separate object and
    ''' must dispose it.
    ''' </summary>
    Public ReadOnly Property Picture() As Image
        Get
            If _abPicture Is Nothing OrElse _abPicture.Length = 0 Then
                Return Nothing
            End If
            ' The stream stays open for the image's lifetime, as GDI+ requires.
            Return Image.FromStream(New IO.MemoryStream(_abPicture))
        End Get
    End Property
    Public Property PictureBinary As Byte()
        Get
            Return _abPicture
        End Get
        Set(value As Byte())
            ' The bytes are stored as given, with no check that they form an image; an invalid
            ' array fails only when Picture is read.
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
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Speichert einen Datensatz am Server
    '''(ThemeCartTitleGfxID und andere erforderliche Eigenschaften vorher füllen)
    ''' </summary>
    ''' <returns></returns>
    Public Overridable Function Save() As Boolean
        Return SaveToDatabase()
    End Function
    Public Overridable Function Load() As Boolean
        If _itblThemeCartTitleGfxID = -1 Then
            Return False
        Else
            ' Re-reads the current row, which discards unsaved changes to ThemeID and
            ' PictureBinary.
            Return LoadFromDatabase(_itblThemeCartTitleGfxID)
        End If
    End Function
    Public Overridable Function Load(tblThemeTitleGfxID As Integer) As Boolean
        Return LoadFromDatabase(tblThemeTitleGfxID)
    End Function
    ''' <summary>
    ''' Lädt ein CTG vom Server
    ''' </summary>
    ''' <returns></returns>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeCartTitleGfx'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Using cmd As New SqlClient.SqlCommand("SELECT * from tblThemeCartTitleGfx where tblThemeCartTitleGfxID=@ID", cn)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = IDLoad
                End With
                Using rd As SqlClient.SqlDataReader = cmd.ExecuteReader
                    With rd
                        ' If no row matches, a message is shown and False is returned, with all
                        ' fields left as they were.
                        If .HasRows = False Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If
                        .Read()
                        _iThemeID = .Item("fk_tblThemeID")
                        ' A NULL picture becomes a zero-length array rather than Nothing, so
                        ' Picture returns Nothing and a later Save writes empty binary, not NULL.
                        If IsDBNull(.Item("Picture")) Then
                            ClearPicture()
                        Else
                            _abPicture = CType(.Item("Picture"), Byte())
                        End If
                        ' The ID is stored only after the row has been read, so a failed lookup
                        ' never changes which row Save and Delete target.
                        _itblThemeCartTitleGfxID = IDLoad
                        .Close()
                    End With
                End Using
            End Using
            cn.Close()
            Return True
        End Using
    End Function
    Public Shared Function GetPicture(ThemeName As String) As Image
        Dim imReturn As Image
        Dim abData(0) As Byte
        imReturn = Nothing
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeCartTitleGfxID'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return Nothing
            End If
            ' If several graphics share the theme name, only the first row returned is used.
            Using cmd As New SqlClient.SqlCommand("SELECT ttg.Picture from tblThemeCartTitleGfx as ttg inner join tblTheme as t on t.tblThemeID=ttg.fk_tblThemeID where t.Name=@Theme", cn)
                With cmd
                    .Parameters.Add("Theme", SqlDbType.NVarChar).Value = ThemeName
                End With
                Using rd As SqlClient.SqlDataReader = cmd.ExecuteReader
                    With rd
                        ' Exit Function returns the still unset Image, so an unknown theme yields
                        ' Nothing, as a NULL picture does.
                        If .HasRows = False Then Exit Function
                        .Read()
                        If Not IsDBNull(.Item("Picture")) Then
                            abData = .Item("Picture")
                            ' The stream stays open for the image's lifetime, as GDI+ requires.
                            imReturn = Image.FromStream(New IO.MemoryStream(abData))
                        End If
                        .Close()
                    End With
                End Using
            End Using
            cn.Close()
        End Using
        Return imReturn
    End Function
    ''' <summary>
    ''' Legt einen neuen Datensatz an
    ''' Erforderliche Parameter vorher setzen
    ''' </summary>
    ''' <param name="tblThemeID"></param>
    ''' <returns></returns>
    Public Function AddNew(tblThemeID As Integer) As Boolean
        Dim bReturn As Boolean = False
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeCartTitleGfxID'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Return Nothing in a Boolean function yields False.
                Return Nothing
            End If
            ' Writes only the theme and leaves the instance's ID unchanged, so the new row has to
            ' be loaded by its ID before Save can fill in its picture.
            Using cmd As New SqlClient.SqlCommand("Insert into tblThemeCartTitleGfx (fk_tblThemeID) Values (@fk_tblThemeID)", cn)
                With cmd
                    .Parameters.Add("fk_tblThemeID", SqlDbType.Int)
                    .Parameters("fk_tblThemeID").Value = tblThemeID
                End With
                cmd.ExecuteScalar()
            End Using
            cn.Close()
            bReturn = True
            ' Lets the derived list refresh so that the new row appears.
            RaiseEvent Reload()
        End Using
        Return bReturn
    End Function
    Private Function SaveToDatabase() As Boolean
        Dim bReturn As Boolean = False
        ' Exit Function here returns False, the default of the unassigned function result.
        If _itblThemeCartTitleGfxID = -1 Then Exit Function
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeCartTitleGfxID'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return Nothing
            End If
            ' Overwrites both columns with the current fields, so a ThemeID left at -1 or a
            ' cleared picture is written as it stands.
            Using cmd As New SqlClient.SqlCommand("Update tblThemeCartTitleGfx Set fk_tblThemeID=@fk_tblThemeID,Picture=@Picture where tblThemeCartTitleGfxID=@tblThemeCartTitleGfxID", cn)
                With cmd
                    .Parameters.Add("tblThemeCartTitleGfxID", SqlDbType.Int)
                    .Parameters("tblThemeCartTitleGfxID").Value = _itblThemeCartTitleGfxID
                    .Parameters.Add("fk_tblThemeID", SqlDbType.Int)
                    .Parameters("fk_tblThemeID").Value = _iThemeID
                    .Parameters.Add("Picture", SqlDbType.VarBinary)
                    .Parameters("Picture").Value = _abPicture
                End With
                cmd.ExecuteScalar()
            End Using
            cn.Close()
            bReturn = True
            RaiseEvent Reload()
        End Using
        Return bReturn
    End Function
    Public Function Delete() As Boolean
        Dim bReturn As Boolean = False
        If _itblThemeCartTitleGfxID = -1 Then Exit Function
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsThemeCartTitleGfxID'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return Nothing
            End If
            Using cmd As New SqlClient.SqlCommand("delete from tblThemeCartTitleGfx where tblThemeCartTitleGfxID=@ID", cn)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblThemeCartTitleGfxID
                End With
                cmd.ExecuteScalar()
            End Using
            cn.Close()
            bReturn = True
            ' Reload is raised before ClearMe, so handlers still see the deleted row's ID in this
            ' object while the list no longer contains that row.
            RaiseEvent Reload()
            ClearMe()
        End Using
        Return bReturn
    End Function
    ''' <summary>
    ''' Setzt ThemeTitleGfx Objekt auf gelöscht
    ''' </summary>
    Public Sub ClearPicture()
        ' Array.Resize on Nothing creates a new empty array, so this also works before any picture
        ' has been loaded.
        Array.Resize(_abPicture, 0)
    End Sub
    ''' <summary>
    ''' Setzt alle Werte auf "Null" oder "Ist Sie"
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        _iThemeID = -1
        _itblThemeCartTitleGfxID = -1
        ClearPicture()
    End Sub
    ''' <summary>
    ''' Protected, so only derived classes can handle it; clsThemeCartTitleGfx uses it to refill its
    ''' list.
    ''' </summary>
    Protected Event Reload()
End Class
