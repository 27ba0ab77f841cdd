' Takes a snapshot of the machine, the application folder tree, the drives and the loaded
' assemblies, and stores it in fields and typed data tables. It then renders that snapshot as an
' RTF report, which is either shown in an InfoViewer dialog or written to a file and attached to
' an error e-mail. FillProperties must run before BuildString, because BuildString only reads what
' FillProperties stored. Both run again for every ShowAssemblyInfo call and every report file, so
' each run replaces the previous snapshot. The e-mail path builds a plain-text body from an
' ErrorArgsException and the data held by an ActiveDirectory.ADUserBase, then passes everything to
' EmailHelper.SendEmail.
Imports System.Text
Imports OBREREN.[Global].ToolBox.ErrorHandling
Imports OBREREN.[Global].ToolBox.Functions
Imports System.Deployment.Application
Imports OBREREN.[Global].ToolBox.InformationReader
Imports System.IO
Imports System.Reflection
Imports System.Net.Mail

Namespace InformationReader
''' <summary>
''' Of its public members, only the SendAdminEmail overloads marked Implements belong to
''' IInformationReader.
''' </summary>
Public Class InformationReader
  Implements IInformationReader

  ''' <summary>
  ''' SendAdminEmail fills this only when the user's domain matches the fixed name checked there;
  ''' GetEmailBody and the sender fields read it in either case.
  ''' </summary>
  Private ReadOnly _ADUserBase As New ActiveDirectory.ADUserBase
  ''' <summary>
  ''' BuildString empties this and refills it with RTF text, and ShowAssemblyInfo and CreateTxtFile
  ''' read it straight afterwards.
  ''' </summary>
  Private ReadOnly _Log As New StringBuilder
  ''' <summary>
  ''' FillProperties overwrites these snapshot fields; until it first runs they keep their empty or
  ''' False start values.
  ''' </summary>
  Private _strPCName As String = ""
  Private _strOSFullName As String = ""
  Private _strOSPlattform As String = ""
  Private _strOSVersion As String = ""
  Private _strCurrentDir As String = ""
  Private _strUserName As String = ""
  Private _bNetworkAvailable As Boolean = False
  Private _bMouseButtonSwapped As Boolean = False
  Private _strApplicationCultureName As String = ""
  Private _strApplicationCultureNativeName As String = ""
  ''' <summary>
  ''' The tables are created once and never replaced, so the properties always hand out the same
  ''' instances; FillProperties clears their rows and fills them again.
  ''' </summary>
  Private ReadOnly _dtScreen As New dsInformationReader.ScreensDataTable
  Private ReadOnly _dtFile As New dsInformationReader.FilesDataTable
  Private ReadOnly _dtDrive As New dsInformationReader.DrivesDataTable
  Private ReadOnly _dtAssembly As New dsInformationReader.AssembliesDataTable
  Private ReadOnly _b64BitSystem As Boolean = False
  ''' <summary>
  ''' This is passed as the second argument of every ErrorOccurred raised by HandleErrorOccurred.
  ''' </summary>
  Private _ErrorArgs As ErrorArgs
  ''' <summary>
  ''' The first argument comes from the error source and the second is the current value of
  ''' _ErrorArgs.
  ''' </summary>
  Public Event ErrorOccurred(ErrorArgs As ErrorHandling.ErrorArgs, ErrorArgsOrigin As ErrorHandling.ErrorArgs)


  ''' <summary>
  ''' Subscribes to the shared EmailHelper.ErrorOccurred event, so errors reported by EmailHelper
  ''' during SendAdminEmail reach listeners of this instance.
  ''' </summary>
  Sub New()
    AddHandler Functions.EmailHelper.ErrorOccurred, AddressOf HandleErrorOccurred
  End Sub

  ''' <summary>
  ''' Re-raises an EmailHelper error and adds _ErrorArgs as the origin argument.
  ''' </summary>
  Private Sub HandleErrorOccurred(ErrorArgs As ErrorArgs)
    RaiseEvent ErrorOccurred(ErrorArgs, _ErrorArgs)
  End Sub

