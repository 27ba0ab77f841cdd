' Holds one row of table tblPCS3Step3 as a bindable object. Load by ID fills every property from
' the row, Save writes them back with an UPDATE, AddNew inserts a minimal row and returns its new
' identity, and Delete removes the row with the current ID. Every property setter raises
' PropertyChanged, so loading or clearing refreshes bound views field by field. Integer key fields
' use -1 as the "no value" marker: ClearMe sets it, loading keeps it for NULL columns, and saving
' turns any negative key back into NULL. Database errors are caught and reported through
' ErrorOccurred, together with a False or -1 result, and DataChanged follows each successful
' insert, update or delete.
Imports System.Runtime.Serialization
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports OBREREN.Global.ToolBox

Namespace ToolCatalogS3
''' <summary>
''' The serialized contract uses the name Category4 with an empty namespace. Only Name, Id,
''' Category3Id, Created and Modified are data members. The picture, the translation keys and the
''' STS texts are not part of the serialized form.
''' </summary>
<DataContract(Namespace:="", Name:="Category4")>
Public Class clsStep3MainBase
    Implements ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Raised by every setter in this class, including the private ones used by loading and
    ''' deserialization, so bound controls follow each field as it is filled.
    ''' </summary>
    Public Event PropertyChanged As ComponentModel.PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Does not compare old and new values, so assigning an unchanged value still notifies. The
    ''' name passed must match the public property that bindings watch. For example, the abPicture
    ''' setter reports "Picture" because that is the property a view displays.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Carries the class name, the method name, a user-facing message and, where one was caught,
    ''' the exception. Methods raise it in place of throwing and then return their failure value.
    ''' </summary>
    Public Event ErrorOccurred(ByVal ErrorArgs As ErrorHandling.ErrorArgs)
    ''' <summary>
    ''' Raised only after an insert, update or delete has completed on the server. Load and Clear do
    ''' not raise it.
    ''' </summary>
    Public Event DataChanged()

    ''' <summary>
    ''' Starts empty and is reset to empty by ClearMe. AddNew refuses an empty name.
    ''' </summary>
    Private _strName As String = ""
    ''' <summary>
    ''' Serialized under its own name, Name.
    ''' </summary>
    <DataMember>
    Public Property Name As String
        Get
            Return _strName
        End Get
        Set(value As String)
            _strName = value
            NotifyPropertyChanged("Name")
        End Set
    End Property

    ''' <summary>
    ''' -1 means no parent row. The field is Protected, so derived classes can set it directly
    ''' without raising PropertyChanged.
    ''' </summary>
    Protected _ifk_tblPCS3Step2ID As Integer = -1
    ''' <summary>
    ''' Read-only to callers. It changes only through the private data-member property below, during
    ''' load, clear or deserialization.
    ''' </summary>
    Public ReadOnly Property fk_tblPCS3Step2ID As Integer
        Get
            Return _ifk_tblPCS3Step2ID
        End Get
    End Property
    ''' <summary>
    ''' The private setter lets the data contract serializer and LoadFromDatabase assign the value
    ''' while callers cannot. It is serialized as Category3Id and notifies under the public name
    ''' fk_tblPCS3Step2ID.
    ''' </summary>
    <DataMember(Name:="Category3Id")> Private Property i_fk_tblPCS3Step2ID As Integer
        Get
            Return _ifk_tblPCS3Step2ID
        End Get
        Set(value As Integer)
            _ifk_tblPCS3Step2ID = value
            NotifyPropertyChanged("fk_tblPCS3Step2ID")
        End Set
    End Property

    ''' <summary>
    ''' Raw image bytes as read from or written to the Picture column. Nothing means no picture.
    ''' </summary>
    Private _abPicture As Byte()
    ''' <summary>
    ''' Decodes the bytes into a new Image on every read, so each call returns a separate object for
    ''' the caller to manage.
    ''' </summary>
    Public ReadOnly Property Picture As Image
        Get
            ' Nothing and a zero-length array both yield Nothing, so Image.FromStream is never
            ' asked to decode an empty buffer.
            If IsNothing(_abPicture) Then Return Nothing
            If _abPicture.Length = 0 Then Return Nothing
            ' The stream must stay open for the lifetime of the returned Image, so it is not
            ' disposed here. A MemoryStream holds no unmanaged resources.
            Return Image.FromStream(New IO.MemoryStream(_abPicture))
        End Get
    End Property
    ''' <summary>
    ''' The only way to change the picture. Setting it notifies "Picture", which makes a bound image
    ''' re-read and re-decode the bytes.
    ''' </summary>
    Public Property abPicture As Byte()
        Get
            Return _abPicture
        End Get
        Set(value As Byte())
            _abPicture = value
            NotifyPropertyChanged("Picture")
        End Set
    End Property

    ''' <summary>
    ''' Filled only from the database or by deserialization. SaveToDatabase does not write the
    ''' Created column, so changes here never reach the table.
    ''' </summary>
    Private _dtCreated As DateTime
    Public ReadOnly Property Created As DateTime
        Get
            Return _dtCreated
        End Get
    End Property
    ''' <summary>
    ''' The private setter lets the serializer and the loader set a value that is read-only to
    ''' callers. It is serialized as Created.
    ''' </summary>
    <DataMember(Name:="Created")> Private Property i_Created As DateTime
        Get
            Return _dtCreated
        End Get
        Set(value As DateTime)
            _dtCreated = value
            NotifyPropertyChanged("Created")
        End Set
    End Property

    ''' <summary>
    ''' Like Created, it is read and serialized but not written by SaveToDatabase.
    ''' </summary>
    Private _dtModified As DateTime
    Public ReadOnly Property Modified As DateTime
        Get
            Return _dtModified
        End Get
    End Property
    ''' <summary>
    ''' Serialized as Modified. The private setter keeps the public property read-only.
    ''' </summary>
    <DataMember(Name:="Modified")> Private Property i_Modified As DateTime
        Get
            Return _dtModified
        End Get
        Set(value As DateTime)
            _dtModified = value
            NotifyPropertyChanged("Modified")
        End Set
    End Property

    ''' <summary>
    ''' Primary key of the loaded row, with -1 meaning nothing is loaded. SaveToDatabase and Delete
    ''' do nothing while it is -1, and ClearMe puts it back to -1.
    ''' </summary>
    Protected _itblPCS3Step3ID As Integer = -1
    Public ReadOnly Property tblPCS3Step3ID As Integer
        Get
            Return _itblPCS3Step3ID
        End Get
    End Property
    ''' <summary>
    ''' Serialized as Id. The private setter is how LoadFromDatabase, ClearMe and the serializer
    ''' assign the key.
    ''' </summary>
    <DataMember(Name:="Id")> Private Property i_tblPCS3Step3ID As Integer
        Get
            Return _itblPCS3Step3ID
        End Get
        Set(value As Integer)
            _itblPCS3Step3ID = value
            NotifyPropertyChanged("tblPCS3Step3ID")
        End Set
    End Property

    ''' <summary>
    ''' -1 means no linked translation. Any negative value is written to the database as NULL, and a
    ''' NULL column leaves -1 in place on load.
    ''' </summary>
    Protected _ifk_tblDocumentTranslationID As Integer = -1
    Public Property fk_tblDocumentTranslationID As Integer
        Get
            Return _ifk_tblDocumentTranslationID
        End Get
        Set(value As Integer)
            _ifk_tblDocumentTranslationID = value
            NotifyPropertyChanged("fk_tblDocumentTranslationID")
        End Set
    End Property

    ''' <summary>
    ''' Same -1 / NULL convention as the other translation keys. It is only written by
    ''' SaveToDatabase, not by AddNew.
    ''' </summary>
    Protected _ifk_tblCommentTranslationID As Integer = -1
    Public Property fk_tblCommentTranslationID As Integer
        Get
            Return _ifk_tblCommentTranslationID
        End Get
        Set(value As Integer)
            _ifk_tblCommentTranslationID = value
            NotifyPropertyChanged("fk_tblCommentTranslationID")
        End Set
    End Property

    ''' <summary>
    ''' Same -1 / NULL convention as the other translation keys.
    ''' </summary>
    Protected _ifk_tblDocumentTranslation2ID As Integer = -1
    Public Property fk_tblDocumentTranslation2ID As Integer
        Get
            Return _ifk_tblDocumentTranslation2ID
        End Get
        Set(value As Integer)
            _ifk_tblDocumentTranslation2ID = value
            NotifyPropertyChanged("fk_tblDocumentTranslation2ID")
        End Set
    End Property

    ''' <summary>
    ''' Same -1 / NULL convention as the other translation keys.
    ''' </summary>
    Protected _ifk_tblCommentTranslation2ID As Integer = -1
    Public Property fk_tblCommentTranslation2ID As Integer
        Get
            Return _ifk_tblCommentTranslation2ID
        End Get
        Set(value As Integer)
            _ifk_tblCommentTranslation2ID = value
            NotifyPropertyChanged("fk_tblCommentTranslation2ID")
        End Set
    End Property


#Region "Textsstrings - used for print a.s.o."
    ''' <summary>
    ''' Twenty pairs of string properties, STSn and STSnText for n from 1 to 20, each starting as an
    ''' empty string. Each pair maps one-to-one to the same-named columns. A NULL column leaves the
    ''' empty string in place on load, and SaveToDatabase writes the string back as it stands, so a
    ''' NULL column becomes an empty string after one load and save.
    ''' </summary>
    Private _strSTS1 As String = ""
    ''' <summary>
    ''' Setting it notifies under "STS1". The same holds for every property in this region, each
    ''' under its own name.
    ''' </summary>
    Public Property STS1 As String
        Get
            Return _strSTS1
        End Get
        Set(value As String)
            _strSTS1 = value
            NotifyPropertyChanged("STS1")
        End Set
    End Property
    Private _strSTS2 As String = ""
    Public Property STS2 As String
        Get
            Return _strSTS2
        End Get
        Set(value As String)
            _strSTS2 = value
            NotifyPropertyChanged("STS2")
        End Set
    End Property
    Private _strSTS1Text As String = ""
    Public Property STS1Text As String
        Get
            Return _strSTS1Text
        End Get
        Set(value As String)
            _strSTS1Text = value
            NotifyPropertyChanged("STS1Text")
        End Set
    End Property
    Private _strSTS2Text As String = ""
    Public Property STS2Text As String
        Get
            Return _strSTS2Text
        End Get
        Set(value As String)
            _strSTS2Text = value
            NotifyPropertyChanged("STS2Text")
        End Set
    End Property
    Private _strSTS3 As String = ""
    Public Property STS3 As String
        Get
            Return _strSTS3
        End Get
        Set(value As String)
            _strSTS3 = value
            NotifyPropertyChanged("STS3")
        End Set
    End Property
    Private _strSTS3Text As String = ""
    Public Property STS3Text As String
        Get
            Return _strSTS3Text
        End Get
        Set(value As String)
            _strSTS3Text = value
            NotifyPropertyChanged("STS3Text")
        End Set
    End Property
    Private _strSTS4 As String = ""
    Public Property STS4 As String
        Get
            Return _strSTS4
        End Get
        Set(value As String)
            _strSTS4 = value
            NotifyPropertyChanged("STS4")
        End Set
    End Property
    Private _strSTS4Text As String = ""
    Public Property STS4Text As String
        Get
            Return _strSTS4Text
        End Get
        Set(value As String)
            _strSTS4Text = value
            NotifyPropertyChanged("STS4Text")
        End Set
    End Property

    Private _strSTS5 As String = ""
    Public Property STS5 As String
        Get
            Return _strSTS5
        End Get
        Set(value As String)
            _strSTS5 = value
            NotifyPropertyChanged("STS5")
        End Set
    End Property
    Private _strSTS5Text As String = ""
    Public Property STS5Text As String
        Get
            Return _strSTS5Text
        End Get
        Set(value As String)
            _strSTS5Text = value
            NotifyPropertyChanged("STS5Text")
        End Set
    End Property

    Private _strSTS6 As String = ""
    Public Property STS6 As String
        Get
            Return _strSTS6
        End Get
        Set(value As String)
            _strSTS6 = value
            NotifyPropertyChanged("STS6")
        End Set
    End Property
    Private _strSTS6Text As String = ""
    Public Property STS6Text As String
        Get
            Return _strSTS6Text
        End Get
        Set(value As String)
            _strSTS6Text = value
            NotifyPropertyChanged("STS6Text")
        End Set
    End Property
    Private _strSTS7 As String = ""
    Public Property STS7 As String
        Get
            Return _strSTS7
        End Get
        Set(value As String)
            _strSTS7 = value
            NotifyPropertyChanged("STS7")
        End Set
    End Property
    Private _strSTS7Text As String = ""
    Public Property STS7Text As String
        Get
            Return _strSTS7Text
        End Get
        Set(value As String)
            _strSTS7Text = value
            NotifyPropertyChanged("STS7Text")
        End Set
    End Property
    Private _strSTS8 As String = ""
    Public Property STS8 As String
        Get
            Return _strSTS8
        End Get
        Set(value As String)
            _strSTS8 = value
            NotifyPropertyChanged("STS8")
        End Set
    End Property
    Private _strSTS8Text As String = ""
    Public Property STS8Text As String
        Get
            Return _strSTS8Text
        End Get
        Set(value As String)
            _strSTS8Text = value
            NotifyPropertyChanged("STS8Text")
        End Set
    End Property
    Private _strSTS9 As String = ""
    Public Property STS9 As String
        Get
            Return _strSTS9
        End Get
        Set(value As String)
            _strSTS9 = value
            NotifyPropertyChanged("STS9")
        End Set
    End Property
    Private _strSTS9Text As String = ""
    Public Property STS9Text As String
        Get
            Return _strSTS9Text
        End Get
        Set(value As String)
            _strSTS9Text = value
            NotifyPropertyChanged("STS9Text")
        End Set
    End Property
    Private _strSTS10 As String = ""
    Public Property STS10 As String
        Get
            Return _strSTS10
        End Get
        Set(value As String)
            _strSTS10 = value
            NotifyPropertyChanged("STS10")
        End Set
    End Property
    Private _strSTS10Text As String = ""
    Public Property STS10Text As String
        Get
            Return _strSTS10Text
        End Get
        Set(value As String)
            _strSTS10Text = value
            NotifyPropertyChanged("STS10Text")
        End Set
    End Property

    Private _strSTS11 As String = ""
    Public Property STS11 As String
        Get
            Return _strSTS11
        End Get
        Set(value As String)
            _strSTS11 = value
            NotifyPropertyChanged("STS11")
        End Set
    End Property
    Private _strSTS11Text As String = ""
    Public Property STS11Text As String
        Get
            Return _strSTS11Text
        End Get
        Set(value As String)
            _strSTS11Text = value
            NotifyPropertyChanged("STS11Text")
        End Set
    End Property
    Private _strSTS12 As String = ""
    Public Property STS12 As String
        Get
            Return _strSTS12
        End Get
        Set(value As String)
            _strSTS12 = value
            NotifyPropertyChanged("STS12")
        End Set
    End Property
    Private _strSTS12Text As String = ""
    Public Property STS12Text As String
        Get
            Return _strSTS12Text
        End Get
        Set(value As String)
            _strSTS12Text = value
            NotifyPropertyChanged("STS12Text")
        End Set
    End Property
    Private _strSTS13 As String = ""
    Public Property STS13 As String
        Get
            Return _strSTS13
        End Get
        Set(value As String)
            _strSTS13 = value
            NotifyPropertyChanged("STS13")
        End Set
    End Property
    Private _strSTS13Text As String = ""
    Public Property STS13Text As String
        Get
            Return _strSTS13Text
        End Get
        Set(value As String)
            _strSTS13Text = value
            NotifyPropertyChanged("STS13Text")
        End Set
    End Property
    Private _strSTS14 As String = ""
    Public Property STS14 As String
        Get
            Return _strSTS14
        End Get
        Set(value As String)
            _strSTS14 = value
            NotifyPropertyChanged("STS14")
        End Set
    End Property
    Private _strSTS14Text As String = ""
    Public Property STS14Text As String
        Get
            Return _strSTS14Text
        End Get
        Set(value As String)
            _strSTS14Text = value
            NotifyPropertyChanged("STS14Text")
        End Set
    End Property
    Private _strSTS15 As String = ""
    Public Property STS15 As String
        Get
            Return _strSTS15
        End Get
        Set(value As String)
            _strSTS15 = value
            NotifyPropertyChanged("STS15")
        End Set
    End Property
    Private _strSTS15Text As String = ""
    Public Property STS15Text As String
        Get
            Return _strSTS15Text
        End Get
        Set(value As String)
            _strSTS15Text = value
            NotifyPropertyChanged("STS15Text")
        End Set
    End Property

    Private _strSTS16 As String = ""
    Public Property STS16 As String
        Get
            Return _strSTS16
        End Get
        Set(value As String)
            _strSTS16 = value
            NotifyPropertyChanged("STS16")
        End Set
    End Property
    Private _strSTS16Text As String = ""
    Public Property STS16Text As String
        Get
            Return _strSTS16Text
        End Get
        Set(value As String)
            _strSTS16Text = value
            NotifyPropertyChanged("STS16Text")
        End Set
    End Property
    Private _strSTS17 As String = ""
    Public Property STS17 As String
        Get
            Return _strSTS17
        End Get
        Set(value As String)
            _strSTS17 = value
            NotifyPropertyChanged("STS17")
        End Set
    End Property
    Private _strSTS17Text As String = ""
    Public Property STS17Text As String
        Get
            Return _strSTS17Text
        End Get
        Set(value As String)
            _strSTS17Text = value
            NotifyPropertyChanged("STS17Text")
        End Set
    End Property
    Private _strSTS18 As String = ""
    Public Property STS18 As String
        Get
            Return _strSTS18
        End Get
        Set(value As String)
            _strSTS18 = value
            NotifyPropertyChanged("STS18")
        End Set
    End Property
    Private _strSTS18Text As String = ""
    Public Property STS18Text As String
        Get
            Return _strSTS18Text
        End Get
        Set(value As String)
            _strSTS18Text = value
            NotifyPropertyChanged("STS18Text")
        End Set
    End Property
    Private _strSTS19 As String = ""
    Public Property STS19 As String
        Get
            Return _strSTS19
        End Get
        Set(value As String)
            _strSTS19 = value
            NotifyPropertyChanged("STS19")
        End Set
    End Property
    Private _strSTS19Text As String = ""
    Public Property STS19Text As String
        Get
            Return _strSTS19Text
        End Get
        Set(value As String)
            _strSTS19Text = value
            NotifyPropertyChanged("STS19Text")
        End Set
    End Property
    Private _strSTS20 As String = ""
    Public Property STS20 As String
        Get
            Return _strSTS20
        End Get
        Set(value As String)
            _strSTS20 = value
            NotifyPropertyChanged("STS20")
        End Set
    End Property
    Private _strSTS20Text As String = ""
    Public Property STS20Text As String
        Get
            Return _strSTS20Text
        End Get
        Set(value As String)
            _strSTS20Text = value
            NotifyPropertyChanged("STS20Text")
        End Set
    End Property

#End Region


#Region "Load"
    Public Overridable Function Load() As Boolean
    End Function


    ''' <summary>
    ''' Overridable entry point that loads by key. It returns True only when the row was found and
    ''' every column was read without an exception.
    ''' </summary>
    Public Overridable Function Load(ByVal tblPCS3Step3ID As Integer) As Boolean
        Return LoadFromDatabase(tblPCS3Step3ID)
    End Function

    ''' <summary>
    ''' Runs in this order: reset all fields, open a connection, select the single row by key, then
    ''' copy each column into its property. Any failure is reported through ErrorOccurred and the
    ''' method returns False.
    ''' </summary>
    Private Function LoadFromDatabase(ByVal tblPCS3Step3ID As Integer) As Boolean
        Dim bSuccessful As Boolean = False

        ' Clearing first means that a column which is NULL in this row keeps the default (-1, ""
        ' or Nothing) instead of a value left over from a previously loaded row. It also means a
        ' failed load leaves the object cleared rather than holding the old record.
        ClearMe()
        Try
            ' The connection string comes from the application settings, and an Application Name
            ' is appended so the client shows under that name on the server.
            Using oVDBConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep3MainBase'")
                oVDBConnection.Open()
                ' Reached only if Open returns without throwing but the connection is not open.
                ' Exit Function then returns the Boolean default, False.
                If Not oVDBConnection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbCrLf &
                                                                               "Es konnte keine Verbindung aufgebaut werden." & vbCrLf &
                                                                               "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                ' The key is sent as an Int parameter rather than concatenated into the SQL text.
                Using cmdCom As SqlCommand = New SqlCommand("SELECT * from tblPCS3Step3 where tblPCS3Step3ID=@ID", oVDBConnection)
                    With cmdCom
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = tblPCS3Step3ID
                    End With
                    Using oSQLDataReader As SqlDataReader = cmdCom.ExecuteReader
                        With oSQLDataReader
                            ' An ID with no matching row is reported with that ID in the message,
                            ' and the method returns False. The Using blocks still dispose the
                            ' reader and the connection.
                            If Not .HasRows Then
                                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & tblPCS3Step3ID & " gefunden"))
                                Return False
                            End If

                            ' Only the first row is read, since the key identifies at most one
                            ' row.
                            .Read()
                            ' Goes through the private setter so the read-only public property is
                            ' both set and announced to bindings.
                            i_tblPCS3Step3ID = .Item("tblPCS3Step3ID")
                            ' Name and the key are assigned without a DBNull check, unlike every
                            ' column below. A NULL Name would fail the conversion and end up in
                            ' the Catch block.
                            Name = .Item("Name")

                            ' The Picture column is cast straight to a byte array and handed to
                            ' abPicture, which notifies "Picture".
                            If Not IsDBNull(.Item("Picture")) Then abPicture = CType(.Item("Picture"), Byte())
                            If Not IsDBNull(.Item("Created")) Then i_Created = .Item("Created")
                            If Not IsDBNull(.Item("Modified")) Then i_Modified = .Item("Modified")
                            If Not IsDBNull(.Item("fk_tblCommentTranslation2ID")) Then fk_tblCommentTranslation2ID = .Item("fk_tblCommentTranslation2ID")
                            If Not IsDBNull(.Item("fk_tblCommentTranslationID")) Then fk_tblCommentTranslationID = .Item("fk_tblCommentTranslationID")
                            If Not IsDBNull(.Item("fk_tblDocumentTranslation2ID")) Then fk_tblDocumentTranslation2ID = .Item("fk_tblDocumentTranslation2ID")
                            If Not IsDBNull(.Item("fk_tblDocumentTranslationID")) Then fk_tblDocumentTranslationID = .Item("fk_tblDocumentTranslationID")
                            ' Uses the private setter because the public parent key is read-only.
                            If Not IsDBNull(.Item("fk_tblPCS3Step2ID")) Then i_fk_tblPCS3Step2ID = .Item("fk_tblPCS3Step2ID")
                            ' Each STS column that is NULL is skipped, so its property keeps the
                            ' empty string set by ClearMe.
                            If Not IsDBNull(.Item("STS1")) Then STS1 = .Item("STS1")
                            If Not IsDBNull(.Item("STS1Text")) Then STS1Text = .Item("STS1Text")
                            If Not IsDBNull(.Item("STS2")) Then STS2 = .Item("STS2")
                            If Not IsDBNull(.Item("STS2Text")) Then STS2Text = .Item("STS2Text")
                            If Not IsDBNull(.Item("STS3")) Then STS3 = .Item("STS3")
                            If Not IsDBNull(.Item("STS3Text")) Then STS3Text = .Item("STS3Text")
                            If Not IsDBNull(.Item("STS4")) Then STS4 = .Item("STS4")
                            If Not IsDBNull(.Item("STS4Text")) Then STS4Text = .Item("STS4Text")
                            If Not IsDBNull(.Item("STS5")) Then STS5 = .Item("STS5")
                            If Not IsDBNull(.Item("STS5Text")) Then STS5Text = .Item("STS5Text")
                            If Not IsDBNull(.Item("STS6")) Then STS6 = .Item("STS6")
                            If Not IsDBNull(.Item("STS6Text")) Then STS6Text = .Item("STS6Text")
                            If Not IsDBNull(.Item("STS7")) Then STS7 = .Item("STS7")
                            If Not IsDBNull(.Item("STS7Text")) Then STS7Text = .Item("STS7Text")
                            If Not IsDBNull(.Item("STS8")) Then STS8 = .Item("STS8")
                            If Not IsDBNull(.Item("STS8Text")) Then STS8Text = .Item("STS8Text")
                            If Not IsDBNull(.Item("STS9")) Then STS9 = .Item("STS9")
                            If Not IsDBNull(.Item("STS9Text")) Then STS9Text = .Item("STS9Text")
                            If Not IsDBNull(.Item("STS10")) Then STS10 = .Item("STS10")
                            If Not IsDBNull(.Item("STS10Text")) Then STS10Text = .Item("STS10Text")

                            If Not IsDBNull(.Item("STS11")) Then STS11 = .Item("STS11")
                            If Not IsDBNull(.Item("STS11Text")) Then STS11Text = .Item("STS11Text")
                            If Not IsDBNull(.Item("STS12")) Then STS12 = .Item("STS12")
                            If Not IsDBNull(.Item("STS12Text")) Then STS12Text = .Item("STS12Text")
                            If Not IsDBNull(.Item("STS13")) Then STS13 = .Item("STS13")
                            If Not IsDBNull(.Item("STS13Text")) Then STS13Text = .Item("STS13Text")
                            If Not IsDBNull(.Item("STS14")) Then STS14 = .Item("STS14")
                            If Not IsDBNull(.Item("STS14Text")) Then STS14Text = .Item("STS14Text")
                            If Not IsDBNull(.Item("STS15")) Then STS15 = .Item("STS15")
                            If Not IsDBNull(.Item("STS15Text")) Then STS15Text = .Item("STS15Text")

                            If Not IsDBNull(.Item("STS16")) Then STS16 = .Item("STS16")
                            If Not IsDBNull(.Item("STS16Text")) Then STS16Text = .Item("STS16Text")
                            If Not IsDBNull(.Item("STS17")) Then STS17 = .Item("STS17")
                            If Not IsDBNull(.Item("STS17Text")) Then STS17Text = .Item("STS17Text")
                            If Not IsDBNull(.Item("STS18")) Then STS18 = .Item("STS18")
                            If Not IsDBNull(.Item("STS18Text")) Then STS18Text = .Item("STS18Text")
                            If Not IsDBNull(.Item("STS19")) Then STS19 = .Item("STS19")
                            If Not IsDBNull(.Item("STS19Text")) Then STS19Text = .Item("STS19Text")
                            If Not IsDBNull(.Item("STS20")) Then STS20 = .Item("STS20")
                            If Not IsDBNull(.Item("STS20Text")) Then STS20Text = .Item("STS20Text")

                            .Close()
                        End With
                    End Using
                End Using
                oVDBConnection.Close()
            End Using
        Catch ex As Exception
            ' Any exception here, including a failed conversion of one column, leaves the
            ' properties assigned so far with their new values and the rest at their cleared
            ' defaults. The method then returns False.
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "LoadFromDatabase", ex, "Laden fehlgeschlagen."))
            Exit Function
        End Try
        ' Reached only when every step inside the Try block completed.
        bSuccessful = True
        Return bSuccessful
    End Function
