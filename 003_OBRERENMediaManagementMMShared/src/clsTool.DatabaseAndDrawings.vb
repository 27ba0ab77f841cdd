' Database access and image preparation for one catalogue tool record. Shared lookups check
' whether a part number exists in the Dorveren article source, the Compass catalogue or
' tblDocument. Instance members load a tool by _iID into dtToolDataSet and write single CAD fields
' back. Image members build thumbnails, watermarked previews, 3D and PoD images and PDFs by
' drawing a scaled source image onto template PNGs read from the application folder. Loading needs
' _iID set first: STSUpdateForce sets it from a part number, loads a light record, refreshes the
' STS allocation, writes, then reloads with translations. Depending on the member, failures
' surface as message boxes, the ErrorOc or ErrorOccurred events, or text appended to _strErr.
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting
Imports OBREREN.Global.ToolBox
Imports OBREREN.Global.ToolBox.Dorveren
Imports OBREREN.Global.ToolBox.Dorveren.Artikel.dsArtikel
Imports OBREREN.Global.ToolBox.FileHandling
Imports OBREREN.MediaManagement.Enums
Imports OBREREN.MediaManagement.Interfaces
Imports System.Data.SqlClient
Imports OBREREN.Global.ToolBox.ErrorHandling

Partial Public Class clsTool
    Inherits clsToolBase

