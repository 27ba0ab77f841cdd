' Stores a file in the tool file buffer table through the inherited file master, then writes tool
' metadata onto the same row with a second UPDATE. That metadata is document type, class,
' subclass, theme, revision duty, MNR, CAD version and revision. The Add overloads pass from file
' info or path to stream to byte array, and only the byte-array overload talks to the database.
' Load first resets every property through ClearMe, lets the base load its part, then reads the
' metadata columns into properties that raise PropertyChanged. Failures caught in these methods
' are reported through ErrorOccurred instead of being rethrown, with -1 or a LoadReturnType error
' as the result.
Option Explicit On
Option Strict Off
Option Infer On

Imports System.ComponentModel
Imports OBREREN.Global.ToolBox.File
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace tool.files
    Public Class clsToolFileBufferBase
        Inherits OBREREN.Global.ToolBox.File.FileMaster
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' Raised for failures caught in Add and Load, and for theme-lookup errors relayed while
        ''' Add searches a theme; callers have to check the returned values because these methods do
        ''' not rethrow.
        ''' </summary>
        Public Event ErrorOccurred(ErrorArgs As ErrorArgs)

        Public Sub New()
            ' Binds the base to table tblToolFileBuffer with the catalog connection string from
            ' the app settings; Add and Load open their own connections with the same string for
            ' the metadata columns.
            MyBase.New(
                "tblToolFileBuffer",
                AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
        End Sub

#Region "Properties"


        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises the event on every assignment, even when the value is unchanged, so ClearMe and
        ''' Load raise one event per property they set.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal info As String)

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

        Private _strDescription As String
        Public Property Description As String
            Get
                Return _strDescription
            End Get
            Set(value As String)
                _strDescription = value
                NotifyPropertyChanged("Description")
            End Set
        End Property
        Private _strMNR As String
        Public Property MNR As String
            Get
                Return _strMNR
            End Get
            Set(value As String)
                _strMNR = value
                NotifyPropertyChanged("MNR")
            End Set
        End Property
        Private _iDocTyp As Integer
        Public Property DocTyp As Integer
            Get
                Return _iDocTyp
            End Get
            Set(value As Integer)
                _iDocTyp = value
                NotifyPropertyChanged("DocTyp")
            End Set
        End Property
        Private _iClass As Integer
        ''' <summary>
        ''' Maps to column FileClass; -1 after ClearMe.
        ''' </summary>
        Public Property Klasse As Integer
            Get
                Return _iClass
            End Get
            Set(value As Integer)
                _iClass = value
                NotifyPropertyChanged("Klasse")
            End Set
        End Property
        Private _iSubClass As Integer
        ''' <summary>
        ''' Maps to column FileSubClass; -1 after ClearMe.
        ''' </summary>
        Public Property UnterKlasse As Integer
            Get
                Return _iSubClass
            End Get
            Set(value As Integer)
                _iSubClass = value
                NotifyPropertyChanged("UnterKlasse")
            End Set
        End Property
        Private _ifk_tblThemeID As Integer
        ''' <summary>
        ''' Set from the row in Load and -1 after ClearMe; Add writes the ID it finds by theme name
        ''' rather than this property.
        ''' </summary>
        Public Property fk_tblThemeID As Integer
            Get
                Return _ifk_tblThemeID
            End Get
            Set(value As Integer)
                _ifk_tblThemeID = value
                NotifyPropertyChanged("fk_tblThemeID")
            End Set
        End Property
        Private _bRevPflicht As Boolean
        Public Property RevPflicht As Boolean
            Get
                Return _bRevPflicht
            End Get
            Set(value As Boolean)
                _bRevPflicht = value
                NotifyPropertyChanged("RevPflicht")
            End Set
        End Property
        Private _strRevision As String
        ''' <summary>
        ''' Maps to column CAD_Revision.
        ''' </summary>
        Public Property Revision As String
            Get
                Return _strRevision
            End Get
            Set(value As String)
                _strRevision = value
                NotifyPropertyChanged("Revision")
            End Set
        End Property
        Private _strVersion As String
        ''' <summary>
        ''' Maps to column CAD_Version.
        ''' </summary>
        Public Property Version As String
            Get
                Return _strVersion
            End Get
            Set(value As String)
                _strVersion = value
                NotifyPropertyChanged("Version")
            End Set
        End Property
