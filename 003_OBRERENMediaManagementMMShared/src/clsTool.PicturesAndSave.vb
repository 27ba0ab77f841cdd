' Builds and stores a tool's preview pictures and saves its record. Refresh3DPictures picks the
' right-hand or left-hand colour and gray pictures from _Files according to enutdDirection,
' converts them through PrepPNG3D and PrepPNGPoD, and registers the web and print variants. The
' Obsolete routines scan the export folders for files whose names start with strMNR, zip or rename
' them through ZipFileTmp and PrepZIP, and hand them to _Files; each file that _Files accepts goes
' to the recycle bin. WriteToDatabase updates the tblDocument row for _iID from the class fields,
' and GetMNRforKTXT and WildcardSearchKTXT look rows up by a LIKE pattern on KTXT. Each database
' method opens its own connection and reports problems through message boxes.
Imports System.IO
Imports OBREREN.Global.Toolbox
Imports OBREREN.MediaManagement.Params
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports OBREREN.MediaManagement.MMShared.Tool
Imports OBREREN.Global.Zip
Imports OBREREN.Global.Zip.Functions
Imports OBREREN.MediaManagement.MMShared.clsToolBase.Functions
Imports OBREREN.MediaManagement.Params.Parser

Partial Public Class clsTool
    Inherits clsToolBase
