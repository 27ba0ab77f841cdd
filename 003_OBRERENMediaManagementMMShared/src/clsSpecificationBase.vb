' Holds one tblSpezifikation record, its name and CAD picture bytes, and reads, updates, inserts
' and deletes it, opening a new SQL connection for each call. The ID field links these calls: a
' successful load sets it, Save and Delete do nothing while it is -1, and ClearMe resets it to -1.
' AddNew inserts a row but neither loads it nor reads back its ID. Reload is raised once AddNew,
' Save or Delete has written to the database.
Imports System.Data.SqlClient
Imports System.IO

Public Class clsSpecificationBase

    ''' <summary>
    ''' -1 means no record is loaded; it is Protected, so derived classes share it.
    ''' </summary>
    Protected _itblSpezifikationID As Integer = -1
    Private _strName As String = ""
    ''' <summary>
    ''' Raw bytes from PictureCAD. A zero-length array means no picture; the field is Nothing until
    ''' a load or ClearPicture runs.
    ''' </summary>
    Private _abPicture() As Byte

    Protected Event Reload()

    Public ReadOnly Property SpezifikationID As Integer
        Get
            Return _itblSpezifikationID
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a separate Image object from the bytes.
    ''' </summary>
    Public ReadOnly Property Picture As Image
        Get
            If _abPicture Is Nothing OrElse _abPicture.Length = 0 Then Return Nothing
            ' The stream stays open for the lifetime of the returned image, which reads from it.
            Return Image.FromStream(New MemoryStream(_abPicture))
        End Get
    End Property

    Public Property PictureBinary As Byte()
        Get
            ' Returns the field's own array, so changing its contents changes what Save writes.
            Return _abPicture
        End Get
        Set(value As Byte())
            _abPicture = value
        End Set
    End Property

    Public Property Name As String
        Get
            Return _strName
        End Get
        Set(value As String)
            _strName = value
        End Set
    End Property

    Public Sub New()
    End Sub

    Public Overridable Function Save() As Boolean
        Return SaveToDatabase()
    End Function

    ''' <summary>
    ''' Loads current loaded Object
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function Load() As Boolean
        ' With nothing loaded, the function falls through without a Return and so yields False.
        If _itblSpezifikationID = -1 Then
        Else
            Return LoadFromDatabase(_itblSpezifikationID)
        End If
    End Function


    ''' <summary>
    ''' The argument is used as tblSpezifikationID.
    ''' </summary>
    Public Overridable Function Load(tblHerstellerID As Integer) As Boolean
        Return LoadFromDatabase(tblHerstellerID)
    End Function


    ''' <summary>
    ''' Loads data based on type an Id
    ''' </summary>
    ''' <param name="IDLoad"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean
        Using cnn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSpecificationBase'")
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Returning Nothing from a Boolean function yields False.
                Return Nothing
            End If


            Using cmd_read As New SqlCommand("SELECT Spezifikation,PictureCAD from tblSpezifikation where tblSpezifikationID=@ID", cnn)
                With cmd_read
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = IDLoad
                End With
                Using dr As SqlDataReader = cmd_read.ExecuteReader
                    With dr

                        ' Stück keinen Datensatz gefunden -> Hinweis & Rückberung
                        If .HasRows = False Then
                            ' The fields and the ID keep their previous values when no row is
                            ' found.
                            MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If

                        ' Datensatz lesen
                        .Read()

                        ' ToString turns a NULL name into an empty string.
                        _strName = .Item("Spezifikation").ToString

                        ' Bild laden
                        If IsDBNull(.Item("PictureCAD")) Then
                            ' A NULL picture becomes a zero-length array rather than Nothing,
                            ' which the Picture getter treats as no picture.
                            ClearPicture()
                        Else
                            _abPicture = .Item("PictureCAD")
                        End If

                        _itblSpezifikationID = IDLoad

                        .Close()
                    End With
                End Using
            End Using


            cnn.Close()

            Return True
        End Using
    End Function

    ''' <summary>
    ''' Creates new entry at the database
    ''' </summary>
    ''' <param name="Spezifikation"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AddNew(ByVal Spezifikation As String) As Boolean
        ' An empty name is rejected before any connection is opened.
        If Spezifikation = "" Then Return False

        Using cnn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSpecificationBase'")
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Using cmd_add As New SqlCommand("Insert into tblSpezifikation (Spezifikation) Values (@Spezifikation)", cnn)
                With cmd_add
                    .Parameters.Add("Spezifikation", SqlDbType.NVarChar)
                    .Parameters("Spezifikation").Value = Spezifikation
                End With
                ' The new row's ID is not read back, so this object still refers to whatever it
                ' had loaded before.
                cmd_add.ExecuteScalar()
            End Using

            cnn.Close()

            AddNew = True

            RaiseEvent Reload()
        End Using
    End Function

    ''' <summary>
    ''' Saves data of current loaded object
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveToDatabase() As Boolean
        ' Nothing is written until a record has been loaded.
        If _itblSpezifikationID = -1 Then Return False

        Using cnn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSpecificationBase'")
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Using cmd_add As New SqlCommand("Update tblSpezifikation Set Spezifikation=@Spezifikation,PictureCAD=@PictureCAD where tblSpezifikationID=@ID", cnn)
                With cmd_add
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblSpezifikationID
                    .Parameters.Add("Spezifikation", SqlDbType.NVarChar)
                    .Parameters("Spezifikation").Value = _strName
                    .Parameters.Add("PictureCAD", SqlDbType.VarBinary)
                    ' A cleared picture is written as zero-length binary, not as NULL.
                    .Parameters("PictureCAD").Value = _abPicture
                End With
                cmd_add.ExecuteScalar()
            End Using

            cnn.Close()

            SaveToDatabase = True

            RaiseEvent Reload()
        End Using
    End Function

    ''' <summary>
    ''' Deletes current entry from data
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Delete() As Boolean
        If _itblSpezifikationID = -1 Then Return False

        Using cnn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSpecificationBase'")
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Using cmd_delete As New SqlCommand("delete from tblSpezifikation where tblSpezifikationID=@ID", cnn)
                With cmd_delete
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblSpezifikationID
                End With
                cmd_delete.ExecuteScalar()
            End Using

            cnn.Close()

            Delete = True

            ' Reload is raised before ClearMe, so handlers still see the deleted record's ID and
            ' name.
            RaiseEvent Reload()

            ' Aktuell geladene Objekte entladen
            ClearMe()

        End Using
    End Function


    ''' <summary>
    ''' Loads no specific picture for current object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ClearPicture()
        ' Resizing to 0 replaces the field with a new empty array even when it was Nothing, so
        ' Picture then returns Nothing.
        Array.Resize(_abPicture, 0)
    End Sub

    ''' <summary>
    ''' Clears me an sub-Objects
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub Clear()
        ' Derived classes that override Clear reach ClearMe only through MyBase.Clear.
        ClearMe()
    End Sub

    ''' <summary>
    ''' Clears me only
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearMe()
        ' Resetting the ID to -1 makes Save and Delete return False until the next load.
        _strName = ""
        _itblSpezifikationID = -1
        ClearPicture()
    End Sub

End Class