#End Region


#Region "CRUD"

#Region "Editis"
    ''' <summary>
    ''' Inserts a row with only a name, a parent key and a document translation key, and returns the
    ''' new identity, or -1 on refusal or failure. This instance is not changed; to work with the
    ''' new row, pass the returned ID to Load.
    ''' </summary>
    Public Overloads Function AddNew(ByVal Name As String, ByVal tblPCS3Step2ID As Integer, ByVal fk_tblDocumentTransalationID As Integer) As Integer
        Dim iNewID As Integer = -1

        ' VB string equality treats Nothing as equal to "", so both an empty and a missing name
        ' return -1 without touching the database.
        If Name = "" Then Return iNewID

        Try
            ' Same settings-based connection string as the other methods, with an Application Name
            ' appended.
            Using oVDBConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsVendorBase'")
                oVDBConnection.Open()
                ' A connection that opens without error but is not in the Open state is reported,
                ' and -1 is returned.
                If Not oVDBConnection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "AddNew", "Speichern fehlgeschlagen." & vbCrLf &
                                                                               "Es konnte keine Verbindung aufgebaut werden." & vbCrLf &
                                                                               "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Return iNewID
                End If

                ' SCOPE_IDENTITY runs in the same batch as the INSERT. It returns the identity
                ' created by this statement's scope, not one produced by a trigger on another
                ' table.
                Using oSQLCommand As SqlCommand = New SqlCommand("Insert into tblPCS3Step3 (Name,fk_tblPCS3Step2ID,fk_tblDocumentTranslationID) Values (@Name,@S3Step2ID,@DOCTID);SELECT SCOPE_IDENTITY()", oVDBConnection)
                    With oSQLCommand
                        .Parameters.Add("Name", SqlDbType.NVarChar).Value = Name
                        .Parameters.Add("S3Step2ID", SqlDbType.Int).Value = tblPCS3Step2ID
                        ' Both keys are sent exactly as given. A -1 passed here is stored as -1;
                        ' this method has no mapping from negative values to NULL.
                        .Parameters.Add("DOCTID", SqlDbType.Int).Value = fk_tblDocumentTransalationID
                        ' The identity comes back as a numeric scalar and is converted implicitly
                        ' to Integer. Every column not named in the INSERT takes its database
                        ' default.
                        iNewID = .ExecuteScalar()
                    End With
                End Using

                oVDBConnection.Close()
                ' Raised only after the insert succeeded. The connection is already closed at this
                ' point.
                RaiseEvent DataChanged()
            End Using
        Catch ex As SqlException
            ' SQL Server error 2601 is a duplicate key in a unique index. Here it is reported as a
            ' record with the same name already existing; all other SQL errors get the generic
            ' message.
            If ex.Number = 2601 Then
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "AddNew", ex, "Speichern fehlgeschlagen." & vbCrLf & "Ein Datensatz mit identischem Namen existiert bereits."))
            Else
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
        End Try
        ' Still -1 if any step failed, because iNewID is assigned only by the successful
        ' ExecuteScalar.
        Return iNewID
    End Function

    ''' <summary>
    ''' Overwrites every listed column of the loaded row with the in-memory values, except Created
    ''' and Modified, which are not in the SET list. An object whose fields were never loaded would
    ''' therefore write defaults over the row.
    ''' </summary>
    Private Function SaveToDatabase() As Boolean
        Dim bSuccessful As Boolean = False

        ' With no loaded key, Exit Function returns False without raising ErrorOccurred or
        ' touching the database.
        If _itblPCS3Step3ID = -1 Then Exit Function

        Try
            ' Opens its own connection; nothing is kept open between calls.
            Using oVDBConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsVendorBase'")
                oVDBConnection.Open()
                If Not oVDBConnection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "SaveToDatabase", "Update fehlgeschlagen." & vbCrLf &
                                                                               "Es konnte keine Verbindung aufgebaut werden." & vbCrLf &
                                                                               "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                ' The row is matched only by key. Each SET target has a matching parameter added
                ' below, and any renamed or added column needs both edits.
                Using oSQLCommand As SqlCommand = New SqlCommand("Update tblPCS3Step3 Set Name=@Name,fk_tblPCS3Step2ID=@S3Step2ID, fk_tblDocumentTranslationID=@DOCTID, Picture=@Picture,fk_tblCommentTranslationID=@CTID,fk_tblDocumentTranslation2ID=@DOCT2ID,fk_tblCommentTranslation2ID=@CT2ID,STS1=@STS1,STS1Text=@STS1T,STS2=@STS2,STS2Text=@STS2T,STS3=@STS3,STS3Text=@STS3T,STS4=@STS4,STS4Text=@STS4T,STS5=@STS5,STS5Text=@STS5T,STS6=@STS6,STS6Text=@STS6T,STS7=@STS7,STS7Text=@STS7T,STS8=@STS8,STS8Text=@STS8T,STS9=@STS9,STS9Text=@STS9T,STS10=@STS10,STS10Text=@STS10T,STS11=@STS11,STS11Text=@STS11T,STS12=@STS12,STS12Text=@STS12T,STS13=@STS13,STS13Text=@STS13T,STS14=@STS14,STS14Text=@STS14T,STS15=@STS15,STS15Text=@STS15T,STS16=@STS16,STS16Text=@STS16T,
                                      STS17=@STS17,STS17Text=@STS17T,STS18=@STS18,STS18Text=@STS18T,STS19=@STS19,STS19Text=@STS19T,STS20=@STS20,STS20Text=@STS20T 
                                       where tblPCS3Step3ID=@ID", oVDBConnection)
                    Dim oParams As SqlParameterCollection = oSQLCommand.Parameters
                    oParams.Add("ID", SqlDbType.Int).Value = _itblPCS3Step3ID
                    oParams.Add("Name", SqlDbType.NVarChar).Value = _strName

                    ' Keys below zero are sent as NULL. For example, -1 becomes NULL, while 0 is
                    ' written as 0.
                    If Not _ifk_tblPCS3Step2ID < 0 Then
                        oParams.Add("S3Step2ID", SqlDbType.Int).Value = _ifk_tblPCS3Step2ID
                    Else
                        oParams.Add("S3Step2ID", SqlDbType.Int).Value = DBNull.Value
                    End If

                    ' Same negative-to-NULL rule for the first document translation key.
                    If Not _ifk_tblDocumentTranslationID < 0 Then
                        oParams.Add("DOCTID", SqlDbType.Int).Value = _ifk_tblDocumentTranslationID
                    Else
                        oParams.Add("DOCTID", SqlDbType.Int).Value = DBNull.Value
                    End If

                    ' A picture that is Nothing is stored as NULL. An array that is present is
                    ' sent as it is.
                    If Not IsNothing(_abPicture) AndAlso Not _abPicture.Length < 0 Then
                        oParams.Add("Picture", SqlDbType.VarBinary).Value = _abPicture
                    Else
                        oParams.Add("Picture", SqlDbType.VarBinary).Value = DBNull.Value
                    End If

                    ' Same negative-to-NULL rule for the second document translation key.
                    If Not _ifk_tblDocumentTranslation2ID < 0 Then
                        oParams.Add("DOCT2ID", SqlDbType.Int).Value = _ifk_tblDocumentTranslation2ID
                    Else
                        oParams.Add("DOCT2ID", SqlDbType.Int).Value = DBNull.Value
                    End If

                    ' Same negative-to-NULL rule for the first comment translation key.
                    If Not _ifk_tblCommentTranslationID < 0 Then
                        oParams.Add("CTID", SqlDbType.Int).Value = _ifk_tblCommentTranslationID
                    Else
                        oParams.Add("CTID", SqlDbType.Int).Value = DBNull.Value
                    End If
                    ' Same negative-to-NULL rule for the second comment translation key.
                    If Not _ifk_tblCommentTranslation2ID < 0 Then
                        oParams.Add("CT2ID", SqlDbType.Int).Value = _ifk_tblCommentTranslation2ID
                    Else
                        oParams.Add("CT2ID", SqlDbType.Int).Value = DBNull.Value
                    End If


                    ' The STS strings have no NULL mapping. An empty property is stored as an
                    ' empty string.
                    oParams.Add("STS1", SqlDbType.NVarChar).Value = _strSTS1
                    oParams.Add("STS1T", SqlDbType.NVarChar).Value = _strSTS1Text
                    oParams.Add("STS2", SqlDbType.NVarChar).Value = _strSTS2
                    oParams.Add("STS2T", SqlDbType.NVarChar).Value = _strSTS2Text
                    oParams.Add("STS3", SqlDbType.NVarChar).Value = _strSTS3
                    oParams.Add("STS3T", SqlDbType.NVarChar).Value = _strSTS3Text
                    oParams.Add("STS4", SqlDbType.NVarChar).Value = _strSTS4
                    oParams.Add("STS4T", SqlDbType.NVarChar).Value = _strSTS4Text
                    oParams.Add("STS5", SqlDbType.NVarChar).Value = _strSTS5
                    oParams.Add("STS5T", SqlDbType.NVarChar).Value = _strSTS5Text
                    oParams.Add("STS6", SqlDbType.NVarChar).Value = _strSTS6
                    oParams.Add("STS6T", SqlDbType.NVarChar).Value = _strSTS6Text
                    oParams.Add("STS7", SqlDbType.NVarChar).Value = _strSTS7
                    oParams.Add("STS7T", SqlDbType.NVarChar).Value = _strSTS7Text
                    oParams.Add("STS8", SqlDbType.NVarChar).Value = _strSTS8
                    oParams.Add("STS8T", SqlDbType.NVarChar).Value = _strSTS8Text
                    oParams.Add("STS9", SqlDbType.NVarChar).Value = _strSTS9
                    oParams.Add("STS9T", SqlDbType.NVarChar).Value = _strSTS9Text
                    oParams.Add("STS10", SqlDbType.NVarChar).Value = _strSTS10
                    oParams.Add("STS10T", SqlDbType.NVarChar).Value = _strSTS10Text


                    ' Parameters for pairs 11 to 15, following the same pattern as pairs 1 to 10.
                    oParams.Add("STS11", SqlDbType.NVarChar).Value = _strSTS11
                    oParams.Add("STS11T", SqlDbType.NVarChar).Value = _strSTS11Text
                    oParams.Add("STS12", SqlDbType.NVarChar).Value = _strSTS12
                    oParams.Add("STS12T", SqlDbType.NVarChar).Value = _strSTS12Text
                    oParams.Add("STS13", SqlDbType.NVarChar).Value = _strSTS13
                    oParams.Add("STS13T", SqlDbType.NVarChar).Value = _strSTS13Text
                    oParams.Add("STS14", SqlDbType.NVarChar).Value = _strSTS14
                    oParams.Add("STS14T", SqlDbType.NVarChar).Value = _strSTS14Text
                    oParams.Add("STS15", SqlDbType.NVarChar).Value = _strSTS15
                    oParams.Add("STS15T", SqlDbType.NVarChar).Value = _strSTS15Text

                    ' Parameters for pairs 16 to 20, the last of the twenty pairs in the UPDATE.
                    oParams.Add("STS16", SqlDbType.NVarChar).Value = _strSTS16
                    oParams.Add("STS16T", SqlDbType.NVarChar).Value = _strSTS16Text
                    oParams.Add("STS17", SqlDbType.NVarChar).Value = _strSTS17
                    oParams.Add("STS17T", SqlDbType.NVarChar).Value = _strSTS17Text
                    oParams.Add("STS18", SqlDbType.NVarChar).Value = _strSTS18
                    oParams.Add("STS18T", SqlDbType.NVarChar).Value = _strSTS18Text
                    oParams.Add("STS19", SqlDbType.NVarChar).Value = _strSTS19
                    oParams.Add("STS19T", SqlDbType.NVarChar).Value = _strSTS19Text
                    oParams.Add("STS20", SqlDbType.NVarChar).Value = _strSTS20
                    oParams.Add("STS20T", SqlDbType.NVarChar).Value = _strSTS20Text
                    oSQLCommand.ExecuteScalar()
                End Using
                oVDBConnection.Close()
                ' Raised only after the UPDATE completed without an exception.
                RaiseEvent DataChanged()
            End Using
        Catch ex As Exception
            ' The UPDATE either failed or was never sent. In both cases the in-memory values stay
            ' as they were, and the method returns False.
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "SaveToDatabase", ex, "Update fehlgeschlagen."))
            Exit Function
        End Try
        bSuccessful = True
        Return bSuccessful
    End Function