#Region "Properties"

  ''' <summary>
  ''' This and the following scalar properties return what the last FillProperties run stored.
  ''' </summary>
  Public ReadOnly Property PCName As String
    Get
      Return _strPCName
    End Get
  End Property

  Public ReadOnly Property OSFullName As String
    Get
      Return _strOSFullName
    End Get
  End Property

  Public ReadOnly Property OSPlattform As String
    Get
      Return _strOSPlattform
    End Get
  End Property

  Public ReadOnly Property System64Bit As Boolean
    Get
      Return _b64BitSystem
    End Get
  End Property

  Public ReadOnly Property OSVersion As String
    Get
      Return _strOSVersion
    End Get
  End Property

  Public ReadOnly Property CurrentDir As String
    Get
      Return _strCurrentDir
    End Get
  End Property

  Public ReadOnly Property UserName As String
    Get
      Return _strUserName
    End Get
  End Property

  Public ReadOnly Property NetworkAvailability As Boolean
    Get
      Return _bNetworkAvailable
    End Get
  End Property

  Public ReadOnly Property MouseButtonSwapped As Boolean
    Get
      Return _bMouseButtonSwapped
    End Get
  End Property

  ''' <summary>
  ''' Callers get the live table, whose rows are replaced the next time FillProperties runs.
  ''' </summary>
  Public ReadOnly Property Screens As dsInformationReader.ScreensDataTable
    Get
      Return _dtScreen
    End Get
  End Property

  Public ReadOnly Property Files As dsInformationReader.FilesDataTable
    Get
      Return _dtFile
    End Get
  End Property

  Public ReadOnly Property Drives As dsInformationReader.DrivesDataTable
    Get
      Return _dtDrive
    End Get
  End Property

  Public ReadOnly Property Assemblies As dsInformationReader.AssembliesDataTable
    Get
      Return _dtAssembly
    End Get
  End Property

#End Region