#Region "Deprecated Functions"
    ''' <summary>
    ''' Imports GIF and BMP pictures named strMNR_* from two export folders into _Files, choosing
    ''' the target by the name suffix. Each source file goes to the recycle bin only when _Files
    ''' accepts it. The order matters: GIFs from ExportFolder3D come first, then BMPs and GIFs from
    ''' ExportFolder3DGraphics. Refresh3DPictures runs last so it can derive web and print images
    ''' from the colour and gray pictures just added.
    ''' </summary>
    <Obsolete()>
    Private Function UpdateGraphicFiles() As Boolean
        Dim Source As New DirectoryInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\")
        Dim SourceZip As New DirectoryInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\")

        Dim files() As FileInfo
        Dim FileSTLBMP As FileInfo
        Dim FileSTLGIF As FileInfo
        Dim FilesTemp() As FileInfo
        'files array will hold all the files found.

        Dim Has3D As Boolean = False

        With _Files
            ' Only _A.gif is taken from the ExportFolder3D folder; the left-hand _A2.gif is read
            ' only from the graphics folder in the second GIF loop.
            FilesTemp = SourceZip.GetFiles(strMNR & "_*.gif")
            For Each FileSTLGIF In FilesTemp
                ClearTemp()
                If FileSTLGIF.Name.EndsWith("_A.gif") Then
                    If .Add3DGif_Re(FileSTLGIF.FullName, "notThemeable") Then
                        ' OnlyErrorDialogs shows UI only if the delete fails. A picture that
                        ' _Files rejects stays on disk for a later run.
                        My.Computer.FileSystem.DeleteFile(FileSTLGIF.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                End If
            Next

            files = Source.GetFiles(strMNR & "_*.bmp")
            For Each FileSTLBMP In files
                ' Suffix mapping: _S goes to colour right, _S2 to colour left, _G to gray right
                ' and _G2 to gray left. The checks are separate Ifs, but at most one suffix can
                ' match a name. For example, X_S2.bmp ends with _S2.bmp, and its last six
                ' characters S2.bmp do not equal _S.bmp.
                If FileSTLBMP.Name.EndsWith("_S.bmp") Then
                    ' The bitmap is first packed into a single-entry zip in the temp folder, and
                    ' the _Files method receives that zip path rather than the bitmap itself.
                    If .AddPictureColor_R(ZipFileTmp(FileSTLBMP.FullName), "notThemeable") Then
                        My.Computer.FileSystem.DeleteFile(FileSTLBMP.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                    Has3D = True
                End If
                If FileSTLBMP.Name.EndsWith("_S2.bmp") Then
                    If .AddPictureColor_L(ZipFileTmp(FileSTLBMP.FullName), "notThemeable") Then
                        My.Computer.FileSystem.DeleteFile(FileSTLBMP.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                    Has3D = True
                End If
                If FileSTLBMP.Name.EndsWith("_G.bmp") Then
                    If .AddPictureGray_R(ZipFileTmp(FileSTLBMP.FullName), "notThemeable") Then
                        My.Computer.FileSystem.DeleteFile(FileSTLBMP.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                    Has3D = True
                End If
                If FileSTLBMP.Name.EndsWith("_G2.bmp") Then
                    If .AddPictureGray_L(ZipFileTmp(FileSTLBMP.FullName), "notThemeable") Then
                        My.Computer.FileSystem.DeleteFile(FileSTLBMP.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                    Has3D = True
                End If
            Next
            FilesTemp = Source.GetFiles(strMNR & "_*.gif")
            For Each FileSTLGIF In FilesTemp
                ClearTemp()

                If FileSTLGIF.Name.EndsWith("_A.gif") Then
                    If .Add3DGif_Re(FileSTLGIF.FullName, "notThemeable") Then
                        My.Computer.FileSystem.DeleteFile(FileSTLGIF.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                End If
                If FileSTLGIF.Name.EndsWith("_A2.gif") Then
                    If .Add3DGif_Li(FileSTLGIF.FullName, "notThemeable") Then
                        My.Computer.FileSystem.DeleteFile(FileSTLGIF.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                End If
            Next
        End With

        ' Refresh3DPictures reads the pictures now held in _Files, so it has to run after both
        ' loops have added them.
        ClearTemp()
        Refresh3DPictures()
        ClearTemp()
    End Function

    Public Function ZipFileTmp(ByVal Src As String, Optional ByVal Rename As String = "") As String
        Dim zip As ZipFile
        Dim FISrc As FileInfo
        Dim FITar As FileInfo
        Dim sec As New ZipEntry
        FISrc = New FileInfo(Src)
        FITar = New FileInfo(AppSettings.NativSettingsObject.TMPFolder & "\" & FISrc.Name & ".zip")
        If Rename <> "" Then
            Dim FITar2 As New FileInfo(AppSettings.NativSettingsObject.TMPFolder & "\" & KTXT.Replace("/", "_") & FISrc.Extension)
            ' FileInfo.MoveTo throws when the destination already exists, so a leftover file with
            ' the target name is removed first.
            If FITar2.Exists Then FITar2.Delete()
            FISrc.MoveTo(FITar2.FullName)
            FISrc = New FileInfo(FITar2.FullName)
        End If

        ' Removing a stale archive makes the ZipFile below a fresh one, instead of opening and
        ' extending an old zip of the same name.
        If FITar.Exists Then FITar.Delete()

        zip = New ZipFile(FITar.FullName)
        ' The empty directory path puts the entry at the archive root, so the entry name is just
        ' the file name.
        zip.AddFile(FISrc.FullName, "")
        zip.Save()
        ' Disposing releases the archive file, so the caller can open the returned path.
        zip.Dispose()
        Return FITar.FullName
    End Function

    ''' <summary>
    ''' Returns the decompressed first entry of a zip held in memory, positioned at 0. On any
    ''' failure, such as input that is not a zip, the original stream is returned unchanged, so
    ''' callers receive the input back instead of an exception.
    ''' </summary>
    Public Function ExtractTmp(ByVal SrcBMPzip As IO.MemoryStream) As IO.MemoryStream
        Try
            Dim TarMs As New IO.MemoryStream
            ' A ZipEntry made with New has no archive to extract from; the first entry is read
            ' through the ZipInputStream and the result rewound for Image.FromStream.
            Dim zis As New ZipInputStream(SrcBMPzip)
            Dim sec As ZipEntry = zis.GetNextEntry()
            zis.CopyTo(TarMs)
            TarMs.Position = 0
            Return TarMs
        Catch ex As Exception
            Return SrcBMPzip
        End Try
    End Function