#End Region

#Region "Add"
        ''' <summary>
        ''' Opens a read stream on the file and passes it to the stream overload; there is no
        ''' existence check here, so a missing file throws on OpenRead and ends in the catch with an
        ''' ErrorOccurred event and -1.
        ''' </summary>
        Public Function Add(FiFile As IO.FileInfo, DocTyp As OBREREN.Global.Enums.Definitions.Enums.DocTyp, FileClass As clsDefinition.FileClass, SubFileClass As clsDefinition.SubFileClass,
                            ThemeName As String, RevisionsPflicht As Boolean, Compressed As Boolean,
                            Revision As String, Version As String, MNR As String) As Integer
            Dim iResult As Integer = -1

            Try
                iResult = Add(FiFile.OpenRead, FiFile.Name, FiFile.Extension, DocTyp, FileClass, SubFileClass, ThemeName, RevisionsPflicht, Compressed, Revision, Version, MNR)
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Add(FileInfo)", ex, "Hinzufügen auf die tblToolFileBuffer fehlgeschlagen"))
            End Try

            Return iResult
        End Function
        ''' <summary>
        ''' Returns -1 without raising ErrorOccurred when no file exists at FullPath; otherwise
        ''' behaves like the FileInfo overload.
        ''' </summary>
        Public Function Add(FullPath As String, DocTyp As OBREREN.Global.Enums.Definitions.Enums.DocTyp, FileClass As clsDefinition.FileClass, SubFileClass As clsDefinition.SubFileClass,
                            ThemeName As String, RevisionsPflicht As Boolean, Compressed As Boolean,
                            Revision As String, Version As String, MNR As String) As Integer
            Dim iResult As Integer = -1

            Try
                Dim FiFile As New IO.FileInfo(FullPath)

                If FiFile.Exists = True Then
                    iResult = Add(FiFile.OpenRead, FiFile.Name, FiFile.Extension, DocTyp, FileClass, SubFileClass, ThemeName, RevisionsPflicht, Compressed, Revision, Version, MNR)
                End If
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Add(Path)", ex, "Hinzufügen auf die tblToolFileBuffer  fehlgeschlagen"))
            End Try

            Return iResult
        End Function
        Public Function Add(File As IO.Stream, FileName As String, Extension As String, DocTyp As OBREREN.Global.Enums.Definitions.Enums.DocTyp, FileClass As clsDefinition.FileClass, SubFileClass As clsDefinition.SubFileClass,
                            ThemeName As String, RevisionsPflicht As Boolean, Compressed As Boolean,
                            Revision As String, Version As String, MNR As String) As Integer
            Dim iResult As Integer = -1

            Try
                ' Reads the whole stream into a byte array with the helper; the byte-array
                ' overload does all the database work.
                iResult = Add(OBREREN.Global.ToolBox.Functions.FileHelper.FileStreamToByte(File), FileName, Extension, DocTyp, FileClass, SubFileClass, ThemeName, RevisionsPflicht, Compressed, Revision, Version, MNR)
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Add(Stream)", ex, "Hinzufügen auf die tblToolFileBuffer  fehlgeschlagen"))
            End Try

            Return iResult
        End Function
        ''' <summary>
        ''' Passes errors from the shared theme lookup on to this instance's subscribers; it is
        ''' attached only while Add searches a theme.
        ''' </summary>
        Private Sub HandleErrorOccurred(ByVal ErrorArgs As ErrorArgs)
            ' Ein Ereignis erneut auslösen, um es an den ursprünglichen Ereignis-Konsumenten weiterzugeben
            RaiseEvent ErrorOccurred(ErrorArgs)
        End Sub
        ''' <summary>
        ''' Returns the row count from the metadata UPDATE, not the ID the base assigned: 1 when the
        ''' new row was updated. It returns -1 when the theme is unknown, the base insert fails, the
        ''' connection is not open or an exception occurs. The theme is resolved before anything is
        ''' stored, so an unknown theme leaves no row in the table.
        ''' </summary>
        Public Function Add(File() As Byte, FileName As String, Extension As String, DocTyp As OBREREN.Global.Enums.Definitions.Enums.DocTyp, FileClass As clsDefinition.FileClass, SubFileClass As clsDefinition.SubFileClass,
                            ThemeName As String, RevisionsPflicht As Boolean, Compressed As Boolean,
                            Revision As String, Version As String, MNR As String) As Integer
            Dim iResult As Integer = -1

            Try
                ' The handler is removed in Finally, so it is detached even when SearchID throws
                ' and repeated Add calls do not stack handlers on the shared event.
                AddHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
                Dim iID As Integer = -1
                Try
                    iID = clsThemeBase.SearchID(ThemeName, clsThemeBase.ThemeSearchTyp.Name)
                Finally
                    RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
                End Try
                ' SearchID signals an unknown theme with -1; nothing has been stored yet when this
                ' returns.
                If iID = -1 Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Add", "Das Theme '" & ThemeName & "' konnte nicht gefunden werden! Speichern abgebrochen."))
                    Return iResult
                End If

                Dim iDocID As Integer = -1
                ' The base stores the bytes and returns the new row's ID, negative on failure; the
                ' metadata columns are filled afterwards on that row.
                iDocID = MyBase.Add(File, FileName, Extension, Compressed)

                If iDocID < 0 Then
                    Return -1
                End If

                Using SQLTMPCon As New SqlClient.SqlConnection(OBREREN.MediaManagement.MMShared.modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                    SQLTMPCon.Open()

                    If SQLTMPCon.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Add()", ErrorArgsDefinitions.FriendlyErrorText.DatabaseConnection))
                        Return iResult
                    End If

                    ' Writes the metadata onto the row just inserted, keyed by the ID from the
                    ' base; the file row already exists when this runs, so a failure here leaves
                    ' it without these columns set.
                    Using cmd As New SqlClient.SqlCommand("UPDATE tblToolFileBuffer SET DocTyp=@DocTyp,FileClass=@Class,FileSubClass=@SubClass,fk_tblThemeID=@ThemeID,RevPflicht=@RevPflicht,MNR=@MNR,CAD_Version=@Version,CAD_Revision=@Revision WHERE tblToolFileBufferID=@ID", SQLTMPCon)
                        With cmd.Parameters
                            .Add("MNR", SqlDbType.NVarChar).Value = MNR
                            .Add("ID", SqlDbType.Int).Value = iDocID
                            ' The enum arguments are stored as their integer values.
                            .Add("DocTyp", SqlDbType.Int).Value = DocTyp
                            .Add("Class", SqlDbType.Int).Value = FileClass
                            .Add("SubClass", SqlDbType.Int).Value = SubFileClass
                            .Add("ThemeID", SqlDbType.Int).Value = iID
                            .Add("RevPflicht", SqlDbType.Bit).Value = RevisionsPflicht
                            ' Nothing becomes a database NULL while an empty string is stored as
                            ' it is; Load skips NULL columns, so a NULL here reads back as the
                            ' ClearMe default of an empty string.
                            .Add("Version", SqlDbType.NVarChar).Value = If(Version Is Nothing, DBNull.Value, CObj(Version))
                            .Add("Revision", SqlDbType.NVarChar).Value = If(Revision Is Nothing, DBNull.Value, CObj(Revision))
                        End With

                        iResult = cmd.ExecuteNonQuery
                    End Using

                    SQLTMPCon.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Add()", ex, "Update auf die tblToolFileBuffer  fehlgeschlagen"))
            End Try

            Return iResult
        End Function

        ''' <summary>
        ''' Shadows the base Load, so a call through a FileMaster reference runs only the base
        ''' version without the metadata. ClearMe runs first so no values from a previously loaded
        ''' record survive. The base result is returned when the metadata read succeeds, even if no
        ''' metadata row is found.
        ''' </summary>
        Public Shadows Function Load(ID As Integer) As FileMaster.LoadReturnType
            ClearMe()
            Dim iResult As FileMaster.LoadReturnType = MyBase.Load(ID)

            Try
                Using SQLTMPCon As New SqlClient.SqlConnection(OBREREN.MediaManagement.MMShared.modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                    SQLTMPCon.Open()

                    If SQLTMPCon.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Load()", ErrorArgsDefinitions.FriendlyErrorText.DatabaseConnection))
                        Return FileMaster.LoadReturnType.DBError
                    End If

                    Using cmd As New SqlClient.SqlCommand("SELECT * FROM tblToolFileBuffer WHERE tblToolFileBufferID=@ID", SQLTMPCon)
                        With cmd.Parameters
                            .Add("ID", SqlDbType.Int).Value = ID
                        End With

                        Using SQLTMPReader As SqlClient.SqlDataReader = cmd.ExecuteReader
                            ' Read moves to the first row and HasRows tells whether the query
                            ' matched anything; for an ID without a row every property keeps its
                            ' ClearMe default.
                            SQLTMPReader.Read()

                            If SQLTMPReader.HasRows = True Then
                                With SQLTMPReader
                                    ' Each column is assigned only when it is not NULL, so a NULL
                                    ' keeps the ClearMe default: a NULL CAD_Version leaves Version
                                    ' as an empty string and a NULL FileClass leaves Klasse at -1.
                                    If IsDBNull(.Item("Description")) = False Then Description = CStr(SQLTMPReader.Item("Description"))
                                    If IsDBNull(.Item("DocTyp")) = False Then DocTyp = CInt(SQLTMPReader.Item("DocTyp"))
                                    If IsDBNull(.Item("FileClass")) = False Then Klasse = CInt(SQLTMPReader.Item("FileClass"))
                                    If IsDBNull(.Item("FileSubClass")) = False Then UnterKlasse = CInt(SQLTMPReader.Item("FileSubClass"))
                                    If IsDBNull(.Item("fk_tblThemeID")) = False Then fk_tblThemeID = CInt(SQLTMPReader.Item("fk_tblThemeID"))
                                    If IsDBNull(.Item("RevPflicht")) = False Then RevPflicht = CBool(SQLTMPReader.Item("RevPflicht"))
                                    If IsDBNull(.Item("CAD_Version")) = False Then Version = CStr(SQLTMPReader.Item("CAD_Version"))
                                    If IsDBNull(.Item("CAD_Revision")) = False Then Revision = CStr(SQLTMPReader.Item("CAD_Revision"))
                                    If IsDBNull(.Item("MNR")) = False Then MNR = CStr(SQLTMPReader.Item("MNR"))
                                End With
                            End If

                            SQLTMPReader.Close()
                        End Using
                    End Using

                    SQLTMPCon.Close()
                End Using
            Catch Ex As SqlClient.SqlException
                RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Load()", Ex, "Laden der tblToolFileBuffer fehlgeschlagen"))
                Return FileMaster.LoadReturnType.DBError
            Catch Ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBufferBase", "Load()", Ex, "Laden der tblToolFileBuffer fehlgeschlagen"))
                Return FileMaster.LoadReturnType.UTError
            End Try

            Return iResult
        End Function

        ''' <summary>
        ''' Shadows the base Delete and only forwards to it, so calls through either type do the
        ''' same.
        ''' </summary>
        Public Shadows Function Delete(ID As Integer) As Boolean
            Return MyBase.Delete(ID)
        End Function
#End Region

        ''' <summary>
        ''' Resets the integer keys to -1, RevPflicht to False and the text properties to empty
        ''' strings, then clears the base state; each assignment raises PropertyChanged.
        ''' </summary>
        Public Sub ClearMe()
            Description = ""
            DocTyp = -1
            Klasse = -1
            UnterKlasse = -1
            fk_tblThemeID = -1
            RevPflicht = False

            Version = ""
            Revision = ""
            MNR = ""

            MyBase.Clear()
        End Sub
    End Class
End Namespace
