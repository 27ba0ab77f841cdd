' Builds a PDF product catalogue for one machine specification from the catalogue SQL database,
' and loads a partner table. clsCatalogBase reads the dimensioning definitions linked to the
' specification. It expands each definition's documents into a parameter table whose columns come
' from the definition's dimension names. Both tables, together with a detail-text row, are bound
' to the catalogue page report. The title page is generated separately, the catalogue pages are
' appended to it, a preview is opened and the combined document is exported as a PDF, while
' clsDBLormenia fills its partner table on construction and again whenever its base class raises
' Reload.
Imports OBREREN.MmExcelBase.MmExcelBase
Imports OBREREN.MediaManagement.MMShared.modMMShared
Imports OBREREN.MediaManagement.Params.Parser
Imports OBREREN.Cad.Profile.Logic.DataModels
Imports System.Drawing.Text
Imports Xfinium.Pdf
Imports Xfinium.Pdf.Graphics
Imports Xfinium.Pdf.Actions
Imports OBREREN.Cad.Profile.Logic.Document.Document
Imports OBREREN.Cad.Profile.Logic.Document.Document.clsDocumentNode
Imports OBREREN.Cad.Profile.Logic.Tools
Imports OBREREN.Global.ToolBox.StringHelper
Imports OBREREN.Global.Enums
Imports System.Windows.Forms

#Region "--- IDX: Catalog / Enums                          ---"
Public Class clsCatalogLanguagesDefinition

    Public Enum CatalogLanguagesSearchType
        Sprache = 0
    End Enum

End Class

#End Region


#Region "--- IDX: Catalog / MMShared -> clsCatalog         ---"
Public Class clsCatalogBase
#Region "--- Members ---"
    ''' <summary>
    ''' When True, connection failures are not reported with a message box, so the class can run
    ''' without a user interface.
    ''' </summary>
    Private _bWeb As Boolean = False
    Private _myMachineSpec As clsMachineSpecBase
    Private _strLang As String = ""

#End Region

#Region "--- Constructors ---"
    ''' <summary>
    ''' The machine spec supplies the title texts, the turret picture and the specification ID used
    ''' in both queries; Lang only picks the title font.
    ''' </summary>
    Public Sub New(Web As Boolean, MachineSpec As clsMachineSpecBase, ByVal Lang As String)
        _bWeb = Web
        _myMachineSpec = MachineSpec
        _strLang = Lang
    End Sub

#End Region

