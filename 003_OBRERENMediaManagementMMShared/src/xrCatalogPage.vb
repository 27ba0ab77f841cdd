' Builds a DevExpress report page that binds a DataSet when the report asks for data, first
' swapping its header and tool fonts for certain language codes. DataSrc and Language must be set
' before the DataSourceDemanded event fires, or the defaults and an empty binding are used. Page
' info text alternates its alignment between even and odd pages.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Public Class xrCatalogPage
    Inherits xrCorpSmallFooter

    Public Property DataSrc As DataSet
    Public Property Language As String

    ''' <summary>
    ''' These Arial fonts stay in effect unless Language matches one of the codes handled when data
    ''' is demanded.
    ''' </summary>
    Private _ftHeader As Font = New Font("Arial Black", 10, FontStyle.Bold)
    Private _ftTool As Font = New Font("Arial", 9, FontStyle.Regular)

    Private Sub xrCatalogPage_DataSourceDemanded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataSourceDemanded
        ' Matching is exact and case-sensitive, so "KO" or Nothing falls through and keeps the
        ' defaults; each matched case disposes both old fonts before replacing them.
        Select Case Language
            Case "ko"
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
        Me.DataSource = DataSrc
    End Sub

    Private Sub xrCatalogPage_DataSourceRowChanged(sender As Object, e As DevExpress.XtraReports.UI.DataSourceRowEventArgs) Handles Me.DataSourceRowChanged
    End Sub

    Private Sub ReportFooter_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub xrCatalogPage_PrintProgress(sender As Object, e As PrintProgressEventArgs) Handles Me.PrintProgress
    End Sub

    Private Sub ParamsPageInfo_PrintOnPage(sender As Object, e As DevExpress.XtraReports.UI.PrintOnPageEventArgs) Handles ParamsPageInfo.PrintOnPage
        ' PageIndex counts from zero, so the first page (index 0) aligns left and the second
        ' (index 1) aligns right.
        If e.PageIndex Mod 2 = 0 Then 'Recto
            ParamsPageInfo.TextAlignment = TextAlignment.MiddleLeft
        Else
            ParamsPageInfo.TextAlignment = TextAlignment.MiddleRight
        End If
    End Sub
End Class
