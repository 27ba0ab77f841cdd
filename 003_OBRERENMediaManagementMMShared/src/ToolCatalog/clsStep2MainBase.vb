' Holds one row of the tblPCToolCategory table as a bindable, data-contract-serializable object
' and reads, inserts, updates and deletes that row through SqlClient. A second class pairs that
' row with its translation record for transfer. Each database method opens its own connection from
' the catalog connection string in AppSettings. It reports failures by raising ErrorOccurred with
' a German message instead of throwing, and raises DataChanged after a successful write. The row's
' ID acts as the loaded flag: it is -1 after construction, ClearMe or a failed load, and Save and
' Delete do nothing until Load has set it.
Imports OBREREN.Global.ToolBox

Namespace ToolCatalog
    ''' <summary>
    ''' Serialized under the contract name Category2 with an empty namespace, the same name the
    ''' wrapper class below uses. Only members marked DataMember take part, and that includes the
    ''' private i_ properties.
    ''' </summary>
    <Runtime.Serialization.DataContract([Namespace]:="", Name:="Category2")>
    Public Class clsStep2MainBase
        Implements ComponentModel.INotifyPropertyChanged


#Region "Events"

        ''' <summary>
        ''' Raised by every property setter here. The private i_ setters report the public property
        ''' name, so bindings on the read-only views refresh.
        ''' </summary>
        Public Event PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        Private Sub NotifyPropertyChanged(info As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
        End Sub

        ''' <summary>
        ''' Failures in the database methods are reported only through this event. The methods
        ''' themselves return -1 or False and do not rethrow.
        ''' </summary>
        Public Event ErrorOccurred(ErrorArgs As ErrorHandling.ErrorArgs)

        ''' <summary>
        ''' Raised after a successful insert, a delete, or a save with JustSave False. A plain Load
        ''' does not raise it.
        ''' </summary>
        Public Event DataChanged()

#End Region

#Region "Me"

        Sub New()
            MyBase.New()
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Empty by default and after ClearMe. AddNew refuses an empty name, but this property
        ''' accepts one, and SaveToDatabase writes whatever it holds.
        ''' </summary>
        Private _strName As String = ""
        ''' <summary>
        ''' Name of a category
        ''' </summary>
        ''' <value>Text</value>
        <Runtime.Serialization.DataMember()>
        Public Property Name() As String
            Get
                Return _strName
            End Get
            Set(value As String)
                _strName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property

        'Translation struct
        Protected _ifktblKategorietranslationID As Integer = -1
        ''' <summary>
        ''' Category translation object
        ''' </summary>
        ''' <value>Integer</value>
        Public Property fktblKategorietranslationID() As Integer
            Get
                ' Unlike the main category and the ID, this has a public setter, so a caller can
                ' repoint the translation before Save. The value -1 means none, and the wrapper
                ' class uses that to skip loading a translation. It is not a DataMember, so it is
                ' not serialized.
                Return _ifktblKategorietranslationID
            End Get
            Set(ByVal value As Integer)
                _ifktblKategorietranslationID = value
                NotifyPropertyChanged("fktblKategorietranslationID")
            End Set
        End Property

        'Hauptkategorie (Page 1 MainBase)
        Private _ifk_tblPCMainCategoryID As Integer = -1
        ''' <summary>
        ''' Main Category object
        ''' </summary>
        ''' <value>Integer</value>
        Public ReadOnly Property fk_tblPCMainCategoryID() As Integer
            Get
                Return _ifk_tblPCMainCategoryID
            End Get
        End Property
        ''' <summary>
        ''' The private setter lets the serializer and LoadFromDatabase fill the main category ID
        ''' under the contract name Category1Id, while callers can only read it. Changes raise
        ''' PropertyChanged for the public name fk_tblPCMainCategoryID.
        ''' </summary>
        <Runtime.Serialization.DataMember(Name:="Category1Id")>
        Private Property i_fk_tblPCMainCategoryID() As Integer
            Get
                Return _ifk_tblPCMainCategoryID
            End Get
            Set(ByVal value As Integer)
                _ifk_tblPCMainCategoryID = value
                NotifyPropertyChanged("fk_tblPCMainCategoryID")
            End Set
        End Property

        'Category
        Private _itblPCToolCategoryID As Integer = -1
        ''' <summary>
        ''' category object
        ''' </summary>
        ''' <value>Integer</value>
        <Runtime.Serialization.DataMember(Name:="Id")>
        Public Property tblPCToolCategoryID() As Integer
            Get
                Return _itblPCToolCategoryID
            End Get
            Set(ByVal value As Integer)

            End Set
        End Property
        ''' <summary>
        ''' Private writer used by LoadFromDatabase and ClearMe. Save and Delete return early while
        ''' the ID it holds is -1.
        ''' </summary>
        Private Property i_tblPCToolCategoryID() As Integer
            Get
                Return _itblPCToolCategoryID
            End Get
            Set(ByVal value As Integer)
                _itblPCToolCategoryID = value
                NotifyPropertyChanged("tblPCToolCategoryID")
            End Set
        End Property

        'Created
        Private _dtCreated As DateTime
        ''' <summary>
        ''' Creation time of the object
        ''' </summary>
        ''' <value>Date</value>
        Public ReadOnly Property Created() As DateTime
            Get
                Return _dtCreated
            End Get
        End Property
        ''' <summary>
        ''' Created and Modified are filled only from the database row and by the serializer, and
        ''' SaveToDatabase never writes them. ClearMe sets them to Nothing, which for DateTime means
        ''' DateTime.MinValue.
        ''' </summary>
        <Runtime.Serialization.DataMember(Name:="Created")>
        Private Property i_Created() As DateTime
            Get
                Return _dtCreated
            End Get
            Set(ByVal value As DateTime)
                _dtCreated = value
                NotifyPropertyChanged("Created")
            End Set
        End Property

        'Modified
        Private _dtModified As DateTime
        ''' <summary>
        ''' Modified time of the object
        ''' </summary>
        ''' <value>Date</value>
        Public ReadOnly Property Modified() As DateTime
            Get
                Return _dtModified
            End Get
        End Property
        <Runtime.Serialization.DataMember(Name:="Modified")>
        Private Property i_Modified() As DateTime
            Get
                Return _dtModified
            End Get
            Set(ByVal value As DateTime)
                _dtModified = value
                NotifyPropertyChanged("Modified")
            End Set
        End Property

        'Picture
        Private _abPicture As Byte()
        ''' <summary>
        ''' Image of the object
        ''' </summary>
        ''' <value>Image</value>
        Public Property Picture() As Image
            Get
                ' A null and a zero-length byte array both yield Nothing, so a cleared object
                ' reports no picture. Each call decodes a new Image from the bytes.
                If IsNothing(_abPicture) = True Then Return Nothing
                If _abPicture.Length = 0 Then Return Nothing

                ' The stream stays open for the lifetime of the image, as GDI+ requires.
                Return Image.FromStream(New System.IO.MemoryStream(_abPicture))

            End Get
            Set(ByVal value As Image)

            End Set
        End Property
        ''' <summary>
        ''' Raw image bytes as read from and written to the Picture column. Setting them raises
        ''' PropertyChanged for Picture, so bound views re-read the decoded getter. Not a
        ''' DataMember, so pictures stay out of the serialized contract.
        ''' </summary>
        Public Property abPicture() As Byte()
            Get
                Return _abPicture
            End Get
            Set(ByVal value As Byte())
                _abPicture = value
                NotifyPropertyChanged("Picture")
            End Set
        End Property

