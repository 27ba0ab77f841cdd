' Holds one row of tblSolidHelpPicture in memory and moves it to and from SQL Server: a
' description, a step value, picture bytes, twenty free-text STS slots and read-only creation and
' modification stamps. Load clears the object and then fills it from one row by ID. Update writes
' the editable columns back, UpdateSTSField writes a single STS column, and Delete removes the row
' and clears the object. AddNew inserts a separate row and only returns its ID, so a caller who
' wants to work with that row must pass the ID to Load first. Failures are reported through
' ErrorOccurred and a False or -1 result instead of exceptions, and DataChanged is raised after
' writes.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Runtime.Serialization
Imports OBREREN.Global.Enums.Definitions
Imports OBREREN.MediaManagement.Params.ParamsShared


Namespace tool.solid


    Public Class clsSolidHelpPictureBase
        Implements INotifyPropertyChanged
        'Create events
        Public Event ErrorOccurred(ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
        ''' <summary>
        ''' Raised by every property setter, and also for the read-only members through their
        ''' private write-only setters, so bindings refresh after Load and ClearMe.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' In Update and UpdateSTSField this is raised whenever the statement runs without an
        ''' exception, even when no row matched. Delete behaves the same way. AddNew raises it only
        ''' after the insert has returned an ID.
        ''' </summary>
        Public Event DataChanged()


        ''' <summary>
        ''' Has no equality check, so every assignment raises PropertyChanged, even one that stores
        ''' an unchanged value. The info text must match the public property name that bindings
        ''' listen to.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

        '----------------------------------------------Reference value in SQL----------------------------------
        Private _strDescription As String = ""

        ''' <summary>
        ''' Starts as an empty string, unlike the STS fields, which stay Nothing until ClearMe runs.
        ''' </summary>
        Public Property Description As String
            Get
                Return Me._strDescription
            End Get
            Set(value As String)
                Me._strDescription = value
                NotifyPropertyChanged("Description")
            End Set
        End Property

        ''' <summary>
        ''' Only Load and ClearMe assign this through i_tblSolidHelpPictureID. ClearMe uses -1 as
        ''' the "no row" marker, which Delete, Update and UpdateSTSField test before they touch the
        ''' database. A new instance holds 0 until one of them runs.
        ''' </summary>
        Private _itblSolidHelpPictureID As Integer

        Public ReadOnly Property tblSolidHelpPictureID As Integer
            Get
                Return _itblSolidHelpPictureID
            End Get
        End Property

        ''' <summary>
        ''' The private write-only setter lets the class change the key while outside code sees it
        ''' read-only. It announces the change under the public name so that controls bound to
        ''' tblSolidHelpPictureID update.
        ''' </summary>
        Private WriteOnly Property i_tblSolidHelpPictureID As Integer
            Set(value As Integer)
                _itblSolidHelpPictureID = value
                NotifyPropertyChanged("tblSolidHelpPictureID")
            End Set
        End Property


        ''' <summary>
        ''' Stored as the enum but sent to the database as an Int parameter and read back from the
        ''' integer Step column.
        ''' </summary>
        Private _iStepSolid As clsDefinition.SolidSTEP

        Public Property StepSolid As clsDefinition.SolidSTEP
            Get
                Return _iStepSolid
            End Get
            Set(value As clsDefinition.SolidSTEP)
                Me._iStepSolid = value
                NotifyPropertyChanged("StepSolid")
            End Set
        End Property


        ''' <summary>
        ''' The only stored form of the image. Picture decodes from these bytes, and Update writes
        ''' them to the Picture column.
        ''' </summary>
        Private _abPicture As Byte()

        ''' <summary>
        ''' Builds a new Image from the bytes on every read, so callers get a separate object each
        ''' time and should dispose it when they are done.
        ''' </summary>
        Public Property Picture As Image
            Get
                ' Both a missing array and an empty one mean "no picture", so the decoder is never
                ' handed zero bytes.
                If IsNothing(Me._abPicture) Then Return Nothing
                If Me._abPicture.Length = 0 Then Return Nothing

                ' The MemoryStream is left open on purpose, because Image.FromStream needs its
                ' stream to stay open for as long as the image is used.
                Return Image.FromStream(New System.IO.MemoryStream(Me._abPicture))
            End Get
            Set(value As Image)

            End Set
        End Property

        ''' <summary>
        ''' Setting the bytes announces "Picture" rather than "abPicture", so controls bound to the
        ''' decoded image reload it. Nothing is a valid value and is written as NULL by Update.
        ''' </summary>
        Public Property abPicture As Byte()
            Get
                Return Me._abPicture
            End Get
            Set(value As Byte())
                Me._abPicture = value
                NotifyPropertyChanged("Picture")

            End Set
        End Property


        '############################# STS-Definitiones #####################################
        Private _strSTS1 As String

        ''' <summary>
        ''' STS1 through STS20 follow one pattern: each keeps a string that maps to the column of
        ''' the same name, raises PropertyChanged on set, and is read by Load, written by Update and
        ''' targeted by UpdateSTSField.
        ''' </summary>
        Public Property STS1 As String

            Get
                Return Me._strSTS1
            End Get
            Set(value As String)
                Me._strSTS1 = value
                Me.NotifyPropertyChanged("STS1")
            End Set
        End Property

        Private _strSTS2 As String

        ''' <summary>
        ''' Like STS1, this stays Nothing on a new instance until ClearMe sets it to an empty
        ''' string.
        ''' </summary>
        Public Property STS2 As String

            Get
                Return Me._strSTS2
            End Get
            Set(value As String)
                Me._strSTS2 = value
                Me.NotifyPropertyChanged("STS2")
            End Set
        End Property

        Private _strSTS3 As String

        Public Property STS3 As String

            Get
                Return Me._strSTS3
            End Get
            Set(value As String)
                Me._strSTS3 = value
                Me.NotifyPropertyChanged("STS3")
            End Set
        End Property

        Private _strSTS4 As String

        Public Property STS4 As String

            Get
                Return Me._strSTS4
            End Get
            Set(value As String)
                Me._strSTS4 = value
                Me.NotifyPropertyChanged("STS4")
            End Set
        End Property

        Private _strSTS5 As String

        Public Property STS5 As String

            Get
                Return Me._strSTS5
            End Get
            Set(value As String)
                Me._strSTS5 = value
                Me.NotifyPropertyChanged("STS5")
            End Set
        End Property

        Private _strSTS6 As String

        ''' <summary>
        ''' Load copies STS6 only when the column is not NULL, so a NULL leaves the empty string
        ''' that ClearMe set.
        ''' </summary>
        Public Property STS6 As String

            Get
                Return Me._strSTS6
            End Get
            Set(value As String)
                Me._strSTS6 = value
                Me.NotifyPropertyChanged("STS6")
            End Set
        End Property

        Private _strSTS7 As String

        Public Property STS7 As String

            Get
                Return Me._strSTS7
            End Get
            Set(value As String)
                Me._strSTS7 = value
                Me.NotifyPropertyChanged("STS7")
            End Set
        End Property

        Private _strSTS8 As String

        Public Property STS8 As String

            Get
                Return Me._strSTS8
            End Get

            Set(value As String)
                Me._strSTS8 = value
                Me.NotifyPropertyChanged("STS8")
            End Set
        End Property

        Private _strSTS9 As String

        Public Property STS9 As String

            Get
                Return Me._strSTS9
            End Get
            Set(value As String)
                Me._strSTS9 = value
                Me.NotifyPropertyChanged("STS9")
            End Set
        End Property

        Private _strSTS10 As String

        ''' <summary>
        ''' STS10 through STS20 are loaded, updated and cleared exactly like STS1 to STS9.
        ''' </summary>
        Public Property STS10 As String

            Get
                Return Me._strSTS10
            End Get
            Set(value As String)
                Me._strSTS10 = value
                Me.NotifyPropertyChanged("STS10")
            End Set
        End Property

        Private _strSTS11 As String

        Public Property STS11 As String

            Get
                Return Me._strSTS11
            End Get
            Set(value As String)
                Me._strSTS11 = value
                Me.NotifyPropertyChanged("STS11")
            End Set
        End Property

        Private _strSTS12 As String

        Public Property STS12 As String

            Get
                Return Me._strSTS12
            End Get
            Set(value As String)
                Me._strSTS12 = value
                Me.NotifyPropertyChanged("STS12")
            End Set
        End Property

        Private _strSTS13 As String

        Public Property STS13 As String

            Get
                Return Me._strSTS13
            End Get
            Set(value As String)
                Me._strSTS13 = value
                Me.NotifyPropertyChanged("STS13")
            End Set
        End Property

        Private _strSTS14 As String

        Public Property STS14 As String

            Get
                Return Me._strSTS14
            End Get
            Set(value As String)
                Me._strSTS14 = value
                Me.NotifyPropertyChanged("STS14")
            End Set
        End Property

        Private _strSTS15 As String

        ''' <summary>
        ''' UpdateSTSField can write this column on its own when called with STSFields.STS15.
        ''' </summary>
        Public Property STS15 As String

            Get
                Return Me._strSTS15
            End Get
            Set(value As String)
                Me._strSTS15 = value
                Me.NotifyPropertyChanged("STS15")
            End Set
        End Property

        Private _strSTS16 As String

        Public Property STS16 As String

            Get
                Return Me._strSTS16
            End Get
            Set(value As String)
                Me._strSTS16 = value
                Me.NotifyPropertyChanged("STS16")
            End Set
        End Property

        Private _strSTS17 As String

        Public Property STS17 As String

            Get
                Return Me._strSTS17
            End Get
            Set(value As String)
                Me._strSTS17 = value
                Me.NotifyPropertyChanged("STS17")
            End Set
        End Property

        Private _strSTS18 As String

        Public Property STS18 As String

            Get
                Return Me._strSTS18
            End Get
            Set(value As String)
                Me._strSTS18 = value
                Me.NotifyPropertyChanged("STS18")
            End Set
        End Property

        Private _strSTS19 As String

        Public Property STS19 As String

            Get
                Return Me._strSTS19
            End Get
            Set(value As String)
                Me._strSTS19 = value
                Me.NotifyPropertyChanged("STS19")
            End Set
        End Property

        Private _strSTS20 As String

        ''' <summary>
        ''' STS20 is the last slot, and the enum cases in UpdateSTSField and the parameters in
        ''' Update stop here too.
        ''' </summary>
        Public Property STS20 As String

            Get
                Return Me._strSTS20
            End Get
            Set(value As String)
                Me._strSTS20 = value
                Me.NotifyPropertyChanged("STS20")
            End Set
        End Property

        <DataMember(Name:="Created")>
        Private _dtCreated As DateTime

        ''' <summary>
        ''' Read-only from outside. Only Load sets it, and only from a non-NULL Created column.
        ''' </summary>
        Public ReadOnly Property Created As DateTime
            Get
                Return Me._dtCreated
            End Get
        End Property

        ''' <summary>
        ''' ClearMe does not reset this or the other audit stamps, so they keep their earlier values
        ''' until a Load finds non-NULL columns for them.
        ''' </summary>
        Private WriteOnly Property i_Created As DateTime
            Set(value As DateTime)
                Me._dtCreated = value
                NotifyPropertyChanged("Created")
            End Set
        End Property

        <DataMember(Name:="Modified")>
        Private _dtModified As DateTime

        ''' <summary>
        ''' Set only by Load, and only from a non-NULL Modified column. Update does not write it.
        ''' </summary>
        Public ReadOnly Property Modified As DateTime
            Get
                Return Me._dtModified
            End Get
        End Property

        Private WriteOnly Property i_Modified As DateTime
            Set(value As DateTime)
                Me._dtModified = value
                NotifyPropertyChanged("Modified")
            End Set
        End Property

        Private _strCreatedBy As String

        ''' <summary>
        ''' Read-only. It is filled from the CreatedBy column when that column is not NULL.
        ''' </summary>
        Public ReadOnly Property CreatedBy As String
            Get
                Return Me._strCreatedBy
            End Get
        End Property

        Private WriteOnly Property i_CreatedBy As String
            Set(value As String)
                Me._strCreatedBy = value
                NotifyPropertyChanged("CreatedBy")
            End Set
        End Property

        Private _strModifiedBy As String

        ''' <summary>
        ''' Read-only. It is filled from the ModifiedBy column when that column is not NULL.
        ''' </summary>
        Public ReadOnly Property ModifiedBy As String
            Get
                Return Me._strModifiedBy
            End Get
        End Property

        Private WriteOnly Property i_ModifiedBy As String
            Set(value As String)
                Me._strModifiedBy = value
                NotifyPropertyChanged("ModifiedBy")
            End Set
        End Property

        Private _strCreatedHost As String

        ''' <summary>
        ''' Read-only. It is filled from the CreatedHost column when that column is not NULL.
        ''' </summary>
        Public ReadOnly Property CreatedHost As String
            Get
                Return Me._strCreatedHost
            End Get
        End Property

        Private WriteOnly Property i_CreatedHost As String
            Set(value As String)
                Me._strCreatedHost = value
                NotifyPropertyChanged("CreatedHost")
            End Set
        End Property

        Private _strModifiedHost As String

        ''' <summary>
        ''' Read-only. It is filled from the ModifiedHost column when that column is not NULL.
        ''' </summary>
        Public ReadOnly Property ModifiedHost As String
            Get
                Return Me._strModifiedHost
            End Get
        End Property

        Private WriteOnly Property i_ModifiedHost As String
            Set(value As String)
                Me._strModifiedHost = value
                NotifyPropertyChanged("ModifiedHost")
            End Set
        End Property

        ''' <summary>
        ''' Inserts only Step and Description, so Picture and the STS columns get whatever the table
        ''' gives them on insert. It does not change this instance: the caller gets the new key back
        ''' and must call Load with it to edit the row. An exception leaves the result at -1.
        ''' </summary>
        Public Function AddNew(StepSolid As clsDefinition.SolidSTEP, Description As String) As Integer
            Dim NewID As Integer = -1


            Try
                ' The Application Name part added to the settings connection string labels these
                ' sessions on the server, which makes them easier to find in server-side activity
                ' views.
                Using SQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidHelpPicture'")


                    SQLConnection.Open()
                    ' Open normally throws when it fails, which the Catch blocks handle. This
                    ' check covers a connection that returns without reaching the Open state.
                    If Not SQLConnection.State = ConnectionState.Open Then
                        'Event triggern
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "AddNew", "Speichern fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Exit Function
                    End If

                    ' Runs as one batch on the same connection, so SCOPE_IDENTITY returns the
                    ' identity created by this insert, not one created by a trigger or another
                    ' session. The INSERT produces no result set, so ExecuteScalar reads the
                    ' SELECT's single value.
                    Using SQLCommand As New SqlCommand("Insert into tblSolidHelpPicture (Step,Description) Values (@Step,@Description);SELECT SCOPE_IDENTITY()", SQLConnection)
                        With SQLCommand
                            ' Parameter names are given without the @ prefix. SqlClient matches
                            ' them by name to @Description and @Step, so the order in which they
                            ' are added does not matter.
                            .Parameters.Add("Description", SqlDbType.NVarChar).Value = Description
                            .Parameters.Add("Step", SqlDbType.Int).Value = StepSolid
                        End With
                        ' SCOPE_IDENTITY returns a decimal, which CInt turns into an Integer. For
                        ' example, an identity of 42 comes back as 42D and is returned as 42.
                        NewID = CInt(SQLCommand.ExecuteScalar())
                    End Using


                    SQLConnection.Close()
                    ' Reached only after the insert returned an ID, so listeners are not told
                    ' about a failed insert.
                    RaiseEvent DataChanged()
                End Using

            Catch efex As System.Data.SqlClient.SqlException
                ' SQL Server error 2601 is a duplicate key in a unique index. It gets a message
                ' saying a record with the same name already exists, and every other SqlException
                ' gets the generic save-failed text.
                If efex.Number = 2601 Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "AddNew", efex, "Speichern fehlgeschlagen." & vbCrLf & "Ein Datensatz mit identischem Namen existiert bereits."))
                Else
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "AddNew", efex, "Speichern fehlgeschlagen."))
                End If
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "AddNew", ex, "Speichern fehlgeschlagen."))
            End Try


            Return NewID
        End Function

        ''' <summary>
        ''' Clears first, so a failed or empty lookup leaves the object reset with ID -1 and a False
        ''' result, not holding a mix of old and new data. It returns True only after every column
        ''' has been copied.
        ''' </summary>
        Public Function Load(SolidHelpPictureID As Integer) As Boolean

            ClearMe()
            Load = False

            Try
                Using SQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - tool.Solid.clsSolidHelpPicture'")
                    SQLConnection.Open()
                    If Not SQLConnection.State = ConnectionState.Open Then
                        'Event triggern
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Exit Function
                    End If
                    ' SELECT * is read by column name, so column order does not matter. Every name
                    ' read below must exist in the table, or Item throws, the Catch reports the
                    ' error and Load returns False with the object partly filled.
                    Using SqlCmd As New SqlCommand("SELECT * from tblSolidHelpPicture where tblSolidHelpPictureID=@ID", SQLConnection)
                        With SqlCmd
                            .Parameters.Add("ID", SqlDbType.Int).Value = SolidHelpPictureID
                        End With
                        Using readerTemp As SqlDataReader = SqlCmd.ExecuteReader
                            With readerTemp
                                ' A missing ID is reported and returns False, with the object
                                ' still cleared from the earlier ClearMe call.
                                If Not .HasRows Then
                                    'Event triggern
                                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & SolidHelpPictureID & " gefunden"))

                                    Return False
                                End If
                                ' Reads only the first row. The filter is on the key column, so at
                                ' most one row is expected.
                                .Read()

                                'Wertübertagung
                                i_tblSolidHelpPictureID = .Item("tblSolidHelpPictureID")
                                ' Description and Step have no DBNull check, so a NULL in either
                                ' column throws a cast error, and Load reports failure and returns
                                ' False.
                                Me.Description = .Item("Description")
                                ' The integer column is assigned to the enum property by implicit
                                ' conversion, so the stored number becomes the step value
                                ' directly.
                                Me.StepSolid = .Item("Step")

                                ' Each nullable column is copied only when it is not NULL.
                                ' Otherwise the property keeps what ClearMe left: Nothing for the
                                ' picture, an empty string for the STS slots, and the previous
                                ' value for the audit stamps.
                                If Not IsDBNull(.Item("Picture")) Then Me.abPicture = .Item("Picture")
                                If Not IsDBNull(.Item("Created")) Then Me.i_Created = .Item("Created")
                                If Not IsDBNull(.Item("Modified")) Then Me.i_Modified = .Item("Modified")
                                If Not IsDBNull(.Item("ModifiedBy")) Then Me.i_ModifiedBy = .Item("ModifiedBy")
                                If Not IsDBNull(.Item("CreatedBy")) Then Me.i_CreatedBy = .Item("CreatedBy")
                                If Not IsDBNull(.Item("ModifiedHost")) Then Me.i_ModifiedHost = .Item("ModifiedHost")
                                If Not IsDBNull(.Item("CreatedHost")) Then Me.i_CreatedHost = .Item("CreatedHost")
                                If Not IsDBNull(.Item("STS1")) Then Me.STS1 = .Item("STS1")
                                If Not IsDBNull(.Item("STS2")) Then Me.STS2 = .Item("STS2")
                                If Not IsDBNull(.Item("STS3")) Then Me.STS3 = .Item("STS3")
                                If Not IsDBNull(.Item("STS4")) Then Me.STS4 = .Item("STS4")
                                If Not IsDBNull(.Item("STS5")) Then Me.STS5 = .Item("STS5")
                                If Not IsDBNull(.Item("STS6")) Then Me.STS6 = .Item("STS6")
                                If Not IsDBNull(.Item("STS7")) Then Me.STS7 = .Item("STS7")
                                If Not IsDBNull(.Item("STS8")) Then Me.STS8 = .Item("STS8")
                                If Not IsDBNull(.Item("STS9")) Then Me.STS9 = .Item("STS9")
                                If Not IsDBNull(.Item("STS10")) Then Me.STS10 = .Item("STS10")

                                If Not IsDBNull(.Item("STS11")) Then Me.STS11 = .Item("STS11")
                                If Not IsDBNull(.Item("STS12")) Then Me.STS12 = .Item("STS12")
                                If Not IsDBNull(.Item("STS13")) Then Me.STS13 = .Item("STS13")
                                If Not IsDBNull(.Item("STS14")) Then Me.STS14 = .Item("STS14")
                                If Not IsDBNull(.Item("STS15")) Then Me.STS15 = .Item("STS15")
                                If Not IsDBNull(.Item("STS16")) Then Me.STS16 = .Item("STS16")
                                If Not IsDBNull(.Item("STS17")) Then Me.STS17 = .Item("STS17")
                                If Not IsDBNull(.Item("STS18")) Then Me.STS18 = .Item("STS18")
                                If Not IsDBNull(.Item("STS19")) Then Me.STS19 = .Item("STS19")
                                If Not IsDBNull(.Item("STS20")) Then Me.STS20 = .Item("STS20")
                                .Close()
                            End With
                        End Using
                    End Using
                    SQLConnection.Close()

                End Using
            Catch ex As Exception
                'Event triggern
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "LoadFromDatabase", ex, "Laden fehlgeschlagen."))
                ' Load was set to False at the start, so leaving here returns False after the
                ' error has been reported.
                Exit Function
            End Try

            'Objekt als Geladen markieren
            Load = True
        End Function

        ''' <summary>
        ''' Deletes the row this object currently represents, and afterwards the object is empty. It
        ''' returns True only when exactly one row was removed.
        ''' </summary>
        Public Function Delete() As Boolean
            Delete = False
            ' -1 means the object was cleared or its Load failed, so nothing is sent to the
            ' database. A second Delete after a successful one stops here, because ClearMe has
            ' reset the ID.
            If _itblSolidHelpPictureID = -1 Then Exit Function
            Try

                Using SQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - tool.solid.clsSolidHelpPicture'")

                    SQLConnection.Open()
                    If Not SQLConnection.State = ConnectionState.Open Then
                        'Event triggern
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "Delete", "Löschen fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Exit Function
                    End If
                    Using SqlCmd As New SqlCommand("delete from tblSolidHelpPicture where tblSolidHelpPictureID=@ID", SQLConnection)
                        With SqlCmd
                            .Parameters.Add("ID", SqlDbType.Int).Value = _itblSolidHelpPictureID
                        End With
                        ' Clears the object only when exactly one row was removed. If no row
                        ' matched, the fields stay as they were and the result is False.
                        If SqlCmd.ExecuteNonQuery = 1 Then
                            Delete = True
                            ClearMe()
                        End If
                    End Using
                    SQLConnection.Close()
                    RaiseEvent DataChanged()

                End Using
            Catch efex As System.Data.SqlClient.SqlException
                ' SQL Server error 547 is a constraint conflict, typically another table still
                ' referencing this row through a foreign key. The user is told the record is still
                ' linked, and the object keeps its data.
                If efex.Number = 547 Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "Delete", efex, "Löschen fehlgeschlagen." & vbCrLf & "Der Datensatz kann nicht gelöscht werden," & vbCrLf & "da er noch in Verbindung mit einem anderen Datensatz steht."))
                Else
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "Delete", efex, "Löschen fehlgeschlagen."))
                End If
            Catch ex As Exception
                'Event triggern
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "Delete", ex, "Löschen fehlgeschlagen."))
            End Try
        End Function

        ''' <summary>
        ''' Writes Step, Description, Picture and STS1 to STS20 for the current ID. The audit
        ''' columns are not sent. It returns True only when exactly one row changed.
        ''' </summary>
        Public Function Update() As Boolean
            Update = False
            ' Any negative ID, such as the -1 set by ClearMe, skips the database and returns
            ' False.
            If _itblSolidHelpPictureID < 0 Then Exit Function

            Try

                Using SQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidHelpPicture'")

                    SQLConnection.Open()
                    If Not SQLConnection.State = ConnectionState.Open Then
                        'Event triggern
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "Update", OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsDefinitions.FriendlyErrorText.SQLKeineVerbindung))
                        Exit Function
                    End If

                    Using SQLCommand As New SqlCommand("Update tblSolidHelpPicture Set Step=@Step,Description=@Description,Picture=@Picture,STS1=@STS1,STS2=@STS2,STS3=@STS3,STS4=@STS4,STS5=@STS5,STS6=@STS6,STS7=@STS7,
                                                    STS8=@STS8,STS9=@STS9,STS10=@STS10,STS11=@STS11,STS12=@STS12,STS13=@STS13,STS14=@STS14,STS15=@STS15,STS16=@STS16,STS17=@STS17,
                                                    STS18=@STS18,STS19=@STS19,STS20=@STS20 WHERE tblSolidHelpPictureID=@ID", SQLConnection)
                        With SQLCommand.Parameters
                            .Add("ID", SqlDbType.Int).Value = _itblSolidHelpPictureID
                            .Add("Step", SqlDbType.Int).Value = _iStepSolid
                            .Add("Description", SqlDbType.NVarChar).Value = _strDescription

                            ' A Nothing parameter value counts as "not supplied" to SqlClient and
                            ' makes the statement fail, so a missing picture must be sent as
                            ' DBNull to store NULL.
                            If IsNothing(_abPicture) Then
                                .Add("Picture", SqlDbType.VarBinary).Value = DBNull.Value
                            Else
                                .Add("Picture", SqlDbType.VarBinary).Value = _abPicture
                            End If

                            ' The STS values are sent as they stand. After Load or Clear they are
                            ' empty strings, never Nothing, so every parameter carries a value.
                            .Add("STS1", SqlDbType.NVarChar).Value = _strSTS1
                            .Add("STS2", SqlDbType.NVarChar).Value = _strSTS2
                            .Add("STS3", SqlDbType.NVarChar).Value = _strSTS3
                            .Add("STS4", SqlDbType.NVarChar).Value = _strSTS4
                            .Add("STS5", SqlDbType.NVarChar).Value = _strSTS5
                            .Add("STS6", SqlDbType.NVarChar).Value = _strSTS6
                            .Add("STS7", SqlDbType.NVarChar).Value = _strSTS7
                            .Add("STS8", SqlDbType.NVarChar).Value = _strSTS8
                            .Add("STS9", SqlDbType.NVarChar).Value = _strSTS9
                            .Add("STS10", SqlDbType.NVarChar).Value = _strSTS10
                            .Add("STS11", SqlDbType.NVarChar).Value = _strSTS11
                            .Add("STS12", SqlDbType.NVarChar).Value = _strSTS12
                            .Add("STS13", SqlDbType.NVarChar).Value = _strSTS13
                            .Add("STS14", SqlDbType.NVarChar).Value = _strSTS14
                            .Add("STS15", SqlDbType.NVarChar).Value = _strSTS15
                            .Add("STS16", SqlDbType.NVarChar).Value = _strSTS16
                            .Add("STS17", SqlDbType.NVarChar).Value = _strSTS17
                            .Add("STS18", SqlDbType.NVarChar).Value = _strSTS18
                            .Add("STS19", SqlDbType.NVarChar).Value = _strSTS19
                            .Add("STS20", SqlDbType.NVarChar).Value = _strSTS20
                        End With
                        ' A missing row gives 0 and a False result, but DataChanged is still
                        ' raised below because no exception occurred.
                        If SQLCommand.ExecuteNonQuery() = 1 Then Update = True
                    End Using
                    SQLConnection.Close()
                End Using

                RaiseEvent DataChanged()
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "Update", ex, "Fehler beim Update"))
            End Try

        End Function

        ''' <summary>
        ''' Writes one STS column of the current row without sending the other columns. The
        ''' in-memory STS property is not changed, so the object shows the old value until the next
        ''' Load.
        ''' </summary>
        Public Function UpdateSTSField(UpdateValue As String, SearchTyp As OBREREN.Global.Enums.Definitions.Enums.STSFields) As Boolean
            UpdateSTSField = False
            If _itblSolidHelpPictureID < 0 Then Exit Function

            Try
                Using SQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")

                    SQLConnection.Open()
                    If Not SQLConnection.State = ConnectionState.Open Then
                        'Event triggern
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolTranslationSTSBase", "UpdateSTSField", OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsDefinitions.FriendlyErrorText.SQLKeineVerbindung))
                        Exit Function
                    End If

                    ' The command is created without text. Its parameters are added first, and
                    ' CommandText is set once the column has been chosen below.
                    Using SQLCommand As New SqlCommand
                        SQLCommand.Connection = SQLConnection

                        Dim TempSQL As String

                        TempSQL = "UPDATE tblSolidHelpPicture SET "

                        With SQLCommand.Parameters
                            .Add("ID", SqlDbType.Int).Value = _itblSolidHelpPictureID
                            ' The value always goes through the @STS parameter. Only fixed column
                            ' names from the Select Case are built into the SQL text.
                            .Add("STS", SqlDbType.NVarChar).Value = UpdateValue

                            ' Maps the enum to a column. With STS5 and "abc", the text becomes
                            ' "UPDATE tblSolidHelpPicture SET STS5=@STS WHERE
                            ' tblSolidHelpPictureID=@ID". A value that matches no Case leaves "SET
                            ' WHERE", which fails on the server, so ErrorOccurred is raised and
                            ' False is returned.
                            Select Case SearchTyp
                                Case Enums.STSFields.STS1
                                    TempSQL = TempSQL & "STS1=@STS"
                                Case Enums.STSFields.STS2
                                    TempSQL = TempSQL & "STS2=@STS"
                                Case Enums.STSFields.STS3
                                    TempSQL = TempSQL & "STS3=@STS"
                                Case Enums.STSFields.STS4
                                    TempSQL = TempSQL & "STS4=@STS"
                                Case Enums.STSFields.STS5
                                    TempSQL = TempSQL & "STS5=@STS"
                                Case Enums.STSFields.STS6
                                    TempSQL = TempSQL & "STS6=@STS"
                                Case Enums.STSFields.STS7
                                    TempSQL = TempSQL & "STS7=@STS"
                                Case Enums.STSFields.STS8
                                    TempSQL = TempSQL & "STS8=@STS"
                                Case Enums.STSFields.STS9
                                    TempSQL = TempSQL & "STS9=@STS"
                                Case Enums.STSFields.STS10
                                    TempSQL = TempSQL & "STS10=@STS"
                                Case Enums.STSFields.STS11
                                    TempSQL = TempSQL & "STS11=@STS"
                                Case Enums.STSFields.STS12
                                    TempSQL = TempSQL & "STS12=@STS"
                                Case Enums.STSFields.STS13
                                    TempSQL = TempSQL & "STS13=@STS"
                                Case Enums.STSFields.STS14
                                    TempSQL = TempSQL & "STS14=@STS"
                                Case Enums.STSFields.STS15
                                    TempSQL = TempSQL & "STS15=@STS"
                                Case Enums.STSFields.STS16
                                    TempSQL = TempSQL & "STS16=@STS"
                                Case Enums.STSFields.STS17
                                    TempSQL = TempSQL & "STS17=@STS"
                                Case Enums.STSFields.STS18
                                    TempSQL = TempSQL & "STS18=@STS"
                                Case Enums.STSFields.STS19
                                    TempSQL = TempSQL & "STS19=@STS"
                                Case Enums.STSFields.STS20
                                    TempSQL = TempSQL & "STS20=@STS"

                            End Select

                            TempSQL = TempSQL & " WHERE tblSolidHelpPictureID=@ID"

                        End With

                        SQLCommand.CommandText = TempSQL
                        ' True only when exactly one row matched the ID.
                        If SQLCommand.ExecuteNonQuery() = 1 Then
                            UpdateSTSField = True
                        End If
                    End Using

                    SQLConnection.Close()
                End Using

                RaiseEvent DataChanged()
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsSolidHelpPictureBase", "UpdateSTSField", ex, "Fehler beim Update"))
            End Try

        End Function

        ''' <summary>
        ''' Assigns through the properties, so each reset raises PropertyChanged. It sets the ID to
        ''' -1, the marker tested by Delete, Update and UpdateSTSField, and sets STS1 to STS20 to
        ''' empty strings so Update never sends Nothing. The audit stamps are left as they are.
        ''' </summary>
        Private Sub ClearMe()

            Me.abPicture = Nothing
            Me.i_tblSolidHelpPictureID = -1
            ' -1 is converted to the step enum even though it may not be a named member of it.
            Me.StepSolid = -1
            Me.Description = ""
            Me.STS1 = ""
            Me.STS2 = ""
            Me.STS3 = ""
            Me.STS4 = ""
            Me.STS5 = ""
            Me.STS6 = ""
            Me.STS7 = ""
            Me.STS8 = ""
            Me.STS9 = ""
            Me.STS10 = ""
            Me.STS11 = ""
            Me.STS12 = ""
            Me.STS13 = ""
            Me.STS14 = ""
            Me.STS15 = ""
            Me.STS16 = ""
            Me.STS17 = ""
            Me.STS18 = ""
            Me.STS19 = ""
            Me.STS20 = ""
        End Sub

        ''' <summary>
        ''' The public, overridable reset. Load and Delete call the private ClearMe directly, so
        ''' they always use the base reset, whatever a derived class does in Clear.
        ''' </summary>
        Public Overridable Sub Clear()
            ClearMe()
        End Sub

    End Class

End Namespace
