' Stores files for tool documents in the tblToolFile table on top of the FileMaster base, adding
' document, type, class, subclass, theme and revision-duty columns to each stored file. Every Add
' overload turns its input into a byte array and passes it to the byte-array Add. That method
' resolves the theme name to an ID, overwrites the newest matching entry or creates a new one
' through the base class, and then writes the extra columns with one UPDATE. Load fills the base
' record first and then reads the extra columns into properties that raise PropertyChanged. Add
' and Load each open their own connection from the string kept by the constructors, and problems
' are reported through ErrorOccurred rather than thrown.
Option Strict On

Imports System.IO
Imports System.ComponentModel
Imports OBREREN.MediaManagement.MMShared.PVComparer.clsFileBase
Imports OBREREN.MediaManagement.MMShared.tool
Imports OBREREN.MediaManagement.MMShared.prj.prjobj.prjs.hauptgruppen.dokumente.documenttypes2
Imports System.Data.SqlClient
Imports OBREREN.MediaManagement.MMShared.tool.files

Namespace tool.files
''' <summary>
''' Base-class members such as Load, Add, SaveToDatabase, Name, Extension, File and tblFileID hold
''' the file part of a record; this class only adds the columns around it.
''' </summary>
Public Class clsToolFileBase
    Inherits OBREREN.Global.ToolBox.File.FileMaster
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Raised by every property setter below, including when the new value equals the old one.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub NotifyPropertyChanged(info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    Public Event ErrorOccurred(ByVal ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    Public Event DataChanged()

#Region "Properties"
    ''' <summary>
    ''' Public code can only read this value; it is set through the private i_fk_tblDocumentID
    ''' property so that bound views are notified, and Load is the only caller.
    ''' </summary>
    Protected _ifk_tblDocumentID As Integer
    Public ReadOnly Property fk_tblDocumentID As Integer
        Get
            Return _ifk_tblDocumentID
        End Get
    End Property
    Private WriteOnly Property i_fk_tblDocumentID As Integer
        Set(value As Integer)
            _ifk_tblDocumentID = value
            NotifyPropertyChanged("fk_tblDocumentID")
        End Set
    End Property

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
#End Region

#Region "Costructors"
    ''' <summary>
    ''' Kept in addition to the base-class copy because Add and Load build their own SqlConnection
    ''' objects from it.
    ''' </summary>
    Private _strConnectionString As String

    ''' <summary>
    ''' Takes the catalog connection from the application settings and hands the same string to the
    ''' base class together with the table name tblToolFile.
    ''' </summary>
    Public Sub New()
        MyBase.New("tblToolFile", AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
        _strConnectionString = AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection
    End Sub

    ''' <summary>
    ''' Add and Load open their own connections with this string.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New("tblToolFile", ConnectionString)
        _strConnectionString = ConnectionString
    End Sub
#End Region

#Region "Methoden"
    ''' <summary>
    ''' Opens the file for reading and passes the stream on, so a missing or locked file ends in the
    ''' Catch with -1 and an ErrorOccurred event.
    ''' </summary>
    Public Function Add(ByVal FiFile As FileInfo, ByVal DocID As Integer, ByVal DocTyp As Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp, ByVal FileClass As clsDefinition.FileClass, ByVal SubFileClass As clsDefinition.SubFileClass, ByVal ThemeName As String, ByVal RevisionsPflicht As Boolean, ByVal Compressed As Boolean) As Integer
        Dim intReturn As Integer = -1
        Try
            intReturn = Add(FiFile.OpenRead, FiFile.FullName, DocID, FiFile.Extension, DocTyp, FileClass, SubFileClass, ThemeName, RevisionsPflicht, Compressed)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Add(FileInfo)", ex, "Hinzufügen auf die tblToolFile fehlgeschlagen"))
            RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Unlike the FileInfo overload, a path that does not exist returns -1 quietly without raising
    ''' ErrorOccurred.
    ''' </summary>
    Public Function Add(ByVal FullPath As String, ByVal DocID As Integer, ByVal DocTyp As Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp, ByVal FileClass As clsDefinition.FileClass, ByVal SubFileClass As clsDefinition.SubFileClass, ByVal ThemeName As String, Optional ByVal RevisionsPflicht As Boolean = False, Optional ByVal Compressed As Boolean = False) As Integer
        Dim intReturn As Integer = -1
        Try
            Dim FiFile As New FileInfo(FullPath)
            If FiFile.Exists Then
                intReturn = Add(FiFile.OpenRead, FiFile.FullName, DocID, FiFile.Extension, DocTyp, FileClass, SubFileClass, ThemeName, RevisionsPflicht, Compressed)
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Add(Path)", ex, "Hinzufügen auf die tblToolFile fehlgeschlagen"))
            RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Turns the stream into a byte array through the shared FileHelper and passes it to the
    ''' byte-array Add along with the caller's name and extension.
    ''' </summary>
    Public Function Add(ByVal File As FileStream, ByVal FileName As String, ByVal DocID As Integer, ByVal Extension As String, ByVal DocTyp As Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp, ByVal FileClass As clsDefinition.FileClass, ByVal SubFileClass As clsDefinition.SubFileClass, ByVal ThemeName As String, Optional ByVal RevisionsPflicht As Boolean = False, Optional ByVal Compressed As Boolean = False) As Integer
        Dim intReturn As Integer = -1
        Try
            intReturn = Add(OBREREN.Global.ToolBox.Functions.FileHelper.FileStreamToByte(File), FileName, DocID, Extension, DocTyp, FileClass, SubFileClass, ThemeName, RevisionsPflicht, Compressed)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Add(Stream)", ex, "Hinzufügen auf die tblToolFile fehlgeschlagen"))
            RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' ToArray copies the whole buffer no matter where the stream is positioned, so a stream that
    ''' was just written to does not need rewinding.
    ''' </summary>
    Public Function Add(ByVal MemoryStream As MemoryStream, ByVal FileName As String, ByVal DocID As Integer, ByVal Extension As String, ByVal DocTyp As Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp, ByVal FileClass As clsDefinition.FileClass, ByVal SubFileClass As clsDefinition.SubFileClass, ByVal ThemeName As String, Optional ByVal RevisionsPflicht As Boolean = False, Optional ByVal Compressed As Boolean = False) As Integer
        Dim intReturn As Integer = -1
        Try
            intReturn = Add(MemoryStream.ToArray, FileName, DocID, Extension, DocTyp, FileClass, SubFileClass, ThemeName, RevisionsPflicht, Compressed)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Add(MemoryStream)", ex, "Hinzufügen auf die tblToolFile fehlgeschlagen"))
            RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Passes errors from the shared clsThemeBase event on to this instance's listeners while the
    ''' theme lookup runs.
    ''' </summary>
    Private Sub HandleErrorOccurred(ByVal ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub

    ''' <summary>
    ''' Returns the row count from the final UPDATE (normally 1, or 0 if no tblToolFile row had the
    ''' ID) and -1 when the theme is unknown, loading or saving fails, or an exception occurs.
    ''' Example: ThemeName resolves to 7, and rows 40 (older) and 55 (newer) match DocID 12 with the
    ''' given type, class and subclass; row 55 is overwritten and its columns are written again.
    ''' </summary>
    Public Function Add(ByVal File() As Byte, ByVal FileName As String, ByVal DocID As Integer, ByVal Extension As String, ByVal DocTyp As Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp, ByVal FileClass As clsDefinition.FileClass, ByVal SubFileClass As clsDefinition.SubFileClass, ByVal ThemeName As String, ByVal RevisionsPflicht As Boolean, ByVal Compressed As Boolean) As Integer
        Dim intReturn As Integer = -1
        Debug.Print("OBRERENLetzte Add Funktion gestartet")
        Try
            'Check Theme
            AddHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
            Dim ThemeID As Integer = clsThemeBase.SearchID(ThemeName, clsThemeBase.ThemeSearchTyp.Name)

            ' The condition is true only when SearchID returned -1, which is its result for a
            ' theme name it cannot find.
            If Not ThemeID <> -1 Then
                Debug.Print("OBRERENTheme konnte nicht gefunden werden")
                RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Add", "Das Theme '" & ThemeName & "' konnte nicht gefunden werden! Speichern abgebrochen."))
                RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
                Return intReturn
            End If
            RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred

            Using SqlCon As New SqlConnection(_strConnectionString)
                SqlCon.Open()
                If SqlCon.State = ConnectionState.Open Then
                    Dim ToolFileID As Object
                    ' ORDER BY Created DESC together with ExecuteScalar picks the newest of
                    ' several matching rows, so duplicates are left alone and only the latest is
                    ' overwritten.
                    Using SqlCommSearchToolFile As New SqlCommand("SELECT tblToolFileID FROM tblToolFile WHERE fk_tblDocumentID=@DocID and DocTyp=@DT and FileClass=@FC and  FileSubClass=@FSC and fk_tblThemeID=@Theme ORDER BY Created DESC", SqlCon)
                        With SqlCommSearchToolFile.Parameters
                            .Add("DocID", SqlDbType.Int).Value = DocID
                            .Add("DT", SqlDbType.Int).Value = DocTyp
                            .Add("FC", SqlDbType.Int).Value = FileClass
                            .Add("FSC", SqlDbType.Int).Value = SubFileClass
                            .Add("Theme", SqlDbType.Int).Value = ThemeID
                        End With
                        Debug.Print("OBRERENVorhandene ToolFileID mit den Eigenschaften wird gesucht")
                        ToolFileID = SqlCommSearchToolFile.ExecuteScalar()
                    End Using

                    Dim ID As Integer = -1
                    ' ExecuteScalar returns Nothing when no row matches, which leads to the branch
                    ' that creates a new entry.
                    If Not IsNothing(ToolFileID) AndAlso CInt(ToolFileID) > -1 Then
                        'Update Existing
                        Debug.Print("OBRERENToolFile gefunden. Datei wird überschrieben und gespeichert.")
                        ' The base record has to be loaded first so that SaveToDatabase writes to
                        ' that existing row instead of creating a new one.
                        If MyBase.Load(CInt(ToolFileID)) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                            MyBase.Extension = Extension
                            ' Name keeps neither folder nor extension, e.g. "C:\a\plan.pdf"
                            ' becomes "plan"; the extension is stored separately as given, e.g.
                            ' ".pdf" from FileInfo.Extension.
                            MyBase.Name = IO.Path.GetFileNameWithoutExtension(FileName)
                            MyBase.File = File

                            ' The Compressed argument is only used on the create path below; this
                            ' overwrite path sets only Extension, Name and File.
                            If MyBase.SaveToDatabase Then
                                Debug.Print("OBRERENUpdate der File erfolgreich")
                                ' The base ID is reused as tblToolFileID in the UPDATE below, so
                                ' both paths end up with the same key for the metadata write.
                                ID = MyBase.tblFileID
                            Else
                                Debug.Print("OBRERENUpdate der File fehlgeschlagen")
                                intReturn = -1
                                Return intReturn
                            End If
                        Else
                            intReturn = -1
                            Return intReturn
                        End If
                    Else
                        'Neu anlegen
                        Debug.Print("OBRERENKeine ToolFile gefunden neue wird angelegt")
                        ' New entries and overwritten entries both store the name without folder
                        ' and extension.
                        ID = MyBase.Add(File, IO.Path.GetFileNameWithoutExtension(FileName), Extension, Compressed)
                        Debug.Print("OBRERENNeue ToolFile angelegt")
                        ' The base Add reports failure with a negative ID; stopping here means no
                        ' UPDATE runs with an invalid key.
                        If ID < 0 Then
                            intReturn = -1
                            Return intReturn
                        End If
                    End If

                    ' The extra columns are always written in this separate step after the base
                    ' class has created or saved the file, so a new entry only gets its document,
                    ' theme and revision data here.
                    Using SqlDocUpd As New SqlCommand("UPDATE tblToolFile SET fk_tblDocumentID=@DocID,DocTyp=@DocTyp,FileClass=@Class,FileSubClass=@SubClass,fk_tblThemeID=@ThemeID,RevPflicht=@RevPflicht WHERE tblToolFileID=@ID", SqlCon)
                        With SqlDocUpd.Parameters
                            .Add("ID", SqlDbType.Int).Value = ID
                            .Add("DocID", SqlDbType.Int).Value = DocID
                            .Add("DocTyp", SqlDbType.Int).Value = DocTyp
                            .Add("Class", SqlDbType.Int).Value = FileClass
                            .Add("SubClass", SqlDbType.Int).Value = SubFileClass
                            .Add("ThemeID", SqlDbType.Int).Value = ThemeID
                            .Add("RevPflicht", SqlDbType.Bit).Value = RevisionsPflicht
                        End With
                        Debug.Print("OBRERENUpdate der restlichen Informationen wird ausgeführt")
                        ' ExecuteNonQuery gives the number of rows changed, and that count becomes
                        ' the method's result instead of the ID.
                        intReturn = SqlDocUpd.ExecuteNonQuery
                        Debug.Print("OBRERENUpdate abgeschlossen")
                        ' The count is never negative for an UPDATE, so DataChanged is raised even
                        ' when 0 rows matched.
                        If intReturn > -1 Then
                            RaiseEvent DataChanged()
                        End If
                    End Using
                Else
                    ' Reports the standard connection error text and returns -1 without reaching
                    ' the UPDATE.
                    Debug.Print("EWSSQL Verbindung konnte nicht geöffnet werden")
                    RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Add()", Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsDefinitions.FriendlyErrorText.kSQLConnection))
                    Return intReturn
                End If
                ' Using disposes the connection anyway; the early Return statements above rely on
                ' that to close it.
                SqlCon.Close()
            End Using

        Catch ex As Exception
            Debug.Print("OBRERENFehler beim ADD" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Add()", ex, "Update auf die tblToolFile fehlgeschlagen"))
            RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Shadows the base Load, so callers holding a FileMaster reference only get the base columns,
    ''' not the tool-file properties.
    ''' </summary>
    Public Shadows Function Load(ByVal ID As Integer) As OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType
        ' The base result is not checked before the query below runs, so the tool-file properties
        ' are read even when the base load did not report Loaded.
        Dim returnObject As OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType = MyBase.Load(ID)
        Try
            Using SqlConn As New SqlConnection(_strConnectionString)
                SqlConn.Open()
                If SqlConn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Load()", Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsDefinitions.FriendlyErrorText.kSQLConnection))
                    returnObject = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Failed
                    Return returnObject
                End If

                Using SqlComm As New SqlCommand("SELECT * FROM tblToolFile WHERE tblToolFileID=@ID", SqlConn)
                    With SqlComm.Parameters
                        .Add("ID", SqlDbType.Int).Value = ID
                    End With
                    Using SqlReader As SqlDataReader = SqlComm.ExecuteReader
                        ' Read moves to the single row that the ID filter allows; HasRows then
                        ' tells whether any row existed at all.
                        SqlReader.Read()
                        If SqlReader.HasRows Then
                            With SqlReader
                                ' A NULL column leaves its property as it was, so reloading
                                ' another ID into the same instance can keep values from the
                                ' earlier record.
                                If Not IsDBNull(.Item("fk_tblDocumentID")) Then i_fk_tblDocumentID = CType(SqlReader("fk_tblDocumentID"), Integer)
                                If Not IsDBNull(.Item("Description")) Then Me.Description = CType(SqlReader("Description"), String)
                                If Not IsDBNull(.Item("DocTyp")) Then Me.DocTyp = CType(SqlReader("DocTyp"), Integer)
                                If Not IsDBNull(.Item("FileClass")) Then Me.Klasse = CType(SqlReader("FileClass"), Integer)
                                If Not IsDBNull(.Item("FileSubClass")) Then Me.UnterKlasse = CType(SqlReader("FileSubClass"), Integer)
                                If Not IsDBNull(.Item("fk_tblThemeID")) Then Me.fk_tblThemeID = CType(SqlReader("fk_tblThemeID"), Integer)
                                If Not IsDBNull(.Item("RevPflicht")) Then Me.RevPflicht = CType(SqlReader("RevPflicht"), Boolean)
                            End With
                        Else
                            ' A missing tblToolFile row gives NotLoaded even when the base load
                            ' succeeded.
                            returnObject = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.NotLoaded
                        End If
                        SqlReader.Close()
                    End Using
                End Using
                SqlConn.Close()
            End Using
        Catch ex As SqlException
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Load()", ex))
            RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
            Return Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Failed
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFileBase", "Load()", ex))
            RemoveHandler clsThemeBase.ErrorOccurred, AddressOf HandleErrorOccurred
            Return Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.NotLoaded
        End Try
        ' When the query runs without an exception, the base Load result is returned, or NotLoaded
        ' when no row exists.
        Return returnObject
    End Function
#End Region
End Class
End Namespace
