Imports System.Data.SqlClient
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace File
    ''' <summary>
    ''' One stored file in a file table (Name, Extension, [File], Hash, GZipCompressed; key column
    ''' &lt;table&gt;ID). Base of the catalogue's tool-file classes, which add their own columns to the same row.
    ''' </summary>
    Public Class FileMaster
        ''' <summary>
        ''' Load returns Loaded after reading a row, NotLoaded when no row has the ID, DBError for a
        ''' SqlException and Failed for any other exception.
        ''' </summary>
        Public Enum LoadReturnType
            Loaded
            NotLoaded
            Failed
            DBError
            UTError
        End Enum

        ''' <summary>
        ''' Load, Add, SaveToDatabase and Delete report failures only through this event and their
        ''' return values, never by throwing.
        ''' </summary>
        Public Event ErrorOccurred(ErrorArgs As ErrorArgs)

        ''' <summary>
        ''' The table name is pasted into the SQL both as the table and as the key-column prefix, so
        ''' table "tblFile" means the key column is "tblFileID".
        ''' </summary>
        Private ReadOnly _strTableName As String
        Private ReadOnly _strConnectionString As String

        ''' <summary>
        ''' -1 means no row is bound. Load sets it only once a row was found, Add sets it from the
        ''' new identity, and SaveToDatabase refuses to run while it is negative.
        ''' </summary>
        Public Property tblFileID As Integer = -1
        Public Property Name As String = ""
        Public Property Extension As String = ""
        Public Property File As Byte()
        Public Property GZipCompressed As Boolean

        Public Sub New(TableName As String, ConnectionString As String)
            _strTableName = TableName
            _strConnectionString = ConnectionString
        End Sub

        ''' <summary>
        ''' The stored content, unpacked when the row is GZip compressed.
        ''' </summary>
        Public ReadOnly Property FileStream As IO.MemoryStream
            Get
                ' Each get builds a new MemoryStream, and a compressed row is unpacked again on
                ' every access.
                If File Is Nothing Then Return Nothing
                If GZipCompressed Then Return New IO.MemoryStream(Functions.FileHelper.UnGZipByte(File))
                Return New IO.MemoryStream(File)
            End Get
        End Property

        Public ReadOnly Property Picture As Image
            Get
                If File Is Nothing Then Return Nothing
                ' The stream is not disposed here, because an Image made by FromStream needs its
                ' stream for as long as the image lives.
                Return Image.FromStream(FileStream)
            End Get
        End Property

        Public Function Load(ID As Integer) As LoadReturnType
            ' Clearing first means that a missing row or a failed load leaves the object empty,
            ' with tblFileID at -1, rather than still holding the previous row.
            Clear()
            Try
                Using con As New SqlConnection(_strConnectionString)
                    con.Open()
                    Using cmd As New SqlCommand("SELECT Name, Extension, [File], GZipCompressed FROM " & _strTableName & " WHERE " & _strTableName & "ID=@ID", con)
                        cmd.Parameters.Add("ID", SqlDbType.Int).Value = ID
                        Using reader As SqlDataReader = cmd.ExecuteReader
                            ' Returning inside the Using blocks still disposes the reader, the
                            ' command and the connection.
                            If Not reader.Read Then Return LoadReturnType.NotLoaded
                            tblFileID = ID
                            ' A DBNull column keeps the default that Clear set: "", Nothing or
                            ' False.
                            If Not IsDBNull(reader("Name")) Then Name = CStr(reader("Name"))
                            If Not IsDBNull(reader("Extension")) Then Extension = CStr(reader("Extension"))
                            If Not IsDBNull(reader("File")) Then File = CType(reader("File"), Byte())
                            If Not IsDBNull(reader("GZipCompressed")) Then GZipCompressed = CBool(reader("GZipCompressed"))
                        End Using
                    End Using
                End Using
            Catch ex As SqlException
                ' SqlException has to be caught before Exception, otherwise database faults would
                ' fall into the general handler and return Failed.
                RaiseEvent ErrorOccurred(New ErrorArgs("FileMaster", "Load", ex))
                Return LoadReturnType.DBError
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("FileMaster", "Load", ex))
                Return LoadReturnType.Failed
            End Try
            Return LoadReturnType.Loaded
        End Function

        ''' <summary>
        ''' Inserts a new row; the bytes are stored as given (Compressed tells whether they are GZip).
        ''' Returns the new ID, or -1.
        ''' </summary>
        Public Function Add(File() As Byte, FileName As String, Extension As String, Compressed As Boolean) As Integer
            Try
                Using con As New SqlConnection(_strConnectionString)
                    con.Open()
                    ' The INSERT and SCOPE_IDENTITY run in one batch, so ExecuteScalar returns the
                    ' identity created by this insert.
                    Using cmd As New SqlCommand("INSERT INTO " & _strTableName & " (Name, Extension, [File], Hash, GZipCompressed, CreatedBy, Created) VALUES (@Name, @Ext, @File, @Hash, @GZip, @User, GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS int)", con)
                        With cmd.Parameters
                            .Add("Name", SqlDbType.NVarChar).Value = FileName
                            .Add("Ext", SqlDbType.NVarChar).Value = Extension
                            .Add("File", SqlDbType.VarBinary).Value = File
                            ' The hash is taken over the bytes exactly as they are stored, so
                            ' compressed content is hashed in its compressed form.
                            .Add("Hash", SqlDbType.NVarChar).Value = Functions.FileHelper.GenMD5Hash(File)
                            .Add("GZip", SqlDbType.Bit).Value = Compressed
                            .Add("User", SqlDbType.NVarChar).Value = Environment.UserName
                        End With
                        tblFileID = CInt(cmd.ExecuteScalar)
                    End Using
                End Using
                ' The in-memory fields change only after the insert succeeded; if an exception
                ' occurs, tblFileID keeps its previous value.
                Me.Name = FileName
                Me.Extension = Extension
                Me.File = File
                GZipCompressed = Compressed
                Return tblFileID
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("FileMaster", "Add", ex))
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Writes Name, Extension and content back to the loaded row.
        ''' </summary>
        Public Function SaveToDatabase() As Boolean
            If tblFileID < 0 Then Return False
            Try
                Using con As New SqlConnection(_strConnectionString)
                    con.Open()
                    ' GZipCompressed is not written, so File must be in the same form, packed or
                    ' unpacked, as the flag already stored in the row.
                    Using cmd As New SqlCommand("UPDATE " & _strTableName & " SET Name=@Name, Extension=@Ext, [File]=@File, Hash=@Hash, ModifiedBy=@User, Modified=GETDATE() WHERE " & _strTableName & "ID=@ID", con)
                        With cmd.Parameters
                            .Add("Name", SqlDbType.NVarChar).Value = Name
                            .Add("Ext", SqlDbType.NVarChar).Value = Extension
                            .Add("File", SqlDbType.VarBinary).Value = File
                            .Add("Hash", SqlDbType.NVarChar).Value = Functions.FileHelper.GenMD5Hash(File)
                            .Add("User", SqlDbType.NVarChar).Value = Environment.UserName
                            .Add("ID", SqlDbType.Int).Value = tblFileID
                        End With
                        ' If no row with tblFileID exists, this returns False without raising
                        ' ErrorOccurred.
                        Return cmd.ExecuteNonQuery > 0
                    End Using
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("FileMaster", "SaveToDatabase", ex))
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Delete works on the ID it is given and neither checks nor clears tblFileID, so the
        ''' object keeps its loaded data after deleting its own row.
        ''' </summary>
        Public Function Delete(ID As Integer) As Boolean
            Try
                Using con As New SqlConnection(_strConnectionString)
                    con.Open()
                    Using cmd As New SqlCommand("DELETE FROM " & _strTableName & " WHERE " & _strTableName & "ID=@ID", con)
                        cmd.Parameters.Add("ID", SqlDbType.Int).Value = ID
                        ' True once the delete ran: clsTool.UpdateFromFileBuffer deletes a drawing's buffer row
                        ' before taking it over and counts it by this second call.
                        cmd.ExecuteNonQuery()
                        Return True
                    End Using
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("FileMaster", "Delete", ex))
                Return False
            End Try
        End Function

        ''' <summary>
        ''' This gives the same state as a new instance; the table name and connection string are
        ''' kept.
        ''' </summary>
        Public Sub Clear()
            tblFileID = -1
            Name = ""
            Extension = ""
            File = Nothing
            GZipCompressed = False
        End Sub
    End Class
End Namespace
