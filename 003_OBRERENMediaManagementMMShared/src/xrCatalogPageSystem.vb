' Renders catalog parameter pages from a DataSet as a DevExpress report built on
' xrCorpSmallFooter. When the data source is requested, it picks fonts by language code, caches
' the DataSet in DataSrc and hides the Detail band if the catalog has no detail text. As
' drParamsPage moves through the NeededDimensions rows, each row turns on either the drAGW or the
' drStatisch subreport and filters it to that row's dimensioning ID. The left and right parameter
' panels switch by page parity so facing pages mirror each other. DataSourceDemanded must run
' before the row handlers, because they index into DataSrc.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports OBREREN.Global.Enums
Imports OBREREN.MediaManagement.MMShared.Enumerations
Imports System.Math
Public Class xrCatalogPageSystem
Inherits xrCorpSmallFooter

    ''' <summary>
    ''' Set only in DataSourceDemanded; drParamsPage_DataSourceRowChanged and
    ''' drStatischParams_BeforePrint read it, so it is Nothing until that event fires.
    ''' </summary>
    Public Property DataSrc As DataSet
    Public Property Language As String
    ''' <summary>
    ''' These Arial fonts are the defaults, used for every language code not matched in
    ''' DataSourceDemanded; _ftTool is shared by every cell of the generated parameter table.
    ''' </summary>
    Dim _ftHeader As Font = New Font("Arial Black", 10, FontStyle.Bold)
    Dim _ftTool As Font = New Font("Arial", 9, FontStyle.Regular)

#Region "Conversion Routines"
    Private Function ConvertFromReportUnitToPixels(ByVal value As Single) As Integer

        ' HundredthsOfAnInch maps to inches with factor 100; any other report unit is treated as
        ' tenths of a millimetre with factor 10.
        Dim unit As GraphicsUnit = If(Me.ReportUnit = ReportUnit.HundredthsOfAnInch, _
            GraphicsUnit.Inch, GraphicsUnit.Millimeter)
        Dim scaleFactor As Single = If(unit = GraphicsUnit.Inch, 100, 10)
        ' For example, in hundredths of an inch a value of 100 is converted as 100 inches to
        ' pixels and then divided by 100, which gives the pixel width of one inch. Round then Fix
        ' yields a whole number.
        Return Fix(Round(GraphicsUnitConverter.Convert(value, unit, _
            GraphicsUnit.Pixel) / scaleFactor))
    End Function
    Private Function ConvertFromPixelsToReportUnit(ByVal value As Integer) As Single

        Dim unit As GraphicsUnit = If(Me.ReportUnit = ReportUnit.HundredthsOfAnInch, _
            GraphicsUnit.Inch, GraphicsUnit.Millimeter)
        Dim scaleFactor As Single = If(unit = GraphicsUnit.Inch, 100, 10)
        ' This is the inverse of ConvertFromReportUnitToPixels: pixels become inches or
        ' millimetres, then are multiplied back up to hundredths or tenths.
        Return GraphicsUnitConverter.Convert(Convert.ToSingle(value), GraphicsUnit.Pixel, _
            unit) * scaleFactor
    End Function

