Option Strict Off
Option Explicit On

Namespace tool
Partial Public Class dsTool
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblDocumentDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblDocumentRow)
        
        Private columntblDocumentID As Global.System.Data.DataColumn

        Private columnDocument As Global.System.Data.DataColumn

        Private columnPath As Global.System.Data.DataColumn

        Private columnComment As Global.System.Data.DataColumn

        Private columnCategory As Global.System.Data.DataColumn

        Private columnMessage As Global.System.Data.DataColumn

        Private columnCAD_DOCNR As Global.System.Data.DataColumn

        Private columnCAD_Revision As Global.System.Data.DataColumn

        Private columnCAD_Version As Global.System.Data.DataColumn

        Private columnX As Global.System.Data.DataColumn

        Private columnAdjustment As Global.System.Data.DataColumn

        Private columnKTXT As Global.System.Data.DataColumn

        Private columnPreview As Global.System.Data.DataColumn

        Private columnPreviewThumb As Global.System.Data.DataColumn

        Private columnAnimation As Global.System.Data.DataColumn

        Private columnStaticAnimation As Global.System.Data.DataColumn

        Private columnPDF As Global.System.Data.DataColumn

        Private columnPDFOrig As Global.System.Data.DataColumn

        Private columnPNGOrig As Global.System.Data.DataColumn

        Private columnDXF As Global.System.Data.DataColumn

        Private columnSTL As Global.System.Data.DataColumn

        Private columnSTEP As Global.System.Data.DataColumn

        Private columnSAT As Global.System.Data.DataColumn

        Private columnIK As Global.System.Data.DataColumn

        Private columnMNR As Global.System.Data.DataColumn

        Private columnEnabled As Global.System.Data.DataColumn

        Private columnSTSGroup As Global.System.Data.DataColumn

        Private columnSTS1 As Global.System.Data.DataColumn

        Private columnSTS1Text As Global.System.Data.DataColumn

        Private columnSTS2 As Global.System.Data.DataColumn

        Private columnSTS2Text As Global.System.Data.DataColumn

        Private columnSTS3 As Global.System.Data.DataColumn

        Private columnSTS3Text As Global.System.Data.DataColumn

        Private columnSTS4 As Global.System.Data.DataColumn

        Private columnSTS4Text As Global.System.Data.DataColumn

        Private columnSTS5 As Global.System.Data.DataColumn

        Private columnSTS5Text As Global.System.Data.DataColumn

        Private columnSTS6 As Global.System.Data.DataColumn

        Private columnSTS6Text As Global.System.Data.DataColumn

        Private columnSTS7 As Global.System.Data.DataColumn

        Private columnSTS7Text As Global.System.Data.DataColumn

        Private columnSTS8 As Global.System.Data.DataColumn

        Private columnSTS8Text As Global.System.Data.DataColumn

        Private columnSTS9 As Global.System.Data.DataColumn

        Private columnSTS9Text As Global.System.Data.DataColumn

        Private columnSTS10 As Global.System.Data.DataColumn

        Private columnSTS10Text As Global.System.Data.DataColumn

        Private columnSTS11 As Global.System.Data.DataColumn

        Private columnSTS11Text As Global.System.Data.DataColumn

        Private columnSTS12 As Global.System.Data.DataColumn

        Private columnSTS12Text As Global.System.Data.DataColumn

        Private columnSTS13 As Global.System.Data.DataColumn

        Private columnSTS13Text As Global.System.Data.DataColumn

        Private columnSTS14 As Global.System.Data.DataColumn

        Private columnSTS14Text As Global.System.Data.DataColumn

        Private columnSTS15 As Global.System.Data.DataColumn

        Private columnSTS15Text As Global.System.Data.DataColumn

        Private columnSTS16 As Global.System.Data.DataColumn

        Private columnSTS16Text As Global.System.Data.DataColumn

        Private columnSTS17 As Global.System.Data.DataColumn

        Private columnSTS17TEXT As Global.System.Data.DataColumn

        Private columnSTS18 As Global.System.Data.DataColumn

        Private columnSTS18TEXT As Global.System.Data.DataColumn

        Private columnSTS19 As Global.System.Data.DataColumn

        Private columnSTS19TEXT As Global.System.Data.DataColumn

        Private columnSTS20 As Global.System.Data.DataColumn

        Private columnSTS20TEXT As Global.System.Data.DataColumn

        Private columnDescription3 As Global.System.Data.DataColumn

        Private columnPNGDrawing As Global.System.Data.DataColumn

        Private columnDocument2 As Global.System.Data.DataColumn

        Private columnDimension As Global.System.Data.DataColumn

        Private columnFK_tblDimensioningID As Global.System.Data.DataColumn

        Private columnDimensionComment As Global.System.Data.DataColumn

        Private columnPict_CAD_A_1 As Global.System.Data.DataColumn

        Private columnPict_CAD_A_2 As Global.System.Data.DataColumn

        Private columnPict_CAD_S_1 As Global.System.Data.DataColumn

        Private columnPict_CAD_S_2 As Global.System.Data.DataColumn

        Private columnPict_CAD_G_1 As Global.System.Data.DataColumn

        Private columnPict_CAD_G_2 As Global.System.Data.DataColumn

        Private columnDescription As Global.System.Data.DataColumn

        Private columnToolDirection As Global.System.Data.DataColumn

        Private columnTorque As Global.System.Data.DataColumn

        Private columnSpindleSpeed As Global.System.Data.DataColumn

        Private columnDirectionOfRotation As Global.System.Data.DataColumn

        Private columnTransmission As Global.System.Data.DataColumn

        Private columnPressure As Global.System.Data.DataColumn

        Private columnGewicht As Global.System.Data.DataColumn

        Private columnStandardPreis As Global.System.Data.DataColumn

        Private columnModified As Global.System.Data.DataColumn

        Private columnCreated As Global.System.Data.DataColumn

        Private columnModifiedBy As Global.System.Data.DataColumn

        Private columnCreatedBy As Global.System.Data.DataColumn

        Private columnPict_POD_Col As Global.System.Data.DataColumn

        Private columnPict_POD_SW As Global.System.Data.DataColumn

        Private columnSTEPDIN4003 As Global.System.Data.DataColumn

        Private columnSTS_ID As Global.System.Data.DataColumn

        Private columnPlmIdentity As Global.System.Data.DataColumn

        '''<summary>
        '''Creates a new tblDocumentRow object.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function AddtblDocumentRow( _
                    ByVal tblDocumentID As Integer,  _
                    ByVal Document As String,  _
                    ByVal Path As String,  _
                    ByVal Comment As String,  _
                    ByVal Category As String,  _
                    ByVal Message As String,  _
                    ByVal CAD_DOCNR As String,  _
                    ByVal CAD_Revision As String,  _
                    ByVal CAD_Version As String,  _
                    ByVal X As Double,  _
                    ByVal Adjustment As String,  _
                    ByVal KTXT As String,  _
                    ByVal Preview As String,  _
                    ByVal PreviewThumb As String,  _
                    ByVal Animation As String,  _
                    ByVal StaticAnimation As String,  _
                    ByVal PDF As String,  _
                    ByVal PDFOrig As String,  _
                    ByVal PNGOrig As String,  _
                    ByVal DXF As String,  _
                    ByVal STL As String,  _
                    ByVal _STEP As String,  _
                    ByVal SAT As String,  _
                    ByVal IK As Boolean,  _
                    ByVal MNR As String,  _
                    ByVal Enabled As Boolean,  _
                    ByVal STSGroup As String,  _
                    ByVal STS1 As String,  _
                    ByVal STS1Text As String,  _
                    ByVal STS2 As String,  _
                    ByVal STS2Text As String,  _
                    ByVal STS3 As String,  _
                    ByVal STS3Text As String,  _
                    ByVal STS4 As String,  _
                    ByVal STS4Text As String,  _
                    ByVal STS5 As String,  _
                    ByVal STS5Text As String,  _
                    ByVal STS6 As String,  _
                    ByVal STS6Text As String,  _
                    ByVal STS7 As String,  _
                    ByVal STS7Text As String,  _
                    ByVal STS8 As String,  _
                    ByVal STS8Text As String,  _
                    ByVal STS9 As String,  _
                    ByVal STS9Text As String,  _
                    ByVal STS10 As String,  _
                    ByVal STS10Text As String,  _
                    ByVal STS11 As String,  _
                    ByVal STS11Text As String,  _
                    ByVal STS12 As String,  _
                    ByVal STS12Text As String,  _
                    ByVal STS13 As String,  _
                    ByVal STS13Text As String,  _
                    ByVal STS14 As String,  _
                    ByVal STS14Text As String,  _
                    ByVal STS15 As String,  _
                    ByVal STS15Text As String,  _
                    ByVal STS16 As String,  _
                    ByVal STS16Text As String,  _
                    ByVal STS17 As String,  _
                    ByVal STS17TEXT As String,  _
                    ByVal STS18 As String,  _
                    ByVal STS18TEXT As String,  _
                    ByVal STS19 As String,  _
                    ByVal STS19TEXT As String,  _
                    ByVal STS20 As String,  _
                    ByVal STS20TEXT As String,  _
                    ByVal Description3 As String,  _
                    ByVal PNGDrawing As String,  _
                    ByVal Document2 As String,  _
                    ByVal Dimension As String,  _
                    ByVal FK_tblDimensioningID As Integer,  _
                    ByVal DimensionComment As String,  _
                    ByVal Pict_CAD_A_1 As String,  _
                    ByVal Pict_CAD_A_2 As String,  _
                    ByVal Pict_CAD_S_1 As String,  _
                    ByVal Pict_CAD_S_2 As String,  _
                    ByVal Pict_CAD_G_1 As String,  _
                    ByVal Pict_CAD_G_2 As String,  _
                    ByVal Description As String,  _
                    ByVal ToolDirection As Integer,  _
                    ByVal Torque As String,  _
                    ByVal SpindleSpeed As String,  _
                    ByVal DirectionOfRotation As Integer,  _
                    ByVal Transmission As String,  _
                    ByVal Pressure As String,  _
                    ByVal Gewicht As Double,  _
                    ByVal StandardPreis As Decimal,  _
                    ByVal Modified As Date,  _
                    ByVal Created As Date,  _
                    ByVal ModifiedBy As String,  _
                    ByVal CreatedBy As String,  _
                    ByVal Pict_POD_Col As String,  _
                    ByVal Pict_POD_SW As String,  _
                    ByVal STEPDIN4003 As String,  _
                    ByVal STS_ID As Integer,  _
                    ByVal PlmIdentity As Integer) As tblDocumentRow
            Dim rowtblDocumentRow As tblDocumentRow = CType(Me.NewRow,tblDocumentRow)
            Dim columnValuesArray() As Object = New Object() {tblDocumentID, Document, Path, Comment, Category, Message, CAD_DOCNR, CAD_Revision, CAD_Version, X, Adjustment, KTXT, Preview, PreviewThumb, Animation, StaticAnimation, PDF, PDFOrig, PNGOrig, DXF, STL, _STEP, SAT, IK, MNR, Enabled, STSGroup, STS1, STS1Text, STS2, STS2Text, STS3, STS3Text, STS4, STS4Text, STS5, STS5Text, STS6, STS6Text, STS7, STS7Text, STS8, STS8Text, STS9, STS9Text, STS10, STS10Text, STS11, STS11Text, STS12, STS12Text, STS13, STS13Text, STS14, STS14Text, STS15, STS15Text, STS16, STS16Text, STS17, STS17TEXT, STS18, STS18TEXT, STS19, STS19TEXT, STS20, STS20TEXT, Description3, PNGDrawing, Document2, Dimension, FK_tblDimensioningID, DimensionComment, Pict_CAD_A_1, Pict_CAD_A_2, Pict_CAD_S_1, Pict_CAD_S_2, Pict_CAD_G_1, Pict_CAD_G_2, Description, ToolDirection, Torque, SpindleSpeed, DirectionOfRotation, Transmission, Pressure, Gewicht, StandardPreis, Modified, Created, ModifiedBy, CreatedBy, Pict_POD_Col, Pict_POD_SW, STEPDIN4003, STS_ID, PlmIdentity}
            rowtblDocumentRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblDocumentRow)
            Return rowtblDocumentRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblDocumentDataTable = CType(MyBase.Clone,tblDocumentDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblDocumentDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columntblDocumentID = MyBase.Columns("tblDocumentID")
            Me.columnDocument = MyBase.Columns("Document")
            Me.columnPath = MyBase.Columns("Path")
            Me.columnComment = MyBase.Columns("Comment")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnMessage = MyBase.Columns("Message")
            Me.columnCAD_DOCNR = MyBase.Columns("CAD_DOCNR")
            Me.columnCAD_Revision = MyBase.Columns("CAD_Revision")
            Me.columnCAD_Version = MyBase.Columns("CAD_Version")
            Me.columnX = MyBase.Columns("X")
            Me.columnAdjustment = MyBase.Columns("Adjustment")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnPreview = MyBase.Columns("Preview")
            Me.columnPreviewThumb = MyBase.Columns("PreviewThumb")
            Me.columnAnimation = MyBase.Columns("Animation")
            Me.columnStaticAnimation = MyBase.Columns("StaticAnimation")
            Me.columnPDF = MyBase.Columns("PDF")
            Me.columnPDFOrig = MyBase.Columns("PDFOrig")
            Me.columnPNGOrig = MyBase.Columns("PNGOrig")
            Me.columnDXF = MyBase.Columns("DXF")
            Me.columnSTL = MyBase.Columns("STL")
            Me.columnSTEP = MyBase.Columns("STEP")
            Me.columnSAT = MyBase.Columns("SAT")
            Me.columnIK = MyBase.Columns("IK")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnEnabled = MyBase.Columns("Enabled")
            Me.columnSTSGroup = MyBase.Columns("STSGroup")
            Me.columnSTS1 = MyBase.Columns("STS1")
            Me.columnSTS1Text = MyBase.Columns("STS1Text")
            Me.columnSTS2 = MyBase.Columns("STS2")
            Me.columnSTS2Text = MyBase.Columns("STS2Text")
            Me.columnSTS3 = MyBase.Columns("STS3")
            Me.columnSTS3Text = MyBase.Columns("STS3Text")
            Me.columnSTS4 = MyBase.Columns("STS4")
            Me.columnSTS4Text = MyBase.Columns("STS4Text")
            Me.columnSTS5 = MyBase.Columns("STS5")
            Me.columnSTS5Text = MyBase.Columns("STS5Text")
            Me.columnSTS6 = MyBase.Columns("STS6")
            Me.columnSTS6Text = MyBase.Columns("STS6Text")
            Me.columnSTS7 = MyBase.Columns("STS7")
            Me.columnSTS7Text = MyBase.Columns("STS7Text")
            Me.columnSTS8 = MyBase.Columns("STS8")
            Me.columnSTS8Text = MyBase.Columns("STS8Text")
            Me.columnSTS9 = MyBase.Columns("STS9")
            Me.columnSTS9Text = MyBase.Columns("STS9Text")
            Me.columnSTS10 = MyBase.Columns("STS10")
            Me.columnSTS10Text = MyBase.Columns("STS10Text")
            Me.columnSTS11 = MyBase.Columns("STS11")
            Me.columnSTS11Text = MyBase.Columns("STS11Text")
            Me.columnSTS12 = MyBase.Columns("STS12")
            Me.columnSTS12Text = MyBase.Columns("STS12Text")
            Me.columnSTS13 = MyBase.Columns("STS13")
            Me.columnSTS13Text = MyBase.Columns("STS13Text")
            Me.columnSTS14 = MyBase.Columns("STS14")
            Me.columnSTS14Text = MyBase.Columns("STS14Text")
            Me.columnSTS15 = MyBase.Columns("STS15")
            Me.columnSTS15Text = MyBase.Columns("STS15Text")
            Me.columnSTS16 = MyBase.Columns("STS16")
            Me.columnSTS16Text = MyBase.Columns("STS16Text")
            Me.columnSTS17 = MyBase.Columns("STS17")
            Me.columnSTS17TEXT = MyBase.Columns("STS17TEXT")
            Me.columnSTS18 = MyBase.Columns("STS18")
            Me.columnSTS18TEXT = MyBase.Columns("STS18TEXT")
            Me.columnSTS19 = MyBase.Columns("STS19")
            Me.columnSTS19TEXT = MyBase.Columns("STS19TEXT")
            Me.columnSTS20 = MyBase.Columns("STS20")
            Me.columnSTS20TEXT = MyBase.Columns("STS20TEXT")
            Me.columnDescription3 = MyBase.Columns("Description3")
            Me.columnPNGDrawing = MyBase.Columns("PNGDrawing")
            Me.columnDocument2 = MyBase.Columns("Document2")
            Me.columnDimension = MyBase.Columns("Dimension")
            Me.columnFK_tblDimensioningID = MyBase.Columns("FK_tblDimensioningID")
            Me.columnDimensionComment = MyBase.Columns("DimensionComment")
            Me.columnPict_CAD_A_1 = MyBase.Columns("Pict_CAD_A_1")
            Me.columnPict_CAD_A_2 = MyBase.Columns("Pict_CAD_A_2")
            Me.columnPict_CAD_S_1 = MyBase.Columns("Pict_CAD_S_1")
            Me.columnPict_CAD_S_2 = MyBase.Columns("Pict_CAD_S_2")
            Me.columnPict_CAD_G_1 = MyBase.Columns("Pict_CAD_G_1")
            Me.columnPict_CAD_G_2 = MyBase.Columns("Pict_CAD_G_2")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnToolDirection = MyBase.Columns("ToolDirection")
            Me.columnTorque = MyBase.Columns("Torque")
            Me.columnSpindleSpeed = MyBase.Columns("SpindleSpeed")
            Me.columnDirectionOfRotation = MyBase.Columns("DirectionOfRotation")
            Me.columnTransmission = MyBase.Columns("Transmission")
            Me.columnPressure = MyBase.Columns("Pressure")
            Me.columnGewicht = MyBase.Columns("Gewicht")
            Me.columnStandardPreis = MyBase.Columns("StandardPreis")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnPict_POD_Col = MyBase.Columns("Pict_POD_Col")
            Me.columnPict_POD_SW = MyBase.Columns("Pict_POD_SW")
            Me.columnSTEPDIN4003 = MyBase.Columns("STEPDIN4003")
            Me.columnSTS_ID = MyBase.Columns("STS_ID")
            Me.columnPlmIdentity = MyBase.Columns("PlmIdentity")
        End Sub
        
    End Class
    
End Class
End Namespace
