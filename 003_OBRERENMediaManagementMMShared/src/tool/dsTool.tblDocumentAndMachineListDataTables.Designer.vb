Namespace tool
Partial Public Class dsTool
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblDocumentDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblDocumentRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columntblDocumentID = New Global.System.Data.DataColumn("tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDocumentID)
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
            Me.columnCAD_Revision = New Global.System.Data.DataColumn("CAD_Revision", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAD_Revision)
            Me.columnCAD_Version = New Global.System.Data.DataColumn("CAD_Version", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAD_Version)
            Me.columnX = New Global.System.Data.DataColumn("X", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX)
            Me.columnAdjustment = New Global.System.Data.DataColumn("Adjustment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustment)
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
            Me.columnSTS17 = New Global.System.Data.DataColumn("STS17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17)
            Me.columnSTS17TEXT = New Global.System.Data.DataColumn("STS17TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17TEXT)
            Me.columnSTS18 = New Global.System.Data.DataColumn("STS18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18)
            Me.columnSTS18TEXT = New Global.System.Data.DataColumn("STS18TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18TEXT)
            Me.columnSTS19 = New Global.System.Data.DataColumn("STS19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19)
            Me.columnSTS19TEXT = New Global.System.Data.DataColumn("STS19TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19TEXT)
            Me.columnSTS20 = New Global.System.Data.DataColumn("STS20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20)
            Me.columnSTS20TEXT = New Global.System.Data.DataColumn("STS20TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20TEXT)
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
            Me.columnDimensionComment = New Global.System.Data.DataColumn("DimensionComment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimensionComment)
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
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnToolDirection = New Global.System.Data.DataColumn("ToolDirection", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToolDirection)
            Me.columnTorque = New Global.System.Data.DataColumn("Torque", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTorque)
            Me.columnSpindleSpeed = New Global.System.Data.DataColumn("SpindleSpeed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpindleSpeed)
            Me.columnDirectionOfRotation = New Global.System.Data.DataColumn("DirectionOfRotation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirectionOfRotation)
            Me.columnTransmission = New Global.System.Data.DataColumn("Transmission", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransmission)
            Me.columnPressure = New Global.System.Data.DataColumn("Pressure", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPressure)
            Me.columnGewicht = New Global.System.Data.DataColumn("Gewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewicht)
            Me.columnStandardPreis = New Global.System.Data.DataColumn("StandardPreis", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardPreis)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModifiedBy = New Global.System.Data.DataColumn("ModifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedBy)
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnPict_POD_Col = New Global.System.Data.DataColumn("Pict_POD_Col", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_POD_Col)
            Me.columnPict_POD_SW = New Global.System.Data.DataColumn("Pict_POD_SW", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_POD_SW)
            Me.columnSTEPDIN4003 = New Global.System.Data.DataColumn("STEPDIN4003", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTEPDIN4003)
            Me.columnSTS_ID = New Global.System.Data.DataColumn("STS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS_ID)
            Me.columnPlmIdentity = New Global.System.Data.DataColumn("PlmIdentity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlmIdentity)
            Me.columntblDocumentID.AutoIncrementSeed = -1
            Me.columntblDocumentID.AutoIncrementStep = -1
            Me.columntblDocumentID.AllowDBNull = false
            Me.columnDocument.Caption = "Beschreibung"
            Me.columnDocument.MaxLength = 500
            Me.columnPath.MaxLength = 50
            Me.columnComment.Caption = "Beschreibung2"
            Me.columnComment.MaxLength = 500
            Me.columnCategory.MaxLength = 50
            Me.columnMessage.MaxLength = 500
            Me.columnCAD_DOCNR.MaxLength = 50
            Me.columnCAD_Revision.DefaultValue = CType("",String)
            Me.columnCAD_Version.MaxLength = 50
            Me.columnAdjustment.MaxLength = 50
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
            Me.columnIK.DefaultValue = false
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
            Me.columnSTS17.MaxLength = 50
            Me.columnSTS17TEXT.MaxLength = 2147483647
            Me.columnSTS18.MaxLength = 50
            Me.columnSTS18TEXT.MaxLength = 2147483647
            Me.columnSTS19.MaxLength = 50
            Me.columnSTS19TEXT.MaxLength = 2147483647
            Me.columnSTS20.MaxLength = 50
            Me.columnSTS20TEXT.MaxLength = 2147483647
            Me.columnDescription3.Caption = "Beschreibung4"
            Me.columnDescription3.MaxLength = 500
            Me.columnPNGDrawing.MaxLength = 50
            Me.columnDocument2.Caption = "Beschreibung3"
            Me.columnDocument2.MaxLength = 500
            Me.columnDimension.MaxLength = 300
            Me.columnPict_CAD_A_1.MaxLength = 50
            Me.columnPict_CAD_A_2.MaxLength = 50
            Me.columnPict_CAD_S_1.MaxLength = 50
            Me.columnPict_CAD_S_2.MaxLength = 50
            Me.columnPict_CAD_G_1.MaxLength = 50
            Me.columnPict_CAD_G_2.MaxLength = 50
            Me.columnTorque.MaxLength = 10
            Me.columnSpindleSpeed.MaxLength = 10
            Me.columnTransmission.MaxLength = 10
            Me.columnPressure.MaxLength = 10
            Me.columnModifiedBy.MaxLength = 50
            Me.columnCreatedBy.MaxLength = 50
            Me.columnPict_POD_Col.MaxLength = 50
            Me.columnPict_POD_SW.MaxLength = 50
            Me.columnSTEPDIN4003.MaxLength = 50
            Me.columnPlmIdentity.Caption = "Plm Identity"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewtblDocumentRow() As tblDocumentRow
            Return CType(Me.NewRow,tblDocumentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblDocumentRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblDocumentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblDocumentRowChangedEvent) Is Nothing) Then
                RaiseEvent tblDocumentRowChanged(Me, New tblDocumentRowChangeEvent(CType(e.Row,tblDocumentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblDocumentRowChangingEvent) Is Nothing) Then
                RaiseEvent tblDocumentRowChanging(Me, New tblDocumentRowChangeEvent(CType(e.Row,tblDocumentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblDocumentRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblDocumentRowDeleted(Me, New tblDocumentRowChangeEvent(CType(e.Row,tblDocumentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblDocumentRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblDocumentRowDeleting(Me, New tblDocumentRowChangeEvent(CType(e.Row,tblDocumentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemovetblDocumentRow(ByVal row As tblDocumentRow)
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
            attribute2.FixedValue = "tblDocumentDataTable"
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class MachineListDataTable
        Inherits Global.System.Data.TypedTableBase(Of MachineListRow)
        
        Private columntblHerstellerTypID As Global.System.Data.DataColumn
        
        Private columnHersteller As Global.System.Data.DataColumn
        
        Private columnTyp As Global.System.Data.DataColumn
        
        Private columnKategorie As Global.System.Data.DataColumn
        
        Private columntblTypID As Global.System.Data.DataColumn
        
        Private columntblHerstellerID As Global.System.Data.DataColumn
        
        Private columnSpezifikation As Global.System.Data.DataColumn
        
        Private columntblKategorieID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MachineList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event MachineListRowChanging As MachineListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event MachineListRowChanged As MachineListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event MachineListRowDeleting As MachineListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event MachineListRowDeleted As MachineListRowChangeEventHandler
        
    End Class
    
End Class
End Namespace
