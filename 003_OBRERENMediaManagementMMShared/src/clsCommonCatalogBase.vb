' Builds a catalog report from a list of tool document IDs: AddTool queues each ID with a
' quantity, and CreateReport either returns the filled report object or exports it as a PDF. Both
' CreateReport overloads run the same private builder. The builder loads each queued tool, fills
' one report row per tool, adjusts alignment and fonts for the language, puts a theme title page
' in front and can append drawing pages. Queued rows stay in place between builds, so each build
' includes every tool added so far, and the web flag is shared by all instances.
Imports OBREREN.MediaManagement.Params.Parser
Imports NLog
Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Imports Xfinium.Pdf
Imports DevExpress.Utils

Public Class clsCommonCatalogBase
    ''' <summary>
    ''' Replaced by the builder on each call; CreateReport returns this object, so it always holds
    ''' the most recently built report.
    ''' </summary>
    Dim Graphics As New xrSuggestionGraphics
    ''' <summary>
    ''' Only picks the title background picture; the ThemeName argument of CreateReport is passed to
    ''' the tool loader instead.
    ''' </summary>
    Dim strTheme As String = "OBREREN"
    ''' <summary>
    ''' Queue filled by AddTool and read twice per build, once for the rows and once for the drawing
    ''' pages.
    ''' </summary>
    Dim dtCatalogSource As New dsCommonCatalogBase.CommonCatalogSourceDataTable
    Dim dtReportDataSource As New dsSuggestion.SuggestionReportGraphicDataTable
    Dim newRow As dsSuggestion.SuggestionReportGraphicRow
    Dim newSrcrow As dsCommonCatalogBase.CommonCatalogSourceRow
    ''' <summary>
    ''' Shared, so constructing any instance with Web set switches the title export path for every
    ''' instance, including ones created earlier.
    ''' </summary>
    Private Shared _bWeb As Boolean = False