#Region "Shared Functions"

    ''' <summary>
    ''' Both sources are always queried. The result is NoResult, Dorveren, Compass or Dorveren_Compass
    ''' depending on which of them know the part number.
    ''' </summary>
    Public Shared Function SearchCompassDORVEREN_MNR(MNR As String) As SearchCompassDORVERENReturnValue
        Dim bDorveren As Boolean = False
        Dim bCompass As Boolean = False
        Dim Return1 As SearchCompassDORVERENReturnValue = SearchCompassDORVERENReturnValue.NoResult

        ' Dorveren is asked before the catalogue connection opens. An exception from either lookup
        ' reaches the caller instead of becoming NoResult.
        bDorveren = _clsDorverenArtikel.Exist_MNR(MNR)

        Using cnkatalog As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedCompassSQLConnection)
            cnkatalog.Open()
            ' If the connection is not open, the method returns NoResult at once and drops any
            ' Dorveren hit already held in bDorveren.
            If cnkatalog.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return SearchCompassDORVERENReturnValue.NoResult
            End If
            ' Because of the inner join, a part number counts only if its DOCUMENT row has a
            ' matching ELEMENT row. LIKE gets no added wildcards, so an MNR without % or _ matches
            ' as a plain value, while one such as A_1 also matches AB1.
            Using command As New SqlCommand("Select D.AIMKEY from DOCUMENT as D inner join ELEMENT as E on D.AIMKEY=E.AIMKEY where D.PART_NUMBER like @MNR", cnkatalog)
                With command
                    .Parameters.Add("MNR", SqlDbType.NVarChar)
                    .Parameters("MNR").Value = MNR
                End With
                Using result As SqlDataReader = command.ExecuteReader()
                    ' Only the presence of rows is tested and none is read, so several matches
                    ' count the same as one.
                    If result.HasRows Then
                        bCompass = True
                    End If
                    result.Close()
                End Using
            End Using
            cnkatalog.Close()
        End Using

        ' Both found takes precedence, then Dorveren alone, then the catalogue alone. If neither is
        ' found, NoResult is kept.
        If bDorveren = True And bCompass = True Then
            Return1 = SearchCompassDORVERENReturnValue.Dorveren_Compass
        ElseIf bDorveren = True Then
            Return1 = SearchCompassDORVERENReturnValue.Dorveren
        ElseIf bCompass = True Then
            Return1 = SearchCompassDORVERENReturnValue.Compass
        End If
        Return Return1
    End Function

    Private Function RefreshLiveToolSTS(Optional ReturnErrStr As Boolean = False) As Boolean
        ' The rows of the current table are cleared before the variable is pointed at the new
        ' search result, so any other holder of the old table object sees it empty.
        dtToolSTS.Rows.Clear()
        dtToolSTS = _clsDorverenArtikel.Search(OBREREN.Global.ToolBox.Dorveren.DorverenDefinition.Artikel_Search.SearchForMNR, strMNR)
        ' Success means exactly one article row; zero rows and several rows both produce the error
        ' and a False result. With ReturnErrStr the message is appended to _strErr without a
        ' separator, so repeated failures run together.
        If dtToolSTS.Rows.Count <> 1 Then
            If ReturnErrStr Then
                _strErr &= "Fehler beim Laden der Werkzeug STS aus der Dorveren Datenbank für MNR " & strMNR & "."
            Else
                MessageBox.Show("Fehler beim Laden der Werkzeug STS aus der Dorveren Datenbank für MNR " & strMNR & ".", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        Return dtToolSTS.Rows.Count = 1
    End Function


    ''' <summary>
    ''' Because it is shared, it needs no loaded tool. It returns True when at least one tblDocument
    ''' row matches MNR under the same LIKE rules as SearchCompassDORVEREN_MNR, and False when none
    ''' match or the connection is not open.
    ''' </summary>
    Public Shared Function CheckMNR(MNR As String) As Boolean
        Dim iID As Integer = 0

        CheckMNR = False

        ' The Application Name suffix labels these sessions on the SQL Server side as coming from
        ' this class.
        Using cnkatalog As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            cnkatalog.Open()
            If cnkatalog.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Using command As New SqlCommand("Select * from tblDocument where MNR like @MNR", cnkatalog)
                With command
                    .Parameters.Add("MNR", SqlDbType.NVarChar)
                    .Parameters("MNR").Value = MNR
                End With

                Using result As SqlDataReader = command.ExecuteReader()
                    If result.HasRows Then
                        CheckMNR = True
                    End If
                    result.Close()
                End Using

            End Using
            cnkatalog.Close()
        End Using
    End Function

#End Region

#Region "Database"

    ''' <summary>
    ''' Full reload of the current _iID including the translation joins; it passes on
    ''' LoadFromDatabase's result.
    ''' </summary>
    Private Function Refresh() As Boolean
        Return LoadFromDatabase(False)

    End Function


    ''' <summary>
    ''' Runs the same query as CheckMNR as an instance member. It loops over every matching row, and
    ''' the result becomes True as soon as any row is read.
    ''' </summary>
    Private Function ToolExists(MNR As String) As Boolean
        'Diese Funktion soll prüfen, ob eine Liveversion der MNR im Katalog existiert
        ToolExists = False

        Using cnkatalog As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            cnkatalog.Open()
            If cnkatalog.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Using command As New SqlCommand("Select * from tblDocument where MNR like @MNR", cnkatalog)
                With command
                    .Parameters.Add("MNR", SqlDbType.NVarChar)
                    .Parameters("MNR").Value = MNR
                End With

                Using result As SqlDataReader = command.ExecuteReader()
                    While result.Read
                        ToolExists = True
                    End While
                    result.Close()
                End Using
            End Using
            cnkatalog.Close()
        End Using

    End Function

    Private Function LoadFromDatabase(Optional ByVal withoutRelatedTables As Boolean = False) As Boolean
        Dim sqlstr As String = "Select * from tblDocument where tblDocumentID=@ToolID"
        LoadFromDatabase = False
        ' While _iID is 0, nothing is queried and False is returned.
        If _iID = 0 Then Exit Function

        Using cnkatalog As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            cnkatalog.Open()

            ' Unlike the shared lookups, this failure is reported through the ErrorOc event, not a
            ' message box, so a caller without a handler sees only the False result.
            If cnkatalog.State <> ConnectionState.Open Then
                Dim errOc As New clsErrorOc
                With errOc
                    .Message = "Keine Verbindung zur SQL-Katalog Datenbank möglich."
                    .Modul = "MMShared"
                    .Location = "LoadFromDatabase"
                End With
                RaiseEvent ErrorOc(Me, errOc)
                Return False
            End If

            ' _strLanguageCode is spliced into the SQL as a column name of the translation tables,
            ' so it must exist there; with a code of DE the query selects DT1.DE as DocTr. A
            ' document without its tblSTSAllocation row or first document translation returns no
            ' row and fails to load, because those are inner joins. The second document, comment
            ' and description translations are left joins and may be null.
            sqlstr = "Select D.*,DT1." & _strLanguageCode & " as DocTr,C1." & _strLanguageCode & " as ComTr,DT2." & _strLanguageCode & " as Doc2TR,Desc3." & _strLanguageCode & " as Desc3TR from tblDocument as D inner join tblSTSAllocation as SAL on SAL.tblSTSAllocationID=D.FK_tblSTSAllocationID inner join tblDocumentTranslation as DT1 on DT1.tblDocumentTranslationID=SAL.FK_tblDocumentTranslationID left join tblDocumentTranslation as DT2 on DT2.tblDocumentTranslationID=SAL.FK_tblDocument2TranslationID left join tblCommentTranslation as C1 on C1.tblCommentTranslationID=SAL.FK_tblCommentTranslationID left join tblCommentTranslation as Desc3 on Desc3.tblCommentTranslationID=SAL.FK_tblDescription3TranslationID where D.tblDocumentID=@ToolID"
            ' The light variant reads tblDocument alone, so it succeeds even where the allocation
            ' joins would drop the row.
            If withoutRelatedTables Then
                sqlstr = "Select D.* from tblDocument as D where D.tblDocumentID=@ToolID"
            End If

            ' The base class load runs once the connection is open and before this query. If it
            ' fails, the method returns False before any field here is set.
            If Not MyBase.LoadFromDatabase(withoutRelatedTables) Then Return False

            Using Command As New SqlCommand(sqlstr, cnkatalog)
                With Command
                    .Parameters.Add("ToolID", SqlDbType.Int)
                    .Parameters("ToolID").Value = _iID
                End With
                Dim result As SqlDataReader = Command.ExecuteReader()
                With result
                    If .HasRows = False Then
                        Return False
                    End If

                    ' Only the first row is read, as tblDocumentID selects one document. A null
                    ' PlmIdentity is stored as -1.
                    .Read()

                    If Not IsDBNull(result("PlmIdentity")) Then
                        _iPlmIdentity = CInt(result("PlmIdentity"))
                    Else
                        _iPlmIdentity = -1
                    End If

                    ' The reader must be closed here. The adapter below runs the same Command on
                    ' the same connection, which by default allows only one open reader.
                    result.Close()
                End With

                'Tool DS abfüllen
                Using da As New SqlDataAdapter(Command)
                    ' Fill runs the query a second time, with @ToolID still bound, and adds the
                    ' result to dtToolDataSet.
                    da.Fill(dtToolDataSet)
                End Using

                LoadFromDatabase = True
            End Using

            cnkatalog.Close()
        End Using
    End Function

    ''' <summary>
    ''' Writes the CAD version straight to tblDocument for the current _iID and mirrors it in
    ''' strCad_Version. The field is assigned before ExecuteNonQuery, so it already holds the new
    ''' value if the update then throws.
    ''' </summary>
    Public Sub SetCADVersion(Version As String)
        Using cnkatalog As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            cnkatalog.Open()
            Dim command As New SqlCommand("Update tblDocument Set CAD_Version=@Value where tblDocumentID=@ToolID", cnkatalog)
            command.Parameters.Add("Value", SqlDbType.NVarChar)
            command.Parameters.Add("ToolID", SqlDbType.Int)

            command.Parameters("Value").Value = Version
            strCad_Version = Version
            command.Parameters("ToolID").Value = _iID
            command.ExecuteNonQuery()
            cnkatalog.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Follows the same pattern as SetCADVersion, for CAD_DOCNR and strCAD_DocNr.
    ''' </summary>
    Public Sub SetCADDocNumber(Number As String)
        Using cnkatalog As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            cnkatalog.Open()
            Dim command As New SqlCommand("Update tblDocument Set CAD_DOCNR=@Value where tblDocumentID=@ToolID", cnkatalog)
            command.Parameters.Add("Value", SqlDbType.NVarChar)
            command.Parameters.Add("ToolID", SqlDbType.Int)

            command.Parameters("Value").Value = Number
            strCAD_DocNr = Number
            command.Parameters("ToolID").Value = _iID
            command.ExecuteNonQuery()
            cnkatalog.Close()
        End Using
    End Sub

#End Region

#Region "Inventor"

    ''' <summary>
    ''' Rebuilds both preview images from the stored original PNG. New names derive from the
    ''' original: X_orig becomes X_PreviewThumb and X_Preview, and a name without _orig is reused
    ''' unchanged.
    ''' </summary>
    Public Sub RecreateDrawingPNG()
        If IsNothing(_Files.FilePNGOrig) Then
            MessageBox.Show("Original PNG Datei nicht vorhanden.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'DrawingPNG neu erstellen
        _Files.AddPreview_Thumb(PrepPNGThumb(_Files.FilePNGOrig.FileStream), _Files.FilePNGOrig.Name.Replace("_orig", "_PreviewThumb"), ".png", "notThemeable")
        _Files.AddPreview(PrepPNGPreview(_Files.FilePNGOrig.FileStream), _Files.FilePNGOrig.Name.Replace("_orig", "_Preview"), ".png", "notThemeable")
    End Sub

    ''' <summary>
    ''' The template images must exist in the application folder (joined with Path.Combine, as native
    ''' GDI+ opens no backslash paths off Windows). Any failure raises the shared
    ''' ErrorOccurred event and returns Nothing. The returned stream's position is at its end after
    ''' Save, so readers must rewind it.
    ''' </summary>
    Public Shared Function PrepPNGThumb(Src As MemoryStream) As MemoryStream
        Try
            Dim Bmp As Bitmap, Grap As Graphics
            Dim SrcImage As Image
            Dim rect As Rectangle, rectLupe As Rectangle
            ' IMCallBack and cbPointer are left at Nothing and IntPtr.Zero, which
            ' GetThumbnailImage accepts for a plain resize.
            Dim IMCallBack As Image.GetThumbnailImageAbort
            Dim cbPointer As IntPtr
            Dim Width As Integer
            Dim Height As Integer
            Dim wmBrush As SolidBrush = New SolidBrush(Color.FromArgb(20, Color.Black))
            Dim font1 As Font = New Font("Arial Black", 60, FontStyle.Bold, GraphicsUnit.Pixel)
            Dim fontKS As Font = New Font("Arial Black", 44, FontStyle.Bold, GraphicsUnit.Pixel)
            SrcImage = Image.FromStream(Src)

            Height = SrcImage.Height
            Width = SrcImage.Width

            ' Image.FromFile keeps a template file open until its bitmap is disposed, so Bmp and
            ' Lupe are disposed once the PNG has been saved.
            Bmp = CType(Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "master_small.png")), Bitmap)

            Dim Lupe As Bitmap = CType(Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "obreren_lupe.png")), Bitmap)

            Grap = Graphics.FromImage(Bmp)
            ' The magnifier icon goes into a fixed 34 by 30 area near the top right. It is drawn
            ' after the thumbnail so it stays on top.
            rectLupe = New Rectangle(195, 10, 34, 30)

            ' A portrait source (height greater than width) is drawn 121 by 172 at x 60, about
            ' centred in the 240-pixel landscape width, since (240 - 121) / 2 is 59.5. Square and
            ' landscape sources fill 240 by 172. The source is stretched, not fitted: a 1000 by
            ' 800 image is drawn 240 by 172.
            If Height > Width Then
                rect = New Rectangle(60, 0, 121, 172)
                With Grap
                    .DrawImage(SrcImage.GetThumbnailImage(121, 172, IMCallBack, cbPointer), rect)
                    .DrawImage(Lupe, rectLupe)
                End With
            Else
                rect = New Rectangle(0, 0, 240, 172)
                With Grap
                    .DrawImage(SrcImage.GetThumbnailImage(240, 172, IMCallBack, cbPointer), rect)
                    .DrawImage(Lupe, rectLupe)
                End With
            End If

            Dim result As New MemoryStream
            Bmp.Save(result, Imaging.ImageFormat.Png)

            Grap.Dispose()
            Lupe.Dispose()

            SrcImage.Dispose()
            SrcImage = Nothing

            Bmp.Dispose()
            Bmp = Nothing

            ' After the bitmaps are disposed, a full garbage collection is forced on every
            ' successful call.
            GC.Collect()
            Return result
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsToolComplete", "PrepPNGThumb", ex, "Beim Erstellen des PNG Thumb trat ein Fehler auf."))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the large watermarked preview. Like PrepPNGThumb, it reports failures through
    ''' ErrorOccurred and returns Nothing, and it leaves the returned stream positioned at its end.
    ''' </summary>
    Public Shared Function PrepPNGPreview(Src As MemoryStream) As MemoryStream
        Try
            Dim Bmp As Bitmap, Grap As Graphics
            Dim SrcImage As Image
            Dim rect As Rectangle
            Dim IMCallBack As Image.GetThumbnailImageAbort
            Dim cbPointer As IntPtr
            Dim Height As Integer
            Dim Width As Integer
            Dim wmBrush As SolidBrush = New SolidBrush(Color.FromArgb(20, Color.Black))
            Dim font1 As Font = New Font("Arial Black", 60, FontStyle.Bold, GraphicsUnit.Pixel)
            Dim font2 As Font = New Font("Arial Black", 44, FontStyle.Bold, GraphicsUnit.Pixel)
            SrcImage = Image.FromStream(Src)
            Height = SrcImage.Height
            Width = SrcImage.Width

            Bmp = CType(Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "master_small.png")), Bitmap)

            Grap = Graphics.FromImage(Bmp)
            ' Both branches discard the small template loaded above and load an
            ' orientation-specific one. Portrait sources are stretched to 891 by 1260; square and
            ' landscape ones to 1260 by 891.
            If Height > Width Then
                'Bei Portraitausrichtung
                rect = New Rectangle(0, 0, 891, 1260)
                Grap.Dispose()
                Bmp.Dispose()
                Bmp = CType(Bitmap.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "master_prev_portrait.png")), Bitmap)
                Grap = Graphics.FromImage(Bmp)
                With Grap
                    .DrawImage(SrcImage.GetThumbnailImage(891, 1260, IMCallBack, cbPointer), rect)
                    .RotateTransform(-40)
                    .DrawString(Chr(169) & " Contoso Engineering", font2, wmBrush, -300, 580)
                End With
            Else
                'Bei Landscapeformat
                rect = New Rectangle(0, 0, 1260, 891)
                Grap.Dispose()
                Bmp.Dispose()
                Bmp = CType(Bitmap.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "master_prev_landscape.png")), Bitmap)
                Grap = Graphics.FromImage(Bmp)
                With Grap
                    .DrawImage(SrcImage.GetThumbnailImage(1260, 891, IMCallBack, cbPointer), rect)
                    .RotateTransform(-31.3)
                    .DrawString(Chr(169) & " Contoso Engineering", font1, wmBrush, -150, 625)
                End With
            End If

            Dim Result As New MemoryStream
            Bmp.Save(Result, Imaging.ImageFormat.Png)

            SrcImage.Dispose()
            SrcImage = Nothing

            Bmp.Dispose()
            Bmp = Nothing

            GC.Collect()
            Return Result
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsToolComplete", "PrepPNGPreview", ex, "Beim Erstellen des PNG Preview mit Wasserzeichen trat ein Fehler auf."))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Places the drawing image in one of two report layouts chosen by orientation, with square
    ''' images going to landscape, and exports it to PDF with copying and screen readers enabled.
    ''' Both reports are created up front and disposed on every path. On failure, ErrorOccurred is
    ''' raised and Nothing is returned.
    ''' </summary>
    Private Function PrepPDF(File As MemoryStream) As MemoryStream
        Dim NewReportLand As New xrDrawingLandscape
        Dim NewReportPort As New xrDrawingPortrait
        Dim Options As New PdfExportOptions
        Dim PdfMem As New MemoryStream
        Dim SrcImage As Image = Nothing
        Try
            SrcImage = Image.FromStream(File)
            Options.PasswordSecurityOptions.PermissionsOptions.ChangingPermissions = CType(-1, ChangingPermissions)
            Options.PasswordSecurityOptions.PermissionsOptions.EnableCopying = True
            Options.PasswordSecurityOptions.PermissionsOptions.PrintingPermissions = CType(-1, PrintingPermissions)
            Options.PasswordSecurityOptions.PermissionsOptions.EnableScreenReaders = True

            If SrcImage.Height > SrcImage.Width Then
                NewReportPort.XrPictureBox1.Image = SrcImage
                NewReportPort.ExportToPdf(PdfMem, Options)
            Else
                NewReportLand.XrPictureBox1.Image = SrcImage
                NewReportLand.ExportToPdf(PdfMem, Options)
            End If

            ' The image is disposed only after ExportToPdf has rendered it into PdfMem.
            SrcImage.Dispose()
            NewReportLand.Dispose()
            NewReportPort.Dispose()

            Return PdfMem

        Catch ex As Exception
            If SrcImage IsNot Nothing Then SrcImage.Dispose()
            NewReportLand.Dispose()
            NewReportPort.Dispose()
            RaiseEvent ErrorOccurred(New ErrorArgs("clsToolComplete", "PrepPNGWasserzeichen", ex, "Beim Erstellen des PNG mit Wasserzeichen trat ein Fehler auf."))
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Draws the source, after passing it through ExtractTmp, onto the master_3d.png template at
    ''' 250 by 183 with high-quality rendering settings. Errors are shown to the user rather than
    ''' raised. The result stream is returned in every case, so the caller may get an empty or
    ''' partly written stream but never Nothing.
    ''' </summary>
    Private Function PrepPNG3D(Src As MemoryStream) As MemoryStream

        Dim result As New MemoryStream
        Try
            Dim Bmp As Bitmap, Grap As Graphics
            Dim SrcImage As Image
            Dim rect As Rectangle
            Dim IMCallBack As Image.GetThumbnailImageAbort
            Dim cbPointer As IntPtr

            SrcImage = Image.FromStream(ExtractTmp(Src))

            rect = New Rectangle(0, 0, 250, 183)
            Bmp = CType(Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "master_3d.png")), Bitmap)
            Grap = Graphics.FromImage(Bmp)

            Grap.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            Grap.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            Grap.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            Grap.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            With Grap
                .DrawImage(SrcImage.GetThumbnailImage(250, 183, IMCallBack, cbPointer), rect)
            End With

            Bmp.Save(result, Imaging.ImageFormat.Png)

            SrcImage.Dispose()
            SrcImage = Nothing

            Bmp.Dispose()
            Bmp = Nothing

            GC.Collect()

            ' After the bitmaps are released, the thread waits 25 ms and DoEvents processes
            ' pending window messages before the method returns.
            System.Threading.Thread.Sleep(25)
            Application.DoEvents()


        Catch ex As Exception
            Dim er As New ErrorArgs("clsToolComplete", "PrepPNG3D", ex)
            er.ShowFormattedErrorText()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Same pipeline as PrepPNG3D, using the master_pod.png template and a 189 by 148 target. It
    ''' also returns a stream even after an error has been shown.
    ''' </summary>
    Private Function PrepPNGPoD(Src As MemoryStream, NameSuffix As String) As MemoryStream

        Dim result As New MemoryStream
        Try
            Dim Bmp As Bitmap, Grap As Graphics
            Dim SrcImage As Image
            Dim rect As Rectangle
            Dim IMCallBack As Image.GetThumbnailImageAbort
            Dim cbPointer As IntPtr

            SrcImage = Image.FromStream(ExtractTmp(Src))

            rect = New Rectangle(0, 0, 189, 148)

            Bmp = CType(Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "master_pod.png")), Bitmap)
            Grap = Graphics.FromImage(Bmp)

            Grap.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            Grap.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            Grap.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            Grap.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            With Grap
                .DrawImage(SrcImage.GetThumbnailImage(189, 148, IMCallBack, cbPointer), rect)
            End With

            Bmp.Save(result, Imaging.ImageFormat.Png)

            SrcImage.Dispose()
            SrcImage = Nothing

            Bmp.Dispose()
            Bmp = Nothing

            GC.Collect()

            System.Threading.Thread.Sleep(25)
            Application.DoEvents()


        Catch ex As Exception
            Dim er As New ErrorArgs("clsToolComplete", "PrepPNGPoD", ex)
            er.ShowFormattedErrorText()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Order matters: base state is reset first, then the error text, then the temp folder is
    ''' emptied. TMPFolder comes from application settings, so every instance clears the same
    ''' folder.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        _strErr = ""
        ClearTemp()
    End Sub

    Private Sub ClearTemp()
        ' Only files directly inside TMPFolder are deleted; subfolders stay. A file that cannot be
        ' deleted, for example one still open, is skipped silently. A missing folder makes
        ' GetFiles throw DirectoryNotFoundException.
        Dim di As New DirectoryInfo(AppSettings.NativSettingsObject.TMPFolder)
        Dim FileArray As FileInfo() = di.GetFiles()
        For Each FileInDirectory As FileInfo In FileArray
            Try
                FileInDirectory.Delete()
            Catch ex As Exception

            End Try
        Next
    End Sub