#End Region
    ''' <summary>
    ''' Public entry point that only forwards to Refresh3DPictures.
    ''' </summary>
    Public Sub Set3DPictures()
        Refresh3DPictures()
    End Sub

    ''' <summary>
    ''' Turns one side's pictures into three derived images: web colour via PrepPNG3D, and print
    ''' colour and print gray via PrepPNGPoD with mode "Col" or "SW". Only Left uses the _L
    ''' pictures; every other direction, including DoubleHolder, DV and unknown values, uses _R.
    ''' Only the colour picture's Exists_ flag is tested before all three calls run.
    ''' </summary>
    Public Sub Refresh3DPictures()
        With _Files
            Select Case enutdDirection
                Case enumToolDirection.DoubleHolder
                    ' Exit Sub here also skips the ClearTemp at the end of the method.
                    If Not .Exists_PictureColor_R.Exists Then Exit Sub
                    ' Each derived image keeps the Name and Extension of the picture it was made
                    ' from.
                    .Add3DWEBColor(PrepPNG3D(.FilePictureColor_R.FileStream), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDColor(PrepPNGPoD(_Files.FilePictureColor_R.FileStream, "Col"), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDGray(PrepPNGPoD(_Files.FilePictureGray_R.FileStream, "SW"), .FilePictureGray_R.Name, .FilePictureGray_R.Extension, "notThemeable")
                Case enumToolDirection.Left
                    If Not .Exists_PictureColor_L.Exists Then Exit Sub
                    .Add3DWEBColor(PrepPNG3D(.FilePictureColor_L.FileStream), .FilePictureColor_L.Name, .FilePictureColor_L.Extension, "notThemeable")
                    .Add3DPicturePoDColor(PrepPNGPoD(_Files.FilePictureColor_L.FileStream, "Col"), .FilePictureColor_L.Name, .FilePictureColor_L.Extension, "notThemeable")
                    .Add3DPicturePoDGray(PrepPNGPoD(_Files.FilePictureGray_L.FileStream, "SW"), .FilePictureGray_L.Name, .FilePictureGray_L.Extension, "notThemeable")
                Case enumToolDirection.None
                    If Not .Exists_PictureColor_R.Exists Then Exit Sub
                    .Add3DWEBColor(PrepPNG3D(.FilePictureColor_R.FileStream), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDColor(PrepPNGPoD(_Files.FilePictureColor_R.FileStream, "Col"), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDGray(PrepPNGPoD(_Files.FilePictureGray_R.FileStream, "SW"), .FilePictureGray_R.Name, .FilePictureGray_R.Extension, "notThemeable")
                Case enumToolDirection.Right
                    If Not .Exists_PictureColor_R.Exists Then Exit Sub
                    .Add3DWEBColor(PrepPNG3D(.FilePictureColor_R.FileStream), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDColor(PrepPNGPoD(_Files.FilePictureColor_R.FileStream, "Col"), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDGray(PrepPNGPoD(_Files.FilePictureGray_R.FileStream, "SW"), .FilePictureGray_R.Name, .FilePictureGray_R.Extension, "notThemeable")
                Case enumToolDirection.RightLeft
                    If Not .Exists_PictureColor_R.Exists Then Exit Sub
                    .Add3DWEBColor(PrepPNG3D(.FilePictureColor_R.FileStream), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDColor(PrepPNGPoD(_Files.FilePictureColor_R.FileStream, "Col"), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDGray(PrepPNGPoD(_Files.FilePictureGray_R.FileStream, "SW"), .FilePictureGray_R.Name, .FilePictureGray_R.Extension, "notThemeable")
                Case enumToolDirection.DV
                    If Not .Exists_PictureColor_R.Exists Then Exit Sub
                    .Add3DWEBColor(PrepPNG3D(.FilePictureColor_R.FileStream), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDColor(PrepPNGPoD(_Files.FilePictureColor_R.FileStream, "Col"), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDGray(PrepPNGPoD(_Files.FilePictureGray_R.FileStream, "SW"), .FilePictureGray_R.Name, .FilePictureGray_R.Extension, "notThemeable")
                Case Else
                    If Not .Exists_PictureColor_R.Exists Then Exit Sub
                    .Add3DWEBColor(PrepPNG3D(.FilePictureColor_R.FileStream), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDColor(PrepPNGPoD(_Files.FilePictureColor_R.FileStream, "Col"), .FilePictureColor_R.Name, .FilePictureColor_R.Extension, "notThemeable")
                    .Add3DPicturePoDGray(PrepPNGPoD(_Files.FilePictureGray_R.FileStream, "SW"), .FilePictureGray_R.Name, .FilePictureGray_R.Extension, "notThemeable")
            End Select
        End With
        ClearTemp()
    End Sub

    ''' <summary>
    ''' Returns the right-hand GIF for every direction except DV and Left. The New instance first
    ''' assigned to Dest is replaced in every branch, including Case Else.
    ''' </summary>
    Public Function Get3DGifA() As tool.files.clsToolFileBase
        Dim Dest As New tool.files.clsToolFileBase
        Select Case enutdDirection
            Case enumToolDirection.DoubleHolder
                Dest = _Files.File3DGIF_Re
            ' DV and Left take the left GIF here, while Refresh3DPictures uses the left
            ' pictures only for Left.
            Case enumToolDirection.DV
                Dest = _Files.File3DGIF_Li
            Case enumToolDirection.Left
                Dest = _Files.File3DGIF_Li
            Case enumToolDirection.None
                Dest = _Files.File3DGIF_Re
            Case enumToolDirection.Right
                Dest = _Files.File3DGIF_Re
            Case enumToolDirection.RightLeft
                Dest = _Files.File3DGIF_Re
            Case Else
                Dest = _Files.File3DGIF_Re
        End Select
        Return Dest
    End Function

#Region "Deprecated Functions"
    ''' <summary>
    ''' Collects zips in ExportFolder3D named strMNR.*.zip or strMNR_*.zip and renames their entries
    ''' through PrepZIP using strKTXT. Each result goes to the _Files method chosen by a substring
    ''' of the file name, and an accepted source file goes to the recycle bin. Matching uses
    ''' Contains on the whole name, so a name holding more than one of the checked substrings is
    ''' offered to each matching method in turn.
    ''' </summary>
    <Obsolete()>
    Private Function Update3DFiles() As Boolean
        Dim SourceZip As New DirectoryInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\")
        Dim filesTemp() As FileInfo
        ' Both patterns are needed because the MNR may be followed by either a dot or an
        ' underscore. For example, M.x.zip matches only the first pattern and M_x.zip only the
        ' second.
        filesTemp = SourceZip.GetFiles(strMNR & ".*.zip").Concat(SourceZip.GetFiles(strMNR & "_*.zip")).ToArray()

        Dim tmp As New List(Of String)
        ' Every file in the loop receives this same one-item list as the new entry names for
        ' ChangeZipEntryNames.
        tmp.Add(strKTXT)

        For Each FFTemp As FileInfo In filesTemp
            ClearTemp()
            If FFTemp.Name.Contains("sat") Then
                ' The whole zip is read into memory with ReadAllBytes, which closes the file
                ' again, so the source is not held open when it is recycled after a successful
                ' add.
                If _Files.AddSAT(PrepZIP(New IO.MemoryStream(IO.File.ReadAllBytes(FFTemp.FullName)), tmp), FFTemp.Name, FFTemp.Extension, "OBREREN") Then
                    My.Computer.FileSystem.DeleteFile(FFTemp.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                    FileIO.RecycleOption.SendToRecycleBin)
                End If
            End If
            ' STEP files split on the _DIN4003 marker: names without it go to AddSTEP and names
            ' with it go to AddSTEP4003, so a STEP name reaches exactly one of the two.
            If FFTemp.Name.Contains("stp") AndAlso Not FFTemp.Name.Contains("_DIN4003") Then
                If _Files.AddSTEP(PrepZIP(New IO.MemoryStream(IO.File.ReadAllBytes(FFTemp.FullName)), tmp), FFTemp.Name, FFTemp.Extension, "OBREREN") Then
                    My.Computer.FileSystem.DeleteFile(FFTemp.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                    FileIO.RecycleOption.SendToRecycleBin)
                End If
            End If
            If FFTemp.Name.Contains("stp") AndAlso FFTemp.Name.Contains("_DIN4003") Then
                If _Files.AddSTEP4003(PrepZIP(New IO.MemoryStream(IO.File.ReadAllBytes(FFTemp.FullName)), tmp), FFTemp.Name, FFTemp.Extension, "OBREREN") Then
                    My.Computer.FileSystem.DeleteFile(FFTemp.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                    FileIO.RecycleOption.SendToRecycleBin)
                End If
            End If
            If FFTemp.Name.Contains("stl") Then
                If _Files.AddSTL(PrepZIP(New IO.MemoryStream(IO.File.ReadAllBytes(FFTemp.FullName)), tmp), FFTemp.Name, FFTemp.Extension, "OBREREN") Then
                    My.Computer.FileSystem.DeleteFile(FFTemp.FullName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                    FileIO.RecycleOption.SendToRecycleBin)
                End If
            End If
            ClearTemp()
        Next
    End Function
