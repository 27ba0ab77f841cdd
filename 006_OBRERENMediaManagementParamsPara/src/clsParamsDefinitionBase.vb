' Holds one row of the tblDimensioning table and moves it between SQL Server and property-bound UI
' code. Load fills the fields through private write-only i_ setters, which raise PropertyChanged.
' AddNew, Update, UpdateCell and Delete each open their own connection from the catalog connection
' string and run one parameterized statement. Failures are reported through ErrorOccurred, or in a
' few paths through a MessageBox, instead of being thrown. DataChanged tells listeners that the
' table's contents may have changed. The value -1 in the ID fields marks "no record" or "no
' translation", and Load, Update and Delete check it before touching the database.
Imports System.ComponentModel
Imports System.IO
Imports OBREREN.Global.ToolBox
Imports OBREREN.Global.ToolBox.ErrorHandling

''' <summary>
''' Each instance holds at most one record at a time. Public read-only properties expose the record,
''' and the matching private i_ setters are the paths that also notify bound controls.
''' </summary>
Public Class clsParamsDefinitionBase
    Implements INotifyPropertyChanged

    'Ereignisse

    Public Delegate Sub ErrorOccurredEventHandler(ByVal ErrorArgs As ErrorArgs)
    ''' <summary>
    ''' Raised with an ErrorArgs built from the class name, the method name, an optional exception
    ''' and a German user message. The failing method then returns False, or -1 for AddNew.
    ''' </summary>
    Public Event ErrorOccurred As ErrorOccurredEventHandler

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Delegate Sub DataChangedEventHandler()
    ''' <summary>
    ''' Raised after a successful insert, after an update that affected at least one row, and after
    ''' any delete that ran without an exception. Listeners can use it to reload their lists.
    ''' </summary>
    Public Event DataChanged As DataChangedEventHandler


#Region "Private Vars"
    ''' <summary>
    ''' -1 until a record is loaded, and again after Clear or a successful Delete. Load, Update and
    ''' Delete all check this value.
    ''' </summary>
    Private _itblDimensioningID As Integer

    Private _strComment As String
    Private _strDimension As String
    Private _strChangedByUser As String
    Private _dteChangedByTimeStamp As DateTime

    ''' <summary>
    ''' Built from the Picture column as a path. Update writes back only its Name, so a loaded full
    ''' path is saved as the bare file name.
    ''' </summary>
    Private _fiDimensionDrawing As FileInfo

    ''' <summary>
    ''' Raw image bytes stored as VarBinary. Nothing is written to the database as NULL.
    ''' </summary>
    Private _abPictureKatalog As Byte()
    Private _abPictureCad As Byte()

    Private _iDocumentTranslationID As Integer
    Private _iCommentTranslationID As Integer

    Private _iPrintOnDemandTyp As Integer


    ''' <summary>
    ''' Audit values that are only read from the row. Update and AddNew never write them.
    ''' </summary>
    Private _dtCreated As DateTime
    Private _dtModified As DateTime
    Private _strCreatedBy As String
    Private _strModifiedBy As String
    Private _strCreatedHost As String
    Private _strModifiedHost As String
#End Region

