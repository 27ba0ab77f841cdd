' Sets up a program's working folders and its NDatabase settings file, and loads and saves one
' settings container object in that file. The constructor creates the shared folder and its temp,
' log and settings subfolders. Load is called after construction: it opens the database, swaps the
' passed-in container for the stored one, optionally empties temp, and checks the version. A
' failed open or version check deletes the settings file and starts again from the container
' currently in memory. Valid settings are saved back, otherwise the setup dialog is shown, and
' Save replaces a single stored container rather than adding to it.
Imports System.IO
Imports System.ComponentModel
Imports System.Configuration

Imports Microsoft.VisualBasic.CompilerServices
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Security.Permissions
Imports NDatabase.Api
Imports NDatabase


Namespace Settings


Public MustInherit Class AppSettingsWrapperBase

    Private _diProgTemp As DirectoryInfo
    Private _diProgShared As DirectoryInfo
    Private _diProgSettings As DirectoryInfo
    Private _diProgLog As DirectoryInfo
    Private _diAppPath As DirectoryInfo
    Private _strSettingsDB As String
    Private _bHosted As Boolean = False

    ''' <summary>
    ''' The active container: the constructor sets it to the caller's object, and InitNdatabase
    ''' swaps in the stored one when exactly one is found.
    ''' </summary>
    Protected _Settings As ISettingsContainer


    <Category("Ordner")>
    <DisplayName("Einstellungen")>
    <Description("Ordner für lokale Einstellungsdatenbank")>
    <[ReadOnly](True)>
    Public ReadOnly Property ProgSettingsDirectory() As String
        Get
            If _diProgSettings Is Nothing Then Return ""
            Return _diProgSettings.FullName
        End Get
    End Property

    <Category("Ordner")>
    <DisplayName("Temp Ordner")>
    <Description("Ordner für temporäre Dateien die zur Laufzeit erstellt werden")>
    <[ReadOnly](True)>
    Public ReadOnly Property ProgTempDirectory() As String
        Get
            If _diProgTemp Is Nothing Then Return ""
            Return _diProgTemp.FullName
        End Get
    End Property

    <Category("Ordner")>
    <DisplayName("Log Ordner")>
    <Description("Ordner für Log4Net Dateien die zur Laufzeit erstellt werden")>
    <[ReadOnly](True)>
    Public ReadOnly Property ProgLogDirectory() As String
        Get
            If _diProgLog Is Nothing Then Return ""
            Return _diProgLog.FullName
        End Get
    End Property


    <Category("Ordner")>
    <DisplayName("Shared Ordner")>
    <Description("Ordner für Dateien im User Ordner")>
    <[ReadOnly](True)>
    Public ReadOnly Property ProgSharedDirectory() As String
        Get
            If _diProgShared Is Nothing Then Return ""
            Return _diProgShared.FullName
        End Get
    End Property

    <Category("Ordner")>
    <DisplayName("Programm Ordner")>
    <Description("Installationsordner")>
    <[ReadOnly](True)>
    Public ReadOnly Property ProgAppDirectory() As String
        Get
            If _diAppPath Is Nothing Then Return ""
            Return _diAppPath.FullName
        End Get
    End Property

    <Category("Dateien")>
    <DisplayName("Einstellungsdatenbank")>
    <Description("Installationsordner")>
    <[ReadOnly](True)>
    Public ReadOnly Property SettingsDB() As String
        Get
            Return _strSettingsDB
        End Get
    End Property


    <Browsable(False)>
    Public ReadOnly Property SettingsObject() As ISettingsContainer
        Get
            Return _Settings
        End Get
    End Property


    ''' <summary>
    ''' With Hosting, the base path is the AppDomain's DataDirectory value plus a settings folder;
    ''' otherwise it is a Progname folder under the user's roaming application data. Each folder is
    ''' created when absent, so later file access finds it.
    ''' </summary>
    Sub New(Progname As String, ByRef Settings As ISettingsContainer, Optional Hosting As Boolean = False)

        Try
            If Hosting Then
                _bHosted = True
                _diProgShared = New DirectoryInfo(System.AppDomain.CurrentDomain.GetData("DataDirectory").ToString & "\settings\")
            Else
                _diProgShared = New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Progname & "\")
            End If
            If Not _diProgShared.Exists Then _diProgShared.Create()

            _diProgTemp = New DirectoryInfo(_diProgShared.FullName & "\temp\")
            If Not _diProgTemp.Exists Then _diProgTemp.Create()


            _diProgLog = New DirectoryInfo(_diProgShared.FullName & "\log\")
            If Not _diProgLog.Exists Then _diProgLog.Create()

            _diProgSettings = New DirectoryInfo(_diProgShared.FullName & "\settings\")
            If Not _diProgSettings.Exists Then _diProgSettings.Create()

            ' The file name is appended with no separator, relying on the settings folder path
            ' having been built with a trailing backslash.
            _strSettingsDB = _diProgSettings.FullName & "settings.db"

            _diAppPath = New DirectoryInfo(My.Application.Info.DirectoryPath)

        Catch ex As Exception
            ' Rethrows, so a folder failure aborts construction before _Settings is assigned.
            Throw ex
        End Try

        ' Assigned only after all folders exist; the ByRef parameter itself is never written back.
        _Settings = Settings

    End Sub


    ''' <summary>
    ''' Deletes the stored container only when exactly one exists, then stores the current one, so a
    ''' file with one record keeps one; with several stored, they remain and one more is added.
    ''' </summary>
    Public Sub Save()

        Using odb As IOdb = OdbFactory.Open(_strSettingsDB)

            Dim query = odb.Query(Of ISettingsContainer)()
            Dim Objects As IList = query.Execute(Of ISettingsContainer)()

            If Objects.Count = 1 Then
                odb.Delete(Objects(0))
            End If

            odb.Store(_Settings)

        End Using

    End Sub

    ''' <summary>
    ''' Order matters: the database is read before BaseCheck, so ClearTemp comes from the stored
    ''' settings, and the version check runs against that stored object.
    ''' </summary>
    Public Sub Load()
        'Initialise the db, fill data
        Try
            InitNdatabase()
        Catch ex As Exception
            'In some scenarios there is a problem, that the settings don't load correctly, try to solve with deleting the settings db
            If IO.File.Exists(_strSettingsDB) Then
                ' After a failed open the file is removed and the database rebuilt from the
                ' in-memory container; a second failure propagates to the caller.
                IO.File.Delete(_strSettingsDB)
            End If
            InitNdatabase()
        End Try

        'Check Basic stuff in the settings, means clear temp and some other task
        BaseCheck()
        'Check sql version and if ok proceed with other checks

        Try
            ' A version mismatch triggers one reset and recheck; if that still fails, the thrown
            ' exception is caught below, which resets once more before giving up.
            If Not _Settings.CheckDBVersion Then
                'DBVersion doesn't fit so probably the update didn't correctly work, so we try to delete the settings and restore them, so we can't get in an version error
                If IO.File.Exists(_strSettingsDB) Then
                    IO.File.Delete(_strSettingsDB)
                End If
                InitNdatabase()
                BaseCheck()

                If Not _Settings.CheckDBVersion Then
                    Throw New Exception("Settings Version konnte nicht geprüft werden.")
                End If
            End If
        Catch ex As Exception
            ' Also reached when CheckDBVersion itself throws; after this final reset, a false
            ' check ends Load with an exception.
            If IO.File.Exists(_strSettingsDB) Then
                IO.File.Delete(_strSettingsDB)
            End If
            InitNdatabase()
            BaseCheck()

            If Not _Settings.CheckDBVersion Then
                Throw New Exception("Settings Version konnte nicht geprüft werden.")
            End If
        End Try

        ' Valid settings are persisted at once; otherwise the modal setup dialog receives this
        ' wrapper so the settings can be edited.
        If _Settings.ValidateSettings Then
            Save()
        Else
            ShowSetupDialog()
        End If


    End Sub

    Private Sub InitNdatabase()
        'open the database which stores and provides the settings
        Using odb As IOdb = OdbFactory.Open(_strSettingsDB)

            ' Only when no file is found at the settings path is the current container stored, so
            ' a fresh file starts with the object passed to the constructor or left by an earlier
            ' load.
            If IO.File.Exists(_strSettingsDB) = False Then
                'Save the samle settings
                odb.Store(_Settings)
            End If

            'Get the settings, and if there is a result selected the first setting db which was plaed before, because it should
            Dim query = odb.Query(Of ISettingsContainer)
            Dim objects As IList = query.Execute(Of ISettingsContainer)()

            ' Only a single stored container replaces _Settings; zero or several leave the current
            ' object in place.
            If objects.Count = 1 Then
                _Settings = objects(0)
            End If

        End Using
    End Sub


    Private Sub BaseCheck()

        ' The container must also implement ISettingsContainerBase for this conversion to succeed,
        ' as SettingsContainerBase-derived containers do.
        Dim s As ISettingsContainerBase = _Settings

        'First base check
        If s.ClearTemp Then
            ClearTemp()
        End If

    End Sub

    ''' <summary>
    ''' Counts all ISettingsContainer objects in the settings file; the Settings argument does not
    ''' affect the result.
    ''' </summary>
    Public Function GetSettingsObjectCount(Settings As ISettingsContainer) As Integer

        Using odb As IOdb = OdbFactory.Open(_strSettingsDB)

            Dim query = odb.Query(Of ISettingsContainer)()
            Dim Objects As IList = query.Execute(Of ISettingsContainer)()

            Return Objects.Count

        End Using

    End Function

    ''' <summary>
    ''' Empties the temp folder: subfolders are deleted recursively first, then the remaining files;
    ''' any failed delete is rethrown and stops the rest.
    ''' </summary>
    Private Sub ClearTemp()

        Dim subdirectories As DirectoryInfo()

        subdirectories = _diProgTemp.GetDirectories()
        For Each subdirectory In subdirectories
            Try
                subdirectory.Delete(True)
            Catch ex As Exception
                Throw ex
            End Try
        Next

        Dim files As FileSystemInfo() = _diProgTemp.GetFileSystemInfos
        ' With subfolders already gone, every remaining entry is a file, which the FileInfo loop
        ' variable depends on.
        For Each file As FileInfo In files
            Try
                ' Clearing attributes first lets read-only files be deleted.
                file.Attributes = FileAttributes.Normal
                file.Delete()
            Catch ex As Exception
                Throw ex
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Opens frmSetup modally with this wrapper and returns only after it closes.
    ''' </summary>
    Public Sub ShowSetupDialog()

        Dim setupForm As frmSetup

        setupForm = New frmSetup(Me)

        setupForm.ShowDialog()

    End Sub


End Class
End Namespace
