' Keeps one row of the tblTyp table in memory (its ID, name and picture bytes) and moves it to and
' from SQL Server, opening a new connection for each operation. Load or Load(id) fills the fields
' and records the ID, and Save and Delete then act on that ID. An ID of -1 marks an instance with
' no row, so Load(), Save and Delete return False without touching the database. AddNew, Save and
' Delete raise Reload after writing, so derived classes can refresh.
Imports System.Data.SqlClient
Imports System.IO

Public Class clsTypBase
    ''' <summary>
    ''' Holds -1 until a load succeeds and again after Delete or Clear; Load(), Save and Delete
    ''' check this value before going to the database.
    ''' </summary>
    Protected _itblTypID As Int32 = -1
    Private _strName As String = ""
    ''' <summary>
    ''' Raw image bytes from the PictureCAD column; Nothing or a zero-length array both count as no
    ''' picture in the Picture property.
    ''' </summary>
    Private _abPicture As Byte()
    ''' <summary>
    ''' Raised after AddNew, Save and Delete complete; being Protected, only this class and derived
    ''' classes can handle it.
    ''' </summary>
    Protected Event Reload()

#Region "Constructor"
    Public Sub New()

    End Sub
#End Region

#Region "Fields"

#Region "Fields Read-Only"
    Public ReadOnly Property TypID As Int32
        Get
            Return _itblTypID
        End Get
    End Property

#End Region