#Region "Properites"
    ''' <summary>
    ''' Used by every i_ setter and by the public byte-array setters. Listeners receive the public
    ''' property name passed in info.
    ''' </summary>
    Private Sub NotifyPropertyChanged(info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    'DimensionDrawing FileInfo

    Public ReadOnly Property DimensionDrawing As FileInfo
        Get
            ' Refresh re-reads the file's attributes on each get, so Exists, Length and the
            ' timestamps reflect the disk at the time of the call, not at load time.
            If _fiDimensionDrawing IsNot Nothing Then _fiDimensionDrawing.Refresh()
            Return _fiDimensionDrawing
        End Get
    End Property

    ''' <summary>
    ''' Private setter so only this class can change the drawing while still notifying bindings. The
    ''' same i_ pattern is used for every read-only property below.
    ''' </summary>
    Private WriteOnly Property i_DimensionDrawing As FileInfo
        Set(value As FileInfo)
            _fiDimensionDrawing = value
            NotifyPropertyChanged("DimensionDrawing")
        End Set

    End Property

    ''' <summary>
    ''' The public setter changes the ID silently, with no PropertyChanged. Setting it before
    ''' calling Load() chooses which record is fetched.
    ''' </summary>
    Public Property tblDimensioningID As Integer
        Get
            Return _itblDimensioningID
        End Get
        Set(value As Integer)
            _itblDimensioningID = value
        End Set
    End Property

    Private WriteOnly Property i_tblDimensioningID As Integer
        Set(value As Integer)
            _itblDimensioningID = value
            NotifyPropertyChanged("tblDimensioningID")
        End Set
    End Property

    'Comment String
    Public ReadOnly Property Comment As String
        Get
            Return _strComment
        End Get

    End Property

    Private WriteOnly Property i_Comment As String
        Set(value As String)
            _strComment = value
            NotifyPropertyChanged("Comment")
        End Set

    End Property

    'Dimension String
    Public ReadOnly Property Dimension As String
        Get
            Return _strDimension
        End Get
    End Property

    Private WriteOnly Property i_Dimension As String
        Set(value As String)
            _strDimension = value
            NotifyPropertyChanged("Dimension")
        End Set

    End Property

    'ChangedByUser String
    Public ReadOnly Property ChangedByUser As String
        Get
            Return _strChangedByUser
        End Get
    End Property

    Private WriteOnly Property i_ChangedByUser As String
        Set(value As String)
            _strChangedByUser = value
            NotifyPropertyChanged("ChangedByUser")
        End Set

    End Property

    'ChangedByTimeStamp DateTime
    Public ReadOnly Property ChangedByTimeStamp As DateTime
        Get
            Return _dteChangedByTimeStamp
        End Get
    End Property

    Private WriteOnly Property i_ChangedByTimeStamp As DateTime
        Set(value As DateTime)
            _dteChangedByTimeStamp = value
            NotifyPropertyChanged("ChangedByTimeStamp")
        End Set

    End Property

    Public ReadOnly Property Picture_Katalog As Image
        Get
            ' A missing column value and a zero-length array both yield Nothing instead of an
            ' exception from Image.FromStream.
            If IsNothing(_abPictureKatalog) = True Then Return Nothing
            If _abPictureKatalog.Length = 0 Then Return Nothing
            ' The stream stays open for the lifetime of the Image, as GDI+ requires.
            Return Image.FromStream(New MemoryStream(_abPictureKatalog))
        End Get

    End Property

    ''' <summary>
    ''' Public setter that raises PropertyChanged for the byte property only. Bindings on
    ''' Picture_Katalog are not notified.
    ''' </summary>
    Public Property abPictureKatalog As Byte()
        Get
            Return _abPictureKatalog
        End Get
        Set(value As Byte())
            _abPictureKatalog = value
            NotifyPropertyChanged("abPictureKatalog")
        End Set
    End Property

    Public ReadOnly Property Picture_CAD As Image
        Get
            If IsNothing(_abPictureCad) = True Then Return Nothing
            If _abPictureCad.Length = 0 Then Return Nothing
            ' Each read decodes a new Image from the bytes, so callers get a separate object on
            ' every access.
            Return Image.FromStream(New MemoryStream(_abPictureCad))
        End Get

    End Property

    Public Property abPictureCad As Byte()
        Get
            Return _abPictureCad
        End Get
        Set(value As Byte())
            _abPictureCad = value
            NotifyPropertyChanged("abPictureCad")
        End Set
    End Property

    Public ReadOnly Property DocumentTranslationID As Integer
        Get
            Return _iDocumentTranslationID
        End Get

    End Property

    Private WriteOnly Property i_DocumentTranslationID As Integer
        Set(value As Integer)
            _iDocumentTranslationID = value
            NotifyPropertyChanged("DocumentTranslationID")
        End Set

    End Property

    Public ReadOnly Property CommentTranslationID As Integer
        Get
            Return _iCommentTranslationID
        End Get

    End Property

    Private WriteOnly Property i_CommentTranslationID As Integer
        Set(value As Integer)
            _iCommentTranslationID = value
            NotifyPropertyChanged("CommentTranslationID")
        End Set

    End Property

    ''' <summary>
    ''' Public setter without PropertyChanged. Load also assigns it here, so bound controls are not
    ''' told when this value changes.
    ''' </summary>
    Public Property PrintOnDemandTyp As Integer
        Get
            Return _iPrintOnDemandTyp
        End Get
        Set(value As Integer)
            _iPrintOnDemandTyp = value
        End Set

    End Property

    ''' <summary>
    ''' Created, Modified and their By and Host counterparts are only filled by LoadFromDatabase and
    ''' keep their defaults until then.
    ''' </summary>
    Public ReadOnly Property Created As DateTime
        Get
            Return _dtCreated
        End Get
    End Property

    Private WriteOnly Property i_Created As DateTime
        Set(value As DateTime)
            _dtCreated = value
            NotifyPropertyChanged("Created")
        End Set
    End Property

    Public ReadOnly Property Modified As DateTime
        Get
            Return _dtModified
        End Get
    End Property

    Private WriteOnly Property i_Modified As DateTime
        Set(value As DateTime)
            _dtModified = value
            NotifyPropertyChanged("Modified")
        End Set
    End Property

    Public ReadOnly Property CreatedBy As String
        Get
            Return _strCreatedBy
        End Get
    End Property

    Private WriteOnly Property i_CreatedBy As String
        Set(value As String)
            _strCreatedBy = value
            NotifyPropertyChanged("CreatedBy")
        End Set
    End Property

    Public ReadOnly Property ModifiedBy As String
        Get
            Return _strModifiedBy
        End Get
    End Property

    Private WriteOnly Property i_ModifiedBy As String
        Set(value As String)
            _strModifiedBy = value
            NotifyPropertyChanged("ModifiedBy")
        End Set
    End Property

    Public ReadOnly Property CreatedHost As String
        Get
            Return _strCreatedHost
        End Get
    End Property

    Private WriteOnly Property i_CreatedHost As String
        Set(value As String)
            _strCreatedHost = value
            NotifyPropertyChanged("CreatedHost")
        End Set
    End Property

    Public ReadOnly Property ModifiedHost As String
        Get
            Return _strModifiedHost
        End Get
    End Property

    Private WriteOnly Property i_ModifiedHost As String
        Set(value As String)
            _strModifiedHost = value
            NotifyPropertyChanged("ModifiedHost")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Starts in the "no record" state: the IDs are -1 and the strings are empty. The date fields
    ''' keep DateTime's default, and the picture arrays and drawing stay Nothing.
    ''' </summary>
    Public Sub New()

        _itblDimensioningID = -1
        _strComment = ""
        _strDimension = ""
        _strChangedByUser = ""

        _iDocumentTranslationID = -1
        _iCommentTranslationID = -1

        _iPrintOnDemandTyp = -1
    End Sub

    ''' <summary>
    ''' Reloads the record whose ID is already set. It returns False without a query while the ID is
    ''' still -1.
    ''' </summary>
    Public Function Load() As Boolean
        If _itblDimensioningID <> -1 Then
            Return LoadFromDatabase(_itblDimensioningID)
        End If
        Return False
    End Function

    ''' <summary>
    ''' Loads any ID, including -1. That runs the query and ends in the no-record message when no
    ''' row matches.
    ''' </summary>
    Public Function Load(tblDimensioningID As Integer) As Boolean
        Return LoadFromDatabase(tblDimensioningID)
    End Function

    ''' <summary>
    ''' Returns True only after a row was read. A closed connection, an empty result or an exception
    ''' all lead to False, because Exit Function and falling off the end return the Boolean default.
    ''' </summary>
    Private Function LoadFromDatabase(ByVal IDLoad As Integer) As Boolean
        ' Clear resets the comment, the dimension, the ID, the pictures, the drawing and the
        ' translation IDs. The remaining fields are overwritten below only where the column is
        ' not NULL, so they can keep values from an earlier record.
        Clear()

        ' A new connection is opened per call and released by Using, so no connection is shared
        ' between methods or kept between calls.
        Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
            Try
                cn.Open()
                ' Exit Function here returns False, and Clear has already emptied the object.
                If cn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                'Ausführen des SQL Statements
                Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT * from tblDimensioning where tblDimensioningID=@tblDimensioningID", cn)
                    With cmd
                        .Parameters.Add("tblDimensioningID", SqlDbType.Int)
                        .Parameters("tblDimensioningID").Value = IDLoad
                    End With

                    'Reader erzeugen der alle Datensätze beinhaltet
                    Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                        With dr
                            ' Shows a dialog instead of raising ErrorOccurred. The object is left
                            ' in its cleared state, with the ID at -1.
                            If .HasRows = False Then
                                MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad.ToString & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Return False
                            End If


                            'Lesen des ersten und einzigen Datensatzes
                            .Read()

                            'Prüfen auf NULL Werte bzw. DBNull.Value und entsprechende Variablen füllen

                            'tblDimensioningID Integer
                            If IsDBNull(.Item("tblDimensioningID")) = False Then i_tblDimensioningID = CInt(.Item("tblDimensioningID"))

                            'Comment String
                            If IsDBNull(.Item("Comment")) = False Then i_Comment = CStr(.Item("Comment").ToString)

                            'Dimension String
                            If IsDBNull(.Item("Dimensioning")) = False Then i_Dimension = CStr(.Item("Dimensioning").ToString)

                            'Dimensionsbild Pfad String
                            If Not IsDBNull(.Item("Picture")) Then
                                ' A non-empty string becomes a FileInfo. A path that FileInfo
                                ' rejects, or a value CStr cannot convert, leaves the drawing as
                                ' Nothing instead of failing the whole load.
                                Try
                                    If CStr(.Item("Picture")) <> "" Then
                                        i_DimensionDrawing = New FileInfo(.Item("Picture").ToString)
                                    End If

                                Catch ex As Exception
                                    ' Setting Nothing still raises PropertyChanged, so bindings
                                    ' see the drawing cleared.
                                    i_DimensionDrawing = Nothing
                                    'FileManagement Nothing wird zurückgegeben
                                End Try

                            End If

                            'DocumentTranslationID Integer
                            If IsDBNull(.Item("DocumentTranslationID")) = False Then i_DocumentTranslationID = CInt(.Item("DocumentTranslationID"))

                            'CommentTranslationID Integer
                            If IsDBNull(.Item("CommentTranslationID")) = False Then i_CommentTranslationID = CInt(.Item("CommentTranslationID"))

                            'ChangedByTimeStamp DateTime
                            If IsDBNull(.Item("ChangedTimeStamp")) = False Then _dteChangedByTimeStamp = CDate(.Item("ChangedTimeStamp"))

                            'ChangedByUser String
                            If IsDBNull(.Item("ChangedUser")) = False Then _strChangedByUser = CStr(.Item("ChangedUser").ToString)

                            'Katalogbild Image
                            If Not IsDBNull(.Item("Picture_Katalog")) Then _abPictureKatalog = CType(.Item("Picture_Katalog"), Byte())

                            'PrintOnDemandTyp Integer
                            If IsDBNull(.Item("PrintOnDemandTyp")) = False Then PrintOnDemandTyp = CInt(.Item("PrintOnDemandTyp"))

                            'TechnischeZeichnung (Bild) Image, wird nur gesetzt wenn es ein Datensatz zum Laden vorhanden ist
                            If Not IsDBNull(.Item("Picture_CAD")) Then _abPictureCad = CType(.Item("Picture_CAD"), Byte())

                            'Properties Created, Modified, CreatedBy, ModifiedBy
                            If IsDBNull(.Item("Created")) = False Then i_Created = CDate(.Item("Created"))
                            ' The audit columns go through the i_ setters and notify.
                            ' ChangedTimeStamp, ChangedUser and the two pictures above are written
                            ' straight to their fields without notification.
                            If IsDBNull(.Item("Modified")) = False Then i_Modified = CDate(.Item("Modified"))
                            If IsDBNull(.Item("ModifiedBy")) = False Then i_ModifiedBy = CStr(.Item("ModifiedBy"))
                            If IsDBNull(.Item("CreatedBy")) = False Then i_CreatedBy = CStr(.Item("CreatedBy"))


                            If IsDBNull(.Item("ModifiedHost")) = False Then i_ModifiedHost = CStr(.Item("ModifiedHost"))
                            If IsDBNull(.Item("CreatedHost")) = False Then i_CreatedHost = CStr(.Item("CreatedHost"))

                            ' The reader is closed before the connection. The enclosing Using
                            ' blocks would also dispose both.
                            .Close()
                        End With
                    End Using
                End Using

                cn.Close()

                ' Sets the ID to the requested value even when the column was read as NULL, and
                ' raises PropertyChanged for tblDimensioningID again.
                i_tblDimensioningID = IDLoad

                Return True


            Catch ex As Exception
                ' Any exception while opening, querying or converting a column, such as an
                ' InvalidCastException, ends here. The function then returns False and the fields
                ' hold whatever was assigned before the failure.
                RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "LoadFromDatabase", ex, "Laden des tblDimensioning Datensatz fehlgeschlagen."))
            End Try

        End Using
    End Function

    ''' <summary>
    ''' Inserts a new row whose Comment is Name and returns its new identity. It returns -1 on any
    ''' failure. The current object's fields are not changed, so callers must Load the returned ID
    ''' to work with it.
    ''' </summary>
    Public Function AddNew(ByVal Name As String) As Integer
        Dim iNewID As Integer = -1

        Try
            Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                cn.Open()
                If cn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "AddNew", "Speichern fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Return iNewID
                End If


                ' Only Comment and the change stamp are inserted. Every other column gets its
                ' database default. SCOPE_IDENTITY in the same batch returns the identity
                ' generated by this insert.
                Using cmdAddNew As SqlClient.SqlCommand = New SqlClient.SqlCommand("INSERT INTO tblDimensioning (Comment,ChangedTimeStamp,ChangedUser) VALUES (@Comment,@Time,@User);SELECT SCOPE_IDENTITY()", cn)

                    With cmdAddNew.Parameters
                        .Add("Time", SqlDbType.DateTime).Value = Now
                        .Add("User", SqlDbType.NVarChar).Value = My.User.Name
                        .Add("Comment", SqlDbType.NVarChar).Value = Name
                    End With


                    ' SCOPE_IDENTITY returns a decimal, which CInt converts. For example, 42
                    ' becomes the Integer 42.
                    iNewID = CInt(cmdAddNew.ExecuteScalar())
                End Using

                cn.Close()
            End Using

            ' Reached only when the insert and ExecuteScalar succeeded, because any exception
            ' jumps past this line.
            RaiseEvent DataChanged()

        Catch ex As SqlClient.SqlException
            ' The message attached to error 2601 tells the user that a record with the same name
            ' already exists. All other SQL errors get the generic save-failed text.
            If ex.Number = 2601 Then
                RaiseEvent ErrorOccurred(New ErrorArgs("clsSolidHelpPictureBase", "AddNew", ex, "Speichern fehlgeschlagen." & vbNewLine & "Ein Datensatz mit identischem Namen existiert bereits."))
            Else
                'die Fehlermeldung bubbeln
                RaiseEvent ErrorOccurred(New ErrorArgs("clsSolidHelpPictureBase", "AddNew", ex, "Speichern fehlgeschlagen."))
            End If

        Catch ex As Exception
            'die Fehlermeldung bubbeln
            RaiseEvent ErrorOccurred(New ErrorArgs("clsSolidHelpPictureBase", "AddNew", ex, "Speichern fehlgeschlagen."))
        End Try

        ' Stays -1 when the connection check failed or an exception was caught.
        Return iNewID

    End Function


    ''' <summary>
    ''' Deletes the loaded record by its current ID. It returns True only when exactly one row was
    ''' removed.
    ''' </summary>
    Public Function Delete() As Boolean

        Dim bRetVal As Boolean = False

        ' Without a loaded record this returns False without a query. After a successful delete
        ' the ID is -1, so a second call also ends here.
        If _itblDimensioningID = -1 Then Exit Function

        Try

            Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                cn.Open()
                If cn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "Delete", "Löschen fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                'Das Löschen geht auch hier per Query
                Using cmdDelete As SqlClient.SqlCommand = New SqlClient.SqlCommand("DELETE FROM tblDimensioning WHERE tblDimensioningID=@ID", cn)
                    With cmdDelete
                        .Parameters.Add("ID", SqlDbType.Int).Value = _itblDimensioningID
                        If .ExecuteNonQuery() = 1 Then 'Wenn ein Datensatz erfolgreich gelöscht wurde, so wird true zurückgegeben
                            bRetVal = True

                            ' Calls ClearMe directly instead of the overridable Clear, so a
                            ' derived override does not run after a delete.
                            ClearMe()
                        End If


                    End With
                End Using
                cn.Close()

                ' Raised whenever the statement ran without an exception, even if no row matched
                ' and False is returned.
                RaiseEvent DataChanged()

            End Using

        Catch ex As SqlClient.SqlException
            ' The message attached to error 547 tells the user that the row is still linked to
            ' another record. Other SQL errors get the generic delete-failed text.
            If ex.Number = 547 Then
                RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "Delete", ex, "Löschen fehlgeschlagen." & vbNewLine & "Der Datensatz kann nicht gelöscht werden," & vbNewLine & "da er noch in Verbindung mit einem anderen Datensatz steht."))
            Else
                'die Fehlermeldung bubbeln
                RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "Delete", ex, "Löschen fehlgeschlagen."))
            End If
        Catch ex As Exception
            'die Fehlermeldung bubbeln
            RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "Delete", ex, "Löschen fehlgeschlagen."))
        End Try


        Return bRetVal

    End Function


    ''' <summary>
    ''' Writes all editable fields of the loaded record back to its row and stamps the change with
    ''' the current time and Windows user. Created, Modified and their By and Host columns are not
    ''' part of the statement.
    ''' </summary>
    Public Function Update() As Boolean
        Dim bRetVal As Boolean = False

        ' Any negative ID, not just -1, skips the update and returns False.
        If _itblDimensioningID < 0 Then Exit Function


        Try
            Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                cn.Open()
                If cn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "Update", "Update fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                Using cmdUpdate As SqlClient.SqlCommand = New SqlClient.SqlCommand("Update tblDimensioning SET Comment=@Comment,Dimensioning=@Dimensioning," & _
                                                      "Picture=@Picture,DocumentTranslationID=@DocTID,CommentTranslationID=@ComTID,ChangedTimeStamp=@Time,ChangedUser=@User,Picture_Katalog=@PicKatalog," & _
                                                      "PrintOnDemandTyp=@PODT,Picture_CAD=@PicCAD WHERE tblDimensioningID=@ID", cn)
                    With cmdUpdate.Parameters
                        .Add("ID", SqlDbType.Int).Value = _itblDimensioningID
                        'Dimensionsbild Pfad übergeben
                        If IsNothing(_fiDimensionDrawing) = True Then
                            ' An empty string, not NULL, is stored when there is no drawing.
                            .Add("Picture", SqlDbType.NVarChar).Value = ""
                        Else
                            ' Only the file name is stored. For example, a drawing loaded from
                            ' C:\x\a.png is saved as a.png.
                            .Add("Picture", SqlDbType.NVarChar).Value = _fiDimensionDrawing.Name
                        End If
                        .Add("PODT", SqlDbType.Int).Value = _iPrintOnDemandTyp


                        'TechnischeZeichnung
                        If IsNothing(_abPictureCad) = True Then
                            ' Nothing becomes DBNull so that the column is cleared. An empty array
                            ' is sent as zero bytes instead.
                            .Add("PicCAD", SqlDbType.VarBinary).Value = DBNull.Value
                        Else
                            .Add("PicCAD", SqlDbType.VarBinary).Value = _abPictureCad
                        End If

                        If IsNothing(_abPictureKatalog) = True Then
                            .Add("PicKatalog", SqlDbType.VarBinary).Value = DBNull.Value
                        Else
                            .Add("PicKatalog", SqlDbType.VarBinary).Value = _abPictureKatalog
                        End If

                        ' The -1 sentinel maps to NULL. For example, -1 is sent as NULL and 5 is
                        ' sent as 5. The same rule holds for CommentTranslationID below.
                        If _iDocumentTranslationID = -1 Then
                            .Add("DocTID", SqlDbType.Int).Value = DBNull.Value
                        Else
                            .Add("DocTID", SqlDbType.Int).Value = _iDocumentTranslationID

                        End If

                        If _iCommentTranslationID = -1 Then
                            .Add("ComTID", SqlDbType.Int).Value = DBNull.Value
                        Else
                            .Add("ComTID", SqlDbType.Int).Value = _iCommentTranslationID

                        End If

                        ' The stamp uses local time from Now and My.User.Name. The same pair is
                        ' written by AddNew and UpdateCell.
                        .Add("Time", SqlDbType.DateTime).Value = Now
                        .Add("User", SqlDbType.NVarChar).Value = My.User.Name

                        .Add("Comment", SqlDbType.NVarChar).Value = _strComment
                        .Add("Dimensioning", SqlDbType.NVarChar).Value = _strDimension

                    End With
                    ' ExecuteNonQuery returns the affected row count here, so False results
                    ' when no row had this ID.
                    If cmdUpdate.ExecuteNonQuery() > 0 Then
                        bRetVal = True
                    End If
                End Using
                cn.Close()

            End Using

            ' DataChanged is raised only when a row was actually updated.
            If bRetVal Then RaiseEvent DataChanged()

        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsParamsDefinitionBase", "Update", ex, "Fehler beim Update"))
        End Try

        Return bRetVal
    End Function


    ''' <summary>
    ''' Sets one column of any row, chosen by ID, to a string value, independent of the loaded
    ''' record, and updates the change stamp.
    ''' </summary>
    Public Function UpdateCell(ByVal ID As Integer, ByVal Spalte As String, ByVal Value As String) As Boolean
        Dim bRetVal As Boolean = False
        Try
            Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                cn.Open()
                ' Returns False without a message when the connection is not open.
                If cn.State <> ConnectionState.Open Then Exit Function

                ' The column name is wrapped in brackets with each ] doubled. For example, a]b
                ' becomes [a]]b].
                Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE tblDimensioning SET [" & Spalte.Replace("]", "]]") & "]=@Value,ChangedTimeStamp=@Time,ChangedUser=@User WHERE tblDimensioningID=@ID", cn)
                    With cmd

                        .Parameters.Add("Time", SqlDbType.DateTime).Value = Now
                        .Parameters.Add("User", SqlDbType.NVarChar).Value = My.User.Name

                        ' The value is always sent as NVarChar. Any conversion to the column's
                        ' type happens on the server.
                        .Parameters.Add("Value", SqlDbType.NVarChar).Value = Value

                        .Parameters.Add("ID", SqlDbType.Int).Value = ID
                        .ExecuteNonQuery()
                    End With
                End Using
                cn.Close()
            End Using

        Catch ex As Exception
            ' Errors appear as a dialog instead of through ErrorOccurred, and the function returns
            ' False.
            MessageBox.Show("clsParamsDefinition - UpdateCell" & vbNewLine & ex.Message, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try

        ' True means only that no exception occurred. The statement may have matched no row, and
        ' DataChanged is not raised.
        bRetVal = True

        Return bRetVal
    End Function

#Region "Clear & Reset"
    ''' <summary>
    ''' LoadFromDatabase calls this before each read, so an override runs on every load. By default
    ''' it delegates to ClearMe.
    ''' </summary>
    Public Overridable Sub Clear()

        ClearMe()

    End Sub

    ''' <summary>
    ''' Resets the comment, the dimension, the ID, the pictures, the drawing and the translation IDs,
    ''' each with PropertyChanged. Stamps and PrintOnDemandTyp keep their values.
    ''' </summary>
    Private Sub ClearMe()
        i_Comment = ""
        i_Dimension = ""

        abPictureKatalog = Nothing
        abPictureCad = Nothing
        i_DimensionDrawing = Nothing
        i_DocumentTranslationID = -1
        i_CommentTranslationID = -1

        i_tblDimensioningID = -1

    End Sub

#End Region


End Class