#Region "Methods"

  ''' <summary>
  ''' Nothing is shown if either step fails; the dialog is modal, so the call blocks until the
  ''' viewer is closed.
  ''' </summary>
  Public Sub ShowAssemblyInfo()

    Dim frm As InfoViewer

    If FillProperties() Then
      If BuildString() Then
        frm = New InfoViewer(_Log.ToString)
        frm.ShowDialog()
      End If
    End If

  End Sub

  ''' <summary>
  ''' Fills the fields and the four tables section by section and returns False as soon as one
  ''' section throws. The tables have already been cleared by then, so earlier sections keep their
  ''' new rows and later tables stay empty.
  ''' </summary>
  Private Function FillProperties() As Boolean

    Dim returnCode As Boolean = False

    ' Clearing first stops a second run from adding duplicate rows.
    _dtScreen.Clear()
    _dtFile.Clear()
    _dtDrive.Clear()
    _dtAssembly.Clear()

    Try
      _strPCName = My.Computer.Name
      _strOSFullName = My.Computer.Info.OSFullName
      _strOSPlattform = My.Computer.Info.OSPlatform
      _strOSVersion = My.Computer.Info.OSVersion
      _strCurrentDir = My.Computer.FileSystem.CurrentDirectory
      _strUserName = My.User.Name
      _bNetworkAvailable = My.Computer.Network.IsAvailable

      ' Without a mouse the swapped flag is forced to False instead of being queried.
      If Not SystemInformation.MousePresent Then
        _bMouseButtonSwapped = False
      Else : _bMouseButtonSwapped = My.Computer.Mouse.ButtonsSwapped
      End If

      _strApplicationCultureName = My.Application.Culture.Name
      _strApplicationCultureNativeName = My.Application.Culture.NativeName
    Catch ex As Exception
      ' A failure here skips every later section, including the file, drive and assembly tables.
      Return returnCode
    End Try

    Try
      ' Screens are numbered from 1 in the order Screen.AllScreens returns them, e.g. "Monitor 1",
      ' "Monitor 2".
      Dim i As Integer = 1
      For Each myScreen As Screen In Screen.AllScreens
        Dim drScreen As dsInformationReader.ScreensRow = _dtScreen.NewScreensRow
        drScreen.ScreenName = "Monitor " & i
        i += 1
        ' Stored as text, e.g. a 1920 by 1080 screen becomes "1920x1080".
        drScreen.ScreenResolution = myScreen.Bounds.Width.ToString & "x" & myScreen.Bounds.Height.ToString
        drScreen.BitsPerPixel = myScreen.BitsPerPixel.ToString
        drScreen.IsPrimaryScreen = myScreen.Primary
        _dtScreen.Rows.Add(drScreen)
      Next
    Catch ex As Exception
      Return returnCode
    End Try

    ' This call sits outside any Try, so an exception from the folder walk leaves FillProperties
    ' instead of returning False.
    getSubFolders(My.Application.Info.DirectoryPath)

    Try
      ' Each drive gets a row even when its size cannot be read; the inner Try decides how
      ' complete that row is.
      For Each myDrive As System.IO.DriveInfo In My.Computer.FileSystem.Drives
        Dim drDrive As dsInformationReader.DrivesRow = _dtDrive.NewDrivesRow
        Try
          ' Despite the name, this is one percent of the total size. For example, total
          ' 500,000,000,000 and free 125,000,000,000 give a factor of 5,000,000,000 and a free
          ' share of 25, rounded to two decimals.
          Dim MBfactor As Double = myDrive.TotalSize / 100
          Dim freeINpercent As Double = myDrive.AvailableFreeSpace / MBfactor
          drDrive.DriveName = myDrive.Name
          drDrive.DriveType = myDrive.DriveType.ToString
          drDrive.DriveFormat = myDrive.DriveFormat
          drDrive.DriveSize = myDrive.TotalSize
          drDrive.FreeSpace = myDrive.AvailableFreeSpace
          drDrive.FreeSpaceInPercent = Math.Round(freeINpercent, 2)
          drDrive.RootDirectory = myDrive.RootDirectory.FullName
          _dtDrive.Rows.Add(drDrive)
        Catch ex As Exception
          drDrive.DriveName = myDrive.Name
          drDrive.DriveType = myDrive.DriveType.ToString
          drDrive.RootDirectory = myDrive.RootDirectory.FullName
          _dtDrive.Rows.Add(drDrive)
        End Try
      Next
    Catch ex As Exception
      Return returnCode
    End Try

    Try
      ' Any exception in this loop, for instance from an assembly with no usable file path, ends
      ' the whole fill with False.
      For Each myAssembly As Reflection.Assembly In My.Application.Info.LoadedAssemblies
        Dim myFileInfo As New IO.FileInfo(myAssembly.Location)
        Dim drAssembly As dsInformationReader.AssembliesRow = _dtAssembly.NewAssembliesRow
        drAssembly.FullName = myFileInfo.FullName
        drAssembly.FileName = myFileInfo.Name
        Dim myVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(myFileInfo.FullName)
        drAssembly.InternalName = myVersionInfo.InternalName
        drAssembly.OriginalFileName = myVersionInfo.OriginalFilename
        drAssembly.FileVersion = myVersionInfo.FileVersion
        drAssembly.FileDescription = myVersionInfo.FileDescription
        drAssembly.Product = myVersionInfo.ProductName
        drAssembly.ProductVersion = myVersionInfo.ProductVersion
        drAssembly.Debug = myVersionInfo.IsDebug
        drAssembly.Patched = myVersionInfo.IsPatched
        drAssembly.PreReleased = myVersionInfo.IsPreRelease
        drAssembly.PrivateBuild = myVersionInfo.IsPrivateBuild
        drAssembly.SpecialBuild = myVersionInfo.IsSpecialBuild
        drAssembly.Language = myVersionInfo.Language
        ' The times are stored as text with a day-first date and a 24-hour clock, so BuildString
        ' can print them unchanged.
        drAssembly.LastWriteTime = Format(myFileInfo.LastWriteTime, "dd.MM.yyyy HH:mm:ss")
        drAssembly.CreationTime = Format(myFileInfo.CreationTime, "dd.MM.yyyy HH:mm:ss")
        _dtAssembly.Rows.Add(drAssembly)
      Next
    Catch ex As Exception
      Return returnCode
    End Try

    returnCode = True

    Return returnCode

  End Function

  ''' <summary>
  ''' Recursively walks FolderPath depth-first. It adds one row per file of the current folder, then
  ''' descends into each subfolder. The walk appends to _dtFile and does not clear it, so the caller
  ''' must clear the table first. The result is True whenever the walk returns, and FillProperties
  ''' ignores it.
  ''' </summary>
  Private Function getSubFolders(ByVal FolderPath As String) As Boolean
    Dim returnCode As Boolean = False

    'Get Info of current Folder
    Dim d As New DirectoryInfo(FolderPath)

    ' GetFiles and GetDirectories are not guarded, so an unreadable folder ends the whole walk
    ' with an exception.
    For Each fi As FileInfo In d.GetFiles
      Try

        Dim fileInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(fi.FullName)
        Dim dr As dsInformationReader.FilesRow = _dtFile.NewFilesRow
        dr.FileName = fileInfo.FileName
        dr.InternalName = fileInfo.InternalName
        dr.OriginalFileName = fileInfo.OriginalFilename
        dr.FileVersion = fileInfo.FileVersion
        dr.FileDescription = fileInfo.FileDescription
        dr.Product = fileInfo.ProductName
        dr.ProductVersion = fileInfo.ProductVersion
        dr.Debug = fileInfo.IsDebug
        dr.Patched = fileInfo.IsPatched
        dr.PreReleased = fileInfo.IsPreRelease
        dr.PrivateBuild = fileInfo.IsPrivateBuild
        dr.SpecialBuild = fileInfo.IsSpecialBuild
        dr.Language = fileInfo.Language
        dr.LastWriteTime = Format(fi.LastWriteTime, "dd.MM.yyyy HH:mm:ss")
        dr.LastAccessTime = Format(fi.LastAccessTime, "dd.MM.yyyy HH:mm:ss")
        dr.CreationTime = Format(fi.CreationTime, "dd.MM.yyyy HH:mm:ss")
        _dtFile.Rows.Add(dr)
      Catch ex As Exception
        ' A file whose version data or row cannot be built is skipped, and the loop goes on with
        ' the next file.
        Exit Try
      End Try
    Next
    For Each subDi As DirectoryInfo In d.GetDirectories
      ' The result of the recursive call is discarded.
      getSubFolders(subDi.FullName)
    Next
    returnCode = True
    Return returnCode
  End Function

  ''' <summary>
  ''' Renders the snapshot into _Log as one RTF document: a PC section, then screens, files, drives,
  ''' the application's own file and the loaded assemblies. Any exception returns False and leaves
  ''' _Log partly written.
  ''' </summary>
  Private Function BuildString() As Boolean

    Dim returnCode As Boolean = False

    ' Setting Length to 0 empties the builder, so a second call does not append to the previous
    ' report.
    _Log.Length = 0

    Try
      ' The RTF header opens the document group and sets the code page, font table and default
      ' size; every later line is body text inside that group.
      _Log.AppendLine("{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Arial;}}" &
                     "{\*\generator Msftedit 5.41.21.2510;}\viewkind4\uc1\pard\sa200\sl276\slmult1\lang7\fs20  ")
      _Log.AppendLine("\fs36 PC-Infos:\fs20  \par")
      _Log.AppendLine("\fs26 Computername:  \fs20   " & _strPCName & "\par")
      _Log.AppendLine("\fs26 OS Name:  \fs20  " & _strOSFullName & "\par")
      _Log.AppendLine("\fs26 OS Platform:  \fs20  " & _strOSPlattform & "\par")
      If _b64BitSystem = False Then
        _Log.AppendLine("\fs26 OS ist 64Bit:  \fs20  Nein\par")
      Else
        _Log.AppendLine("\fs26 OS ist 64Bit:  \fs20  Ja\par")
      End If
      _Log.AppendLine("\fs26 OS Version:  \fs20  " & _strOSVersion & "\par")
      ' In RTF a backslash starts a control word, so backslashes in paths and names are doubled to
      ' show up as plain characters.
      _Log.AppendLine("\fs26 CurrentDirectory:  \fs20  " & _strCurrentDir.Replace("\", "\\") & "\par")
      _Log.AppendLine("\fs26 Benutzername:  \fs20   " & _strUserName.Replace("\", "\\") & "\par")
      _Log.AppendLine("\fs26 Netzwerk verfügbar:  \fs20  " & _bNetworkAvailable.ToString & "\par")
      If IsNothing(_bMouseButtonSwapped) Then
        _Log.AppendLine("\fs26 Maustasten vertauscht:  \fs20  Keine Maus gefunden!\par\par")
      Else
        _Log.AppendLine("\fs26 Maustasten vertauscht:  \fs20  " & _bMouseButtonSwapped.ToString & "\par\par")
      End If

      _Log.AppendLine("\fs36 Bildschirm-Infos:  \fs20  \par")
      ' Each screen block starts with an extra paragraph break to separate it from the previous
      ' one.
      For Each drScreen As dsInformationReader.ScreensRow In _dtScreen
        _Log.Append("\par")
        _Log.AppendLine("\fs26 Monitorname:  \fs20  " & drScreen.ScreenName & "\par")
        _Log.AppendLine("\fs26 Monitor Bits pro Pixel:  \fs20  " & drScreen.BitsPerPixel & "\par")
        _Log.AppendLine("\fs26 Monitorauflösung:  \fs20  " & drScreen.ScreenResolution & "\par")
        _Log.AppendLine("\fs26 Monitor = Primaryscreen:  \fs20  " & drScreen.IsPrimaryScreen & "\par")
      Next
      _Log.AppendLine("\par\par")

      _Log.AppendLine("\fs36 Ordner und Unterordner:\fs20  \par\par")
      ' The optional version fields are printed only when they are not Nothing; the flags and
      ' times are always printed.
      For Each drFile As dsInformationReader.FilesRow In _dtFile
        _Log.AppendLine("\fs26 FileName: " & drFile.FileName.Replace("\", "\\") & "\par")
        If drFile.InternalName IsNot Nothing Then _Log.AppendLine("\fs26 InternalName: \fs20 " & drFile.InternalName.Replace("\", "\\") & "\par")
        If drFile.OriginalFileName IsNot Nothing Then _Log.AppendLine("\fs26 OriginalFilename: \fs20 " & drFile.OriginalFileName.Replace("\", "\\") & "\par")
        If drFile.FileVersion IsNot Nothing Then _Log.AppendLine("\fs26 FileVersion: \fs20 " & drFile.FileVersion & "\par")
        If drFile.FileDescription IsNot Nothing Then _Log.AppendLine("\fs26 FileDescription: \fs20 " & drFile.FileDescription.Replace("\", "\\") & "\par")
        If drFile.Product IsNot Nothing Then _Log.AppendLine("\fs26 Product: \fs20 " & drFile.Product & "\par")
        If drFile.ProductVersion IsNot Nothing Then _Log.AppendLine("\fs26 ProductVersion: \fs20 " & drFile.ProductVersion & "\par")
        _Log.AppendLine("\fs26 Debug: \fs20 " & drFile.Debug & "\par")
        _Log.AppendLine("\fs26 Patched: \fs20 " & drFile.Patched & "\par")
        _Log.AppendLine("\fs26 PreRelease: \fs20 " & drFile.PreReleased & "\par")
        _Log.AppendLine("\fs26 PrivateBuild: \fs20 " & drFile.PrivateBuild & "\par")
        _Log.AppendLine("\fs26 SpecialBuild: \fs20 " & drFile.SpecialBuild & "\par")
        If drFile.Language IsNot Nothing Then _Log.AppendLine("\fs26 Language: \fs20 " & drFile.Language & "\par")
        _Log.AppendLine("\fs26 Letzter Schreibzugriff:  \fs20  " & drFile.LastWriteTime & "\par")
        _Log.AppendLine("\fs26 Letzter Zugriffszeitpunkt:  \fs20  " & drFile.LastAccessTime & "\par")
        _Log.AppendLine("\fs26 Datei Erstellzeitpunkt:  \fs20  " & drFile.CreationTime & "\par\par")
      Next

      _Log.AppendLine("\par\par")

      _Log.AppendLine("\fs36 Laufwerk-Infos:  \fs20  \par")
      For Each drDrive As dsInformationReader.DrivesRow In _dtDrive

        ' The first branch prints only name and type; the second adds format, size and free space.
        ' The root directory line below is printed for both.
        If drDrive.FreeSpace = "" Or drDrive.FreeSpace Is Nothing Then
          _Log.AppendLine("\fs26 Laufwekname:  \fs20  " & drDrive.DriveName.Replace("\", "\\") & "\par")
          _Log.AppendLine("\fs26 Laufwerktyp:  \fs20  " & drDrive.DriveType.ToString & "\par")
        Else
          _Log.AppendLine("\fs26 Laufwerkname:  \fs20  " & drDrive.DriveName.Replace("\", "\\") & "\par")
          _Log.AppendLine("\fs26 Laufwerktyp:  \fs20  " & drDrive.DriveType.ToString & "\par")
          _Log.AppendLine("\fs26 Laufwerkformat:  \fs20  " & drDrive.DriveFormat & "\par")
          _Log.AppendLine("\fs26 Laufwerkgröße:  \fs20  " & drDrive.DriveSize & "\par")
          _Log.AppendLine("\fs26 Freie Speicherplatz:  \fs20  " & drDrive.FreeSpace & "\par")
          _Log.AppendLine("\fs26 Freie Speicherplatz in Prozent:  \fs20  " & drDrive.FreeSpaceInPercent & " %\par")
        End If
        _Log.AppendLine("\fs26 Laufwerk RootDirectory:  \fs20  " & drDrive.RootDirectory.Replace("\", "\\") & "\par\par")

      Next
      _Log.AppendLine("\par\par")
      _Log.AppendLine("\fs36 Anwendungs-Infos: \fs20  \par\par")

      ' Selects the file rows whose InternalName equals the assembly name plus ".exe", e.g.
      ' "MyTool" matches "MyTool.exe".
      Dim myData = From row In _dtFile Where row.InternalName = My.Application.Info.AssemblyName & ".exe"

      ' CopyToDataTable throws an InvalidOperationException when the query is empty (no such file,
      ' e.g. when hosted by another program), so that case is checked first and leaves this section
      ' out, as two or more matches do.
      If myData.Any() AndAlso myData.CopyToDataTable.Rows.Count = 1 Then
        ' Because exactly one row matched, this loop runs once; the application culture lines are
        ' printed only inside it.
        For Each row As DataRow In myData.CopyToDataTable.Rows
          _Log.AppendLine("\fs26 Anwendungs Kultur NativeName:  \fs20  " & _strApplicationCultureNativeName & "\par")
          _Log.AppendLine("\fs26 Anwendungs Kultur Name:  \fs20  " & _strApplicationCultureName & "\par\par")
          _Log.AppendLine("\fs26 FileName: " & row.Item("FileName").ToString.Replace("\", "\\") & "\par")
          If row.Item("InternalName").ToString IsNot Nothing Then _Log.AppendLine("\fs26 InternalName: \fs20 " & row.Item("InternalName").ToString.Replace("\", "\\") & "\par")
          If row.Item("OriginalFileName").ToString IsNot Nothing Then _Log.AppendLine("\fs26 OriginalFilename: \fs20 " & row.Item("OriginalFileName").ToString.Replace("\", "\\") & "\par")
          If row.Item("FileVersion").ToString IsNot Nothing Then _Log.AppendLine("\fs26 FileVersion: \fs20 " & row.Item("FileVersion").ToString & "\par")
          If row.Item("FileDescription").ToString IsNot Nothing Then _Log.AppendLine("\fs26 FileDescription: \fs20 " & row.Item("FileDescription").ToString.Replace("\", "\\") & "\par")
          If row.Item("Product").ToString IsNot Nothing Then _Log.AppendLine("\fs26 Product: \fs20 " & row.Item("Product").ToString & "\par")
          If row.Item("ProductVersion").ToString IsNot Nothing Then _Log.AppendLine("\fs26 ProductVersion: \fs20 " & row.Item("ProductVersion").ToString & "\par")
          _Log.AppendLine("\fs26 Debug: \fs20 " & row.Item("Debug").ToString & "\par")
          _Log.AppendLine("\fs26 Patched: \fs20 " & row.Item("Patched").ToString & "\par")
          _Log.AppendLine("\fs26 PreRelease: \fs20 " & row.Item("PreReleased").ToString & "\par")
          _Log.AppendLine("\fs26 PrivateBuild: \fs20 " & row.Item("PrivateBuild").ToString & "\par")
          _Log.AppendLine("\fs26 SpecialBuild: \fs20 " & row.Item("SpecialBuild").ToString & "\par")
          If row.Item("Language").ToString IsNot Nothing Then _Log.AppendLine("\fs26 Language: \fs20 " & row.Item("Language").ToString & "\par")
          _Log.AppendLine("\fs26 Last Write Time: \fs20  " & row.Item("LastWriteTime").ToString & "\par")
          _Log.AppendLine("\fs26 Creation Time: \fs20  " & row.Item("CreationTime").ToString & "\par\par\par")
        Next
      End If

      _Log.AppendLine("\fs36 Geladene DLL's: \fs20  \par\par\par")
      ' Unlike the file section, these fields are printed without Nothing checks.
      For Each drAssembly As dsInformationReader.AssembliesRow In _dtAssembly
        _Log.AppendLine("\ul\fs30 " & drAssembly.FullName.Replace("\", "\\") & "\ulnone\par\par")
        _Log.AppendLine("\fs26 FileName: \fs20 " & drAssembly.FileName.Replace("\", "\\") & "\par")
        _Log.AppendLine("\fs26 InternalName: \fs20 " & drAssembly.InternalName.Replace("\", "\\") & "\par")
        _Log.AppendLine("\fs26 OriginalFilename: \fs20 " & drAssembly.OriginalFileName.Replace("\", "\\") & "\par")
        _Log.AppendLine("\fs26 FileVersion: \fs20 " & drAssembly.FileVersion & "\par")
        _Log.AppendLine("\fs26 FileDescription: \fs20 " & drAssembly.FileDescription.Replace("\", "\\") & "\par")
        _Log.AppendLine("\fs26 Product: \fs20 " & drAssembly.Product & "\par")
        _Log.AppendLine("\fs26 ProductVersion: \fs20 " & drAssembly.ProductVersion & "\par")
        _Log.AppendLine("\fs26 Debug: \fs20 " & drAssembly.Debug & "\par")
        _Log.AppendLine("\fs26 Patched: \fs20 " & drAssembly.Patched & "\par")
        _Log.AppendLine("\fs26 PreRelease: \fs20 " & drAssembly.PreReleased & "\par")
        _Log.AppendLine("\fs26 PrivateBuild: \fs20 " & drAssembly.PrivateBuild & "\par")
        _Log.AppendLine("\fs26 SpecialBuild: \fs20 " & drAssembly.SpecialBuild & "\par")
        _Log.AppendLine("\fs26 Language: \fs20 " & drAssembly.Language & "\par")
        _Log.AppendLine("\fs26 Last Write Time: \fs20 " & drAssembly.LastWriteTime & "\par")
        _Log.AppendLine("\fs26 Creation Time: \fs20 " & drAssembly.CreationTime & "\par\par\par")
      Next

      ' StringBuilder.Replace changes _Log in place, so the result of the chain need not be
      ' assigned. The listed non-ASCII characters become RTF hex escapes, and every occurrence of
      ' the sequence backslash backslash dot backslash is removed.
      _Log.Replace("ö", "\'f6").Replace("ä", "\'e4").Replace("ü", "\'fc").Replace("ß", "\'df").Replace("®", "\'ae").Replace("\\.\", "")

    Catch ex As Exception
      Return returnCode
    End Try

    returnCode = True

    Return returnCode

  End Function

  ''' <summary>
  ''' Forwards to the three-argument overload with a fixed placeholder project name.
  ''' </summary>
  <Obsolete()> Public Function SendAdminEmail(ByVal mailAddress As String, exception As ErrorArgsException) As Boolean
    Return SendAdminEmail(mailAddress, "no Project name avaible: you are using a obsolete function ", exception)
  End Function

  ''' <summary>
  ''' SysException is wrapped in a new ErrorArgsException with empty strings for the first two
  ''' arguments, and the same placeholder project name is used.
  ''' </summary>
  <Obsolete()> Public Function SendAdminEmail(ByVal mailAdresse As String,
                                              Optional SysException As Exception = Nothing,
                                              Optional ErrorArgs As ErrorArgs = Nothing) As Boolean
    Return SendAdminEmail(mailAdresse, "no Project name avaible: you are using a obsolete function ", New ErrorArgsException("", "", SysException))
  End Function

  ''' <summary>
  ''' Builds the report file in the application directory as the attachment, then sends through the
  ''' four-argument overload.
  ''' </summary>
  Public Function SendAdminEmail(ByVal mailAddress As String, ByVal projectName As String, exception As ErrorArgsException) As Boolean Implements IInformationReader.SendAdminEmail
    Dim AttachmentFile As IO.FileInfo = Nothing
    Dim mException As Exception = exception
    Try
      ' CreateTxtFile runs FillProperties and BuildString again, so the attachment reflects the
      ' state at send time and overwrites any earlier file of that name.
      AttachmentFile = CreateTxtFile(My.Application.Info.DirectoryPath & "\AssemblyInfo.rtf")
    Catch ex As Exception
      ' If building the attachment throws, the mail still goes out, carrying a wrapper whose inner
      ' exception is the original one.
      mException = New ErrorArgsException(New Exception("errpr at collection attachment", exception))
    End Try
    Return SendAdminEmail(mailAddress, projectName, mException, AttachmentFile)

  End Function

  Public Function SendAdminEmail(mailAddress As String, projectName As String, exception As ErrorArgsException, attachmentFile As IO.FileInfo) Implements IInformationReader.SendAdminEmail
    ' In VB, a Nothing string compares equal to "", so a missing address or project name also
    ' returns False before anything is sent.
    If IsNothing(exception) Or mailAddress = "" Or projectName = "" Then
      Return False
    End If

    Dim attachments As List(Of FileInfo) = Nothing

    ' The directory lookup by logon name runs only for users of one fixed domain; for everyone
    ' else _ADUserBase keeps whatever it held before.
    If Not IsNothing(Environment.UserDomainName) AndAlso Environment.UserDomainName.ToLower = "corpdomain" Then
      _ADUserBase.Load(Environment.UserName, ActiveDirectory.Definitions.ADSearchType.LogonName)
    End If

    ' Only an existing file is attached; otherwise attachments stays Nothing.
    If attachmentFile IsNot Nothing AndAlso attachmentFile.Exists Then
      attachments = New List(Of FileInfo)
      attachments.Add(attachmentFile)
    End If

    ' The body is built after the lookup, so it shows the loaded user's name, mail and phone when
    ' the lookup ran.
    Dim body = GetEmailBody(exception, _ADUserBase)

    Dim strMailServer As String = "mailserver.example"
    Dim strFrom As String = _ADUserBase.PrimäreMailadresse
    Dim strDisplayFrom As String = _ADUserBase.Vorname & " " & _ADUserBase.Nachname
    Dim strReplyTo As String = strFrom
    ' When the user has no primary mail address, replies go to a fixed fallback address instead.
    If String.IsNullOrEmpty(strFrom) Then
      strReplyTo = "helpdesk@company.example"
    End If

    ' The result of EmailHelper.SendEmail is returned unchanged.
    Return EmailHelper.SendEmail(strMailServer, projectName, mailAddress, strReplyTo, body, strDisplayFrom, "", MailPriority.High, attachments, False, True, "", "")

  End Function


  ''' <summary>
  ''' Declared without a return type, so it returns the built string typed as Object.
  ''' </summary>
  Private Function GetEmailBody(exception As ErrorArgsException, userbase As ActiveDirectory.ADUserBase)
    Dim sb As New StringBuilder
    With exception
      sb.AppendLine("Es ist ein Fehler in der Klasse " & .ClassName & " in der Funktion " & .FunctionName & " aufgetreten.")
      sb.AppendLine()
      sb.AppendLine()
      sb.AppendLine(userbase.Anzeigename)
      sb.AppendLine()
      sb.AppendLine("Email:  " & userbase.PrimäreMailadresse)
      sb.AppendLine()
      sb.AppendLine("Telefonnummer:  " & userbase.Telefonnummer)
      sb.AppendLine()
      sb.AppendLine("Computername:  " & My.Computer.Name)
      sb.AppendLine()
      ' Only the short time of day is written, without a date.
      sb.AppendLine("Uhrzeit:  " & Now().ToShortTimeString)
      If .FriendlyErrorText <> "" Then
        sb.AppendLine()
        sb.AppendLine("Der Friendly Error Text:")
        sb.AppendLine(.FriendlyErrorText)
      End If

      ' The inner exception's message is added only when the outer message is not empty.
      If .Message <> "" Then
        sb.AppendLine()
        sb.AppendLine("Die Exception.Message:")
        sb.AppendLine(.Message)
        If .InnerException IsNot Nothing Then
          sb.AppendLine()
          sb.AppendLine("Die Inner Exception.Message:")
          sb.AppendLine(.InnerException.Message)
        End If
      End If

      ' The stack trace section is written unless both traces are empty. For example, an empty
      ' outer trace and a non-empty inner trace still print both headers, with an empty outer
      ' line.
      If Not (String.IsNullOrEmpty(.StackTrace) AndAlso (.InnerException Is Nothing OrElse String.IsNullOrEmpty(.InnerException.StackTrace))) Then
        sb.AppendLine("StackTrace:")
        sb.AppendLine(.StackTrace)
        If .InnerException IsNot Nothing Then
          sb.AppendLine("StackTrace.InnerException:")
          sb.AppendLine(.InnerException.StackTrace)
        End If
      Else
        sb.AppendLine("StackTrace ist leer.")
      End If

      sb.AppendLine("Weitere Informationen befinden sich in der AssemblyInformation.txt im Anhang")

    End With
    Return sb.ToString
  End Function

  ''' <summary>
  ''' Regenerates the snapshot and the report, then writes _Log as-is, so the file holds RTF
  ''' whatever the extension of Path.
  ''' </summary>
  Private Function CreateTxtFile(ByVal Path As String) As IO.FileInfo
    Dim FileNfo As IO.FileInfo = Nothing
    Try
      If FillProperties() Then
        If BuildString() Then
          ' This StreamWriter constructor replaces an existing file at Path.
          Dim Writer As IO.StreamWriter = New IO.StreamWriter(Path)
          Writer.Write(_Log.ToString)
          Writer.Close()
          FileNfo = New IO.FileInfo(Path)
        End If
      End If
    Catch ex As Exception
      ' Nothing is returned when an exception escapes the steps above.
      Return FileNfo
    End Try
    ' A FileInfo for Path is returned only when the report was written; otherwise Nothing.
    Return FileNfo
  End Function

#End Region

End Class
End Namespace