#Enable Warning

    Public WriteOnly Property Theme As String
        Set(value As String)
            strTheme = value
        End Set
    End Property
    Public Sub New()

    End Sub

    Public Sub New(Web As Boolean)
        _bWeb = Web
    End Sub

    ''' <summary>
    ''' Quantity is kept as the text given; adding the same ID twice yields two rows and two report
    ''' entries.
    ''' </summary>
    Public Sub AddTool(ByVal tblDocumentID As Integer, ByVal Quantity As String)
        newSrcrow = dtCatalogSource.NewCommonCatalogSourceRow
        newSrcrow.tblDocumentID = tblDocumentID
        newSrcrow.Quantity = Quantity
        dtCatalogSource.Rows.Add(newSrcrow)
    End Sub

    ''' <summary>
    ''' A single clsToolBase is reused, and Load is called on it for each queued ID before its
    ''' properties are read.
    ''' </summary>
    Private Function CreateXtraReport(ByVal Drawings As Boolean, ByVal Language As String, ByVal ThemeName As String, RTL As Boolean, NavigateURLBase As String, Optional Quantity As Boolean = True) As Boolean
        Dim Titel As New xrCommonCatalogTitel
        Dim Tool As New clsToolBase(ThemeName, Language)
        Graphics = New xrSuggestionGraphics
        '
        Dim str As System.Text.StringBuilder
        '
        With dtReportDataSource
            ' dtReportDataSource is cleared here, so each call holds only the rows of this call.
            .Clear()
            For Each itm As dsCommonCatalogBase.CommonCatalogSourceRow In dtCatalogSource.Rows
                Tool.Load(itm.tblDocumentID)
                str = New System.Text.StringBuilder
                newRow = .NewRow
                ' The picture is set only when the web 3D file exists, so a row without it has no
                ' Graphic.
                If Tool.Files.Exists_3DPictureWEB.Exists Then
                    newRow.Graphic = Image.FromStream(Tool.Files.File3DPictureWEB.FileStream)
                End If
                newRow.Quantity = itm.Quantity
                newRow.PosHeader = Tool.Document
                ' PosText is the comment, then Doc2 and Desc3 only when not empty, a blank line,
                ' then KTXT; for example comment A, empty Doc2, Desc3 B and KTXT C give the lines
                ' A, B, blank, C.
                str.AppendLine(Tool.Comment)
                If Tool.Doc2 <> "" Then str.AppendLine(Tool.Doc2)
                If Tool.Desc3 <> "" Then str.AppendLine(Tool.Desc3)
                str.AppendLine()
                str.AppendLine(Tool.KTXT)
                newRow.PosText = str.ToString
                ' For example a base of catalog and ToolID 42 give catalog?documentId=42; an empty
                ' base leaves the link unset.
                If NavigateURLBase <> "" Then newRow.NavigateURL = NavigateURLBase & "?documentId=" & Tool.ToolID.ToString
                .Rows.Add(newRow)
            Next
        End With
        If RTL Then
            Graphics.xrlblToolHeader.TextAlignment = TextAlignment.TopRight
            Graphics.xrlblToolText.TextAlignment = TextAlignment.TopRight
        End If
        ' Only the font family changes: each label keeps its current size, with a bold header and
        ' regular text. Languages not listed keep the designer fonts.
        Select Case Language
            Case "ko"
                Graphics.xrlblToolHeader.Font = New Font("Malgun Gothic", Graphics.xrlblToolHeader.Font.Size, FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Font("Malgun Gothic", Graphics.xrlblToolText.Font.Size, FontStyle.Regular)
            Case "zhtw"
                Graphics.xrlblToolHeader.Font = New Font("Microsoft JhengHei", Graphics.xrlblToolHeader.Font.Size, FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Font("Microsoft JhengHei", Graphics.xrlblToolText.Font.Size, FontStyle.Regular)
            Case "he"
                Graphics.xrlblToolHeader.Font = New Font("Gisha", Graphics.xrlblToolHeader.Font.Size, FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Font("Gisha", Graphics.xrlblToolText.Font.Size, FontStyle.Regular)
            Case "th"
                Graphics.xrlblToolHeader.Font = New Font("Angsana New", Graphics.xrlblToolHeader.Font.Size, FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Font("Angsana New", Graphics.xrlblToolText.Font.Size, FontStyle.Regular)
            Case "ja"
                Graphics.xrlblToolHeader.Font = New Font("MS Gothic", Graphics.xrlblToolHeader.Font.Size, FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Font("MS Gothic", Graphics.xrlblToolText.Font.Size, FontStyle.Regular)
        End Select
        Graphics.XrLabel2.Visible = Quantity
        With Graphics
            ' CreateDocument has to come after the data source, alignment and fonts are set,
            ' because the pages are generated from them; the title and drawing pages are then
            ' inserted around these generated pages.
            .DataSource = dtReportDataSource
            .CreateDocument()
        End With
        With Titel
            .xrpbBG.Image = clsThemeCartTitleGfxBase.GetPicture(strTheme)
            .CreateDocument()
        End With
        With Graphics
            Titel.CreateDocument()
            '
            If _bWeb Then
                Dim ImgExportOpt As New DevExpress.XtraPrinting.ImageExportOptions
                Dim stmExportStream As New System.IO.MemoryStream
                '
                ImgExportOpt.Format = System.Drawing.Imaging.ImageFormat.Png
                ImgExportOpt.ExportMode = ImageExportMode.SingleFilePageByPage
                ImgExportOpt.Resolution = 96
                ImgExportOpt.PageBorderColor = Color.White
                ImgExportOpt.PageBorderWidth = 0
                'Die zweite (leere) Seite aus dem Titelblatt löschen
                Titel.Pages.Remove(Titel.Pages(1))
                'Das Titelbild als Bitmap aus XtraReport heraus provitieren.
                Titel.ExportToImage(stmExportStream, ImgExportOpt)
                ' Rewinds the stream after the export so Image.FromStream reads from the start.
                stmExportStream.Position = 0
                Dim dummyReport As New xrDummy()
                With dummyReport
                    .XrPictureBox2.Image = New Bitmap(Image.FromStream(stmExportStream))
                    .CreateDocument()
                End With
                ' Index 0 places the title before the tool pages.
                .Pages.Insert(0, dummyReport.Pages(0))
                ' The picture box holds a copy of the image, so the stream is no longer needed.
                stmExportStream.Dispose()
            Else
                'Titelbild in das XtraReport einfügen
                .Pages.Insert(0, Titel.Pages(0))
            End If

            ' The queue is walked a second time; a tool whose drawing page throws is skipped and
            ' the loop continues with the next one.
            If Drawings Then
                For Each Item As dsCommonCatalogBase.CommonCatalogSourceRow In Me.dtCatalogSource.Rows
                    Tool.Load(Item.tblDocumentID)
                    '
                    Try
                        .Pages.Add(Tool.GetDrawingPagePortrait)
                    Catch ex As Exception
                    End Try
                Next
            End If
        End With
    End Function

    Public Function CreateReport(ByVal Drawings As Boolean, ByVal Language As String, ThemeName As String, RTL As Boolean, NavigateURLBase As String, Optional Quantity As Boolean = True) As xrSuggestionGraphics
        Me.CreateXtraReport(Drawings, Language, ThemeName, RTL, NavigateURLBase, Quantity)
        Return Graphics
    End Function
    ''' <summary>
    ''' Returns True once the export call returns; an exception from building or exporting goes to
    ''' the caller.
    ''' </summary>
    Public Function CreateReport(ByVal Path As String, ByVal Drawings As Boolean, ByVal Language As String, ThemeName As String, RTL As Boolean, NavigateURLBase As String, Optional Quantity As Boolean = True) As Boolean
        Me.CreateXtraReport(Drawings, Language, ThemeName, RTL, NavigateURLBase, Quantity)
        '
        Dim exportOptions As New PdfExportOptions()
        With exportOptions.PasswordSecurityOptions
            ' A new GUID is used each time and is neither returned nor stored. No open password is
            ' set, so the file opens freely while the permissions below stay fixed.
            .PermissionsPassword = Guid.NewGuid.ToString
            .PermissionsOptions.ChangingPermissions = ChangingPermissions.None
            .PermissionsOptions.PrintingPermissions = PrintingPermissions.HighResolution
            .PermissionsOptions.EnableCopying = True
            .PermissionsOptions.EnableScreenReaders = True
        End With
        Graphics.ExportToPdf(Path, exportOptions)
        Return True
        '
    End Function

    ''' <summary>
    ''' Has no body, so calling it leaves the queued tools and the last report unchanged.
    ''' </summary>
    Public Sub Clear()
    End Sub

End Class