#End Region

    ''' <summary>
    ''' Renames the entries of an in-memory zip through ZipHelper.ChangeZipEntryNames.
    ''' HandleErrorOccurred is attached only for the duration of that call, so errors during the
    ''' rename reach this class and repeated calls do not stack handlers.
    ''' </summary>
    Private Function PrepZIP(ByVal File As IO.MemoryStream, ByVal NewEntryNames As List(Of String)) As IO.MemoryStream
        Dim tmp As New IO.MemoryStream
        AddHandler ZipHelper.ErrorOccurred, AddressOf HandleErrorOccurred
        tmp = ZipHelper.ChangeZipEntryNames(File, NewEntryNames)
        RemoveHandler ZipHelper.ErrorOccurred, AddressOf HandleErrorOccurred
        Return tmp
    End Function

    ''' <summary>
    ''' Sorts file paths in place by the chosen timestamp, ascending, reading the time from disk on
    ''' every comparison. DoReverse then flips the result to newest first. Each pass swaps
    ''' out-of-order neighbours, and passes repeat until one makes no swap; equal times are never
    ''' swapped. For example, times 3,1,2 become 1,3,2 and then 1,2,3 in the first pass, and a
    ''' second pass confirms. A TimeField outside the three cases leaves the order as is, but
    ''' DoReverse still applies.
    ''' </summary>
    Private Sub SortFilesByDate(ByRef FileArray As String(), ByVal TimeField As EnumFileAttributes,
                                Optional ByVal DoReverse As Boolean = False)
        Dim satzSortiert As Boolean
        ' For an array of length 0 or 1, tempI - 1 is below 0, so the For bodies never run and the
        ' Do loops end after one pass.
        Dim tempI As Long = FileArray.Length - 1
        Dim tempText As String

        Select Case TimeField
            Case EnumFileAttributes.CreationTime
                Do
                    satzSortiert = True
                    For i = 0 To tempI - 1
                        If System.IO.File.GetCreationTime(FileArray(i)) > (System.IO.File.GetCreationTime(FileArray(i + 1))) Then
                            tempText = FileArray(i)
                            FileArray(i) = FileArray(i + 1)
                            FileArray(i + 1) = tempText
                            satzSortiert = False
                        End If
                    Next
                Loop Until satzSortiert = True
            Case EnumFileAttributes.LastAccessTime
                Do
                    satzSortiert = True
                    For i = 0 To tempI - 1
                        If System.IO.File.GetLastAccessTime(FileArray(i)) > (System.IO.File.GetLastAccessTime(FileArray(i + 1))) Then
                            tempText = FileArray(i)
                            FileArray(i) = FileArray(i + 1)
                            FileArray(i + 1) = tempText
                            satzSortiert = False
                        End If
                    Next
                Loop Until satzSortiert = True
            Case EnumFileAttributes.LastWriteTime
                Do
                    satzSortiert = True
                    For i = 0 To tempI - 1
                        If System.IO.File.GetLastWriteTime(FileArray(i)) > (System.IO.File.GetLastWriteTime(FileArray(i + 1))) Then
                            tempText = FileArray(i)
                            FileArray(i) = FileArray(i + 1)
                            FileArray(i + 1) = tempText
                            satzSortiert = False
                        End If
                    Next
                Loop Until satzSortiert = True
        End Select

        If DoReverse Then Array.Reverse(FileArray)

    End Sub
    ''' <summary>
    ''' Saves with the tool's current bEnabled flag as the Enabled value.
    ''' </summary>
    Public Function Save() As Boolean
        Return WriteToDatabase(bEnabled)
    End Function

    ''' <summary>
    ''' Updates the tblDocument row whose tblDocumentID is _iID and never inserts a row. So _iID = 0
    ''' (no tool loaded) is refused with a message and False. Returns True once ExecuteNonQuery has
    ''' run, whatever the number of rows changed. Exceptions from Open or from the command are not
    ''' caught and reach the caller.
    ''' </summary>
    Public Function WriteToDatabase(ByVal Enabled As Boolean) As Boolean
        Dim mySQL As String = ""

        WriteToDatabase = False

        If _iID = 0 Then
            MsgBox("Es muss ein Werkzeug geladen werden um speichern zu können.")
            Exit Function
        End If
        ' Application Name is appended to the configured connection string so the session can be
        ' identified on the server.
        Using Connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            Connection.Open()

            If Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, _
