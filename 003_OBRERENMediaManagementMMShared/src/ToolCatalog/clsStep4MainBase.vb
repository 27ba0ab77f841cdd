' Holds one row of the tblPCStep4STS table in memory and moves it to and from SQL Server.
' LoadFromDatabase fills the object from a SELECT by id, AddNew inserts a minimal row and returns
' its new identity, Save writes the columns back with one UPDATE, and Delete removes the row.
' Every public setter raises PropertyChanged so that bound views refresh. Failures are reported
' through ErrorOccurred and a False or -1 result, never as an escaping exception. The id field
' ties the calls together: a successful load sets it, ClearMe resets it to -1, and Save and Delete
' do nothing while it is -1.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing

Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.Runtime.Serialization
Imports System.ComponentModel

Namespace ToolCatalog

    ''' <summary>
    ''' Serialized under the contract name Category4 with an empty namespace. Only the five
    ''' DataMember members travel: Name, Category3Id, Created, Modified and Id; the picture, the
    ''' translation keys and the STS pairs do not. The contract serializer builds instances without
    ''' running the constructor or the field initializers. Members outside the contract therefore
    ''' come back as Nothing or 0 rather than "" or -1.
    ''' </summary>
    <DataContract([Namespace]:="", Name:="Category4")>
    Public Class clsStep4MainBase
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' Starts as "" so that Save, which passes the field straight into an NVarChar parameter,
        ''' has a string even before any load.
        ''' </summary>
        Private _strName As String = ""

        ''' <summary>
        ''' -1 means no sub-category. Save writes any negative value as NULL, and Load overwrites
        ''' the field only when the column is not NULL. It is Protected, so derived classes can set
        ''' it directly without raising PropertyChanged.
        ''' </summary>
        Protected _ifk_tblPCToolSubCategoryID As Integer = -1

        ''' <summary>
        ''' Raw bytes of the Picture column. Nothing and a zero-length array both make the Picture
        ''' property return Nothing.
        ''' </summary>
        Private _abPicture As Byte()

        ''' <summary>
        ''' Filled only by Load, ClearMe or deserialization. Save never writes Created or Modified,
        ''' so these columns keep whatever the database puts there.
        ''' </summary>
        Private _dtCreated As DateTime
        Private _dtModified As DateTime


        ''' <summary>
        ''' Primary key of the loaded row. -1 marks an object that is new, cleared, failed to load
        ''' or was deleted, and Save and Delete return at once in that state.
        ''' </summary>
        Protected _itblPCStep4STSID As Integer = -1
        ''' <summary>
        ''' The four translation keys share the -1 convention: negative means none and is written as
        ''' NULL by Save.
        ''' </summary>
        Protected _ifk_tblDocumentTranslationID As Integer = -1
        Protected _ifk_tblCommentTranslationID As Integer = -1

        Protected _ifk_tblDocumentTranslation2ID As Integer = -1
        Protected _ifk_tblCommentTranslation2ID As Integer = -1


        ''' <summary>
        ''' Twenty value/text pairs follow, STS1 to STS20, and each pair is handled the same way. It
        ''' defaults to "", is loaded only from non-NULL columns, is always written by Save and is
        ''' reset to "" by ClearMe. Adding a pair means touching the field, the property, the load
        ''' mapping, the UPDATE text, its parameters and ClearMe.
        ''' </summary>
        Private _strSTS1 As String = ""
        Private _strSTS2 As String = ""
        Private _strSTS1Text As String = ""
        Private _strSTS2Text As String = ""
        Private _strSTS3 As String = ""
        Private _strSTS3Text As String = ""
        Private _strSTS4 As String = ""
        Private _strSTS4Text As String = ""
        Private _strSTS5 As String = ""
        Private _strSTS5Text As String = ""
        Private _strSTS6 As String = ""
        Private _strSTS6Text As String = ""
        Private _strSTS7 As String = ""
        Private _strSTS7Text As String = ""
        Private _strSTS8 As String = ""
        Private _strSTS8Text As String = ""
        Private _strSTS9 As String = ""
        Private _strSTS9Text As String = ""
        Private _strSTS10 As String = ""
        Private _strSTS10Text As String = ""
        Private _strSTS11 As String = ""
        Private _strSTS11Text As String = ""
        Private _strSTS12 As String = ""
        Private _strSTS12Text As String = ""
        Private _strSTS13 As String = ""
        Private _strSTS13Text As String = ""
        Private _strSTS14 As String = ""
        Private _strSTS14Text As String = ""
        Private _strSTS15 As String = ""
        Private _strSTS15Text As String = ""
        Private _strSTS16 As String = ""
        Private _strSTS16Text As String = ""
        Private _strSTS17 As String = ""
        Private _strSTS17Text As String = ""
        Private _strSTS18 As String = ""
        Private _strSTS18Text As String = ""
        Private _strSTS19 As String = ""
        Private _strSTS19Text As String = ""
        Private _strSTS20 As String = ""
        Private _strSTS20Text As String = ""


        ''' <summary>
        ''' ErrorOccurred is the only failure channel. Handlers receive the class and method name, a
        ''' user message and, where one was caught, the exception.
        ''' </summary>
        Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)
        ''' <summary>
        ''' Raised after a completed insert, after a completed delete statement, and after an update
        ''' unless Save was called with JustSave = True.
        ''' </summary>
        Public Event DataChanged()
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises the event even when the new value equals the old one. A single Load or Clear
        ''' therefore produces one notification for every property it assigns.
        ''' </summary>
        Private Sub NotifyPropertyChanged(info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub
        ''' <summary>
        ''' Fields keep their initializer values; no row is read until Load(id) is called.
        ''' </summary>
        Public Sub New()


        End Sub

        ''' <summary>
        ''' Serialized as "Name". It is also the only value AddNew refuses when empty.
        ''' </summary>
        <DataMember>
        Public Property Name() As String
            Get
                Return _strName
            End Get
            Set(ByVal value As String)
                _strName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property
        ''' <summary>
        ''' Read-only for callers. It changes only through the private i_fk_tblPCToolSubCategoryID
        ''' setter below, which Load, ClearMe and the serializer use, or when a derived class writes
        ''' the field.
        ''' </summary>
        Public ReadOnly Property fk_tblPCToolSubCategoryID As Integer
            Get
                Return Me._ifk_tblPCToolSubCategoryID
            End Get

        End Property
        ''' <summary>
        ''' Private, so the public API cannot change it, yet the contract serializer still reads and
        ''' writes it as Category3Id. The setter notifies under the public property name, so
        ''' bindings on fk_tblPCToolSubCategoryID refresh.
        ''' </summary>
        <DataMember(Name:="Category3Id")> Private Property i_fk_tblPCToolSubCategoryID() As Integer
            Get
                Return Me._ifk_tblPCToolSubCategoryID
            End Get
            Set(ByVal value As Integer)
                Me._ifk_tblPCToolSubCategoryID = value
                NotifyPropertyChanged("fk_tblPCToolSubCategoryID")
            End Set

        End Property


        ''' <summary>
        ''' Decodes the stored bytes into a new Image on every read, through a MemoryStream over the
        ''' same array, so each read returns a separate Image object. A Nothing or zero-length array
        ''' returns Nothing before Image.FromStream is reached.
        ''' </summary>
        Public ReadOnly Property Picture() As Image
            Get
                If IsNothing(Me._abPicture) Then
                    Return Nothing
                ElseIf Me._abPicture.Length = 0 Then
                    Return Nothing
                Else
                    Return Image.FromStream(New MemoryStream(Me._abPicture))
                End If
            End Get
        End Property

        ''' <summary>
        ''' The setter keeps the array reference it is given and notifies "Picture" rather than
        ''' "abPicture", so bindings on the decoded image refresh when the bytes change.
        ''' </summary>
        Public Property abPicture() As Byte()
            Get
                Return Me._abPicture
            End Get
            Set(ByVal e As Byte())
                Me._abPicture = e
                NotifyPropertyChanged("Picture")
            End Set
        End Property


        ''' <summary>
        ''' Public read-only view. Writes go through i_Created, which Load, ClearMe and the
        ''' serializer use.
        ''' </summary>
        Public ReadOnly Property Created As DateTime
            Get
                Return Me._dtCreated
            End Get
        End Property
        ''' <summary>
        ''' Exposed to the serializer as "Created". ClearMe assigns Nothing here, which for a
        ''' DateTime is DateTime.MinValue.
        ''' </summary>
        <DataMember(Name:="Created")> Private Property i_Created() As DateTime
            Get
                Return Me._dtCreated
            End Get
            Set(ByVal value As Date)
                Me._dtCreated = value
                NotifyPropertyChanged("Created")
            End Set
        End Property
        ''' <summary>
        ''' Same pattern as Created: read-only in public, written through i_Modified.
        ''' </summary>
        Public ReadOnly Property Modified As DateTime
            Get
                Return Me._dtModified
            End Get
        End Property
        <DataMember(Name:="Modified")> Private Property i_Modified() As DateTime
            Get
                Return Me._dtModified
            End Get
            Set(ByVal value As Date)
                Me._dtModified = value
                NotifyPropertyChanged("Modified")
            End Set
        End Property

        ''' <summary>
        ''' The key of the loaded row, or -1 when nothing is loaded. Callers can use it to tell a
        ''' loaded object from a cleared one.
        ''' </summary>
        Public ReadOnly Property tblPCStep4STSID As Integer
            Get
                Return Me._itblPCStep4STSID
            End Get
        End Property
        ''' <summary>
        ''' Serialized as "Id", and it notifies under the public property name.
        ''' </summary>
        <DataMember(Name:="Id")> Private Property i_tblPCStep4STSID() As Integer
            Get
                Return Me._itblPCStep4STSID
            End Get
            Set(ByVal value As Integer)
                Me._itblPCStep4STSID = value
                NotifyPropertyChanged("tblPCStep4STSID")
            End Set
        End Property

        ''' <summary>
        ''' Unlike the sub-category key, the translation keys have public setters, so callers can
        ''' relink the row before calling Save. A negative value is stored as NULL.
        ''' </summary>
        Public Property fk_tblDocumentTranslationID() As Integer
            Get
                Return Me._ifk_tblDocumentTranslationID
            End Get
            Set(ByVal value As Integer)
                Me._ifk_tblDocumentTranslationID = value

                NotifyPropertyChanged("fk_tblDocumentTranslationID")

            End Set
        End Property

        ''' <summary>
        ''' Loaded only from a non-NULL column. ClearMe resets it to -1.
        ''' </summary>
        Public Property fk_tblCommentTranslationID() As Integer
            Get
                Return Me._ifk_tblCommentTranslationID
            End Get

            Set(ByVal value As Integer)
                Me._ifk_tblCommentTranslationID = value
                NotifyPropertyChanged("fk_tblCommentTranslationID")

            End Set
        End Property

        ''' <summary>
        ''' A second document translation key. It is loaded, saved and cleared the same way as
        ''' fk_tblDocumentTranslationID, but AddNew does not set it.
        ''' </summary>
        Public Property fk_tblDocumentTranslation2ID() As Integer
            Get
                Return Me._ifk_tblDocumentTranslation2ID
            End Get
            Set(ByVal value As Integer)
                Me._ifk_tblDocumentTranslation2ID = value
                NotifyPropertyChanged("fk_tblDocumentTranslation2ID")
            End Set
        End Property

        ''' <summary>
        ''' A second comment translation key. It is loaded, saved and cleared like the other keys,
        ''' and AddNew leaves the column to the database default.
        ''' </summary>
        Public Property fk_tblCommentTranslation2ID() As Integer
            Get
                Return Me._ifk_tblCommentTranslation2ID
            End Get

            Set(ByVal value As Integer)
                Me._ifk_tblCommentTranslation2ID = value
                NotifyPropertyChanged("fk_tblCommentTranslation2ID")
            End Set
        End Property

        ''' <summary>
        ''' Each STS setter notifies under its own property name. The string passed to
        ''' NotifyPropertyChanged must match the property name exactly, or bindings on that property
        ''' will not refresh.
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

        Public Property STS2 As String
            Get
                Return _strSTS2
            End Get
            Set(value As String)
                _strSTS2 = value
                NotifyPropertyChanged("STS2")
            End Set
        End Property

        ''' <summary>
        ''' The Text member of a pair is independent of its value member; nothing here keeps the two
        ''' in step.
        ''' </summary>
        Public Property STS1Text As String
            Get
                Return _strSTS1Text
            End Get
            Set(value As String)
                _strSTS1Text = value
                NotifyPropertyChanged("STS1Text")
            End Set
        End Property

        Public Property STS2Text As String
            Get
                Return _strSTS2Text
            End Get
            Set(value As String)
                _strSTS2Text = value
                NotifyPropertyChanged("STS2Text")
            End Set
        End Property
        Public Property STS3 As String
            Get
                Return _strSTS3
            End Get
            Set(value As String)
                _strSTS3 = value
                NotifyPropertyChanged("STS3")
            End Set
        End Property
        Public Property STS3Text As String
            Get
                Return _strSTS3Text
            End Get
            Set(value As String)
                _strSTS3Text = value
                NotifyPropertyChanged("STS3Text")
            End Set
        End Property
        Public Property STS4 As String
            Get
                Return _strSTS4
            End Get
            Set(value As String)
                _strSTS4 = value
                NotifyPropertyChanged("STS4")
            End Set
        End Property
        Public Property STS4Text As String
            Get
                Return _strSTS4Text
            End Get
            Set(value As String)
                _strSTS4Text = value
                NotifyPropertyChanged("STS4Text")
            End Set
        End Property
        Public Property STS5 As String
            Get
                Return _strSTS5
            End Get
            Set(value As String)
                _strSTS5 = value
                NotifyPropertyChanged("STS5")
            End Set
        End Property
        Public Property STS5Text As String
            Get
                Return _strSTS5Text
            End Get
            Set(value As String)
                _strSTS5Text = value
                NotifyPropertyChanged("STS5Text")
            End Set
        End Property
        Public Property STS6 As String
            Get
                Return _strSTS6
            End Get
            Set(value As String)
                _strSTS6 = value
                NotifyPropertyChanged("STS6")
            End Set
        End Property
        Public Property STS6Text As String
            Get
                Return _strSTS6Text
            End Get
            Set(value As String)
                _strSTS6Text = value
                NotifyPropertyChanged("STS6Text")
            End Set
        End Property
        Public Property STS7 As String
            Get
                Return _strSTS7
            End Get
            Set(value As String)
                _strSTS7 = value
                NotifyPropertyChanged("STS7")
            End Set
        End Property
        Public Property STS7Text As String
            Get
                Return _strSTS7Text
            End Get
            Set(value As String)
                _strSTS7Text = value
                NotifyPropertyChanged("STS7Text")
            End Set
        End Property
        Public Property STS8 As String
            Get
                Return _strSTS8
            End Get
            Set(value As String)
                _strSTS8 = value
                NotifyPropertyChanged("STS8")
            End Set
        End Property
        Public Property STS8Text As String
            Get
                Return _strSTS8Text
            End Get
            Set(value As String)
                _strSTS8Text = value
                NotifyPropertyChanged("STS8Text")
            End Set
        End Property
        Public Property STS9 As String
            Get
                Return _strSTS9
            End Get
            Set(value As String)
                _strSTS9 = value
                NotifyPropertyChanged("STS9")
            End Set
        End Property
        Public Property STS9Text As String
            Get
                Return _strSTS9Text
            End Get
            Set(value As String)

                _strSTS9Text = value
                NotifyPropertyChanged("STS9Text")

            End Set
        End Property

        ''' <summary>
        ''' From here to STS20Text the same value/text pattern repeats unchanged.
        ''' </summary>
        Public Property STS10 As String
            Get
                Return _strSTS10
            End Get
            Set(value As String)
                _strSTS10 = value
                NotifyPropertyChanged("STS10")

            End Set
        End Property

        Public Property STS10Text As String
            Get
                Return _strSTS10Text
            End Get
            Set(value As String)
                _strSTS10Text = value
                NotifyPropertyChanged("STS10Text")

            End Set
        End Property
        Public Property STS11 As String
            Get
                Return _strSTS11
            End Get
            Set(value As String)
                _strSTS11 = value
                NotifyPropertyChanged("STS11")


            End Set
        End Property
        Public Property STS11Text As String
            Get
                Return _strSTS11Text
            End Get
            Set(value As String)
                _strSTS11Text = value
                NotifyPropertyChanged("STS11Text")
            End Set
        End Property
        Public Property STS12 As String
            Get
                Return _strSTS12
            End Get
            Set(value As String)
                _strSTS12 = value
                NotifyPropertyChanged("STS12")


            End Set
        End Property
        Public Property STS12Text As String
            Get
                Return _strSTS12Text
            End Get
            Set(value As String)
                _strSTS12Text = value
                NotifyPropertyChanged("STS12Text")
            End Set
        End Property
        Public Property STS13 As String
            Get
                Return _strSTS13
            End Get
            Set(value As String)
                _strSTS13 = value
                NotifyPropertyChanged("STS13")
            End Set
        End Property
        Public Property STS13Text As String
            Get
                Return _strSTS13Text
            End Get
            Set(value As String)
                _strSTS13Text = value
                NotifyPropertyChanged("STS13Text")
            End Set
        End Property
        Public Property STS14 As String
            Get
                Return _strSTS14
            End Get
            Set(value As String)
                _strSTS14 = value
                NotifyPropertyChanged("STS14")
            End Set
        End Property
        Public Property STS14Text As String
            Get
                Return _strSTS14Text
            End Get
            Set(value As String)
                _strSTS14Text = value
                NotifyPropertyChanged("STS14Text")
            End Set
        End Property
        Public Property STS15 As String
            Get
                Return _strSTS15
            End Get
            Set(value As String)
                _strSTS15 = value
                NotifyPropertyChanged("STS15")
            End Set
        End Property
        Public Property STS15Text As String
            Get
                Return _strSTS15Text
            End Get
            Set(value As String)
                _strSTS15Text = value
                NotifyPropertyChanged("STS15Text")

            End Set
        End Property
        Public Property STS16 As String
            Get
                Return _strSTS16
            End Get

            Set(value As String)
                _strSTS16 = value
                NotifyPropertyChanged("STS16")


            End Set
        End Property
        Public Property STS16Text As String
            Get
                Return _strSTS16Text
            End Get
            Set(value As String)
                _strSTS16Text = value
                NotifyPropertyChanged("STS16Text")
            End Set
        End Property
        Public Property STS17 As String
            Get
                Return _strSTS17
            End Get
            Set(value As String)

                _strSTS17 = value
                NotifyPropertyChanged("STS17")


            End Set
        End Property
        Public Property STS17Text As String
            Get
                Return _strSTS17Text
            End Get
            Set(value As String)
                _strSTS17Text = value
                NotifyPropertyChanged("STS17Text")
            End Set
        End Property
        Public Property STS18 As String
            Get
                Return _strSTS18
            End Get
            Set(value As String)
                _strSTS18 = value
                NotifyPropertyChanged("STS18")
            End Set
        End Property
        Public Property STS18Text As String
            Get
                Return _strSTS18Text
            End Get
            Set(value As String)
                _strSTS18Text = value
                NotifyPropertyChanged("STS18Text")

            End Set
        End Property
        Public Property STS19 As String
            Get
                Return _strSTS19
            End Get
            Set(value As String)
                _strSTS19 = value
                NotifyPropertyChanged("STS19")

            End Set
        End Property
        Public Property STS19Text As String
            Get
                Return _strSTS19Text
            End Get
            Set(value As String)
                _strSTS19Text = value
                NotifyPropertyChanged("STS19Text")
            End Set
        End Property
        Public Property STS20 As String
            Get
                Return _strSTS20
            End Get
            Set(value As String)
                _strSTS20 = value
                NotifyPropertyChanged("STS20")
            End Set
        End Property
        Public Property STS20Text As String
            Get
                Return _strSTS20Text
            End Get
            Set(value As String)
                _strSTS20Text = value
                NotifyPropertyChanged("STS20Text")
            End Set
        End Property


        Public Overridable Function Load() As Boolean

        End Function

        ''' <summary>
        ''' Delegates to LoadFromDatabase. It returns True only when the row was found and every
        ''' column was read without an exception. It is Overridable, so a derived class can run the
        ''' base load and then add its own steps.
        ''' </summary>
        Public Overridable Function Load(ByVal tblPCStep4STSID As Integer) As Boolean
            Return LoadFromDatabase(tblPCStep4STSID)
        End Function

        ''' <summary>
        ''' Clears the object first, so old and new values never mix. A missing row, a failed
        ''' connection or an exception leaves the object cleared with id -1, and Save and Delete
        ''' then do nothing until a load succeeds. Each Exit Function path returns the function's
        ''' default value, False.
        ''' </summary>
        Private Function LoadFromDatabase(ByVal tblPCStep4STSID As Integer) As Boolean
            Dim ReturnValue As Boolean = False
            Call ClearMe()

            Try
                ' The connection string comes from the shared settings object, with an Application
                ' Name appended so the server can identify these connections.
                Using MyConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep4MainBase'")
                    MyConnection.Open()
                    ' Any state other than Open after Open returns is reported through
                    ' ErrorOccurred instead of being thrown.
                    If MyConnection.State <> ConnectionState.Open Then

                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3MainBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbNewLine & _
                        "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & _
                        "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Exit Function
                    Else
                        ' The id goes in as a typed Int parameter. The mapping below reads columns
                        ' by name, so column order does not matter, but each named column must
                        ' exist or .Item throws and the catch reports the failure.
                        Using MyQuery As New SqlCommand("SELECT * from tblPCStep4STS where tblPCStep4STSID=@ID", MyConnection)
                            With MyQuery
                                .Parameters.Add("ID", SqlDbType.Int)
                                .Parameters("ID").Value = tblPCStep4STSID
                            End With

                            Using Reader As SqlDataReader = MyQuery.ExecuteReader
                                With Reader
                                    ' No matching row: report it and return False. The Using
                                    ' blocks still dispose the reader and the connection.
                                    If Not .HasRows Then
                                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & tblPCStep4STSID & " gefunden"))
                                        Return (False)
                                    Else
                                        ' Only the first row is read; the id is matched against
                                        ' tblPCStep4STSID, so one row is expected.
                                        .Read()

                                        ' Values are assigned through the property setters rather
                                        ' than the fields, so each one raises PropertyChanged. Id
                                        ' and Name have no DBNull test: a NULL Name fails the
                                        ' conversion to String, lands in the catch block and gives
                                        ' a False result.
                                        Me.i_tblPCStep4STSID = .Item("tblPCStep4STSID")
                                        Me.Name = .Item("Name")

                                        ' Nullable columns are copied only when not NULL.
                                        ' Otherwise the ClearMe default stays: an empty picture,
                                        ' MinValue dates and -1 keys.
                                        If Not IsDBNull(.Item("Picture")) Then Me.abPicture = .Item("Picture")
                                        If Not IsDBNull(.Item("Created")) Then Me.i_Created = .Item("Created")
                                        If Not IsDBNull(.Item("Modified")) Then Me.i_Modified = .Item("Modified")

                                        If Not IsDBNull(.Item("fk_tblCommentTranslation2ID")) Then Me.fk_tblCommentTranslation2ID = .Item("fk_tblCommentTranslation2ID")

                                        If Not IsDBNull(.Item("fk_tblCommentTranslationID")) Then Me.fk_tblCommentTranslationID = .Item("fk_tblCommentTranslationID")

                                        If Not IsDBNull(.Item("fk_tblDocumentTranslation2ID")) Then Me.fk_tblDocumentTranslation2ID = .Item("fk_tblDocumentTranslation2ID")

                                        If Not IsDBNull(.Item("fk_tblDocumentTranslationID")) Then Me.fk_tblDocumentTranslationID = .Item("fk_tblDocumentTranslationID")
                                        If Not IsDBNull(.Item("fk_tblPCToolSubCategoryID")) Then Me.i_fk_tblPCToolSubCategoryID = .Item("fk_tblPCToolSubCategoryID")

                                        ' Each STS column follows the same NULL rule, so a NULL
                                        ' column reads back as "".
                                        If Not IsDBNull(.Item("STS1")) Then Me.STS1 = .Item("STS1")
                                        If Not IsDBNull(.Item("STS1Text")) Then Me.STS1Text = .Item("STS1Text")

                                        If Not IsDBNull(.Item("STS2")) Then Me.STS2 = .Item("STS2")
                                        If Not IsDBNull(.Item("STS2Text")) Then Me.STS2Text = .Item("STS2Text")

                                        If Not IsDBNull(.Item("STS3")) Then Me.STS3 = .Item("STS3")
                                        If Not IsDBNull(.Item("STS3Text")) Then Me.STS3Text = .Item("STS3Text")

                                        If Not IsDBNull(.Item("STS4")) Then Me.STS4 = .Item("STS4")
                                        If Not IsDBNull(.Item("STS4Text")) Then Me.STS4Text = .Item("STS4Text")

                                        If Not IsDBNull(.Item("STS5")) Then Me.STS5 = .Item("STS5")
                                        If Not IsDBNull(.Item("STS5Text")) Then Me.STS5Text = .Item("STS5Text")

                                        If Not IsDBNull(.Item("STS6")) Then Me.STS6 = .Item("STS6")
                                        If Not IsDBNull(.Item("STS6Text")) Then Me.STS6Text = .Item("STS6Text")

                                        If Not IsDBNull(.Item("STS7")) Then Me.STS7 = .Item("STS7")
                                        If Not IsDBNull(.Item("STS7Text")) Then Me.STS7Text = .Item("STS7Text")

                                        If Not IsDBNull(.Item("STS8")) Then Me.STS8 = .Item("STS8")
                                        If Not IsDBNull(.Item("STS8Text")) Then Me.STS8Text = .Item("STS8Text")

                                        If Not IsDBNull(.Item("STS9")) Then Me.STS9 = .Item("STS9")
                                        If Not IsDBNull(.Item("STS9Text")) Then Me.STS9Text = .Item("STS9Text")

                                        If Not IsDBNull(.Item("STS10")) Then Me.STS10 = .Item("STS10")
                                        If Not IsDBNull(.Item("STS10Text")) Then Me.STS10Text = .Item("STS10Text")

                                        If Not IsDBNull(.Item("STS11")) Then Me.STS11 = .Item("STS11")
                                        If Not IsDBNull(.Item("STS11Text")) Then Me.STS11Text = .Item("STS11Text")

                                        If Not IsDBNull(.Item("STS12")) Then Me.STS12 = .Item("STS12")
                                        If Not IsDBNull(.Item("STS12Text")) Then Me.STS12Text = .Item("STS12Text")

                                        If Not IsDBNull(.Item("STS13")) Then Me.STS13 = .Item("STS13")
                                        If Not IsDBNull(.Item("STS13Text")) Then Me.STS13Text = .Item("STS13Text")

                                        If Not IsDBNull(.Item("STS14")) Then Me.STS14 = .Item("STS14")
                                        If Not IsDBNull(.Item("STS14Text")) Then Me.STS14Text = .Item("STS14Text")
                                        If Not IsDBNull(.Item("STS15")) Then Me.STS15 = .Item("STS15")
                                        If Not IsDBNull(.Item("STS15Text")) Then Me.STS15Text = .Item("STS15Text")
                                        If Not IsDBNull(.Item("STS16")) Then Me.STS16 = .Item("STS16")
                                        If Not IsDBNull(.Item("STS16Text")) Then Me.STS16Text = .Item("STS16Text")
                                        If Not IsDBNull(.Item("STS17")) Then Me.STS17 = .Item("STS17")
                                        If Not IsDBNull(.Item("STS17Text")) Then Me.STS17Text = .Item("STS17Text")
                                        If Not IsDBNull(.Item("STS18")) Then Me.STS18 = .Item("STS18")
                                        If Not IsDBNull(.Item("STS18Text")) Then Me.STS18Text = .Item("STS18Text")
                                        If Not IsDBNull(.Item("STS19")) Then Me.STS19 = .Item("STS19")
                                        If Not IsDBNull(.Item("STS19Text")) Then Me.STS19Text = .Item("STS19Text")
                                        If Not IsDBNull(.Item("STS20")) Then Me.STS20 = .Item("STS20")
                                        If Not IsDBNull(.Item("STS20Text")) Then Me.STS20Text = .Item("STS20Text")
                                        ' Closes the reader before the connection is closed below.
                                        ' The Using block would also close it on exit.
                                        .Close()
                                    End If
                                End With
                            End Using

                        End Using
                    End If

                    ' Closes the connection explicitly; disposing it at the end of the Using block
                    ' would close it as well.
                    MyConnection.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "LoadFromDatabase", ex, "Laden fehlgeschlagen."))
                Exit Function
            End Try

            ' Reached only when no early exit and no exception occurred.
            ReturnValue = True
            Return (ReturnValue)

        End Function

        ''' <summary>
        ''' Inserts a row holding only the name, the sub-category key and the document translation
        ''' key, and returns the new identity. It returns -1 for an empty name or any failure. This
        ''' object is not filled and its id is unchanged, so call Load with the returned id before
        ''' editing and calling Save.
        ''' </summary>
        Public Function AddNew(ByVal Name As String, ByVal tblPCToolSubCategoryID As Integer, fk_tblDocumentTransalationID As Integer) As Integer
            Dim ReturnValue As Integer = -1

            ' The empty name is rejected before any connection is opened. In Visual Basic a
            ' Nothing string compares equal to "", so Nothing is rejected too.
            If Name = "" Then
                Return (ReturnValue)
            End If

            Try
                Using MyConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                    MyConnection.Open()

                    If MyConnection.State <> ConnectionState.Open Then

                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "AddNew", "Speichern fehlgeschlagen." & vbNewLine & _
                        "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & _
                        "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Else
                        ' INSERT and SELECT SCOPE_IDENTITY() run as one batch. ExecuteScalar
                        ' therefore returns the identity created by this insert in this scope, not
                        ' one produced by a trigger or another session. The two keys are sent
                        ' exactly as given, with no negative-to-NULL mapping.
                        Using MyQuery As New SqlCommand("Insert into tblPCStep4STS (Name,fk_tblPCToolSubCategoryID,fk_tblDocumentTranslationID) Values (@Name,@PCTSCID,@DOCTID);SELECT SCOPE_IDENTITY()", MyConnection)

                            With MyQuery
                                .Parameters.Add("Name", SqlDbType.NVarChar).Value = Name
                                .Parameters.Add("PCTSCID", SqlDbType.Int).Value = tblPCToolSubCategoryID
                                .Parameters.Add("DOCTID", SqlDbType.Int).Value = fk_tblDocumentTransalationID

                            End With

                            ' SCOPE_IDENTITY yields a numeric value that is converted on
                            ' assignment to the Integer result; for example, an identity of 42 is
                            ' returned as 42.
                            ReturnValue = MyQuery.ExecuteScalar
                        End Using

                        MyConnection.Close()
                        ' Listeners are told only after the insert has completed.
                        RaiseEvent DataChanged()

                    End If
                End Using

            Catch sqlex As SqlException
                ' SQL Server error 2601 is a duplicate key in a unique index. It is reported to
                ' the user as a record with the same name that already exists.
                If sqlex.Number = 2601 Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "AddNew", sqlex, "Speichern fehlgeschlagen." & vbNewLine & "Ein Datensatz mit identischem Namen existiert bereits."))
                Else
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "AddNew", sqlex, "Speichern fehlgeschlagen."))
                End If
                ' Every failure path returns ReturnValue, which stays -1 unless ExecuteScalar had
                ' already returned.
                Return (ReturnValue)
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
                Return (ReturnValue)
            End Try

            Return (ReturnValue)

        End Function


        ''' <summary>
        ''' Deletes the loaded row by id and returns the affected row count: 1 on success, 0 if the
        ''' row was already gone. It returns -1 when nothing is loaded or an error occurs. After the
        ''' statement runs the object is cleared, so a second Delete returns -1 without touching the
        ''' database.
        ''' </summary>
        Public Function Delete() As Integer
            Dim ReturnValue As Integer = -1

            If Me._itblPCStep4STSID = -1 Then
                Return (ReturnValue)
            End If


            Try
                Using MyConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                    MyConnection.Open()
                    If MyConnection.State <> ConnectionState.Open Then

                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "Delete", "Löschen fehlgeschlagen." & vbNewLine & _
                        "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & _
                        "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Else
                        Using MyQuery As New SqlCommand("delete from tblPCStep4STS where tblPCStep4STSID=@ID", MyConnection)

                            With MyQuery
                                .Parameters.Add("ID", SqlDbType.Int)
                                ' Uses the field, not the public property, so a derived class that
                                ' has set the key directly deletes that row.
                                .Parameters("ID").Value = Me._itblPCStep4STSID

                            End With
                            ReturnValue = MyQuery.ExecuteNonQuery
                        End Using

                        MyConnection.Close()
                        ' DataChanged and ClearMe run even when the statement affected 0 rows.
                        RaiseEvent DataChanged()
                        Call ClearMe()

                    End If
                End Using

            Catch sqlex As SqlException
                ' SQL Server error 547 is a constraint conflict; for a DELETE it means another row
                ' still references this one. The row stays, and because the exception skipped
                ' ClearMe, the object stays loaded.
                If sqlex.Number = 547 Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "Delete", sqlex, "Löschen fehlgeschlagen." & vbNewLine & _
                        "Der Datensatz kann nicht gelöscht werden," & vbNewLine & _
                        "da er noch in Verbindung mit einem anderen Datensatz steht."))
                Else
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "Delete", sqlex, "Löschen fehlgeschlagen."))
                End If

                Return (ReturnValue)
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
                Return (ReturnValue)
            End Try
            Return (ReturnValue)

        End Function

        ''' <summary>
        ''' Writes every column except the id, Created and Modified in one UPDATE keyed by the
        ''' loaded id. It returns False without a database call when nothing is loaded, and False
        ''' after raising ErrorOccurred on failure. JustSave = True suppresses DataChanged.
        ''' </summary>
        Private Function SaveToDatabase(ByVal JustSave As Boolean) As Boolean
            Dim ReturnValue As Boolean = False

            If Me._itblPCStep4STSID = -1 Then
                Exit Function
            End If

            Try
                Using MyConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                    MyConnection.Open()
                    If MyConnection.State <> ConnectionState.Open Then

                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "SaveToDatabase", "Update fehlgeschlagen." & vbNewLine & _
                        "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & _
                        "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Exit Function
                    Else
                        ' Every @ name in this statement must be added below under the same name
                        ' without the @; SQL Server rejects the command if a variable is left
                        ' undeclared.
                        Using MyQuery As New SqlCommand("Update tblPCStep4STS Set Name=@Name,fk_tblPCToolSubCategoryID=@PCTSCID, fk_tblDocumentTranslationID=@DOCTID, Picture=@Picture,fk_tblCommentTranslationID=@CTID,fk_tblDocumentTranslation2ID=@DOCT2ID,fk_tblCommentTranslation2ID=@CT2ID,STS1=@STS1,STS1Text=@STS1T,STS2=@STS2,STS2Text=@STS2T,STS3=@STS3,STS3Text=@STS3T,STS4=@STS4,STS4Text=@STS4T,STS5=@STS5,STS5Text=@STS5T,STS6=@STS6,STS6Text=@STS6T,STS7=@STS7,STS7Text=@STS7T,STS8=@STS8,STS8Text=@STS8T,STS9=@STS9,STS9Text=@STS9T,STS10=@STS10,STS10Text=@STS10T,STS11=@STS11,STS11Text=@STS11T,STS12=@STS12,STS12Text=@STS12T,STS13=@STS13,STS13Text=@STS13T,STS14=@STS14,STS14Text=@STS14T,STS15=@STS15,STS15Text=@STS15T,STS16=@STS16,STS16Text=@STS16T,
                                      STS17=@STS17,STS17Text=@STS17T,STS18=@STS18,STS18Text=@STS18T,STS19=@STS19,STS19Text=@STS19T
                                      ,STS20=@STS20,STS20Text=@STS20T
                                      where tblPCStep4STSID=@ID", MyConnection)

                            With MyQuery.Parameters
                                .Add("ID", SqlDbType.Int).Value = Me._itblPCStep4STSID
                                ' Name is written without the empty check that AddNew applies, so
                                ' Save can store "".
                                .Add("Name", SqlDbType.NVarChar).Value = Me._strName

                                ' Negative keys become NULL. With the -1 default, a key that was
                                ' never set writes NULL, while 0 or any positive value is written
                                ' as is.
                                If Me._ifk_tblPCToolSubCategoryID >= 0 Then
                                    .Add("PCTSCID", SqlDbType.Int).Value = Me._ifk_tblPCToolSubCategoryID
                                Else
                                    .Add("PCTSCID", SqlDbType.Int).Value = DBNull.Value
                                End If


                                If Me._ifk_tblDocumentTranslationID >= 0 Then
                                    .Add("DOCTID", SqlDbType.Int).Value = Me._ifk_tblDocumentTranslationID
                                Else
                                    .Add("DOCTID", SqlDbType.Int).Value = DBNull.Value

                                End If

                                If Not IsNothing(Me._abPicture) AndAlso Me._abPicture.Length >= 0 Then
                                    .Add("Picture", SqlDbType.VarBinary).Value = Me._abPicture
                                Else
                                    .Add("Picture", SqlDbType.VarBinary).Value = DBNull.Value

                                End If

                                If Me._ifk_tblDocumentTranslation2ID >= 0 Then
                                    .Add("DOCT2ID", SqlDbType.Int).Value = Me._ifk_tblDocumentTranslation2ID
                                Else
                                    .Add("DOCT2ID", SqlDbType.Int).Value = DBNull.Value

                                End If

                                If Me._ifk_tblCommentTranslationID >= 0 Then
                                    .Add("CTID", SqlDbType.Int).Value = Me._ifk_tblCommentTranslationID
                                Else
                                    .Add("CTID", SqlDbType.Int).Value = DBNull.Value

                                End If


                                If Me._ifk_tblCommentTranslation2ID >= 0 Then
                                    .Add("CT2ID", SqlDbType.Int).Value = Me._ifk_tblCommentTranslation2ID
                                Else
                                    .Add("CT2ID", SqlDbType.Int).Value = DBNull.Value

                                End If

                                ' STS values are always sent as NVarChar, so "" overwrites the
                                ' column with an empty string, not NULL. Because Load maps NULL to
                                ' "", a load followed by a save turns NULL STS columns into empty
                                ' strings.
                                .Add("STS1", SqlDbType.NVarChar).Value = Me._strSTS1
                                .Add("STS1T", SqlDbType.NVarChar).Value = Me._strSTS1Text

                                .Add("STS2", SqlDbType.NVarChar).Value = Me._strSTS2
                                .Add("STS2T", SqlDbType.NVarChar).Value = Me._strSTS2Text

                                .Add("STS3", SqlDbType.NVarChar).Value = Me._strSTS3
                                .Add("STS3T", SqlDbType.NVarChar).Value = Me._strSTS3Text

                                .Add("STS4", SqlDbType.NVarChar).Value = Me._strSTS4
                                .Add("STS4T", SqlDbType.NVarChar).Value = Me._strSTS4Text

                                .Add("STS5", SqlDbType.NVarChar).Value = Me._strSTS5
                                .Add("STS5T", SqlDbType.NVarChar).Value = Me._strSTS5Text

                                .Add("STS6", SqlDbType.NVarChar).Value = Me._strSTS6
                                .Add("STS6T", SqlDbType.NVarChar).Value = Me._strSTS6Text

                                .Add("STS7", SqlDbType.NVarChar).Value = Me._strSTS7
                                .Add("STS7T", SqlDbType.NVarChar).Value = Me._strSTS7Text

                                .Add("STS8", SqlDbType.NVarChar).Value = Me._strSTS8
                                .Add("STS8T", SqlDbType.NVarChar).Value = Me._strSTS8Text

                                .Add("STS9", SqlDbType.NVarChar).Value = Me._strSTS9
                                .Add("STS9T", SqlDbType.NVarChar).Value = Me._strSTS9Text

                                .Add("STS10", SqlDbType.NVarChar).Value = Me._strSTS10
                                .Add("STS10T", SqlDbType.NVarChar).Value = Me._strSTS10Text

                                .Add("STS11", SqlDbType.NVarChar).Value = Me._strSTS11
                                .Add("STS11T", SqlDbType.NVarChar).Value = Me._strSTS11Text

                                .Add("STS12", SqlDbType.NVarChar).Value = Me._strSTS12
                                .Add("STS12T", SqlDbType.NVarChar).Value = Me._strSTS12Text

                                .Add("STS13", SqlDbType.NVarChar).Value = Me._strSTS13
                                .Add("STS13T", SqlDbType.NVarChar).Value = Me._strSTS13Text

                                .Add("STS14", SqlDbType.NVarChar).Value = Me._strSTS14
                                .Add("STS14T", SqlDbType.NVarChar).Value = Me._strSTS14Text

                                .Add("STS15", SqlDbType.NVarChar).Value = Me._strSTS15
                                .Add("STS15T", SqlDbType.NVarChar).Value = Me._strSTS15Text

                                .Add("STS16", SqlDbType.NVarChar).Value = Me._strSTS16
                                .Add("STS16T", SqlDbType.NVarChar).Value = Me._strSTS16Text

                                .Add("STS17", SqlDbType.NVarChar).Value = Me._strSTS17
                                .Add("STS17T", SqlDbType.NVarChar).Value = Me._strSTS17Text

                                .Add("STS18", SqlDbType.NVarChar).Value = Me._strSTS18
                                .Add("STS18T", SqlDbType.NVarChar).Value = Me._strSTS18Text

                                .Add("STS19", SqlDbType.NVarChar).Value = Me._strSTS19
                                .Add("STS19T", SqlDbType.NVarChar).Value = Me._strSTS19Text

                                .Add("STS20", SqlDbType.NVarChar).Value = Me._strSTS20
                                .Add("STS20T", SqlDbType.NVarChar).Value = Me._strSTS20Text


                            End With

                            ' The affected row count is ignored. An id that matches no row updates
                            ' nothing, and the method still returns True.
                            MyQuery.ExecuteNonQuery()
                        End Using


                        MyConnection.Close()
                        ' With JustSave = True the row is written but DataChanged listeners are
                        ' not notified.
                        If Not JustSave Then
                            RaiseEvent DataChanged()

                        End If

                    End If

                End Using

            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "SaveToDatabase", ex, "Update fehlgeschlagen."))
                Exit Function
            End Try
            ' Reached only when the update ran without an exception.
            ReturnValue = True


            Return (ReturnValue)

        End Function

        ''' <summary>
        ''' Public entry point to SaveToDatabase. It needs a prior successful Load, because neither
        ''' AddNew nor the constructor sets the id. It is Overridable, so derived classes can wrap
        ''' it.
        ''' </summary>
        Public Overridable Function Save(Optional JustSave As Boolean = False) As Boolean
            Return (SaveToDatabase(JustSave))

        End Function

        ''' <summary>
        ''' Overridable reset. LoadFromDatabase and Delete call ClearMe directly, not Clear, so an
        ''' override here is not run by them.
        ''' </summary>
        Public Overridable Sub Clear()
            Call ClearMe()

        End Sub

        ''' <summary>
        ''' Resets every base field to its unloaded default through the setters, so listeners
        ''' receive a PropertyChanged for each one. Afterwards Save and Delete treat the object as
        ''' unloaded.
        ''' </summary>
        Private Sub ClearMe()
            Me.Name = ""
            ' Passing the abPicture property ByRef makes Visual Basic read it, resize the copy and
            ' write it back through the setter. Array.Resize on Nothing creates a new empty array.
            ' After clearing, abPicture is a zero-length array rather than Nothing, and Picture
            ' returns Nothing.
            Array.Resize(Me.abPicture, 0)

            ' Nothing for a DateTime is DateTime.MinValue, the same value an unset date field
            ' holds.
            Me.i_Created = Nothing
            Me.i_Modified = Nothing

            ' An id of -1 is the state Save and Delete check before touching the database.
            Me.i_tblPCStep4STSID = -1
            Me.i_fk_tblPCToolSubCategoryID = -1
            ' All four translation keys go back to -1, so a Save after clearing would write them
            ' as NULL if the id were set again.
            Me.fk_tblCommentTranslation2ID = -1
            Me.fk_tblCommentTranslationID = -1
            Me.fk_tblDocumentTranslation2ID = -1
            Me.fk_tblDocumentTranslationID = -1

            ' The STS pairs return to "", matching their field initializers.
            Me.STS1 = ""
            Me.STS1Text = ""

            Me.STS2 = ""
            Me.STS2Text = ""
            Me.STS3 = ""
            Me.STS3Text = ""

            Me.STS4 = ""
            Me.STS4Text = ""

            Me.STS5 = ""
            Me.STS5Text = ""

            Me.STS6 = ""
            Me.STS6Text = ""

            Me.STS7 = ""
            Me.STS7Text = ""

            Me.STS8 = ""
            Me.STS8Text = ""
            Me.STS9 = ""
            Me.STS9Text = ""
            Me.STS10 = ""
            Me.STS10Text = ""
            Me.STS11 = ""
            Me.STS11Text = ""
            Me.STS12 = ""
            Me.STS12Text = ""
            Me.STS13 = ""
            Me.STS13Text = ""
            Me.STS14 = ""
            Me.STS14Text = ""
            Me.STS15 = ""
            Me.STS15Text = ""
            Me.STS16 = ""
            Me.STS16Text = ""
            Me.STS17 = ""
            Me.STS17Text = ""
            Me.STS18 = ""
            Me.STS18Text = ""
            Me.STS19 = ""
            Me.STS19Text = ""
            Me.STS20 = ""
            Me.STS20Text = ""

        End Sub
    End Class

End Namespace