#End Region

    Private Sub xrCatalogPage_DataSourceDemanded(sender As Object, e As EventArgs) Handles Me.DataSourceDemanded
        Select Case Language
            Case "ko"
                ' The old fonts are disposed before they are replaced so the GDI handles are
                ' released. Codes not listed here keep Arial.
                _ftHeader.Dispose() : _ftTool.Dispose()
                _ftHeader = New Font("Malgun Gothic", 10, FontStyle.Bold)
                _ftTool = New Font("Malgun Gothic", 9, FontStyle.Regular)
            Case "zhtw"
                _ftHeader.Dispose() : _ftTool.Dispose()
                _ftHeader = New Font("Microsoft JhengHei", 10, FontStyle.Bold)
                _ftTool = New Font("Microsoft JhengHei", 9, FontStyle.Regular)
            Case "he"
                _ftHeader.Dispose() : _ftTool.Dispose()
                _ftHeader = New Font("Gisha", 10, FontStyle.Bold)
                _ftTool = New Font("Gisha", 9, FontStyle.Regular)
            Case "th"
                _ftHeader.Dispose() : _ftTool.Dispose()
                _ftHeader = New Font("Angsana New", 10, FontStyle.Bold)
                _ftTool = New Font("Angsana New", 9, FontStyle.Regular)
        End Select

        'For a TableDatasource 
        DataSrc = CType(DataSource, DataSet)
        ' Only the first CatalogDefinition row is read; an empty table makes Rows(0) throw.
        Dim drCatalogDefintion As dsPrintOnDemand.CatalogDefinitionRow = CType(DataSrc.Tables("CatalogDefinition").Rows(0), dsPrintOnDemand.CatalogDefinitionRow)
        ' An empty DetailText hides the whole Detail band for the report.
        If drCatalogDefintion.DetailText = "" Then
            Detail.Visible = False
        End If
        If drCatalogDefintion.Pricelist = -1 Then
        End If

    End Sub

    Private Sub drParamsPage_DataSourceRowChanged(sender As Object, e As DataSourceRowEventArgs) Handles drParamsPage.DataSourceRowChanged
        ' e.CurrentRow indexes NeededDimensions directly, so DataSrc must already be set by
        ' DataSourceDemanded.
        Dim drDimensions As dsPrintOnDemand.DimensionDefinitionRow = CType(DataSrc.Tables("NeededDimensions").Rows(e.CurrentRow), dsPrintOnDemand.DimensionDefinitionRow)

        ' Both subreports are hidden first so at most one shows. A PrintOnDemandTyp other than 0
        ' or 1 leaves both hidden.
        drAGW.Visible = False
        drStatisch.Visible = False
        Select Case drDimensions.PrintOnDemandTyp
            Case 0
                drAGW.Visible = True
                ' For tblDimensioningID 42 the filter becomes "PrintOnDemandTyp=0 and
                ' tblDimensioningID=42". The same filter is applied to all three AGW subreports.
                drAGW.FilterString = "PrintOnDemandTyp=0 and tblDimensioningID=" & drDimensions.tblDimensioningID
                drAGWParams.FilterString = "PrintOnDemandTyp=0 and tblDimensioningID=" & drDimensions.tblDimensioningID
                drAGWDorveren.FilterString = "PrintOnDemandTyp=0 and tblDimensioningID=" & drDimensions.tblDimensioningID
            Case 1
                drStatisch.Visible = True
                drStatisch.FilterString = "PrintOnDemandTyp=1 and tblDimensioningID=" & drDimensions.tblDimensioningID
                ' The static params subreport filters on fk_tblDimensioningID instead, with no
                ' type condition.
                drStatischParams.FilterString = "fk_tblDimensioningID=" & drDimensions.tblDimensioningID
        End Select
        ' Before any page exists, the panels keep their current visibility.
        If Me.PrintingSystem.PrintingDocument.Pages.Count = 0 Then
            Exit Sub
        End If
        ' With 4 pages already generated the right panel shows; with 5 the left one does. The
        ' PrintOnPage handlers below set the final choice per page.
        If Me.PrintingSystem.PrintingDocument.Pages.Count Mod 2 = 0 Then
            xrpnlParamsLeft.Visible = False
            xrpnlParamsRight.Visible = True
        Else
            xrpnlParamsLeft.Visible = True
            xrpnlParamsRight.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row table: a 50-wide KTXT cell, then a 30-wide right-aligned cell for each
    ''' non-empty name in the semicolon list, each bound to ParamsData.&lt;name&gt;. For "A;B;;C"
    ''' the cells are KTXT, A, B, C.
    ''' </summary>
    Private Sub AddParamsTableStatisch(ByVal Dimensions As String)
        Dim tbl As New XRTable
        Dim tblrow As New XRTableRow
        Dim tblcell As New XRTableCell

        With tbl
            'Einfügen in Detail Band
            .Parent = DetailStatischParams
            ' BeginInit and EndInit bracket the row and cell setup so the table is laid out once
            ' at the end.
            .BeginInit()
            'Standardbreite
            .WidthF = 770.78
            .Styles.EvenStyle = xrParamsRowEven
            .Styles.OddStyle = xrParamsRowOdd

            Dim CKTXTx As XRBinding
            Dim DimRows As String()
            DimRows = Dimensions.Split(CChar(";"))

            .Rows.Add(tblrow)
            tblrow.Cells.Clear()

            tblcell.WidthF = 50
            tblcell.Name = "KTXT"
            tblrow.Cells.Add(tblcell)
            CKTXTx = New XRBinding("Text", Me.DataSource, "ParamsData.KTXT")
            tblcell.DataBindings.Add(CKTXTx)
            tblcell.Font = _ftTool
            tblcell.TextAlignment = TextAlignment.MiddleLeft
            tblcell.CanGrow = False
            tblcell.CanShrink = True

            ' The parameter Dimensions is reused as the loop variable; this works because the list
            ' was already split into DimRows.
            For Each Dimensions In DimRows
                If Dimensions <> "" Then

                    tblcell = New XRTableCell
                    tblcell.Name = Dimensions
                    tblrow.Cells.Add(tblcell)

                    Dim cLine As XRBinding = New XRBinding("Text", Me.DataSource, "ParamsData." & Dimensions)
                    tblcell.Font = _ftTool
                    tblcell.CanGrow = False
                    tblcell.CanShrink = True
                    tblcell.TextAlignment = TextAlignment.MiddleRight
                    tblcell.WidthF = 30

                    tblcell.DataBindings.Add(cLine)
                End If
            Next


            .EndInit()
        End With
    End Sub

    Private Sub XrPageInfo1_PrintOnPage(sender As Object, e As PrintOnPageEventArgs) Handles XrPageInfo1.PrintOnPage
        ' PageIndex is zero-based, so the first page is left-aligned and the second right-aligned,
        ' which alternates the page number for facing pages.
        If e.PageIndex Mod 2 = 0 Then
            XrPageInfo1.TextAlignment = TextAlignment.MiddleLeft
        Else
            XrPageInfo1.TextAlignment = TextAlignment.MiddleRight
        End If
    End Sub

    Private Sub xrpictParamsTool_PrintOnPage(sender As Object, e As PrintOnPageEventArgs)
    End Sub

    Private Sub xrlblParamsHeader_PrintOnPage(sender As Object, e As PrintOnPageEventArgs)
    End Sub

    Private Sub xrpictParamsDrawing_PrintOnPage(sender As Object, e As PrintOnPageEventArgs)
    End Sub

    Private Sub xrpnlParamsHeader_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs)
        Dim strNumber As String = Me.PrintingSystem.PrintingDocument.Pages.Count
    End Sub

    Private Sub xrpnlParamsHeader_PrintOnPage(sender As Object, e As DevExpress.XtraReports.UI.PrintOnPageEventArgs)
        Dim strNumber As String = Me.PrintingSystem.PrintingDocument.Pages.Count
        strNumber = e.PageIndex
    End Sub

    Private Sub xrpnlParamsLeft_PrintOnPage(sender As Object, e As PrintOnPageEventArgs) Handles xrpnlParamsLeft.PrintOnPage
        ' At print time the left panel appears only on even page indexes; this overrides the
        ' page-count guess in DataSourceRowChanged.
        If e.PageIndex Mod 2 = 0 Then
            xrpnlParamsLeft.Visible = True
        Else
            xrpnlParamsLeft.Visible = False
        End If
    End Sub

    Private Sub xrpnlParamsRight_PrintOnPage(sender As Object, e As PrintOnPageEventArgs) Handles xrpnlParamsRight.PrintOnPage
        ' The right panel is the complement of the left one: hidden on even page indexes and shown
        ' on odd ones.
        If e.PageIndex Mod 2 = 0 Then
            xrpnlParamsRight.Visible = False
        Else
            xrpnlParamsRight.Visible = True
        End If
    End Sub

    Private Sub drStatisch_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles drStatisch.BeforePrint

    End Sub

    Private Sub drStatischParams_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles drStatischParams.BeforePrint
        ' The row is taken from drParamsPage.CurrentRowIndex, so the table matches the dimension
        ' currently being printed.
        Dim drDimensions As dsPrintOnDemand.DimensionDefinitionRow = CType(DataSrc.Tables("NeededDimensions").Rows(Me.drParamsPage.CurrentRowIndex), dsPrintOnDemand.DimensionDefinitionRow)

        ' The previous row's table is removed first; otherwise a new table would be added on top
        ' of the old one for each row.
        DetailStatischParams.Controls.Clear()
        AddParamsTableStatisch(drDimensions.Dimensioning)
    End Sub
End Class