MessageBoxIcon.Information)
                Return False
            End If
            ' Both branches write Torque, Pressure, SpindleSpeed, Transmission and
            ' DirectionOfRotation; they differ only in the Enabled value written.
            If Enabled Then
                mySQL = "Update tblDocument Set MNR=@MNR, KTXT=@KTXT, Comment=@Comment,Enabled='true',Torque=@Torque,Pressure=@Pressure,SpindleSpeed=@SpindleSpeed,Transmission=@Transmission,DirectionOfRotation=@DirectionOfRotation,Description3=@Description3,Document2=@Document2, Document=@Document, FK_tblSTSAllocationID=@FK_tblSTSAllocationID, X=@X, IK=@IK, Adjustment=@Adjustment, ToolDirection=@ToolDirection,DocumentHash=@DocumentHash,CommentHash=@CommentHash  where tblDocumentID=@ID"
            Else
                mySQL = "Update tblDocument Set MNR=@MNR, KTXT=@KTXT, Comment=@Comment,Enabled='false',Torque=@Torque,Pressure=@Pressure,SpindleSpeed=@SpindleSpeed,Transmission=@Transmission,DirectionOfRotation=@DirectionOfRotation,Description3=@Description3, Document=@Document, Document2=@Document2,  FK_tblSTSAllocationID=@FK_tblSTSAllocationID, X=@X, IK=@IK, Adjustment=@Adjustment, ToolDirection=@ToolDirection,DocumentHash=@DocumentHash,CommentHash=@CommentHash  where tblDocumentID=@ID"
            End If
            Using command As New SqlCommand(mySQL, Connection)
                With command
                    .Parameters.Add("MNR", SqlDbType.NVarChar)
                    .Parameters("MNR").Value = strMNR
                    .Parameters.Add("KTXT", SqlDbType.NVarChar)
                    .Parameters("KTXT").Value = strKTXT
                    .Parameters.Add("Comment", SqlDbType.NVarChar)
                    .Parameters("Comment").Value = strComment
                    .Parameters.Add("Description3", SqlDbType.NVarChar)
                    .Parameters("Description3").Value = strDesc3
                    .Parameters.Add("Document2", SqlDbType.NVarChar)
                    .Parameters("Document2").Value = strDoc2
                    .Parameters.Add("Document", SqlDbType.NVarChar)
                    .Parameters("Document").Value = strDocument
                    .Parameters.Add("FK_tblSTSAllocationID", SqlDbType.Int)
                    ' Zero means no allocation and is written as NULL rather than as a foreign key
                    ' value of 0.
                    If iSTSAllocationID <> 0 Then
                        .Parameters("FK_tblSTSAllocationID").Value = iSTSAllocationID
                    Else
                        .Parameters("FK_tblSTSAllocationID").Value = DBNull.Value
                    End If
                    .Parameters.Add("IK", SqlDbType.Int)
                    .Parameters("IK").Value = bIK
                    .Parameters.Add("X", SqlDbType.Float)
                    .Parameters("X").Value = dX
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iID
                    .Parameters.Add("Adjustment", SqlDbType.NVarChar)
                    .Parameters("Adjustment").Value = strAusrichtung
                    .Parameters.Add("ToolDirection", SqlDbType.Int)
                    ' The direction enum is written as its underlying integer value.
                    .Parameters("ToolDirection").Value = enutdDirection
                    .Parameters.Add("DocumentHash", SqlDbType.NVarChar)
                    ' Both hashes are recomputed from the current Document and Comment on every
                    ' save, so they match the text written in the same statement.
                    .Parameters("DocumentHash").Value = clsHash.GetHash(strDocument)
                    .Parameters.Add("CommentHash", SqlDbType.NVarChar)
                    .Parameters("CommentHash").Value = clsHash.GetHash(strComment)
                    .Parameters.Add("Torque", SqlDbType.NVarChar)
                    .Parameters("Torque").Value = strTorque
                    .Parameters.Add("Pressure", SqlDbType.NVarChar)
                    .Parameters("Pressure").Value = strPressure
                    .Parameters.Add("SpindleSpeed", SqlDbType.NVarChar)
                    .Parameters("SpindleSpeed").Value = strSpindleSpeed
                    .Parameters.Add("Transmission", SqlDbType.NVarChar)
                    .Parameters("Transmission").Value = strTransmission
                    .Parameters.Add("DirectionOfRotation", SqlDbType.Int)
                    .Parameters("DirectionOfRotation").Value = dorDirectionOfRotation
                End With

                command.ExecuteNonQuery()

                WriteToDatabase = True
            End Using
            Connection.Close()
        End Using
    End Function

    ''' <summary>
    ''' Returns the MNR of the row whose KTXT matches the argument with LIKE, so % and _ in the
    ''' argument act as wildcards. With no row it shows a message and returns an empty string. With
    ''' several rows it warns once per extra row, and the last row read wins. A NULL MNR on any row
    ''' ends the search with an empty string.
    ''' </summary>
    Public Function GetMNRforKTXT(ByVal KTXT As String) As String
        Dim weaselstate As Boolean = False
        GetMNRforKTXT = ""

        Using Connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            Connection.Open()

            If Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, _