#Region "--- Functions private ---"

    ''' <summary>
    ''' Sets a language-specific bold header font for ko, zhtw, he and th; any other code keeps the
    ''' report's own font, and the size is taken from that existing font.
    ''' </summary>
    Private Function CreateCatalogTitlePage() As xrCatalogTitel



        Dim xrCatTitle As New xrCatalogTitel

        Select Case _strLang
            Case "ko"
                xrCatTitle.xrlblHeader.Font = New Drawing.Font("Malgun Gothic", xrCatTitle.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
            Case "zhtw"
                xrCatTitle.xrlblHeader.Font = New Drawing.Font("Microsoft JhengHei", xrCatTitle.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
            Case "he"
                xrCatTitle.xrlblHeader.Font = New Drawing.Font("Gisha", xrCatTitle.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
            Case "th"
                xrCatTitle.xrlblHeader.Font = New Drawing.Font("Angsana New", xrCatTitle.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
        End Select

        With xrCatTitle
            .xrpbTurret.Image = _myMachineSpec.PictTurret
            ' The header has three lines: manufacturer name, type name and specification name.
            .xrlblHeader.Text = _myMachineSpec.HerstellerName + vbNewLine + _myMachineSpec.TypName + vbNewLine + _myMachineSpec.SpezifikationName
            ' Pages are generated here so that CreateCatalog can append the catalogue pages to
            ' this report's page collection.
            .CreateDocument()
        End With
        Return xrCatTitle
    End Function

    ''' <summary>
    ''' Returns one row per distinct dimensioning linked, through category sets, to documents of the
    ''' current specification; if the connection is not open, the table is returned empty.
    ''' </summary>
    Private Function GetCategories() As dsPrintOnDemand.DimensionDefinitionDataTable
        Dim myDefinitions As New dsPrintOnDemand.DimensionDefinitionDataTable
        Using SQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCatalogBase'")
            SQLConnection.Open()
            If SQLConnection.State = ConnectionState.Open Then
                ' The correlated subquery picks one matching document per dimensioning in random
                ' order (NEWID), so Picture_tblDocID, and with it the picture shown, can change
                ' between runs.
                Using SQLCommand As New SqlClient.SqlCommand("SELECT Distinct Di.tblDimensioningID,Di.Comment,Di.Dimensioning,Di.Picture_Katalog,(SELECT TOP
                                   1 Docp.tblDocumentID from tblDimensioning AS Dip INNER JOIN tblDocument AS Docp ON Dip.tblDimensioningID 
                                   = Docp.FK_tblDimensioningID inner join tblKategorieSetDocument As KSDP on Docp.tblDocumentID=KSDP.Document 
                                   inner join tblSpezifikationSetKategorie as SSKP on KSDP.KategorieSet=SSKP.tblSpezifikationSetKategorieID WHERE 
                                   Docp.FK_tblDimensioningID is not NULL and SSKP.SpezifikationSet=@SpecID and Dip.tblDimensioningID=Di.tblDimensioningID 
                                   ORDER BY NEWID()) as Picture_tblDocID, Di.PrintOnDemandTyp FROM tblDimensioning AS Di INNER JOIN tblDocument AS Doc ON 
                                   Di.tblDimensioningID = Doc.FK_tblDimensioningID inner join tblKategorieSetDocument As KSD on Doc.tblDocumentID=KSD.Document 
                                   inner join tblSpezifikationSetKategorie as SSK on KSD.KategorieSet=SSK.tblSpezifikationSetKategorieID WHERE (Doc.FK_tblDimensioningID is not NULL and SSK.SpezifikationSet=@SpecID)", SQLConnection)
                    With SQLCommand
                        .Parameters.Add("SpecID", SqlDbType.Int)
                        .Parameters("SpecID").Value = _myMachineSpec.SpezifikationTypHerstellerID

                    End With
                    Using SQLAdapter As New SqlClient.SqlDataAdapter(SQLCommand)
                        SQLAdapter.Fill(myDefinitions)
                    End Using


                    For Each MyDefinitionRow As dsPrintOnDemand.DimensionDefinitionRow In myDefinitions.Rows
                        ' Only rows with a document ID of 0 or more get an image, read from that
                        ' tool's 3D web picture stream.
                        If MyDefinitionRow.Picture_tblDocID > -1 Then
                            ' The picture is always loaded with the fixed "OBREREN" and "de"
                            ' arguments, whatever the catalogue language.
                            Dim myToolClass As New clsToolBase(MyDefinitionRow.Picture_tblDocID, "OBREREN", "de")
                            MyDefinitionRow.Picture_Tool = Drawing.Image.FromStream(myToolClass.Files.File3DPictureWEB.FileStream)
                        End If
                    Next
                End Using
                SQLConnection.Close()
                Return myDefinitions
            Else
                If Not _bWeb Then MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End Using
        Return myDefinitions
    End Function

    ''' <summary>
    ''' For each definition, the semicolon list in Dimensioning becomes string columns, and each of
    ''' its documents becomes one row whose Dimension text "name=value;..." fills those columns.
    ''' Example: Dimensioning "D;L;" adds columns D and L (the empty token is skipped); a document
    ''' with "D=10;L=50;X=3" gets D "10" and L "50", and X is dropped because no such column exists.
    ''' </summary>
    Private Function BuildParamsDataSource(ParamsRequest As dsPrintOnDemand.DimensionDefinitionDataTable) As dsPrintOnDemand.ParamsDataDataTable
        Dim myParamsData As New dsPrintOnDemand.ParamsDataDataTable
        Dim strParams As String()
        Dim strColumns As String()
        Dim strHelp As String()
        Dim NewRow As dsPrintOnDemand.ParamsDataRow

        Using SQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCatalogBase'")
            SQLConnection.Open()
            If SQLConnection.State = ConnectionState.Open Then
                Dim SQLCommand As New SqlClient.SqlCommand("SELECT Doc.Dimension,Doc.tblDocumentID,Doc.KTXT FROM tblDimensioning AS Di INNER JOIN tblDocument AS Doc ON Di.tblDimensioningID = Doc.FK_tblDimensioningID inner join tblKategorieSetDocument As KSD on Doc.tblDocumentID=KSD.Document inner join tblSpezifikationSetKategorie as SSK on KSD.KategorieSet=SSK.tblSpezifikationSetKategorieID WHERE (Doc.FK_tblDimensioningID is not NULL and SSK.SpezifikationSet=@SpecID and Di.tblDimensioningID=@tblDimensioningID)", SQLConnection)
                Try
                    With SQLCommand
                        .Parameters.Add("SpecID", SqlDbType.Int).Value = _myMachineSpec.SpezifikationTypHerstellerID
                        .Parameters.Add("tblDimensioningID", SqlDbType.Int)
                        ' The command is prepared once and reused; only the dimensioning ID
                        ' parameter changes from one definition to the next.
                        .Prepare()
                    End With

                    For Each ActDimdefinition As dsPrintOnDemand.DimensionDefinitionRow In ParamsRequest.Rows
                        ' Columns accumulate across all definitions, so a row leaves the columns
                        ' added for other definitions empty (DBNull).
                        strColumns = ActDimdefinition.Dimensioning.Split(";")
                        For Each ActColumn As String In strColumns
                            If ActColumn <> "" Then
                                If myParamsData.Columns.Contains(ActColumn) = False Then
                                    myParamsData.Columns.Add(ActColumn, GetType(String))
                                End If
                            End If
                        Next

                        ' Must be set before ExecuteReader, because it restricts the documents to
                        ' the current definition.
                        SQLCommand.Parameters("tblDimensioningID").Value = ActDimdefinition.tblDimensioningID
                        Dim SQLDataReader As SqlClient.SqlDataReader = SQLCommand.ExecuteReader
                        Try
                            While SQLDataReader.Read
                                strParams = CStr(SQLDataReader.Item("Dimension")).Split(";")
                                NewRow = myParamsData.NewParamsDataRow
                                NewRow.fk_tblDimensioningID = ActDimdefinition.tblDimensioningID
                                ' tblDocumentID is converted through its string form to an
                                ' integer.
                                NewRow.fk_tblDocumentID = CInt(CStr(SQLDataReader.Item("tblDocumentID")))
                                NewRow.KTXT = CStr(SQLDataReader.Item("KTXT"))
                                For Each ActParam As String In strParams
                                    If ActParam <> "" Then
                                        strHelp = ActParam.Split("=")
                                        If myParamsData.Columns.Contains(strHelp(0)) Then
                                            NewRow.Item(strHelp(0)) = strHelp(1)
                                        End If
                                    End If
                                Next
                                myParamsData.Rows.Add(NewRow)
                            End While
                            SQLDataReader.Close()
                        Finally
                            If SQLDataReader IsNot Nothing Then DirectCast(SQLDataReader, IDisposable).Dispose()
                        End Try
                    Next
                Finally
                    If SQLCommand IsNot Nothing Then DirectCast(SQLCommand, IDisposable).Dispose()
                End Try
                SQLConnection.Close()
            Else
                If Not _bWeb Then MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End Using
        Return myParamsData
    End Function

#End Region

#Region "--- Functions public ---"
    Public Function CreatePriceList() As Boolean
        Return False
    End Function

    Public Function CreatePriceListReport() As Boolean
        Return False
    End Function

    Public Function CreateDrawingSet() As Boolean
        Return False
    End Function

    Public Function CreateDrawingSetReport() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Assembles the dataset, renders the catalogue report, places its pages after the title page,
    ''' opens a print preview and writes the PDF to FileName. It returns True once the export has
    ''' run; exceptions are not caught here.
    ''' </summary>
    Public Function CreateCatalog(FileName As String, Drawing As Boolean, PriceList As Boolean, Location As String) As Boolean
        Dim myDataset As New DataSet
        Dim myPrintOnDemand As New xrCatalogPageSystem
        Dim strPictureText As String = ""
        Dim myFont As New System.Drawing.Font("Arial Black", 10, System.Drawing.FontStyle.Bold)
        Dim mySmallFont As New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)
        Dim iSpecCount As Integer = 0
        Dim iCategoryCount As Integer = 0
        Dim iPositionCount As Integer = 0
        CreateCatalog = False

        Dim myDetailTexts As New dsPrintOnDemand.CatalogDefinitionDataTable
        ' A single detail-text row with Pricelist 0 and an empty DetailText is supplied to the
        ' report.
        Dim myNewText = myDetailTexts.NewCatalogDefinitionRow
        myNewText.Pricelist = 0
        myNewText.DetailText = ""
        myDetailTexts.AddCatalogDefinitionRow(myNewText)

        myDataset.Tables.Add(myDetailTexts)
        myDataset.Tables.Add(GetCategories)
        ' The parameter table is built from the table the dataset holds under the name
        ' NeededDimensions, so the table returned by GetCategories must carry that name and must
        ' already have been added.
        myDataset.Tables.Add(BuildParamsDataSource(myDataset.Tables("NeededDimensions")))

        Dim myTitleSheet As New xrCatalogTitel
        myTitleSheet = CreateCatalogTitlePage()

        myPrintOnDemand.DataSource = myDataset
        myPrintOnDemand.CreateDocument()

        ' The PDF allows high-resolution printing, copying and screen readers, but no changes.
        Dim exportOptions As New DevExpress.XtraPrinting.PdfExportOptions
        With exportOptions
            .ImageQuality = DevExpress.XtraPrinting.PdfJpegImageQuality.Highest
            With .PasswordSecurityOptions
                .PermissionsOptions.ChangingPermissions = DevExpress.XtraPrinting.ChangingPermissions.None
                .PermissionsOptions.PrintingPermissions = DevExpress.XtraPrinting.PrintingPermissions.HighResolution
                .PermissionsOptions.EnableCopying = True
                .PermissionsOptions.EnableScreenReaders = True
            End With
        End With

        With myTitleSheet
            ' Appending to the title report puts the title page first and the catalogue pages
            ' after it, in one printing system that is both previewed and exported.
            .Pages.AddRange(myPrintOnDemand.Pages)

            Dim myPreviewPanel As New DevExpress.XtraPrinting.PrintTool(.PrintingSystem)
            myPreviewPanel.ShowPreview()

            myTitleSheet.ExportToPdf(FileName, exportOptions)
        End With
        CreateCatalog = True

    End Function


#End Region
End Class
#End Region

#Region "--- Data: LORMENIA Datensätze ---"

''' <summary>
''' Holds the partner rows loaded from tblLormeniaPartners.
''' </summary>
Public Class clsDBLormenia
    Inherits clsDBLormeniaBase

    Private _tblLormeniaPartners As dsLormenia.tblLormeniaPartnersDataTable

    Public ReadOnly Property tblLormeniaPartners As dsLormenia.tblLormeniaPartnersDataTable
        Get
            Return _tblLormeniaPartners
        End Get
    End Property

    ''' <summary>
    ''' Returns True on a successful fill. It returns False when the connection is not open or any
    ''' exception occurs, and the exception is discarded.
    ''' </summary>
    Public Function LoadDB() As Boolean

        Try

            Using myConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormenia'")

                myConnection.Open()
                If myConnection.State <> ConnectionState.Open Then Exit Function

                Using SQLCommand As New SqlClient.SqlCommand("Select * FROM tblLormeniaPartners", myConnection)
                    Using SQLAdapter As New SqlClient.SqlDataAdapter(SQLCommand)
                        ' Clearing before the fill keeps a reload from adding the same rows a
                        ' second time.
                        _tblLormeniaPartners.Clear()
                        SQLAdapter.Fill(_tblLormeniaPartners)
                    End Using
                End Using

                myConnection.Close()

            End Using

        Catch ex As Exception
            Exit Function
        End Try

        Return True

    End Function

    Public Sub New()
        ' The table must exist before LoadDB, which clears and fills it.
        _tblLormeniaPartners = New dsLormenia.tblLormeniaPartnersDataTable
        LoadDB()
    End Sub
    ''' <summary>
    ''' Each Reload event from the base class refills the table from the database.
    ''' </summary>
    Private Sub ReloadPartners() Handles MyBase.Reload
        LoadDB()
    End Sub

End Class

#End Region