#Region "Fields Read - Write"
    ''' <summary>
    ''' Name
    ''' </summary>
    Public Property Name As String
        Get
            Return _strName

        End Get
        Set(value As String)
            _strName = value
        End Set
    End Property

#Region "Picture"
    Public ReadOnly Property Picture As Image
        Get
            ' Checks for both Nothing and an empty array, because ClearPicture leaves a
            ' zero-length array rather than Nothing.
            If _abPicture Is Nothing OrElse _abPicture.Length = 0 Then
                Return Nothing
            Else
                ' The stream stays open for the lifetime of the image, as GDI+ requires.
                Return Image.FromStream(New MemoryStream(_abPicture))
            End If
        End Get
    End Property

    Public Property PictureBinary As Byte()
        Get
            Return _abPicture
        End Get

        Set(value As Byte())
            _abPicture = value
        End Set
    End Property

#End Region

#End Region

#End Region

#Region "Methods"
    ''' <summary>
    '''     Stores the Typ object state to DB
    ''' </summary>
    ''' <returns>Success / Failure</returns>
    Public Overridable Function Save() As Boolean
        Return SaveToDatabase()
    End Function

    Public Overridable Function Load() As Boolean

        ' Return Nothing in a Boolean function yields False, so an unloaded instance reports
        ' failure without a query.
        If _itblTypID = -1 Then

            Return Nothing
        Else

            Return LoadFromDatabase(_itblTypID)
        End If

    End Function

    ''' <summary>
    ''' Loads any ID regardless of current state; for example, Load(5) sets TypID to 5 only if row 5
    ''' exists.
    ''' </summary>
    Public Overridable Function Load(tblTypID As Int32) As Boolean
        Return LoadFromDatabase(tblTypID)
    End Function

    ''' <summary>
    '''     Fügt einen neuen Typ hinzu
    ''' </summary>
    ''' <param name="Typ">Bezeichnung des Typs</param>
    ''' <returns>Success / Failure</returns>
    Public Function AddNew(Typ As String) As Boolean
        ' Starts as False so an early Exit Function reports failure.
        AddNew = False
        If Typ = "" Then
            Return Nothing
        End If


        ' Inserts only the name column; the new row's ID is not read back, so this instance's
        ' TypID and fields stay as they were.
        Using cn = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsTypBase'")
            cn.Open()
            If Not cn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As SqlCommand = New SqlCommand("Insert into tblTyp (Typ) Values (@Typ)", cn)
                With cmd
                    .Parameters.Add("Typ", SqlDbType.NVarChar)
                    .Parameters.Item("Typ").Value = Typ
                End With
                cmd.ExecuteScalar()
            End Using

            cn.Close()

        End Using

        AddNew = True
        RaiseEvent Reload()
    End Function

    ''' <summary>
    ''' Works only on a loaded instance; after success the instance is reset to ID -1, so a
    ''' following Save returns False.
    ''' </summary>
    Public Function Delete() As Boolean
        Delete = False
        If _itblTypID = -1 Then
            Return Nothing
        End If

        Using cn = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsTypBase'")
            cn.Open()
            If Not cn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As SqlCommand = New SqlCommand("delete from tblTyp where tblTypID=@ID", cn)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters.Item("ID").Value = _itblTypID
                End With
                cmd.ExecuteScalar()
            End Using

            cn.Close()

        End Using

        Delete = True
        ' Reload is raised before ClearMe, so handlers still see the deleted row's ID and name.
        RaiseEvent Reload()

        Call ClearMe()
    End Function


    ''' <summary>
    ''' Löschen des Pictureobjekts
    ''' </summary>
    Public Sub ClearPicture()
        ' On Nothing this creates an empty array; on existing bytes it replaces them with a
        ' zero-length array.
        Array.Resize(_abPicture, 0)
    End Sub

    ''' <summary>
    ''' Lädt den Typ aus der DB
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean
        ' Stays False if the connection check exits or no row is found.
        LoadFromDatabase = False
        Using cn = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsTypBase'")
            cn.Open()
            If Not cn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As SqlCommand = New SqlCommand("SELECT Typ,PictureCAD from tblTyp where tblTypID=@ID", cn)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters.Item("ID").Value = IDLoad
                End With

                Using reader = cmd.ExecuteReader()
                    With reader
                        ' When no row matches, the method returns False and leaves the current ID,
                        ' name and picture untouched.
                        If Not .HasRows Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If

                        .Read()
                        ' Only the first row is read; ToString turns a NULL name into an empty
                        ' string.
                        _strName = .Item("Typ").ToString
                        If IsDBNull(.Item("PictureCAD")) Then
                            ' A NULL picture becomes a zero-length array, which Picture reports as
                            ' no image.
                            Call ClearPicture()
                        Else
                            _abPicture = DirectCast(.Item("PictureCAD"), Byte())

                        End If

                        ' The ID is stored only after the row was read, so a failed load keeps the
                        ' previous ID.
                        _itblTypID = IDLoad

                        .Close()
                    End With
                End Using

            End Using

            cn.Close()
        End Using

        LoadFromDatabase = True
    End Function

    ''' <summary>
    '''     Writes the object to the database
    ''' </summary>
    ''' <returns>True / False</returns>
    Private Function SaveToDatabase() As Boolean
        SaveToDatabase = False
        ' Saving needs a loaded ID because the statement is an UPDATE by tblTypID; new rows come
        ' only from AddNew.
        If _itblTypID = -1 Then
            Return Nothing
        End If

        Using cn = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsTypBase'")
            cn.Open()
            If Not cn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' Writes name and picture back to the row with the stored ID; an ID that no longer
            ' matches a row still returns True.
            Using cmd As SqlCommand = New SqlCommand("Update tblTyp Set Typ=@Typ,PictureCAD=@Picture where tblTypID=@ID", cn)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters.Item("ID").Value = _itblTypID

                    .Parameters.Add("Typ", SqlDbType.NVarChar)
                    .Parameters.Item("Typ").Value = _strName

                    .Parameters.Add("Picture", SqlDbType.VarBinary)
                    ' After ClearPicture this sends an empty binary value rather than NULL.
                    .Parameters.Item("Picture").Value = _abPicture

                End With
                cmd.ExecuteScalar()
            End Using

            cn.Close()
        End Using

        SaveToDatabase = True
        RaiseEvent Reload()
    End Function

    ''' <summary>
    ''' Overridable entry point, so derived classes can extend the reset while ClearMe stays
    ''' private.
    ''' </summary>
    Public Overridable Sub Clear()
        Call ClearMe()
    End Sub

    ''' <summary>
    ''' Restores the not-loaded state: empty name, empty picture and ID -1.
    ''' </summary>
    Private Sub ClearMe()
        _strName = ""
        Me.ClearPicture()
        _itblTypID = -1
    End Sub
#End Region

End Class