MessageBoxIcon.Information)
                Return False
            End If
            Using command As New SqlCommand("Select * from tblDocument where KTXT like @KTXT", Connection)
                With command
                    .Parameters.Add("KTXT", SqlDbType.NVarChar)
                    .Parameters("KTXT").Value = KTXT
                End With
                Using ReadSQL As SqlDataReader = command.ExecuteReader
                    If ReadSQL.HasRows = False Then
                        MessageBox.Show("Kein Quelldatensatz für KTXT " & KTXT & " gefunden", "Hinweis...", MessageBoxButtons.OK, _
MessageBoxIcon.Information)

                        Return ""
                    End If
                    While ReadSQL.Read
                        ' weaselstate becomes True on the first row, so the duplicate warning
                        ' appears from the second row on.
                        If weaselstate Then
                            MessageBox.Show("Doppelte Quelldatensätze für KTXT " & KTXT & " gefunden", "Hinweis...", MessageBoxButtons.OK, _
MessageBoxIcon.Information)
                        Else
                            weaselstate = True
                        End If
                        If IsDBNull(ReadSQL("MNR")) Then
                            MessageBox.Show("Datensatz besitzt keine zugeordnete Dorveren Verknüpfung", "Hinweis...", MessageBoxButtons.OK, _
MessageBoxIcon.Information)
                            Return ""
                        End If
                        GetMNRforKTXT = ReadSQL("MNR")

                    End While
                    ReadSQL.Close()
                End Using
            End Using
            Connection.Close()
        End Using
    End Function

    ''' <summary>
    ''' Collects MNR-to-KTXT pairs for every row whose KTXT matches the LIKE pattern and reports
    ''' rows with a NULL or empty MNR instead of adding them. Exactly one usable pair gives a result
    ''' directly. Any other count, including zero when every row was skipped, opens frmToolSelection
    ''' with the list and returns that form's ReturnValue.
    ''' </summary>
    Public Function WildcardSearchKTXT(ByVal KTXT As String) As WildcardSearchReturnValue
        Dim weaselstate As Boolean = False
        Dim sol As New SortedList(Of String, String)
        WildcardSearchKTXT = New WildcardSearchReturnValue
        WildcardSearchKTXT.NoSelection = True

        Using Connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            Connection.Open()

            If Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return WildcardSearchKTXT
            End If
            Using command As New SqlCommand("Select MNR,KTXT from tblDocument where KTXT like @KTXT", Connection)
                With command
                    .Parameters.Add("KTXT", SqlDbType.NVarChar)
                    .Parameters("KTXT").Value = KTXT
                End With
                Using ReadSQL As SqlDataReader = command.ExecuteReader
                    If ReadSQL.HasRows = False Then
                        WildcardSearchKTXT.NoSelection = True
                        ' Exit Function inside the Using blocks still disposes the reader and the
                        ' connection, and returns the initial result with NoSelection set.
                        Exit Function
                    End If
                    While ReadSQL.Read
                        If IsDBNull(ReadSQL("MNR")) Then
                            MessageBox.Show("MNR für KTXT " & ReadSQL("KTXT") & " nicht zugeordnet.", _
                                           "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ElseIf ReadSQL("MNR").ToString = "" Then
                            MessageBox.Show("MNR für KTXT " & ReadSQL("KTXT") & " nicht zugeordnet.", "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            Try
                                ' SortedList keys must be unique, so a second row with the same
                                ' MNR throws ArgumentException and is reported instead of added.
                                ' The first KTXT seen for that MNR is kept.
                                sol.Add(ReadSQL("MNR"), ReadSQL("KTXT"))
                            Catch ex As ArgumentException
                                MessageBox.Show("MNR " & ReadSQL("MNR") & " möglicherweise doppelt vorhanden.", _
                                           "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End Try

                        End If


                    End While
                    ReadSQL.Close()
                    Select Case sol.Count
                        Case 1
                            Dim tmp As New List(Of String)
                            ' Values(0) is the KTXT of the single pair; the result carries only
                            ' the KTXT, not the MNR.
                            tmp.Add(sol.Values(0))
                            WildcardSearchKTXT.KTXT = tmp
                            WildcardSearchKTXT.MultipleResults = False
                            WildcardSearchKTXT.NoSelection = False
                            WildcardSearchKTXT.AlternateSearch = SearchCompassDORVERENReturnValue.None
                        Case Else
                            Dim tmpFOM As New frmToolSelection
                            tmpFOM.Tools = sol
                            ' ShowDialog blocks until the form closes, so ReturnValue is read only
                            ' after the form has been closed.
                            tmpFOM.ShowDialog()
                            WildcardSearchKTXT = tmpFOM.ReturnValue


                    End Select

                End Using
            End Using
            Connection.Close()
        End Using
    End Function

End Class
