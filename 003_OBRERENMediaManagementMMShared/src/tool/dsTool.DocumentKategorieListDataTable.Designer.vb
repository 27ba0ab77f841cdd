Namespace tool
Partial Public Class dsTool
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DocumentKategorieListDataTable
        Inherits Global.System.Data.TypedTableBase(Of DocumentKategorieListRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DocumentKategorieListDataTable = CType(MyBase.Clone,DocumentKategorieListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DocumentKategorieListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columntblDocumentID = MyBase.Columns("tblDocumentID")
            Me.columnFK_tblSTSAllocationID = MyBase.Columns("FK_tblSTSAllocationID")
            Me.columnDocument = MyBase.Columns("Document")
            Me.columnPath = MyBase.Columns("Path")
            Me.columnComment = MyBase.Columns("Comment")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnMessage = MyBase.Columns("Message")
            Me.columnCAD_DOCNR = MyBase.Columns("CAD_DOCNR")
            Me.columnCAD_Version = MyBase.Columns("CAD_Version")
            Me.columnX = MyBase.Columns("X")
            Me.columnAdjustment = MyBase.Columns("Adjustment")
            Me.columnNovelties = MyBase.Columns("Novelties")
            Me.columnNoveltiesDate = MyBase.Columns("NoveltiesDate")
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
            Me.columnDemoUrl = MyBase.Columns("DemoUrl")
            Me.columnMasterKey_ = MyBase.Columns("MasterKey_")
            Me.columnOrientation = MyBase.Columns("Orientation")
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
            Me.columnDescription3 = MyBase.Columns("Description3")
            Me.columnPNGDrawing = MyBase.Columns("PNGDrawing")
            Me.columnDocument2 = MyBase.Columns("Document2")
            Me.columnDimension = MyBase.Columns("Dimension")
            Me.columnFK_tblDimensioningID = MyBase.Columns("FK_tblDimensioningID")
            Me.columnPict_CAD_A_1 = MyBase.Columns("Pict_CAD_A_1")
            Me.columnPict_CAD_A_2 = MyBase.Columns("Pict_CAD_A_2")
            Me.columnPict_CAD_S_1 = MyBase.Columns("Pict_CAD_S_1")
            Me.columnPict_CAD_S_2 = MyBase.Columns("Pict_CAD_S_2")
            Me.columnPict_CAD_G_1 = MyBase.Columns("Pict_CAD_G_1")
            Me.columnPict_CAD_G_2 = MyBase.Columns("Pict_CAD_G_2")
            Me.columnToolDirection = MyBase.Columns("ToolDirection")
            Me.columnKategorie = MyBase.Columns("Kategorie")
            Me.columnKategorieTyp = MyBase.Columns("KategorieTyp")
            Me.columntblKategorieID = MyBase.Columns("tblKategorieID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columntblDocumentID = New Global.System.Data.DataColumn("tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDocumentID)
            Me.columnFK_tblSTSAllocationID = New Global.System.Data.DataColumn("FK_tblSTSAllocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFK_tblSTSAllocationID)
            Me.columnDocument = New Global.System.Data.DataColumn("Document", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument)
            Me.columnPath = New Global.System.Data.DataColumn("Path", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPath)
            Me.columnComment = New Global.System.Data.DataColumn("Comment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComment)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnMessage = New Global.System.Data.DataColumn("Message", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessage)
            Me.columnCAD_DOCNR = New Global.System.Data.DataColumn("CAD_DOCNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAD_DOCNR)
            Me.columnCAD_Version = New Global.System.Data.DataColumn("CAD_Version", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAD_Version)
            Me.columnX = New Global.System.Data.DataColumn("X", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX)
            Me.columnAdjustment = New Global.System.Data.DataColumn("Adjustment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustment)
            Me.columnNovelties = New Global.System.Data.DataColumn("Novelties", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovelties)
            Me.columnNoveltiesDate = New Global.System.Data.DataColumn("NoveltiesDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoveltiesDate)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnPreview = New Global.System.Data.DataColumn("Preview", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreview)
            Me.columnPreviewThumb = New Global.System.Data.DataColumn("PreviewThumb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviewThumb)
            Me.columnAnimation = New Global.System.Data.DataColumn("Animation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnimation)
            Me.columnStaticAnimation = New Global.System.Data.DataColumn("StaticAnimation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStaticAnimation)
            Me.columnPDF = New Global.System.Data.DataColumn("PDF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDF)
            Me.columnPDFOrig = New Global.System.Data.DataColumn("PDFOrig", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDFOrig)
            Me.columnPNGOrig = New Global.System.Data.DataColumn("PNGOrig", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPNGOrig)
            Me.columnDXF = New Global.System.Data.DataColumn("DXF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDXF)
            Me.columnSTL = New Global.System.Data.DataColumn("STL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTL)
            Me.columnSTEP = New Global.System.Data.DataColumn("STEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnSTEP.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "STEPColumn")
            Me.columnSTEP.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnSTEP")
            Me.columnSTEP.ExtendedProperties.Add("Generator_UserColumnName", "STEP")
            MyBase.Columns.Add(Me.columnSTEP)
            Me.columnSAT = New Global.System.Data.DataColumn("SAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAT)
            Me.columnIK = New Global.System.Data.DataColumn("IK", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIK)
            Me.columnDemoUrl = New Global.System.Data.DataColumn("DemoUrl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDemoUrl)
            Me.columnMasterKey_ = New Global.System.Data.DataColumn("MasterKey_", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMasterKey_)
            Me.columnOrientation = New Global.System.Data.DataColumn("Orientation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrientation)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnEnabled = New Global.System.Data.DataColumn("Enabled", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnabled)
            Me.columnSTSGroup = New Global.System.Data.DataColumn("STSGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTSGroup)
            Me.columnSTS1 = New Global.System.Data.DataColumn("STS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1)
            Me.columnSTS1Text = New Global.System.Data.DataColumn("STS1Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1Text)
            Me.columnSTS2 = New Global.System.Data.DataColumn("STS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2)
            Me.columnSTS2Text = New Global.System.Data.DataColumn("STS2Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2Text)
            Me.columnSTS3 = New Global.System.Data.DataColumn("STS3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3)
            Me.columnSTS3Text = New Global.System.Data.DataColumn("STS3Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3Text)
            Me.columnSTS4 = New Global.System.Data.DataColumn("STS4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4)
            Me.columnSTS4Text = New Global.System.Data.DataColumn("STS4Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4Text)
            Me.columnSTS5 = New Global.System.Data.DataColumn("STS5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5)
            Me.columnSTS5Text = New Global.System.Data.DataColumn("STS5Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5Text)
            Me.columnSTS6 = New Global.System.Data.DataColumn("STS6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6)
            Me.columnSTS6Text = New Global.System.Data.DataColumn("STS6Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6Text)
            Me.columnSTS7 = New Global.System.Data.DataColumn("STS7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7)
            Me.columnSTS7Text = New Global.System.Data.DataColumn("STS7Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7Text)
            Me.columnSTS8 = New Global.System.Data.DataColumn("STS8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8)
            Me.columnSTS8Text = New Global.System.Data.DataColumn("STS8Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8Text)
            Me.columnSTS9 = New Global.System.Data.DataColumn("STS9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9)
            Me.columnSTS9Text = New Global.System.Data.DataColumn("STS9Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9Text)
            Me.columnSTS10 = New Global.System.Data.DataColumn("STS10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10)
            Me.columnSTS10Text = New Global.System.Data.DataColumn("STS10Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10Text)
            Me.columnSTS11 = New Global.System.Data.DataColumn("STS11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11)
            Me.columnSTS11Text = New Global.System.Data.DataColumn("STS11Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11Text)
            Me.columnSTS12 = New Global.System.Data.DataColumn("STS12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12)
            Me.columnSTS12Text = New Global.System.Data.DataColumn("STS12Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12Text)
            Me.columnSTS13 = New Global.System.Data.DataColumn("STS13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13)
            Me.columnSTS13Text = New Global.System.Data.DataColumn("STS13Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13Text)
            Me.columnSTS14 = New Global.System.Data.DataColumn("STS14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14)
            Me.columnSTS14Text = New Global.System.Data.DataColumn("STS14Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14Text)
            Me.columnSTS15 = New Global.System.Data.DataColumn("STS15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15)
            Me.columnSTS15Text = New Global.System.Data.DataColumn("STS15Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15Text)
            Me.columnSTS16 = New Global.System.Data.DataColumn("STS16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16)
            Me.columnSTS16Text = New Global.System.Data.DataColumn("STS16Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16Text)
            Me.columnDescription3 = New Global.System.Data.DataColumn("Description3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription3)
            Me.columnPNGDrawing = New Global.System.Data.DataColumn("PNGDrawing", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPNGDrawing)
            Me.columnDocument2 = New Global.System.Data.DataColumn("Document2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument2)
            Me.columnDimension = New Global.System.Data.DataColumn("Dimension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimension)
            Me.columnFK_tblDimensioningID = New Global.System.Data.DataColumn("FK_tblDimensioningID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFK_tblDimensioningID)
            Me.columnPict_CAD_A_1 = New Global.System.Data.DataColumn("Pict_CAD_A_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_A_1)
            Me.columnPict_CAD_A_2 = New Global.System.Data.DataColumn("Pict_CAD_A_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_A_2)
            Me.columnPict_CAD_S_1 = New Global.System.Data.DataColumn("Pict_CAD_S_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_S_1)
            Me.columnPict_CAD_S_2 = New Global.System.Data.DataColumn("Pict_CAD_S_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_S_2)
            Me.columnPict_CAD_G_1 = New Global.System.Data.DataColumn("Pict_CAD_G_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_G_1)
            Me.columnPict_CAD_G_2 = New Global.System.Data.DataColumn("Pict_CAD_G_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_G_2)
            Me.columnToolDirection = New Global.System.Data.DataColumn("ToolDirection", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToolDirection)
            Me.columnKategorie = New Global.System.Data.DataColumn("Kategorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorie)
            Me.columnKategorieTyp = New Global.System.Data.DataColumn("KategorieTyp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorieTyp)
            Me.columntblKategorieID = New Global.System.Data.DataColumn("tblKategorieID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblKategorieID)
            Me.columntblDocumentID.AutoIncrement = true
            Me.columntblDocumentID.AutoIncrementSeed = -1
            Me.columntblDocumentID.AutoIncrementStep = -1
            Me.columntblDocumentID.AllowDBNull = false
            Me.columntblDocumentID.ReadOnly = true
            Me.columnDocument.MaxLength = 500
            Me.columnPath.MaxLength = 50
            Me.columnComment.MaxLength = 500
            Me.columnCategory.MaxLength = 50
            Me.columnMessage.MaxLength = 500
            Me.columnCAD_DOCNR.MaxLength = 50
            Me.columnCAD_Version.MaxLength = 50
            Me.columnAdjustment.MaxLength = 50
            Me.columnNoveltiesDate.MaxLength = 2147483647
            Me.columnKTXT.MaxLength = 50
            Me.columnPreview.MaxLength = 50
            Me.columnPreviewThumb.MaxLength = 50
            Me.columnAnimation.MaxLength = 50
            Me.columnStaticAnimation.MaxLength = 50
            Me.columnPDF.MaxLength = 50
            Me.columnPDFOrig.MaxLength = 50
            Me.columnPNGOrig.MaxLength = 50
            Me.columnDXF.MaxLength = 50
            Me.columnSTL.MaxLength = 50
            Me.columnSTEP.MaxLength = 50
            Me.columnSAT.MaxLength = 50
            Me.columnDemoUrl.MaxLength = 500
            Me.columnMNR.MaxLength = 50
            Me.columnSTSGroup.MaxLength = 50
            Me.columnSTS1.MaxLength = 50
            Me.columnSTS1Text.MaxLength = 50
            Me.columnSTS2.MaxLength = 50
            Me.columnSTS2Text.MaxLength = 50
            Me.columnSTS3.MaxLength = 50
            Me.columnSTS3Text.MaxLength = 50
            Me.columnSTS4.MaxLength = 50
            Me.columnSTS4Text.MaxLength = 50
            Me.columnSTS5.MaxLength = 50
            Me.columnSTS5Text.MaxLength = 50
            Me.columnSTS6.MaxLength = 50
            Me.columnSTS6Text.MaxLength = 50
            Me.columnSTS7.MaxLength = 50
            Me.columnSTS7Text.MaxLength = 50
            Me.columnSTS8.MaxLength = 50
            Me.columnSTS8Text.MaxLength = 50
            Me.columnSTS9.MaxLength = 50
            Me.columnSTS9Text.MaxLength = 50
            Me.columnSTS10.MaxLength = 50
            Me.columnSTS10Text.MaxLength = 50
            Me.columnSTS11.MaxLength = 50
            Me.columnSTS11Text.MaxLength = 50
            Me.columnSTS12.MaxLength = 50
            Me.columnSTS12Text.MaxLength = 50
            Me.columnSTS13.MaxLength = 50
            Me.columnSTS13Text.MaxLength = 50
            Me.columnSTS14.MaxLength = 50
            Me.columnSTS14Text.MaxLength = 50
            Me.columnSTS15.MaxLength = 50
            Me.columnSTS15Text.MaxLength = 50
            Me.columnSTS16.MaxLength = 50
            Me.columnSTS16Text.MaxLength = 50
            Me.columnDescription3.MaxLength = 500
            Me.columnPNGDrawing.MaxLength = 50
            Me.columnDocument2.MaxLength = 500
            Me.columnDimension.MaxLength = 300
            Me.columnPict_CAD_A_1.MaxLength = 50
            Me.columnPict_CAD_A_2.MaxLength = 50
            Me.columnPict_CAD_S_1.MaxLength = 50
            Me.columnPict_CAD_S_2.MaxLength = 50
            Me.columnPict_CAD_G_1.MaxLength = 50
            Me.columnPict_CAD_G_2.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewDocumentKategorieListRow() As DocumentKategorieListRow
            Return CType(Me.NewRow,DocumentKategorieListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DocumentKategorieListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DocumentKategorieListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DocumentKategorieListRowChangedEvent) Is Nothing) Then
                RaiseEvent DocumentKategorieListRowChanged(Me, New DocumentKategorieListRowChangeEvent(CType(e.Row,DocumentKategorieListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DocumentKategorieListRowChangingEvent) Is Nothing) Then
                RaiseEvent DocumentKategorieListRowChanging(Me, New DocumentKategorieListRowChangeEvent(CType(e.Row,DocumentKategorieListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DocumentKategorieListRowDeletedEvent) Is Nothing) Then
                RaiseEvent DocumentKategorieListRowDeleted(Me, New DocumentKategorieListRowChangeEvent(CType(e.Row,DocumentKategorieListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DocumentKategorieListRowDeletingEvent) Is Nothing) Then
                RaiseEvent DocumentKategorieListRowDeleting(Me, New DocumentKategorieListRowChangeEvent(CType(e.Row,DocumentKategorieListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveDocumentKategorieListRow(ByVal row As DocumentKategorieListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTool = New dsTool()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "DocumentKategorieListDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
End Namespace