#End Region


#Region "Delete"
    ''' <summary>
    ''' Deletes the loaded row by key. Returns the number of rows removed: 1, or 0 if the row was
    ''' already gone. Returns -1 when nothing is loaded or an error occurred.
    ''' </summary>
    Public Function Delete() As Integer
        Dim lRowsAffected As Integer = -1

        ' With key -1 nothing is sent to the database and no event is raised.
        If _itblPCS3Step3ID = -1 Then Return lRowsAffected

        Try
            Using oVDBConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsVendorBase'")
                oVDBConnection.Open()
                If Not oVDBConnection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "Delete", "Löschen fehlgeschlagen." & vbCrLf &
                                                                               "Es konnte keine Verbindung aufgebaut werden." & vbCrLf &
                                                                               "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Return lRowsAffected
                End If

                Using oSQLCommand As SqlCommand = New SqlCommand("delete from tblPCS3Step3 where tblPCS3Step3ID=@ID", oVDBConnection)
                    With oSQLCommand
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = _itblPCS3Step3ID
                        ' ExecuteNonQuery reports how many rows the DELETE removed.
                        lRowsAffected = .ExecuteNonQuery
                    End With
                End Using

                oVDBConnection.Close()
                ' DataChanged is raised before ClearMe, so handlers still see the deleted row's
                ' key and values on this object.
                RaiseEvent DataChanged()
                ' Resetting the key to -1 turns later Save or Delete calls into no-ops instead of
                ' working on a row that no longer exists.
                ClearMe()
            End Using
        Catch ex As SqlException
            ' SQL Server error 547 is a constraint conflict. Here it is reported as the record
            ' still being referenced by another record, and the row and this object are left
            ' unchanged.
            If ex.Number = 547 Then
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "Delete", ex, "Löschen fehlgeschlagen." & vbCrLf & "Der Datensatz kann nicht gelöscht werden," & vbCrLf & "da er noch in Verbindung mit einem anderen Datensatz steht."))
            Else
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
        End Try
        ' Stays -1 on any failure, because it is assigned only by a completed ExecuteNonQuery.
        Return lRowsAffected
    End Function