#End Region

#Region "Hauptprogramm"

    ''' <summary>
    ''' Marked Obsolete, so every use raises a build warning. UpdateDimension runs first, whatever
    ''' the later steps return.
    ''' </summary>
    <Obsolete>
    Public Function DorverenSTSUpdate(Optional ByVal ReturnErrorString As Boolean = False) As Boolean
        'Inforaktualisierung durchführen
        UpdateDimension()
        ' VB's And does not short-circuit. RefreshSTSAllocation runs even when DoDorverenUpdate
        ' returns False. Pictures and the database write happen only when both succeed.
        If DoDorverenUpdate() And RefreshSTSAllocation(ReturnErrorString) Then
            ' Pictures are refreshed before the write, and WriteToDatabase receives the current
            ' bEnabled flag.
            Refresh3DPictures()
            WriteToDatabase(bEnabled)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Forced refresh by part number. The id is looked up from MNR, then only tblDocument is
    ''' loaded, so a missing allocation or translation row cannot block this first load.
    ''' </summary>
    Public Function STSUpdateForce(MNR As String, Optional ByVal ReturnErrorString As Boolean = False) As Boolean
        _iID = GetIdForMNR(MNR)
        LoadFromDatabase(True)
        If RefreshSTSAllocation(ReturnErrorString) Then
            WriteToDatabase(bEnabled)
            ' After the write, the record is loaded again with its translation joins, so the
            ' language columns reflect the refreshed allocation.
            LoadFromDatabase()
            Return True
        Else
            Return False
        End If
    End Function

#End Region

End Class
