' Holds one main tool-catalog category row from tblPCMainCategory and moves it between a SQL
' Server database and data-bound or serialized callers. Load(ID) clears the object and then fills
' its fields from one row. Save writes the editable fields back under the loaded ID, AddNew
' inserts a row and returns its new ID without touching this instance, and Delete removes the
' loaded row and then clears the object. Each property setter that stores a value raises
' PropertyChanged, and successful writes raise DataChanged. Database and connection failures are
' reported through ErrorOccurred, and the method returns its failure value instead of throwing.
Imports System.IO
Imports System.Drawing
Imports OBREREN.Global.ToolBox
Imports System.Runtime.Serialization

Namespace ToolCatalog
''' <summary>
''' Serialized under the contract name "Category1" with an empty namespace; only members marked
''' DataMember take part (Name, Id, Created, Modified), so the picture, translation key and schema
''' type are not serialized.
''' </summary>
<DataContract([Namespace]:="", Name:="Category1")>
Public Class clsStep1MainBase
    Implements System.ComponentModel.INotifyPropertyChanged
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Carries the class name, the method name and a German user-facing message, plus the exception
    ''' where there is one; DataChanged is raised only after a successful insert, delete or save.
    ''' </summary>
    Public Event ErrorOccurred(ByVal ErrorArgs As ErrorHandling.ErrorArgs)
    Public Event DataChanged()

    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    Private _strName As String = ""
    ''' <summary>
    ''' -1 means no translation row is linked; ClearMe resets it to -1, and the WS wrapper loads a
    ''' translation only when it differs from -1.
    ''' </summary>
    Protected _ifktblKategorietranslationID As Integer = -1

    <DataMember>
    Public Property Name() As String
        Get
            Return _strName
        End Get
        Set(value As String)
            _strName = value
            NotifyPropertyChanged("Name")
        End Set
    End Property

    Public Property fktblKategorietranslationID() As Integer
        Get
            Return _ifktblKategorietranslationID
        End Get
        Set(value As Integer)
            _ifktblKategorietranslationID = value
            NotifyPropertyChanged("fktblKategorietranslationID")
        End Set
    End Property

    ''' <summary>
    ''' Serialized as "Id" directly into the field, so deserialization bypasses the private setter
    ''' and raises no PropertyChanged; -1 means nothing is loaded, and Save and Delete do nothing
    ''' while it is -1.
    ''' </summary>
    <DataMember(Name:="Id")>
    Private _itblPCMainCategoryID As Integer = -1
    Public ReadOnly Property tblPCMainCategoryID As Integer
        Get
            Return _itblPCMainCategoryID
        End Get
    End Property
    ''' <summary>
    ''' The private setter lets load and clear change the ID and notify under the public property
    ''' name, while outside code sees the ID as read-only.
    ''' </summary>
    Private Property i_tblPCMainCategoryID As Integer
        Get
            Return _itblPCMainCategoryID
        End Get
        Set(value As Integer)
            _itblPCMainCategoryID = value
            NotifyPropertyChanged("tblPCMainCategoryID")
        End Set
    End Property

    ''' <summary>
    ''' Decodes a new Image from abPicture on every read; a null or zero-length array gives Nothing.
    ''' The setter ignores its value, so an image is changed by assigning abPicture.
    ''' </summary>
    Property Picture As Image
        Get
            If IsNothing(_abPicture) Then Return Nothing
            If _abPicture.Length = 0 Then Return Nothing
            Return Image.FromStream(New IO.MemoryStream(_abPicture))
        End Get
        Set(value As Image)
        End Set
    End Property
    Private _abPicture As Byte()
    Public Property abPicture As Byte()
        Get
            Return _abPicture
        End Get
        Set(value As Byte())
            _abPicture = value
            ' Notifies "Picture" rather than "abPicture" so bindings on the decoded image refresh
            ' when the bytes change.
            NotifyPropertyChanged("Picture")
        End Set
    End Property

    <DataMember(Name:="Created")>
    Private _dtCreated As DateTime
    Public ReadOnly Property Created As DateTime
        Get
            Return _dtCreated
        End Get
    End Property
    Private Property i_Created As DateTime
        Get
            Return _dtCreated
        End Get
        Set(value As DateTime)
            _dtCreated = value
            NotifyPropertyChanged("Created")
        End Set
    End Property

    <DataMember(Name:="Modified")>
    Private _dtModified As DateTime
    Public ReadOnly Property Modified As DateTime
        Get
            Return _dtModified
        End Get
    End Property
    Private Property i_Modified As DateTime
        Get
            Return _dtModified
        End Get
        Set(value As DateTime)
            _dtModified = value
            NotifyPropertyChanged("Modified")
        End Set
    End Property

    Private _iSchemaTyp As clsDefinition.CatalogSchema
    Public ReadOnly Property SchemaTyp As clsDefinition.CatalogSchema
        Get
            Return _iSchemaTyp
        End Get
    End Property
    Private Property i_SchemaTyp As clsDefinition.CatalogSchema
        Get
            Return _iSchemaTyp
        End Get
        Set(value As clsDefinition.CatalogSchema)
            _iSchemaTyp = value
            NotifyPropertyChanged("SchemaTyp")
        End Set
    End Property

    ''' <summary>
    ''' Returns the Boolean default False in this class; derived classes can override it.
    ''' </summary>
    Public Overridable Function Load() As Boolean

    End Function

    Public Overridable Function Load(ByVal tblPCMainCategoryID As Integer) As Boolean
        Return LoadFromDatabase(tblPCMainCategoryID)
    End Function

    ''' <summary>
    ''' Returns True only when a row was read without an exception; a missing ID raises
    ''' ErrorOccurred and returns False.
    ''' </summary>
    Private Function LoadFromDatabase(ByVal tblPCMainCategoryID As Integer) As Boolean
        LoadFromDatabase = False
        ' Clearing first means any column that is NULL keeps its reset value. For example, a NULL
        ' Picture leaves abPicture as an empty array, so Picture returns Nothing, and a failed
        ' load leaves the ID at -1.
        Me.ClearMe()

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep1MainBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbCrLf & _
                "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & _
                "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                Using sqlCmd As New SqlClient.SqlCommand("SELECT * from tblPCMainCategory where tblPCMainCategoryID=@ID", Conn)
                    With sqlCmd
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = tblPCMainCategoryID
                    End With

                    Using sqlRD = sqlCmd.ExecuteReader()
                        With sqlRD
                            ' Only the first returned row is read.
                            If Not .HasRows Then
                                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & tblPCMainCategoryID & " gefunden"))
                                Return False
                            End If
                            .Read()
                            If Not IsDBNull(.Item("fk_tblKategorieTranslationID")) Then fktblKategorietranslationID = CInt(.Item("fk_tblKategorieTranslationID"))
                            If Not IsDBNull(.Item("tblPCMainCategoryID")) Then i_tblPCMainCategoryID = CInt(.Item("tblPCMainCategoryID"))
                            If Not IsDBNull(.Item("Name")) Then Name = CStr(.Item("Name"))
                            If Not IsDBNull(.Item("Picture")) Then abPicture = CType(.Item("Picture"), Byte())
                            If Not IsDBNull(.Item("Created")) Then i_Created = CDate(.Item("Created"))
                            If Not IsDBNull(.Item("Modified")) Then i_Modified = CDate(.Item("Modified"))
                            ' The stored integer is cast directly to CatalogSchema.
                            If Not IsDBNull(.Item("SchemaType")) Then i_SchemaTyp = CType(.Item("SchemaType"), clsDefinition.CatalogSchema)
                            .Close()
                        End With
                    End Using
                End Using
                Conn.Close()
            End Using
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "LoadFromDatabase", ex, "Laden fehlgeschlagen."))
            Exit Function
        End Try
        LoadFromDatabase = True
    End Function

    ''' <summary>
    ''' Returns the new row's identity, or -1 when Name is empty or the insert fails; no picture is
    ''' inserted and this instance is not filled, so call Load with the returned ID to work with the
    ''' new row.
    ''' </summary>
    Function AddNew(ByVal Name As String, ByVal tblKategorieTranslationID As Integer, ByVal SchemaType As Integer) As Integer
        AddNew = -1
        If Name = "" Then Exit Function

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "AddNew", "Speichern fehlgeschlagen." & vbCrLf & _
                "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & _
                "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                Using sqlCmd As New SqlClient.SqlCommand("Insert into tblPCMainCategory (Name,fk_tblKategorieTranslationID,SchemaType) Values (@Name,@KTID,@ST);SELECT SCOPE_IDENTITY()", Conn)
                    With sqlCmd
                        .Parameters.Add("Name", SqlDbType.NVarChar)
                        .Parameters("Name").Value = Name
                        .Parameters.Add("KTID", SqlDbType.Int).Value = tblKategorieTranslationID
                        .Parameters.Add("ST", SqlDbType.Int).Value = SchemaType
                    End With

                    ' SCOPE_IDENTITY comes back as a decimal, which CInt turns into the integer
                    ' ID, e.g. 42D becomes 42.
                    AddNew = CInt(sqlCmd.ExecuteScalar)
                End Using

                Conn.Close()
                RaiseEvent DataChanged()
            End Using
        Catch ex As SqlClient.SqlException
            ' SQL Server error 2601 (duplicate key in a unique index) is shown as a duplicate-name
            ' message; any other SQL error gets the generic save message.
            If ex.Number = 2601 Then
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "AddNew", ex, "Speichern fehlgeschlagen." & vbCrLf & _
                                                                     "Ein Datensatz mit identischem Namen existiert bereits."))
            Else
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
        End Try
    End Function

    ''' <summary>
    ''' Returns the row count from ExecuteNonQuery (1 when the row existed, 0 if it was already
    ''' gone), or -1 when nothing is loaded or the delete fails.
    ''' </summary>
    Public Function Delete() As Integer
        Delete = -1
        If _itblPCMainCategoryID = -1 Then Exit Function

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "Delete", "Löschen fehlgeschlagen." & vbCrLf & _
                "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & _
                "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                Using sqlCmd As New SqlClient.SqlCommand("delete from tblPCMainCategory where tblPCMainCategoryID=@ID", Conn)
                    With sqlCmd
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = _itblPCMainCategoryID
                    End With
                    Delete = sqlCmd.ExecuteNonQuery
                End Using

                Conn.Close()
                RaiseEvent DataChanged()
                ' Resets the ID to -1, so a later Delete or Save on this object exits at once.
                ClearMe()
            End Using
        Catch ex As SqlClient.SqlException
            ' SQL Server error 547 (constraint conflict) is reported as the record still being
            ' referenced by another record.
            If ex.Number = 547 Then
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "Delete", ex, "Löschen fehlgeschlagen." & vbCrLf & _
                "Der Datensatz kann nicht gelöscht werden," & vbCrLf & _
                "da er noch in Verbindung mit einem anderen Datensatz steht."))
            Else
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
        End Try

    End Function

    ''' <summary>
    ''' Updates the row with the loaded ID, so it needs a prior successful Load and returns False
    ''' while the ID is -1; Created and Modified are never written.
    ''' </summary>
    Private Function SaveToDatabase(ByVal JustSave As Boolean) As Boolean
        SaveToDatabase = False
        If _itblPCMainCategoryID = -1 Then Exit Function
        Try

            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "SaveToDatabase", "Update fehlgeschlagen." & vbCrLf & _
                "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & _
                "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                Using sqlCmd As New SqlClient.SqlCommand("Update tblPCMainCategory Set Name=@Name,fk_tblKategorieTranslationID=@KTID,Picture=@Picture,SchemaType=@ST where tblPCMainCategoryID=@ID", Conn)
                    With sqlCmd
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = _itblPCMainCategoryID
                        .Parameters.Add("Name", SqlDbType.NVarChar)
                        .Parameters("Name").Value = _strName
                        .Parameters.Add("KTID", SqlDbType.Int).Value = _ifktblKategorietranslationID
                        ' A null array is written as NULL, but the empty array left by ClearMe is
                        ' sent as a zero-length binary value.
                        If IsNothing(_abPicture) Then
                            .Parameters.Add("Picture", SqlDbType.VarBinary).Value = DBNull.Value
                        Else
                            .Parameters.Add("Picture", SqlDbType.VarBinary).Value = _abPicture
                        End If
                        .Parameters.Add("ST", SqlDbType.Int).Value = _iSchemaTyp
                    End With
                    sqlCmd.ExecuteNonQuery()
                End Using
                Conn.Close()

                ' With JustSave set to True the row is still written, but DataChanged listeners
                ' are not notified.
                If Not JustSave Then RaiseEvent DataChanged()

            End Using

        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep1MainBase", "SaveToDatabase", ex, "Update fehlgeschlagen."))
            Exit Function
        End Try
        SaveToDatabase = True
    End Function

    Public Overridable Function Save(Optional JustSave As Boolean = False) As Boolean
        Return SaveToDatabase(JustSave)
    End Function

    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        Name = ""
        ' ReDim to an upper bound of -1 produces an empty array, which Picture treats as having no
        ' image.
        ReDim Preserve abPicture(-1)
        i_Created = Nothing
        i_Modified = Nothing
        ' MachinigCloud is the schema type a cleared object reports.
        i_SchemaTyp = clsDefinition.CatalogSchema.MachinigCloud
        fktblKategorietranslationID = -1
        i_tblPCMainCategoryID = -1
    End Sub

End Class
End Namespace