#End Region

    ''' <summary>
    ''' Overridable so derived classes can add work around the save. The base version returns
    ''' SaveToDatabase's result: False with no loaded key, on connection failure, or on an
    ''' exception.
    ''' </summary>
    Public Overridable Function Save() As Boolean
        Return SaveToDatabase()
    End Function


    ''' <summary>
    ''' Public, overridable wrapper around ClearMe. It does not touch the database.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Resets every field to its "empty" value through the property setters, so each reset raises
    ''' PropertyChanged. LoadFromDatabase depends on this to start from known defaults, and Delete
    ''' uses it to detach from the removed row.
    ''' </summary>
    Private Sub ClearMe()
        Name = ""
        ' Setting Nothing also makes the Picture property return Nothing from now on.
        abPicture = Nothing

        ' Nothing assigned to a DateTime gives DateTime.MinValue, which is the cleared value for
        ' both timestamps.
        i_Created = Nothing
        i_Modified = Nothing

        ' Key and parent key go back to -1, the marker that SaveToDatabase and Delete test for
        ' "not loaded".
        i_tblPCS3Step3ID = -1
        i_fk_tblPCS3Step2ID = -1

        ' The translation keys also return to -1, which a later save would write as NULL.
        fk_tblCommentTranslation2ID = -1
        fk_tblCommentTranslationID = -1
        fk_tblDocumentTranslation2ID = -1
        fk_tblDocumentTranslationID = -1


        ' Each STS value and its text are cleared together, for all twenty pairs.
        STS1 = "" : STS1Text = ""
        STS2 = "" : STS2Text = ""
        STS3 = "" : STS3Text = ""
        STS4 = "" : STS4Text = ""
        STS5 = "" : STS5Text = ""
        STS6 = "" : STS6Text = ""
        STS7 = "" : STS7Text = ""
        STS8 = "" : STS8Text = ""
        STS9 = "" : STS9Text = ""
        STS10 = "" : STS10Text = ""

        STS11 = "" : STS11Text = ""
        STS12 = "" : STS12Text = ""
        STS13 = "" : STS13Text = ""
        STS14 = "" : STS14Text = ""
        STS15 = "" : STS15Text = ""

        STS16 = "" : STS16Text = ""
        STS17 = "" : STS17Text = ""
        STS18 = "" : STS18Text = ""
        STS19 = "" : STS19Text = ""
        STS20 = "" : STS20Text = ""
    End Sub

#End Region

End Class
End Namespace