#End Region

#Region "Functions"

        Public Overridable Function Load() As Boolean

        End Function
        ''' <summary>
        ''' Returns True when the row with this ID was read. On any failure the object is left
        ''' cleared with ID -1, and ErrorOccurred has fired.
        ''' </summary>
        Public Overridable Function Load(ByVal tblPCToolCategoryID As Integer) As Boolean
            'Ohne Parameter macht keine Funktion Sinn.
            'In der Basisfunktion ist die Einschränkung auf die ID (int) gegeben.
            'Was genau die ID für das einzelne Objekt entspricht, wird in der Klassenhierarchie festgelegt

            Return LoadFromDatabase(tblPCToolCategoryID)
        End Function

        Private Function LoadFromDatabase(ByVal tblPCToolCategoryID As Integer) As Boolean
            Dim blnSuccess As Boolean = False

            ' Clearing first means a missing row or an exception leaves default values rather than
            ' the previously loaded category. Callers can test for ID -1 to see that the load
            ' failed.
            ClearMe()

            Try
                Using ctrlSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - PropertyCatalog.clsStep2MainBase'")
                    ctrlSQLConnection.Open()

                    ' Returning from inside the Using blocks still disposes the connection.
                    If ctrlSQLConnection.State <> ConnectionState.Open Then
                        Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbCrLf & _
                                   "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & _
                                   "Bitte überprüfen Sie Ihre Netzwerkverbindung")
                        RaiseEvent ErrorOccurred(argserr)
                        Return blnSuccess
                    End If

                    Using Cmd As New SqlClient.SqlCommand("SELECT * from tblPCToolCategory where tblPCToolCategoryID=@ID", ctrlSQLConnection)
                        With Cmd
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters("ID").Value = tblPCToolCategoryID
                        End With

                        Using ctrlReader = Cmd.ExecuteReader
                            With ctrlReader
                                ' With no matching row, the ID goes into the error text and False
                                ' is returned, leaving the cleared state.
                                If Not .HasRows Then
                                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep2MainBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & tblPCToolCategoryID & " gefunden"))
                                    blnSuccess = False
                                    Return blnSuccess
                                End If

                                ' Only the first returned row is read. Each column is copied only
                                ' when it is not NULL, so a NULL column keeps its cleared default.
                                ' For example, a row with a NULL fk_tblKategorieTranslationID
                                ' leaves fktblKategorietranslationID at -1.
                                .Read()
                                If IsDBNull(.Item("fk_tblKategorieTranslationID")) = False Then fktblKategorietranslationID = CInt(.Item("fk_tblKategorieTranslationID"))
                                If IsDBNull(.Item("fk_tblPCMainCategoryID")) = False Then i_fk_tblPCMainCategoryID = CInt(.Item("fk_tblPCMainCategoryID"))
                                If IsDBNull(.Item("tblPCToolCategoryID")) = False Then i_tblPCToolCategoryID = CInt(.Item("tblPCToolCategoryID"))
                                If IsDBNull(.Item("Name")) = False Then Name = CStr(.Item("Name"))
                                If IsDBNull(.Item("Created")) = False Then i_Created = CDate(.Item("Created"))
                                If IsDBNull(.Item("Modified")) = False Then i_Modified = CDate(.Item("Modified"))
                                If IsDBNull(.Item("Picture")) = False Then abPicture = CType(.Item("Picture"), Byte())

                                .Close()
                            End With
                        End Using

                    End Using

                    ctrlSQLConnection.Close()

                End Using
            Catch ex As Exception
                Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "LoadFromDatabase", ex, "Laden fehlgeschlagen.")
                RaiseEvent ErrorOccurred(argserr)
                Return blnSuccess
            End Try

            ' Reached only when no exception occurred and a row was read, because the early
            ' returns above skip it.
            blnSuccess = True

            Return blnSuccess

        End Function

        ''' <summary>
        ''' Adds a new entry
        ''' </summary>
        ''' <param name="Name">Name of the category</param>
        ''' <param name="tblPCMainCategoryID">Main category</param>
        ''' <returns>Categorie ID</returns>
        ''' <remarks></remarks>
        Public Function AddNew(ByVal Name As String, ByVal tblPCMainCategoryID As Integer, ByVal tblKategorieTranslationID As Integer) As Integer
            Dim icategoryId As Integer = -1

            ' A name of Nothing also returns -1 here, since VB compares Nothing as equal to an
            ' empty string; no query runs in either case.
            If Name = "" Then Return icategoryId

            Try
                Using ctrlSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorBase'")
                    ctrlSQLConnection.Open()

                    If ctrlSQLConnection.State <> ConnectionState.Open Then
                        Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "AddNew", "Speichern fehlgeschlagen." & vbCrLf & _
                                   "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & _
                                   "Bitte überprüfen Sie Ihre Netzwerkverbindung")
                        RaiseEvent ErrorOccurred(argserr)
                        ' Exit Try leaves the Using block, which disposes the connection, and
                        ' falls through to return -1.
                        Exit Try
                    End If

                    'erstellen neuen 'Category2' item
                    Using CmdCreateNewTool As New SqlClient.SqlCommand("Insert into tblPCToolCategory (Name,fk_tblKategorieTranslationID,fk_tblPCMainCategoryID) Values (@Name,@KTID,@PCMainID);SELECT SCOPE_IDENTITY()", ctrlSQLConnection)
                        ' The INSERT and SELECT SCOPE_IDENTITY() run as one batch, so the scalar
                        ' is the identity value created by this insert. Picture, Created and
                        ' Modified are not supplied.
                        With CmdCreateNewTool
                            .Parameters.Add("Name", SqlDbType.NVarChar)
                            .Parameters("Name").Value = Name
                            ' SqlClient matches parameters by name, so adding PCMainID before KTID
                            ' does not matter.
                            .Parameters.Add("PCMainID", SqlDbType.Int).Value = tblPCMainCategoryID
                            .Parameters.Add("KTID", SqlDbType.Int).Value = tblKategorieTranslationID
                        End With

                        ' The new ID is returned, but this object's fields are not changed. Call
                        ' Load with that ID to work on the new row.
                        icategoryId = CInt(CmdCreateNewTool.ExecuteScalar)

                    End Using

                    ctrlSQLConnection.Close()

                    RaiseEvent DataChanged()

                End Using
            Catch SQLex As SqlClient.SqlException
                ' SQL Server error 2601 is a duplicate key in a unique index, reported here as a
                ' duplicate name. Any other SQL error gets the generic message, and -1 is returned
                ' either way.
                If SQLex.Number = 2601 Then
                    Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "AddNew", SQLex, "Speichern fehlgeschlagen." & vbCrLf & _
                               "Ein Datensatz mit identischem Namen existiert bereits.")
                    RaiseEvent ErrorOccurred(argserr)
                Else
                    Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "AddNew", SQLex, "Speichern fehlgeschlagen.")
                    RaiseEvent ErrorOccurred(argserr)
                End If

            Catch ex As Exception
                Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "AddNew", ex, "Speichern fehlgeschlagen.")
                RaiseEvent ErrorOccurred(argserr)
            End Try

            Return icategoryId

        End Function

        ''' <summary>
        ''' Deletes an entry
        ''' </summary>
        ''' <returns>Number of the datasets affected </returns>
        ''' <remarks></remarks>
        Public Function Delete() As Integer
            Dim numberOfPropertyColor As Integer = -1

            ' Nothing is loaded while the ID is -1, so -1 is returned and no query runs.
            If _itblPCToolCategoryID = -1 Then Return numberOfPropertyColor

            Try
                Using ctrlSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorBase'")
                    ctrlSQLConnection.Open()

                    If ctrlSQLConnection.State <> ConnectionState.Open Then
                        Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "Delete", "Löschen fehlgeschlagen." & vbCrLf & _
                                   "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & _
                                   "Bitte überprüfen Sie Ihre Netzwerkverbindung")
                        RaiseEvent ErrorOccurred(argserr)
                        Exit Try
                    End If

                    Using CmdDeleteGlossary As New SqlClient.SqlCommand("delete from tblPCToolCategory where tblPCToolCategoryID=@ID", ctrlSQLConnection)
                        With CmdDeleteGlossary
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters("ID").Value = _itblPCToolCategoryID
                        End With
                        ' The count is the number of rows removed: normally 1, or 0 if the row was
                        ' already gone. Both cases go on to raise DataChanged and call ClearMe.
                        numberOfPropertyColor = CmdDeleteGlossary.ExecuteNonQuery

                    End Using

                    ctrlSQLConnection.Close()

                    RaiseEvent DataChanged()

                    ' Clearing afterwards resets the ID to -1, so a repeated Delete or Save on
                    ' this object returns early.
                    ClearMe()

                End Using
            Catch SQLex As SqlClient.SqlException
                ' SQL Server error 547 is a constraint conflict, such as another row still
                ' referencing this category. The object keeps its data.
                If SQLex.Number = 547 Then
                    Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "Delete", SQLex, "Löschen fehlgeschlagen." & vbCrLf & _
                               "Der Datensatz kann nicht gelöscht werden," & vbCrLf & _
                               "da er noch in Verbindung mit einem anderen Datensatz steht.")
                    RaiseEvent ErrorOccurred(argserr)
                Else
                    Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "Delete", SQLex, "Löschen fehlgeschlagen.")
                    RaiseEvent ErrorOccurred(argserr)
                End If
            Catch ex As Exception
                Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "Delete", ex, "Löschen fehlgeschlagen.")
                RaiseEvent ErrorOccurred(argserr)
            End Try


            Return numberOfPropertyColor

        End Function

        Private Function SaveToDatabase(ByVal JustSave As Boolean) As Boolean
            Dim blnSuccess As Boolean = False

            ' Only a loaded row can be updated. With ID -1 this returns False without running a
            ' query.
            If _itblPCToolCategoryID = -1 Then Return blnSuccess

            Try
                Using ctrlSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorBase'")
                    ctrlSQLConnection.Open()

                    If ctrlSQLConnection.State <> ConnectionState.Open Then
                        Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "SaveToDatabase", "Update fehlgeschlagen." & vbCrLf & _
                                   "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & _
                                   "Bitte überprüfen Sie Ihre Netzwerkverbindung")
                        RaiseEvent ErrorOccurred(argserr)
                        Return blnSuccess
                    End If


                    ' Writes the name, translation, picture and main category, but not Created or
                    ' Modified. Success only means no exception occurred; the rows-affected count
                    ' is not checked.
                    Using Cmd As New SqlClient.SqlCommand("Update tblPCToolCategory Set Name=@Name,fk_tblKategorieTranslationID=@KTID,Picture=@Picture, fk_tblPCMainCategoryID=@PCMCID where tblPCToolCategoryID=@ID", ctrlSQLConnection)
                        With Cmd
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters("ID").Value = _itblPCToolCategoryID
                            .Parameters.Add("Name", SqlDbType.NVarChar)
                            .Parameters("Name").Value = _strName
                            .Parameters.Add("KTID", SqlDbType.Int).Value = _ifktblKategorietranslationID
                            .Parameters.Add("PCMCID", SqlDbType.Int).Value = _ifk_tblPCMainCategoryID

                            ' Nothing is written as DBNull. The zero-length array left by ClearMe
                            ' is not Nothing, so it is written as empty binary.
                            If IsNothing(_abPicture) Then
                                .Parameters.Add("Picture", SqlDbType.VarBinary).Value = DBNull.Value
                            Else
                                .Parameters.Add("Picture", SqlDbType.VarBinary).Value = _abPicture
                            End If


                        End With

                        Cmd.ExecuteNonQuery()

                    End Using

                    ctrlSQLConnection.Close()

                    ' JustSave True suppresses DataChanged, so listeners are not told to reload
                    ' after this save.
                    If JustSave = False Then
                        RaiseEvent DataChanged()
                    End If

                End Using
            Catch ex As Exception
                Dim argserr As New ErrorHandling.ErrorArgs("clsStep2MainBase", "SaveToDatabase", ex, "Update fehlgeschlagen.")
                RaiseEvent ErrorOccurred(argserr)
                Return blnSuccess
            End Try

            blnSuccess = True

            Return blnSuccess

        End Function

        ''' <summary>
        ''' Overridable entry point to SaveToDatabase. JustSave defaults to False, so DataChanged is
        ''' raised.
        ''' </summary>
        Public Overridable Function Save(Optional JustSave As Boolean = False) As Boolean
            Return SaveToDatabase(JustSave)
        End Function

        Public Overridable Sub Clear()
            ClearMe()
        End Sub
        ''' <summary>
        ''' Each reset goes through a property setter, so each one raises PropertyChanged.
        ''' Array.Resize on the abPicture property copies the value out, resizes it, and assigns it
        ''' back through the setter, leaving a zero-length array rather than Nothing.
        ''' </summary>
        Private Sub ClearMe()
            Name = ""
            Array.Resize(abPicture, 0)

            i_Created = Nothing
            i_Modified = Nothing

            fktblKategorietranslationID = -1

            i_fk_tblPCMainCategoryID = -1
            i_tblPCToolCategoryID = -1
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Represents a Base Object to handle groups for the cloud
    ''' </summary>
    ''' <remarks></remarks>
    <Runtime.Serialization.DataContract([Namespace]:="", Name:="Category2")>
    Public Class clsStep2MainBaseWS

#Region "Events"
        Public Event ErrorOccurred(ErrorArgs As ErrorHandling.ErrorArgs)

#End Region

        ''' <summary>
        ''' Starts as an empty category, so a new wrapper serializes default values until a
        ''' constructor or Load fills it.
        ''' </summary>
        Private _Step2MainBase As clsStep2MainBase = New clsStep2MainBase
        ''' <summary>
        ''' Translation record tied to the tblKategorieTranslation table, loaded by the category's
        ''' translation ID.
        ''' </summary>
        Private _DBTranslationBase As clsDBTranslationBase = New clsDBTranslationBase("tblKategorieTranslation")

        Public Sub New()

        End Sub

        ''' <summary>
        ''' With -1 nothing is loaded. Otherwise the category is read first, because its translation
        ''' ID decides which translation record to load. A failed category load leaves the
        ''' translation ID at -1, so no translation is loaded either.
        ''' </summary>
        Sub New(tblPCToolCategoryID As Integer)
            If tblPCToolCategoryID <> -1 Then
                _Step2MainBase.Load(tblPCToolCategoryID)
            End If

            If _Step2MainBase.fktblKategorietranslationID <> -1 Then
                _DBTranslationBase.Load(_Step2MainBase.fktblKategorietranslationID)
            End If
        End Sub

        ''' <summary>
        ''' A fresh translation object replaces the old one before loading, so a category without a
        ''' translation does not keep the previous one. With -1 the current category stays, and its
        ''' translation is reloaded.
        ''' </summary>
        Sub Load(tblPCToolCategoryID As Integer)
            If tblPCToolCategoryID <> -1 Then
                _Step2MainBase.Load(tblPCToolCategoryID)
            End If

            _DBTranslationBase = New clsDBTranslationBase("tblKategorieTranslation")

            If _Step2MainBase.fktblKategorietranslationID <> -1 Then
                _DBTranslationBase.Load(_Step2MainBase.fktblKategorietranslationID)
            End If
        End Sub

        ''' <summary>
        ''' Represents the main data
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <Runtime.Serialization.DataMember(Name:="Data")>
        Public Property data() As clsStep2MainBase
            Get
                Return _Step2MainBase
            End Get
            Set(ByVal value As clsStep2MainBase)
                ' Replacing the category does not reload the translation. Call Load to keep the
                ' two in step.
                _Step2MainBase = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as Translation next to Data, within the Category2 contract.
        ''' </summary>
        <Runtime.Serialization.DataMember(Name:="Translation")>
        Public Property KategorieTranslations() As clsDBTranslationBase
            Get
                Return _DBTranslationBase
            End Get
            Set(ByVal value As clsDBTranslationBase)

            End Set
        End Property


    End Class
End Namespace
