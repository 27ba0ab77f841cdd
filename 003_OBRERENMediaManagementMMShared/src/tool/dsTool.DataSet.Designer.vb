Option Strict Off
Option Explicit On

Namespace tool
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTool"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsTool
    
    Private tabletblDocument As tblDocumentDataTable
    
    Private tableMachineList As MachineListDataTable
    
    Private tableDocumentKategorieList As DocumentKategorieListDataTable
    
    Private tableResult_Dorveren_Katalog As Result_Dorveren_KatalogDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("tblDocument")) Is Nothing) Then
                MyBase.Tables.Add(New tblDocumentDataTable(ds.Tables("tblDocument")))
            End If
            If (Not (ds.Tables("MachineList")) Is Nothing) Then
                MyBase.Tables.Add(New MachineListDataTable(ds.Tables("MachineList")))
            End If
            If (Not (ds.Tables("DocumentKategorieList")) Is Nothing) Then
                MyBase.Tables.Add(New DocumentKategorieListDataTable(ds.Tables("DocumentKategorieList")))
            End If
            If (Not (ds.Tables("Result_Dorveren_Katalog")) Is Nothing) Then
                MyBase.Tables.Add(New Result_Dorveren_KatalogDataTable(ds.Tables("Result_Dorveren_Katalog")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblDocument() As tblDocumentDataTable
        Get
            Return Me.tabletblDocument
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MachineList() As MachineListDataTable
        Get
            Return Me.tableMachineList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DocumentKategorieList() As DocumentKategorieListDataTable
        Get
            Return Me.tableDocumentKategorieList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Result_Dorveren_Katalog() As Result_Dorveren_KatalogDataTable
        Get
            Return Me.tableResult_Dorveren_Katalog
        End Get
    End Property
    
    <Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsTool = CType(MyBase.Clone,dsTool)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("tblDocument")) Is Nothing) Then
                MyBase.Tables.Add(New tblDocumentDataTable(ds.Tables("tblDocument")))
            End If
            If (Not (ds.Tables("MachineList")) Is Nothing) Then
                MyBase.Tables.Add(New MachineListDataTable(ds.Tables("MachineList")))
            End If
            If (Not (ds.Tables("DocumentKategorieList")) Is Nothing) Then
                MyBase.Tables.Add(New DocumentKategorieListDataTable(ds.Tables("DocumentKategorieList")))
            End If
            If (Not (ds.Tables("Result_Dorveren_Katalog")) Is Nothing) Then
                MyBase.Tables.Add(New Result_Dorveren_KatalogDataTable(ds.Tables("Result_Dorveren_Katalog")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblDocument = CType(MyBase.Tables("tblDocument"),tblDocumentDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblDocument) Is Nothing) Then
                Me.tabletblDocument.InitVars
            End If
        End If
        Me.tableMachineList = CType(MyBase.Tables("MachineList"),MachineListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMachineList) Is Nothing) Then
                Me.tableMachineList.InitVars
            End If
        End If
        Me.tableDocumentKategorieList = CType(MyBase.Tables("DocumentKategorieList"),DocumentKategorieListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDocumentKategorieList) Is Nothing) Then
                Me.tableDocumentKategorieList.InitVars
            End If
        End If
        Me.tableResult_Dorveren_Katalog = CType(MyBase.Tables("Result_Dorveren_Katalog"),Result_Dorveren_KatalogDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResult_Dorveren_Katalog) Is Nothing) Then
                Me.tableResult_Dorveren_Katalog.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsTool"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsTool.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblDocument = New tblDocumentDataTable()
        MyBase.Tables.Add(Me.tabletblDocument)
        Me.tableMachineList = New MachineListDataTable()
        MyBase.Tables.Add(Me.tableMachineList)
        Me.tableDocumentKategorieList = New DocumentKategorieListDataTable()
        MyBase.Tables.Add(Me.tableDocumentKategorieList)
        Me.tableResult_Dorveren_Katalog = New Result_Dorveren_KatalogDataTable()
        MyBase.Tables.Add(Me.tableResult_Dorveren_Katalog)
    End Sub
    
    Private Function ShouldSerializetblDocument() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeMachineList() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeDocumentKategorieList() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeResult_Dorveren_Katalog() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsTool = New dsTool()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    Public Delegate Sub DocumentKategorieListRowChangeEventHandler(ByVal sender As Object, ByVal e As DocumentKategorieListRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblDocumentDataTable
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblDocument"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        Public ReadOnly Property tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property DocumentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocument
            End Get
        End Property
        
        Public ReadOnly Property PathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPath
            End Get
        End Property
        
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
            End Get
        End Property
        
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        Public ReadOnly Property MessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessage
            End Get
        End Property
        
        Public ReadOnly Property CAD_DOCNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_DOCNR
            End Get
        End Property
        
        Public ReadOnly Property CAD_RevisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_Revision
            End Get
        End Property
        
        Public ReadOnly Property CAD_VersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_Version
            End Get
        End Property
        
        Public ReadOnly Property XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX
            End Get
        End Property
        
        Public ReadOnly Property AdjustmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustment
            End Get
        End Property
        
        Public ReadOnly Property KTXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKTXT
            End Get
        End Property
        
        Public ReadOnly Property PreviewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreview
            End Get
        End Property
        
        Public ReadOnly Property PreviewThumbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviewThumb
            End Get
        End Property
        
        Public ReadOnly Property AnimationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnimation
            End Get
        End Property
        
        Public ReadOnly Property StaticAnimationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStaticAnimation
            End Get
        End Property
        
        Public ReadOnly Property PDFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDF
            End Get
        End Property
        
        Public ReadOnly Property PDFOrigColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDFOrig
            End Get
        End Property
        
        Public ReadOnly Property PNGOrigColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPNGOrig
            End Get
        End Property
        
        Public ReadOnly Property DXFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDXF
            End Get
        End Property
        
        Public ReadOnly Property STLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTL
            End Get
        End Property
        
        Public ReadOnly Property STEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTEP
            End Get
        End Property
        
        Public ReadOnly Property SATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAT
            End Get
        End Property
        
        Public ReadOnly Property IKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIK
            End Get
        End Property
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        Public ReadOnly Property EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnabled
            End Get
        End Property
        
        Public ReadOnly Property STSGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTSGroup
            End Get
        End Property
        
        Public ReadOnly Property STS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1
            End Get
        End Property
        
        Public ReadOnly Property STS1TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1Text
            End Get
        End Property
        
        Public ReadOnly Property STS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2
            End Get
        End Property
        
        Public ReadOnly Property STS2TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2Text
            End Get
        End Property
        
        Public ReadOnly Property STS3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3
            End Get
        End Property
        
        Public ReadOnly Property STS3TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3Text
            End Get
        End Property
        
        Public ReadOnly Property STS4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4
            End Get
        End Property
        
        Public ReadOnly Property STS4TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4Text
            End Get
        End Property
        
        Public ReadOnly Property STS5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5
            End Get
        End Property
        
        Public ReadOnly Property STS5TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5Text
            End Get
        End Property
        
        Public ReadOnly Property STS6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6
            End Get
        End Property
        
        Public ReadOnly Property STS6TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6Text
            End Get
        End Property
        
        Public ReadOnly Property STS7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7
            End Get
        End Property
        
        Public ReadOnly Property STS7TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7Text
            End Get
        End Property
        
        Public ReadOnly Property STS8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8
            End Get
        End Property
        
        Public ReadOnly Property STS8TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8Text
            End Get
        End Property
        
        Public ReadOnly Property STS9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9
            End Get
        End Property
        
        Public ReadOnly Property STS9TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9Text
            End Get
        End Property
        
        Public ReadOnly Property STS10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10
            End Get
        End Property
        
        Public ReadOnly Property STS10TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10Text
            End Get
        End Property
        
        Public ReadOnly Property STS11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11
            End Get
        End Property
        
        Public ReadOnly Property STS11TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11Text
            End Get
        End Property
        
        Public ReadOnly Property STS12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12
            End Get
        End Property
        
        Public ReadOnly Property STS12TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12Text
            End Get
        End Property
        
        Public ReadOnly Property STS13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13
            End Get
        End Property
        
        Public ReadOnly Property STS13TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13Text
            End Get
        End Property
        
        Public ReadOnly Property STS14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14
            End Get
        End Property
        
        Public ReadOnly Property STS14TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14Text
            End Get
        End Property
        
        Public ReadOnly Property STS15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15
            End Get
        End Property
        
        Public ReadOnly Property STS15TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15Text
            End Get
        End Property
        
        Public ReadOnly Property STS16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16
            End Get
        End Property
        
        Public ReadOnly Property STS16TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16Text
            End Get
        End Property
        
        Public ReadOnly Property STS17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS17
            End Get
        End Property
        
        Public ReadOnly Property STS17TEXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS17TEXT
            End Get
        End Property
        
        Public ReadOnly Property STS18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18
            End Get
        End Property
        
        Public ReadOnly Property STS18TEXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18TEXT
            End Get
        End Property
        
        Public ReadOnly Property STS19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19
            End Get
        End Property
        
        Public ReadOnly Property STS19TEXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19TEXT
            End Get
        End Property
        
        Public ReadOnly Property STS20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20
            End Get
        End Property
        
        Public ReadOnly Property STS20TEXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20TEXT
            End Get
        End Property
        
        Public ReadOnly Property Description3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription3
            End Get
        End Property
        
        Public ReadOnly Property PNGDrawingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPNGDrawing
            End Get
        End Property
        
        Public ReadOnly Property Document2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocument2
            End Get
        End Property
        
        Public ReadOnly Property DimensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimension
            End Get
        End Property
        
        Public ReadOnly Property FK_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK_tblDimensioningID
            End Get
        End Property
        
        Public ReadOnly Property DimensionCommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimensionComment
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_A_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_A_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_A_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_A_2
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_S_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_S_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_S_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_S_2
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_G_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_G_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_G_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_G_2
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property ToolDirectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToolDirection
            End Get
        End Property
        
        Public ReadOnly Property TorqueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTorque
            End Get
        End Property
        
        Public ReadOnly Property SpindleSpeedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpindleSpeed
            End Get
        End Property
        
        Public ReadOnly Property DirectionOfRotationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDirectionOfRotation
            End Get
        End Property
        
        Public ReadOnly Property TransmissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransmission
            End Get
        End Property
        
        Public ReadOnly Property PressureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPressure
            End Get
        End Property
        
        Public ReadOnly Property GewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGewicht
            End Get
        End Property
        
        Public ReadOnly Property StandardPreisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStandardPreis
            End Get
        End Property
        
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property
        
        Public ReadOnly Property CreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated
            End Get
        End Property
        
        Public ReadOnly Property ModifiedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedBy
            End Get
        End Property
        
        Public ReadOnly Property CreatedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedBy
            End Get
        End Property
        
        Public ReadOnly Property Pict_POD_ColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_POD_Col
            End Get
        End Property
        
        Public ReadOnly Property Pict_POD_SWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_POD_SW
            End Get
        End Property
        
        Public ReadOnly Property STEPDIN4003Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTEPDIN4003
            End Get
        End Property
        
        Public ReadOnly Property STS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS_ID
            End Get
        End Property
        
        Public ReadOnly Property PlmIdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlmIdentity
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblDocumentRow
            Get
                Return CType(Me.Rows(index),tblDocumentRow)
            End Get
        End Property
        
        Public Event tblDocumentRowChanging As tblDocumentRowChangeEventHandler
        
        Public Event tblDocumentRowChanged As tblDocumentRowChangeEventHandler
        
        Public Event tblDocumentRowDeleting As tblDocumentRowChangeEventHandler
        
        Public Event tblDocumentRowDeleted As tblDocumentRowChangeEventHandler
        
        Public Sub AddtblDocumentRow(ByVal row As tblDocumentRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
    Partial Public Class MachineListDataTable
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        Public ReadOnly Property tblHerstellerTypIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblHerstellerTypID
            End Get
        End Property
        
        Public ReadOnly Property HerstellerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHersteller
            End Get
        End Property
        
        Public ReadOnly Property TypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTyp
            End Get
        End Property
        
        Public ReadOnly Property KategorieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKategorie
            End Get
        End Property
        
        Public ReadOnly Property tblTypIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblTypID
            End Get
        End Property
        
        Public ReadOnly Property tblHerstellerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblHerstellerID
            End Get
        End Property
        
        Public ReadOnly Property SpezifikationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpezifikation
            End Get
        End Property
        
        Public ReadOnly Property tblKategorieIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblKategorieID
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As MachineListRow
            Get
                Return CType(Me.Rows(index),MachineListRow)
            End Get
        End Property
        
        Public Overloads Sub AddMachineListRow(ByVal row As MachineListRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddMachineListRow(ByVal tblHerstellerTypID As Integer, ByVal Hersteller As String, ByVal Typ As String, ByVal Kategorie As String, ByVal tblTypID As Integer, ByVal tblHerstellerID As Integer, ByVal Spezifikation As String, ByVal tblKategorieID As Integer) As MachineListRow
            Dim rowMachineListRow As MachineListRow = CType(Me.NewRow,MachineListRow)
            Dim columnValuesArray() As Object = New Object() {tblHerstellerTypID, Hersteller, Typ, Kategorie, tblTypID, tblHerstellerID, Spezifikation, tblKategorieID}
            rowMachineListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMachineListRow)
            Return rowMachineListRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MachineListDataTable = CType(MyBase.Clone,MachineListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MachineListDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblHerstellerTypID = MyBase.Columns("tblHerstellerTypID")
            Me.columnHersteller = MyBase.Columns("Hersteller")
            Me.columnTyp = MyBase.Columns("Typ")
            Me.columnKategorie = MyBase.Columns("Kategorie")
            Me.columntblTypID = MyBase.Columns("tblTypID")
            Me.columntblHerstellerID = MyBase.Columns("tblHerstellerID")
            Me.columnSpezifikation = MyBase.Columns("Spezifikation")
            Me.columntblKategorieID = MyBase.Columns("tblKategorieID")
        End Sub
        
        Private Sub InitClass()
            Me.columntblHerstellerTypID = New Global.System.Data.DataColumn("tblHerstellerTypID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblHerstellerTypID)
            Me.columnHersteller = New Global.System.Data.DataColumn("Hersteller", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHersteller)
            Me.columnTyp = New Global.System.Data.DataColumn("Typ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTyp)
            Me.columnKategorie = New Global.System.Data.DataColumn("Kategorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorie)
            Me.columntblTypID = New Global.System.Data.DataColumn("tblTypID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblTypID)
            Me.columntblHerstellerID = New Global.System.Data.DataColumn("tblHerstellerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblHerstellerID)
            Me.columnSpezifikation = New Global.System.Data.DataColumn("Spezifikation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpezifikation)
            Me.columntblKategorieID = New Global.System.Data.DataColumn("tblKategorieID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblKategorieID)
        End Sub
        
        Public Function NewMachineListRow() As MachineListRow
            Return CType(Me.NewRow,MachineListRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MachineListRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MachineListRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MachineListRowChangedEvent) Is Nothing) Then
                RaiseEvent MachineListRowChanged(Me, New MachineListRowChangeEvent(CType(e.Row,MachineListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MachineListRowChangingEvent) Is Nothing) Then
                RaiseEvent MachineListRowChanging(Me, New MachineListRowChangeEvent(CType(e.Row,MachineListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MachineListRowDeletedEvent) Is Nothing) Then
                RaiseEvent MachineListRowDeleted(Me, New MachineListRowChangeEvent(CType(e.Row,MachineListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MachineListRowDeletingEvent) Is Nothing) Then
                RaiseEvent MachineListRowDeleting(Me, New MachineListRowChangeEvent(CType(e.Row,MachineListRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveMachineListRow(ByVal row As MachineListRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "MachineListDataTable"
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
    Partial Public Class DocumentKategorieListDataTable
        
        Private columntblDocumentID As Global.System.Data.DataColumn
        
        Private columnFK_tblSTSAllocationID As Global.System.Data.DataColumn
        
        Private columnDocument As Global.System.Data.DataColumn
        
        Private columnPath As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnMessage As Global.System.Data.DataColumn
        
        Private columnCAD_DOCNR As Global.System.Data.DataColumn
        
        Private columnCAD_Version As Global.System.Data.DataColumn
        
        Private columnX As Global.System.Data.DataColumn
        
        Private columnAdjustment As Global.System.Data.DataColumn
        
        Private columnNovelties As Global.System.Data.DataColumn
        
        Private columnNoveltiesDate As Global.System.Data.DataColumn
        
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
        
        Private columnDemoUrl As Global.System.Data.DataColumn
        
        Private columnMasterKey_ As Global.System.Data.DataColumn
        
        Private columnOrientation As Global.System.Data.DataColumn
        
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
        
        Private columnDescription3 As Global.System.Data.DataColumn
        
        Private columnPNGDrawing As Global.System.Data.DataColumn
        
        Private columnDocument2 As Global.System.Data.DataColumn
        
        Private columnDimension As Global.System.Data.DataColumn
        
        Private columnFK_tblDimensioningID As Global.System.Data.DataColumn
        
        Private columnPict_CAD_A_1 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_A_2 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_S_1 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_S_2 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_G_1 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_G_2 As Global.System.Data.DataColumn
        
        Private columnToolDirection As Global.System.Data.DataColumn
        
        Private columnKategorie As Global.System.Data.DataColumn
        
        Private columnKategorieTyp As Global.System.Data.DataColumn
        
        Private columntblKategorieID As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "DocumentKategorieList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        Public ReadOnly Property tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property FK_tblSTSAllocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK_tblSTSAllocationID
            End Get
        End Property
        
        Public ReadOnly Property DocumentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocument
            End Get
        End Property
        
        Public ReadOnly Property PathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPath
            End Get
        End Property
        
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
            End Get
        End Property
        
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        Public ReadOnly Property MessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessage
            End Get
        End Property
        
        Public ReadOnly Property CAD_DOCNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_DOCNR
            End Get
        End Property
        
        Public ReadOnly Property CAD_VersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_Version
            End Get
        End Property
        
        Public ReadOnly Property XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX
            End Get
        End Property
        
        Public ReadOnly Property AdjustmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustment
            End Get
        End Property
        
        Public ReadOnly Property NoveltiesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNovelties
            End Get
        End Property
        
        Public ReadOnly Property NoveltiesDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoveltiesDate
            End Get
        End Property
        
        Public ReadOnly Property KTXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKTXT
            End Get
        End Property
        
        Public ReadOnly Property PreviewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreview
            End Get
        End Property
        
        Public ReadOnly Property PreviewThumbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviewThumb
            End Get
        End Property
        
        Public ReadOnly Property AnimationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnimation
            End Get
        End Property
        
        Public ReadOnly Property StaticAnimationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStaticAnimation
            End Get
        End Property
        
        Public ReadOnly Property PDFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDF
            End Get
        End Property
        
        Public ReadOnly Property PDFOrigColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDFOrig
            End Get
        End Property
        
        Public ReadOnly Property PNGOrigColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPNGOrig
            End Get
        End Property
        
        Public ReadOnly Property DXFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDXF
            End Get
        End Property
        
        Public ReadOnly Property STLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTL
            End Get
        End Property
        
        Public ReadOnly Property STEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTEP
            End Get
        End Property
        
        Public ReadOnly Property SATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAT
            End Get
        End Property
        
        Public ReadOnly Property IKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIK
            End Get
        End Property
        
        Public ReadOnly Property DemoUrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDemoUrl
            End Get
        End Property
        
        Public ReadOnly Property MasterKey_Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMasterKey_
            End Get
        End Property
        
        Public ReadOnly Property OrientationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrientation
            End Get
        End Property
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        Public ReadOnly Property EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnabled
            End Get
        End Property
        
        Public ReadOnly Property STSGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTSGroup
            End Get
        End Property
        
        Public ReadOnly Property STS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1
            End Get
        End Property
        
        Public ReadOnly Property STS1TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1Text
            End Get
        End Property
        
        Public ReadOnly Property STS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2
            End Get
        End Property
        
        Public ReadOnly Property STS2TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2Text
            End Get
        End Property
        
        Public ReadOnly Property STS3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3
            End Get
        End Property
        
        Public ReadOnly Property STS3TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3Text
            End Get
        End Property
        
        Public ReadOnly Property STS4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4
            End Get
        End Property
        
        Public ReadOnly Property STS4TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4Text
            End Get
        End Property
        
        Public ReadOnly Property STS5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5
            End Get
        End Property
        
        Public ReadOnly Property STS5TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5Text
            End Get
        End Property
        
        Public ReadOnly Property STS6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6
            End Get
        End Property
        
        Public ReadOnly Property STS6TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6Text
            End Get
        End Property
        
        Public ReadOnly Property STS7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7
            End Get
        End Property
        
        Public ReadOnly Property STS7TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7Text
            End Get
        End Property
        
        Public ReadOnly Property STS8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8
            End Get
        End Property
        
        Public ReadOnly Property STS8TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8Text
            End Get
        End Property
        
        Public ReadOnly Property STS9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9
            End Get
        End Property
        
        Public ReadOnly Property STS9TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9Text
            End Get
        End Property
        
        Public ReadOnly Property STS10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10
            End Get
        End Property
        
        Public ReadOnly Property STS10TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10Text
            End Get
        End Property
        
        Public ReadOnly Property STS11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11
            End Get
        End Property
        
        Public ReadOnly Property STS11TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11Text
            End Get
        End Property
        
        Public ReadOnly Property STS12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12
            End Get
        End Property
        
        Public ReadOnly Property STS12TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12Text
            End Get
        End Property
        
        Public ReadOnly Property STS13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13
            End Get
        End Property
        
        Public ReadOnly Property STS13TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13Text
            End Get
        End Property
        
        Public ReadOnly Property STS14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14
            End Get
        End Property
        
        Public ReadOnly Property STS14TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14Text
            End Get
        End Property
        
        Public ReadOnly Property STS15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15
            End Get
        End Property
        
        Public ReadOnly Property STS15TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15Text
            End Get
        End Property
        
        Public ReadOnly Property STS16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16
            End Get
        End Property
        
        Public ReadOnly Property STS16TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16Text
            End Get
        End Property
        
        Public ReadOnly Property Description3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription3
            End Get
        End Property
        
        Public ReadOnly Property PNGDrawingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPNGDrawing
            End Get
        End Property
        
        Public ReadOnly Property Document2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocument2
            End Get
        End Property
        
        Public ReadOnly Property DimensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimension
            End Get
        End Property
        
        Public ReadOnly Property FK_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK_tblDimensioningID
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_A_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_A_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_A_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_A_2
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_S_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_S_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_S_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_S_2
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_G_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_G_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_G_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_G_2
            End Get
        End Property
        
        Public ReadOnly Property ToolDirectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToolDirection
            End Get
        End Property
        
        Public ReadOnly Property KategorieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKategorie
            End Get
        End Property
        
        Public ReadOnly Property KategorieTypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKategorieTyp
            End Get
        End Property
        
        Public ReadOnly Property tblKategorieIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblKategorieID
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As DocumentKategorieListRow
            Get
                Return CType(Me.Rows(index),DocumentKategorieListRow)
            End Get
        End Property
        
        Public Event DocumentKategorieListRowChanging As DocumentKategorieListRowChangeEventHandler
        
        Public Event DocumentKategorieListRowChanged As DocumentKategorieListRowChangeEventHandler
        
        Public Event DocumentKategorieListRowDeleting As DocumentKategorieListRowChangeEventHandler
        
        Public Event DocumentKategorieListRowDeleted As DocumentKategorieListRowChangeEventHandler
        
        Public Overloads Sub AddDocumentKategorieListRow(ByVal row As DocumentKategorieListRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddDocumentKategorieListRow(ByVal tblDocumentID As Integer, ByVal FK_tblSTSAllocationID As Integer, ByVal Document As String, ByVal Path As String, ByVal Comment As String, ByVal Category As String, ByVal Message As String, ByVal CAD_DOCNR As String, ByVal CAD_Version As String, ByVal X As Double, ByVal Adjustment As String, ByVal Novelties As Boolean, ByVal NoveltiesDate As String, ByVal KTXT As String, ByVal Preview As String, ByVal PreviewThumb As String, ByVal Animation As String, ByVal StaticAnimation As String, ByVal PDF As String, ByVal PDFOrig As String, ByVal PNGOrig As String, ByVal DXF As String, ByVal STL As String, ByVal _STEP As String, ByVal SAT As String, ByVal IK As Boolean, ByVal DemoUrl As String, ByVal MasterKey_ As Integer, ByVal Orientation As Integer, ByVal MNR As String, ByVal Enabled As Boolean, ByVal STSGroup As String, ByVal STS1 As String, ByVal STS1Text As String, ByVal STS2 As String, ByVal STS2Text As String, ByVal STS3 As String, ByVal STS3Text As String, ByVal STS4 As String, ByVal STS4Text As String, ByVal STS5 As String, ByVal STS5Text As String, ByVal STS6 As String, ByVal STS6Text As String, ByVal STS7 As String, ByVal STS7Text As String, ByVal STS8 As String, ByVal STS8Text As String, ByVal STS9 As String, ByVal STS9Text As String, ByVal STS10 As String, ByVal STS10Text As String, ByVal STS11 As String, ByVal STS11Text As String, ByVal STS12 As String, ByVal STS12Text As String, ByVal STS13 As String, ByVal STS13Text As String, ByVal STS14 As String, ByVal STS14Text As String, ByVal STS15 As String, ByVal STS15Text As String, ByVal STS16 As String, ByVal STS16Text As String, ByVal Description3 As String, ByVal PNGDrawing As String, ByVal Document2 As String, ByVal Dimension As String, ByVal FK_tblDimensioningID As Integer, ByVal Pict_CAD_A_1 As String, ByVal Pict_CAD_A_2 As String, ByVal Pict_CAD_S_1 As String, ByVal Pict_CAD_S_2 As String, ByVal Pict_CAD_G_1 As String, ByVal Pict_CAD_G_2 As String, ByVal ToolDirection As Integer, ByVal Kategorie As String, ByVal KategorieTyp As String, ByVal tblKategorieID As String) As DocumentKategorieListRow
            Dim rowDocumentKategorieListRow As DocumentKategorieListRow = CType(Me.NewRow,DocumentKategorieListRow)
            Dim columnValuesArray() As Object = New Object() {tblDocumentID, FK_tblSTSAllocationID, Document, Path, Comment, Category, Message, CAD_DOCNR, CAD_Version, X, Adjustment, Novelties, NoveltiesDate, KTXT, Preview, PreviewThumb, Animation, StaticAnimation, PDF, PDFOrig, PNGOrig, DXF, STL, _STEP, SAT, IK, DemoUrl, MasterKey_, Orientation, MNR, Enabled, STSGroup, STS1, STS1Text, STS2, STS2Text, STS3, STS3Text, STS4, STS4Text, STS5, STS5Text, STS6, STS6Text, STS7, STS7Text, STS8, STS8Text, STS9, STS9Text, STS10, STS10Text, STS11, STS11Text, STS12, STS12Text, STS13, STS13Text, STS14, STS14Text, STS15, STS15Text, STS16, STS16Text, Description3, PNGDrawing, Document2, Dimension, FK_tblDimensioningID, Pict_CAD_A_1, Pict_CAD_A_2, Pict_CAD_S_1, Pict_CAD_S_2, Pict_CAD_G_1, Pict_CAD_G_2, ToolDirection, Kategorie, KategorieTyp, tblKategorieID}
            rowDocumentKategorieListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDocumentKategorieListRow)
            Return rowDocumentKategorieListRow
        End Function
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Result_Dorveren_KatalogDataTable
        
        Private columntblDocumentID As Global.System.Data.DataColumn
        
        Private columnMNR_Katalog As Global.System.Data.DataColumn
        
        Private columnMNR_DORVEREN As Global.System.Data.DataColumn
        
        Private columnKTXT_Katalog As Global.System.Data.DataColumn
        
        Private columnKTXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTSGroup_Katalog As Global.System.Data.DataColumn
        
        Private columnSTSGroup_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS1_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS1_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS1TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS1TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS2_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS2_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS2TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS2TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS3_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS3_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS3TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS3TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS4_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS4_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS4TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS4TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS5_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS5_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS5TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS5TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS6_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS6_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS6TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS6TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS7_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS7_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS7TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS7TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS8_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS8_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS8TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS8TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS9_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS9_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS9TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS9TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS10_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS10_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS10TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS10TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS11_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS11_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS11TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS11TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS12_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS12_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS12TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS12TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS13_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS13_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS13TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS13TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS14_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS14_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS14TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS14TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS15_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS15_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS15TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS15TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS16_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS16_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS16TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS16TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS17_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS17_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS17TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS17TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS18_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS18_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS18TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS18TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS19_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS19_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS19TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS19TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS20_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS20_DORVEREN As Global.System.Data.DataColumn
        
        Private columnSTS20TEXT_Katalog As Global.System.Data.DataColumn
        
        Private columnSTS20TEXT_DORVEREN As Global.System.Data.DataColumn
        
        Private columnGewicht_Katalog As Global.System.Data.DataColumn
        
        Private columnGewicht_DORVEREN As Global.System.Data.DataColumn
        
        Private columnStandardPreis_Katalog As Global.System.Data.DataColumn
        
        Private columnStandardPreis_DORVEREN As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Result_Dorveren_Katalog"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        Public ReadOnly Property tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property MNR_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR_Katalog
            End Get
        End Property
        
        Public ReadOnly Property MNR_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property KTXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKTXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property KTXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKTXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STSGroup_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTSGroup_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STSGroup_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTSGroup_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS1_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS1_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS1TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS1TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS2_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS2_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS2TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS2TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS3_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS3_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS3TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS3TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS4_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS4_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS4TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS4TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS5_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS5_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS5TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS5TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS6_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS6_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS6TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS6TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS7_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS7_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS7TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS7TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS8_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS8_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS8TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS8TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS9_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS9_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS9TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS9TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS10_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS10_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS10TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS10TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS11_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS11_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS11TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS11TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS12_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS12_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS12TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS12TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS13_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS13_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS13TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS13TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS14_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS14_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS14TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS14TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS15_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS15_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS15TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS15TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS16_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS16_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS16TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS16TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS17_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS17_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS17_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS17_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS17TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS17TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS17TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS17TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS18_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS18_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS18TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS18TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS19_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS19_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS19TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS19TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS20_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS20_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property STS20TEXT_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20TEXT_Katalog
            End Get
        End Property
        
        Public ReadOnly Property STS20TEXT_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20TEXT_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property Gewicht_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGewicht_Katalog
            End Get
        End Property
        
        Public ReadOnly Property Gewicht_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGewicht_DORVEREN
            End Get
        End Property
        
        Public ReadOnly Property StandardPreis_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStandardPreis_Katalog
            End Get
        End Property
        
        Public ReadOnly Property StandardPreis_DORVERENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStandardPreis_DORVEREN
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As Result_Dorveren_KatalogRow
            Get
                Return CType(Me.Rows(index),Result_Dorveren_KatalogRow)
            End Get
        End Property
        
        Public Event Result_Dorveren_KatalogRowChanging As Result_Dorveren_KatalogRowChangeEventHandler
        
        Public Event Result_Dorveren_KatalogRowChanged As Result_Dorveren_KatalogRowChangeEventHandler
        
        Public Event Result_Dorveren_KatalogRowDeleting As Result_Dorveren_KatalogRowChangeEventHandler
        
        Public Event Result_Dorveren_KatalogRowDeleted As Result_Dorveren_KatalogRowChangeEventHandler
        
        Public Overloads Sub AddResult_Dorveren_KatalogRow(ByVal row As Result_Dorveren_KatalogRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddResult_Dorveren_KatalogRow(ByVal tblDocumentID As String, ByVal MNR_Katalog As String, ByVal MNR_DORVEREN As String, ByVal KTXT_Katalog As String, ByVal KTXT_DORVEREN As String, ByVal STSGroup_Katalog As String, ByVal STSGroup_DORVEREN As String, ByVal STS1_Katalog As String, ByVal STS1_DORVEREN As String, ByVal STS1TEXT_Katalog As String, ByVal STS1TEXT_DORVEREN As String, ByVal STS2_Katalog As String, ByVal STS2_DORVEREN As String, ByVal STS2TEXT_Katalog As String, ByVal STS2TEXT_DORVEREN As String, ByVal STS3_Katalog As String, ByVal STS3_DORVEREN As String, ByVal STS3TEXT_Katalog As String, ByVal STS3TEXT_DORVEREN As String, ByVal STS4_Katalog As String, ByVal STS4_DORVEREN As String, ByVal STS4TEXT_Katalog As String, ByVal STS4TEXT_DORVEREN As String, ByVal STS5_Katalog As String, ByVal STS5_DORVEREN As String, ByVal STS5TEXT_Katalog As String, ByVal STS5TEXT_DORVEREN As String, ByVal STS6_Katalog As String, ByVal STS6_DORVEREN As String, ByVal STS6TEXT_Katalog As String, ByVal STS6TEXT_DORVEREN As String, ByVal STS7_Katalog As String, ByVal STS7_DORVEREN As String, ByVal STS7TEXT_Katalog As String, ByVal STS7TEXT_DORVEREN As String, ByVal STS8_Katalog As String, ByVal STS8_DORVEREN As String, ByVal STS8TEXT_Katalog As String, ByVal STS8TEXT_DORVEREN As String, ByVal STS9_Katalog As String, ByVal STS9_DORVEREN As String, ByVal STS9TEXT_Katalog As String, ByVal STS9TEXT_DORVEREN As String, ByVal STS10_Katalog As String, ByVal STS10_DORVEREN As String, ByVal STS10TEXT_Katalog As String, ByVal STS10TEXT_DORVEREN As String, ByVal STS11_Katalog As String, ByVal STS11_DORVEREN As String, ByVal STS11TEXT_Katalog As String, ByVal STS11TEXT_DORVEREN As String, ByVal STS12_Katalog As String, ByVal STS12_DORVEREN As String, ByVal STS12TEXT_Katalog As String, ByVal STS12TEXT_DORVEREN As String, ByVal STS13_Katalog As String, ByVal STS13_DORVEREN As String, ByVal STS13TEXT_Katalog As String, ByVal STS13TEXT_DORVEREN As String, ByVal STS14_Katalog As String, ByVal STS14_DORVEREN As String, ByVal STS14TEXT_Katalog As String, ByVal STS14TEXT_DORVEREN As String, ByVal STS15_Katalog As String, ByVal STS15_DORVEREN As String, ByVal STS15TEXT_Katalog As String, ByVal STS15TEXT_DORVEREN As String, ByVal STS16_Katalog As String, ByVal STS16_DORVEREN As String, ByVal STS16TEXT_Katalog As String, ByVal STS16TEXT_DORVEREN As String, ByVal STS17_Katalog As String, ByVal STS17_DORVEREN As String, ByVal STS17TEXT_Katalog As String, ByVal STS17TEXT_DORVEREN As String, ByVal STS18_Katalog As String, ByVal STS18_DORVEREN As String, ByVal STS18TEXT_Katalog As String, ByVal STS18TEXT_DORVEREN As String, ByVal STS19_Katalog As String, ByVal STS19_DORVEREN As String, ByVal STS19TEXT_Katalog As String, ByVal STS19TEXT_DORVEREN As String, ByVal STS20_Katalog As String, ByVal STS20_DORVEREN As String, ByVal STS20TEXT_Katalog As String, ByVal STS20TEXT_DORVEREN As String, ByVal Gewicht_Katalog As Double, ByVal Gewicht_DORVEREN As String, ByVal StandardPreis_Katalog As Double, ByVal StandardPreis_DORVEREN As String) As Result_Dorveren_KatalogRow
            Dim rowResult_Dorveren_KatalogRow As Result_Dorveren_KatalogRow = CType(Me.NewRow,Result_Dorveren_KatalogRow)
            Dim columnValuesArray() As Object = New Object() {tblDocumentID, MNR_Katalog, MNR_DORVEREN, KTXT_Katalog, KTXT_DORVEREN, STSGroup_Katalog, STSGroup_DORVEREN, STS1_Katalog, STS1_DORVEREN, STS1TEXT_Katalog, STS1TEXT_DORVEREN, STS2_Katalog, STS2_DORVEREN, STS2TEXT_Katalog, STS2TEXT_DORVEREN, STS3_Katalog, STS3_DORVEREN, STS3TEXT_Katalog, STS3TEXT_DORVEREN, STS4_Katalog, STS4_DORVEREN, STS4TEXT_Katalog, STS4TEXT_DORVEREN, STS5_Katalog, STS5_DORVEREN, STS5TEXT_Katalog, STS5TEXT_DORVEREN, STS6_Katalog, STS6_DORVEREN, STS6TEXT_Katalog, STS6TEXT_DORVEREN, STS7_Katalog, STS7_DORVEREN, STS7TEXT_Katalog, STS7TEXT_DORVEREN, STS8_Katalog, STS8_DORVEREN, STS8TEXT_Katalog, STS8TEXT_DORVEREN, STS9_Katalog, STS9_DORVEREN, STS9TEXT_Katalog, STS9TEXT_DORVEREN, STS10_Katalog, STS10_DORVEREN, STS10TEXT_Katalog, STS10TEXT_DORVEREN, STS11_Katalog, STS11_DORVEREN, STS11TEXT_Katalog, STS11TEXT_DORVEREN, STS12_Katalog, STS12_DORVEREN, STS12TEXT_Katalog, STS12TEXT_DORVEREN, STS13_Katalog, STS13_DORVEREN, STS13TEXT_Katalog, STS13TEXT_DORVEREN, STS14_Katalog, STS14_DORVEREN, STS14TEXT_Katalog, STS14TEXT_DORVEREN, STS15_Katalog, STS15_DORVEREN, STS15TEXT_Katalog, STS15TEXT_DORVEREN, STS16_Katalog, STS16_DORVEREN, STS16TEXT_Katalog, STS16TEXT_DORVEREN, STS17_Katalog, STS17_DORVEREN, STS17TEXT_Katalog, STS17TEXT_DORVEREN, STS18_Katalog, STS18_DORVEREN, STS18TEXT_Katalog, STS18TEXT_DORVEREN, STS19_Katalog, STS19_DORVEREN, STS19TEXT_Katalog, STS19TEXT_DORVEREN, STS20_Katalog, STS20_DORVEREN, STS20TEXT_Katalog, STS20TEXT_DORVEREN, Gewicht_Katalog, Gewicht_DORVEREN, StandardPreis_Katalog, StandardPreis_DORVEREN}
            rowResult_Dorveren_KatalogRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowResult_Dorveren_KatalogRow)
            Return rowResult_Dorveren_KatalogRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Result_Dorveren_KatalogDataTable = CType(MyBase.Clone,Result_Dorveren_KatalogDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Result_Dorveren_KatalogDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblDocumentID = MyBase.Columns("tblDocumentID")
            Me.columnMNR_Katalog = MyBase.Columns("MNR_Katalog")
            Me.columnMNR_DORVEREN = MyBase.Columns("MNR_DORVEREN")
            Me.columnKTXT_Katalog = MyBase.Columns("KTXT_Katalog")
            Me.columnKTXT_DORVEREN = MyBase.Columns("KTXT_DORVEREN")
            Me.columnSTSGroup_Katalog = MyBase.Columns("STSGroup_Katalog")
            Me.columnSTSGroup_DORVEREN = MyBase.Columns("STSGroup_DORVEREN")
            Me.columnSTS1_Katalog = MyBase.Columns("STS1_Katalog")
            Me.columnSTS1_DORVEREN = MyBase.Columns("STS1_DORVEREN")
            Me.columnSTS1TEXT_Katalog = MyBase.Columns("STS1TEXT_Katalog")
            Me.columnSTS1TEXT_DORVEREN = MyBase.Columns("STS1TEXT_DORVEREN")
            Me.columnSTS2_Katalog = MyBase.Columns("STS2_Katalog")
            Me.columnSTS2_DORVEREN = MyBase.Columns("STS2_DORVEREN")
            Me.columnSTS2TEXT_Katalog = MyBase.Columns("STS2TEXT_Katalog")
            Me.columnSTS2TEXT_DORVEREN = MyBase.Columns("STS2TEXT_DORVEREN")
            Me.columnSTS3_Katalog = MyBase.Columns("STS3_Katalog")
            Me.columnSTS3_DORVEREN = MyBase.Columns("STS3_DORVEREN")
            Me.columnSTS3TEXT_Katalog = MyBase.Columns("STS3TEXT_Katalog")
            Me.columnSTS3TEXT_DORVEREN = MyBase.Columns("STS3TEXT_DORVEREN")
            Me.columnSTS4_Katalog = MyBase.Columns("STS4_Katalog")
            Me.columnSTS4_DORVEREN = MyBase.Columns("STS4_DORVEREN")
            Me.columnSTS4TEXT_Katalog = MyBase.Columns("STS4TEXT_Katalog")
            Me.columnSTS4TEXT_DORVEREN = MyBase.Columns("STS4TEXT_DORVEREN")
            Me.columnSTS5_Katalog = MyBase.Columns("STS5_Katalog")
            Me.columnSTS5_DORVEREN = MyBase.Columns("STS5_DORVEREN")
            Me.columnSTS5TEXT_Katalog = MyBase.Columns("STS5TEXT_Katalog")
            Me.columnSTS5TEXT_DORVEREN = MyBase.Columns("STS5TEXT_DORVEREN")
            Me.columnSTS6_Katalog = MyBase.Columns("STS6_Katalog")
            Me.columnSTS6_DORVEREN = MyBase.Columns("STS6_DORVEREN")
            Me.columnSTS6TEXT_Katalog = MyBase.Columns("STS6TEXT_Katalog")
            Me.columnSTS6TEXT_DORVEREN = MyBase.Columns("STS6TEXT_DORVEREN")
            Me.columnSTS7_Katalog = MyBase.Columns("STS7_Katalog")
            Me.columnSTS7_DORVEREN = MyBase.Columns("STS7_DORVEREN")
            Me.columnSTS7TEXT_Katalog = MyBase.Columns("STS7TEXT_Katalog")
            Me.columnSTS7TEXT_DORVEREN = MyBase.Columns("STS7TEXT_DORVEREN")
            Me.columnSTS8_Katalog = MyBase.Columns("STS8_Katalog")
            Me.columnSTS8_DORVEREN = MyBase.Columns("STS8_DORVEREN")
            Me.columnSTS8TEXT_Katalog = MyBase.Columns("STS8TEXT_Katalog")
            Me.columnSTS8TEXT_DORVEREN = MyBase.Columns("STS8TEXT_DORVEREN")
            Me.columnSTS9_Katalog = MyBase.Columns("STS9_Katalog")
            Me.columnSTS9_DORVEREN = MyBase.Columns("STS9_DORVEREN")
            Me.columnSTS9TEXT_Katalog = MyBase.Columns("STS9TEXT_Katalog")
            Me.columnSTS9TEXT_DORVEREN = MyBase.Columns("STS9TEXT_DORVEREN")
            Me.columnSTS10_Katalog = MyBase.Columns("STS10_Katalog")
            Me.columnSTS10_DORVEREN = MyBase.Columns("STS10_DORVEREN")
            Me.columnSTS10TEXT_Katalog = MyBase.Columns("STS10TEXT_Katalog")
            Me.columnSTS10TEXT_DORVEREN = MyBase.Columns("STS10TEXT_DORVEREN")
            Me.columnSTS11_Katalog = MyBase.Columns("STS11_Katalog")
            Me.columnSTS11_DORVEREN = MyBase.Columns("STS11_DORVEREN")
            Me.columnSTS11TEXT_Katalog = MyBase.Columns("STS11TEXT_Katalog")
            Me.columnSTS11TEXT_DORVEREN = MyBase.Columns("STS11TEXT_DORVEREN")
            Me.columnSTS12_Katalog = MyBase.Columns("STS12_Katalog")
            Me.columnSTS12_DORVEREN = MyBase.Columns("STS12_DORVEREN")
            Me.columnSTS12TEXT_Katalog = MyBase.Columns("STS12TEXT_Katalog")
            Me.columnSTS12TEXT_DORVEREN = MyBase.Columns("STS12TEXT_DORVEREN")
            Me.columnSTS13_Katalog = MyBase.Columns("STS13_Katalog")
            Me.columnSTS13_DORVEREN = MyBase.Columns("STS13_DORVEREN")
            Me.columnSTS13TEXT_Katalog = MyBase.Columns("STS13TEXT_Katalog")
            Me.columnSTS13TEXT_DORVEREN = MyBase.Columns("STS13TEXT_DORVEREN")
            Me.columnSTS14_Katalog = MyBase.Columns("STS14_Katalog")
            Me.columnSTS14_DORVEREN = MyBase.Columns("STS14_DORVEREN")
            Me.columnSTS14TEXT_Katalog = MyBase.Columns("STS14TEXT_Katalog")
            Me.columnSTS14TEXT_DORVEREN = MyBase.Columns("STS14TEXT_DORVEREN")
            Me.columnSTS15_Katalog = MyBase.Columns("STS15_Katalog")
            Me.columnSTS15_DORVEREN = MyBase.Columns("STS15_DORVEREN")
            Me.columnSTS15TEXT_Katalog = MyBase.Columns("STS15TEXT_Katalog")
            Me.columnSTS15TEXT_DORVEREN = MyBase.Columns("STS15TEXT_DORVEREN")
            Me.columnSTS16_Katalog = MyBase.Columns("STS16_Katalog")
            Me.columnSTS16_DORVEREN = MyBase.Columns("STS16_DORVEREN")
            Me.columnSTS16TEXT_Katalog = MyBase.Columns("STS16TEXT_Katalog")
            Me.columnSTS16TEXT_DORVEREN = MyBase.Columns("STS16TEXT_DORVEREN")
            Me.columnSTS17_Katalog = MyBase.Columns("STS17_Katalog")
            Me.columnSTS17_DORVEREN = MyBase.Columns("STS17_DORVEREN")
            Me.columnSTS17TEXT_Katalog = MyBase.Columns("STS17TEXT_Katalog")
            Me.columnSTS17TEXT_DORVEREN = MyBase.Columns("STS17TEXT_DORVEREN")
            Me.columnSTS18_Katalog = MyBase.Columns("STS18_Katalog")
            Me.columnSTS18_DORVEREN = MyBase.Columns("STS18_DORVEREN")
            Me.columnSTS18TEXT_Katalog = MyBase.Columns("STS18TEXT_Katalog")
            Me.columnSTS18TEXT_DORVEREN = MyBase.Columns("STS18TEXT_DORVEREN")
            Me.columnSTS19_Katalog = MyBase.Columns("STS19_Katalog")
            Me.columnSTS19_DORVEREN = MyBase.Columns("STS19_DORVEREN")
            Me.columnSTS19TEXT_Katalog = MyBase.Columns("STS19TEXT_Katalog")
            Me.columnSTS19TEXT_DORVEREN = MyBase.Columns("STS19TEXT_DORVEREN")
            Me.columnSTS20_Katalog = MyBase.Columns("STS20_Katalog")
            Me.columnSTS20_DORVEREN = MyBase.Columns("STS20_DORVEREN")
            Me.columnSTS20TEXT_Katalog = MyBase.Columns("STS20TEXT_Katalog")
            Me.columnSTS20TEXT_DORVEREN = MyBase.Columns("STS20TEXT_DORVEREN")
            Me.columnGewicht_Katalog = MyBase.Columns("Gewicht_Katalog")
            Me.columnGewicht_DORVEREN = MyBase.Columns("Gewicht_DORVEREN")
            Me.columnStandardPreis_Katalog = MyBase.Columns("StandardPreis_Katalog")
            Me.columnStandardPreis_DORVEREN = MyBase.Columns("StandardPreis_DORVEREN")
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblDocumentRow
        
        Public Property CAD_DOCNR() As String
            Get
                If Me.IsCAD_DOCNRNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.CAD_DOCNRColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.CAD_DOCNRColumn) = value
            End Set
        End Property
        
        Public Property CAD_Revision() As String
            Get
                If Me.IsCAD_RevisionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.CAD_RevisionColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.CAD_RevisionColumn) = value
            End Set
        End Property
        
        Public Property CAD_Version() As String
            Get
                If Me.IsCAD_VersionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.CAD_VersionColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.CAD_VersionColumn) = value
            End Set
        End Property
        
        Public Property X() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.XColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.XColumn) = value
            End Set
        End Property
        
        Public Property Adjustment() As String
            Get
                If Me.IsAdjustmentNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.AdjustmentColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.AdjustmentColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                If Me.IsKTXTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.KTXTColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.KTXTColumn) = value
            End Set
        End Property
        
        Public Property Preview() As String
            Get
                If Me.IsPreviewNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.PreviewColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.PreviewColumn) = value
            End Set
        End Property
        
        Public Property PreviewThumb() As String
            Get
                If Me.IsPreviewThumbNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.PreviewThumbColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.PreviewThumbColumn) = value
            End Set
        End Property
        
        Public Property Animation() As String
            Get
                If Me.IsAnimationNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.AnimationColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.AnimationColumn) = value
            End Set
        End Property
        
        Public Property StaticAnimation() As String
            Get
                If Me.IsStaticAnimationNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.StaticAnimationColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.StaticAnimationColumn) = value
            End Set
        End Property
        
        Public Property PDF() As String
            Get
                If Me.IsPDFNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.PDFColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.PDFColumn) = value
            End Set
        End Property
        
        Public Property PDFOrig() As String
            Get
                If Me.IsPDFOrigNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.PDFOrigColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.PDFOrigColumn) = value
            End Set
        End Property
        
        Public Property PNGOrig() As String
            Get
                If Me.IsPNGOrigNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.PNGOrigColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.PNGOrigColumn) = value
            End Set
        End Property
        
        Public Property DXF() As String
            Get
                If Me.IsDXFNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.DXFColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.DXFColumn) = value
            End Set
        End Property
        
        Public Property STL() As String
            Get
                If Me.IsSTLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STLColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STLColumn) = value
            End Set
        End Property
        
        Public Property _STEP() As String
            Get
                If Me.IsSTEPNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STEPColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STEPColumn) = value
            End Set
        End Property
        
        Public Property SAT() As String
            Get
                If Me.IsSATNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.SATColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.SATColumn) = value
            End Set
        End Property
        
        Public Property IK() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.IKColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IK' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.IKColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                If Me.IsMNRNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.MNRColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.MNRColumn) = value
            End Set
        End Property
        
        Public Property Enabled() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.EnabledColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Enabled' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.EnabledColumn) = value
            End Set
        End Property
        
        Public Property STSGroup() As String
            Get
                If Me.IsSTSGroupNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STSGroupColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STSGroupColumn) = value
            End Set
        End Property
        
        Public Property STS1() As String
            Get
                If Me.IsSTS1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS1Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS1Column) = value
            End Set
        End Property
        
        Public Property STS1Text() As String
            Get
                If Me.IsSTS1TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS1TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS1TextColumn) = value
            End Set
        End Property
        
        Public Property STS2() As String
            Get
                If Me.IsSTS2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS2Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS2Column) = value
            End Set
        End Property
        
        Public Property STS2Text() As String
            Get
                If Me.IsSTS2TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS2TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS2TextColumn) = value
            End Set
        End Property
        
        Public Property STS3() As String
            Get
                If Me.IsSTS3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS3Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS3Column) = value
            End Set
        End Property
        
        Public Property STS3Text() As String
            Get
                If Me.IsSTS3TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS3TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS3TextColumn) = value
            End Set
        End Property
        
        Public Property STS4() As String
            Get
                If Me.IsSTS4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS4Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS4Column) = value
            End Set
        End Property
        
        Public Property STS4Text() As String
            Get
                If Me.IsSTS4TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS4TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS4TextColumn) = value
            End Set
        End Property
        
        Public Property STS5() As String
            Get
                If Me.IsSTS5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS5Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS5Column) = value
            End Set
        End Property
        
        Public Property STS5Text() As String
            Get
                If Me.IsSTS5TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS5TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS5TextColumn) = value
            End Set
        End Property
        
        Public Property STS6() As String
            Get
                If Me.IsSTS6Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS6Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS6Column) = value
            End Set
        End Property
        
        Public Property STS6Text() As String
            Get
                If Me.IsSTS6TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS6TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS6TextColumn) = value
            End Set
        End Property
        
        Public Property STS7() As String
            Get
                If Me.IsSTS7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS7Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS7Column) = value
            End Set
        End Property
        
        Public Property STS7Text() As String
            Get
                If Me.IsSTS7TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS7TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS7TextColumn) = value
            End Set
        End Property
        
        Public Property STS8() As String
            Get
                If Me.IsSTS8Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS8Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS8Column) = value
            End Set
        End Property
        
        Public Property STS8Text() As String
            Get
                If Me.IsSTS8TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS8TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS8TextColumn) = value
            End Set
        End Property
        
        Public Property STS9() As String
            Get
                If Me.IsSTS9Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS9Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS9Column) = value
            End Set
        End Property
        
        Public Property STS9Text() As String
            Get
                If Me.IsSTS9TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS9TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS9TextColumn) = value
            End Set
        End Property
        
        Public Property STS10() As String
            Get
                If Me.IsSTS10Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS10Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS10Column) = value
            End Set
        End Property
        
        Public Property STS10Text() As String
            Get
                If Me.IsSTS10TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS10TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS10TextColumn) = value
            End Set
        End Property
        
        Public Property STS11() As String
            Get
                If Me.IsSTS11Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS11Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS11Column) = value
            End Set
        End Property
        
        Public Property STS11Text() As String
            Get
                If Me.IsSTS11TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS11TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS11TextColumn) = value
            End Set
        End Property
        
        Public Property STS12() As String
            Get
                If Me.IsSTS12Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS12Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS12Column) = value
            End Set
        End Property
        
        Public Property STS12Text() As String
            Get
                If Me.IsSTS12TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS12TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS12TextColumn) = value
            End Set
        End Property
        
        Public Property STS13() As String
            Get
                If Me.IsSTS13Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS13Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS13Column) = value
            End Set
        End Property
        
        Public Property STS13Text() As String
            Get
                If Me.IsSTS13TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS13TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS13TextColumn) = value
            End Set
        End Property
        
        Public Property STS14() As String
            Get
                If Me.IsSTS14Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS14Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS14Column) = value
            End Set
        End Property
        
        Public Property STS14Text() As String
            Get
                If Me.IsSTS14TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS14TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS14TextColumn) = value
            End Set
        End Property
        
        Public Property STS15() As String
            Get
                If Me.IsSTS15Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS15Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS15Column) = value
            End Set
        End Property
        
        Public Property STS15Text() As String
            Get
                If Me.IsSTS15TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS15TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS15TextColumn) = value
            End Set
        End Property
        
        Public Property STS16() As String
            Get
                If Me.IsSTS16Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS16Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS16Column) = value
            End Set
        End Property
        
        Public Property STS16Text() As String
            Get
                If Me.IsSTS16TextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS16TextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS16TextColumn) = value
            End Set
        End Property
        
        Public Property STS17() As String
            Get
                If Me.IsSTS17Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS17Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS17Column) = value
            End Set
        End Property
        
        Public Property STS17TEXT() As String
            Get
                If Me.IsSTS17TEXTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS17TEXTColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS17TEXTColumn) = value
            End Set
        End Property
        
        Public Property STS18() As String
            Get
                If Me.IsSTS18Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS18Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS18Column) = value
            End Set
        End Property
        
        Public Property STS18TEXT() As String
            Get
                If Me.IsSTS18TEXTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS18TEXTColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS18TEXTColumn) = value
            End Set
        End Property
        
        Public Property STS19() As String
            Get
                If Me.IsSTS19Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS19Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS19Column) = value
            End Set
        End Property
        
        Public Property STS19TEXT() As String
            Get
                If Me.IsSTS19TEXTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS19TEXTColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS19TEXTColumn) = value
            End Set
        End Property
        
        Public Property STS20() As String
            Get
                If Me.IsSTS20Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS20Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS20Column) = value
            End Set
        End Property
        
        Public Property STS20TEXT() As String
            Get
                If Me.IsSTS20TEXTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STS20TEXTColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STS20TEXTColumn) = value
            End Set
        End Property
        
        Public Property Description3() As String
            Get
                If Me.IsDescription3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Description3Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Description3Column) = value
            End Set
        End Property
        
        Public Property PNGDrawing() As String
            Get
                If Me.IsPNGDrawingNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.PNGDrawingColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.PNGDrawingColumn) = value
            End Set
        End Property
        
        Public Property Document2() As String
            Get
                If Me.IsDocument2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Document2Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Document2Column) = value
            End Set
        End Property
        
        Public Property Dimension() As String
            Get
                If Me.IsDimensionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.DimensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.DimensionColumn) = value
            End Set
        End Property
        
        Public Property FK_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.FK_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FK_tblDimensioningID' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.FK_tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Property DimensionComment() As String
            Get
                If Me.IsDimensionCommentNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.DimensionCommentColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.DimensionCommentColumn) = value
            End Set
        End Property
        
        Public Property Pict_CAD_A_1() As String
            Get
                If Me.IsPict_CAD_A_1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Pict_CAD_A_1Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Pict_CAD_A_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_A_2() As String
            Get
                If Me.IsPict_CAD_A_2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Pict_CAD_A_2Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Pict_CAD_A_2Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_S_1() As String
            Get
                If Me.IsPict_CAD_S_1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Pict_CAD_S_1Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Pict_CAD_S_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_S_2() As String
            Get
                If Me.IsPict_CAD_S_2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Pict_CAD_S_2Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Pict_CAD_S_2Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_G_1() As String
            Get
                If Me.IsPict_CAD_G_1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Pict_CAD_G_1Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Pict_CAD_G_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_G_2() As String
            Get
                If Me.IsPict_CAD_G_2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Pict_CAD_G_2Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Pict_CAD_G_2Column) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property ToolDirection() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.ToolDirectionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToolDirection' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.ToolDirectionColumn) = value
            End Set
        End Property
        
        Public Property Torque() As String
            Get
                If Me.IsTorqueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.TorqueColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.TorqueColumn) = value
            End Set
        End Property
        
        Public Property SpindleSpeed() As String
            Get
                If Me.IsSpindleSpeedNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.SpindleSpeedColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.SpindleSpeedColumn) = value
            End Set
        End Property
        
        Public Property DirectionOfRotation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.DirectionOfRotationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DirectionOfRotation' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.DirectionOfRotationColumn) = value
            End Set
        End Property
        
        Public Property Transmission() As String
            Get
                If Me.IsTransmissionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.TransmissionColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.TransmissionColumn) = value
            End Set
        End Property
        
        Public Property Pressure() As String
            Get
                If Me.IsPressureNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.PressureColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.PressureColumn) = value
            End Set
        End Property
        
        Public Property Gewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.GewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gewicht' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.GewichtColumn) = value
            End Set
        End Property
        
        Public Property StandardPreis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.StandardPreisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StandardPreis' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.StandardPreisColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.CreatedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                If Me.IsModifiedByNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.ModifiedByColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                If Me.IsCreatedByNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.CreatedByColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property Pict_POD_Col() As String
            Get
                If Me.IsPict_POD_ColNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Pict_POD_ColColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Pict_POD_ColColumn) = value
            End Set
        End Property
        
        Public Property Pict_POD_SW() As String
            Get
                If Me.IsPict_POD_SWNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.Pict_POD_SWColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.Pict_POD_SWColumn) = value
            End Set
        End Property
        
        Public Property STEPDIN4003() As String
            Get
                If Me.IsSTEPDIN4003Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.STEPDIN4003Column),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.STEPDIN4003Column) = value
            End Set
        End Property
        
        Public Property STS_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.STS_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS_ID' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.STS_IDColumn) = value
            End Set
        End Property
        
        Public Property PlmIdentity() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblDocument.PlmIdentityColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlmIdentity' in table 'tblDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDocument.PlmIdentityColumn) = value
            End Set
        End Property
        
        Public Function IsDocumentNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.DocumentColumn)
        End Function
        
        Public Sub SetDocumentNull()
            Me(Me.tabletblDocument.DocumentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPathNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PathColumn)
        End Function
        
        Public Sub SetPathNull()
            Me(Me.tabletblDocument.PathColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.CommentColumn)
        End Function
        
        Public Sub SetCommentNull()
            Me(Me.tabletblDocument.CommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.CategoryColumn)
        End Function
        
        Public Sub SetCategoryNull()
            Me(Me.tabletblDocument.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMessageNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.MessageColumn)
        End Function
        
        Public Sub SetMessageNull()
            Me(Me.tabletblDocument.MessageColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_DOCNRNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.CAD_DOCNRColumn)
        End Function
        
        Public Sub SetCAD_DOCNRNull()
            Me(Me.tabletblDocument.CAD_DOCNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_RevisionNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.CAD_RevisionColumn)
        End Function
        
        Public Sub SetCAD_RevisionNull()
            Me(Me.tabletblDocument.CAD_RevisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_VersionNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.CAD_VersionColumn)
        End Function
        
        Public Sub SetCAD_VersionNull()
            Me(Me.tabletblDocument.CAD_VersionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsXNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.XColumn)
        End Function
        
        Public Sub SetXNull()
            Me(Me.tabletblDocument.XColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAdjustmentNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.AdjustmentColumn)
        End Function
        
        Public Sub SetAdjustmentNull()
            Me(Me.tabletblDocument.AdjustmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tabletblDocument.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPreviewNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PreviewColumn)
        End Function
        
        Public Sub SetPreviewNull()
            Me(Me.tabletblDocument.PreviewColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPreviewThumbNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PreviewThumbColumn)
        End Function
        
        Public Sub SetPreviewThumbNull()
            Me(Me.tabletblDocument.PreviewThumbColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAnimationNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.AnimationColumn)
        End Function
        
        Public Sub SetAnimationNull()
            Me(Me.tabletblDocument.AnimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStaticAnimationNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.StaticAnimationColumn)
        End Function
        
        Public Sub SetStaticAnimationNull()
            Me(Me.tabletblDocument.StaticAnimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPDFNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PDFColumn)
        End Function
        
        Public Sub SetPDFNull()
            Me(Me.tabletblDocument.PDFColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPDFOrigNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PDFOrigColumn)
        End Function
        
        Public Sub SetPDFOrigNull()
            Me(Me.tabletblDocument.PDFOrigColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPNGOrigNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PNGOrigColumn)
        End Function
        
        Public Sub SetPNGOrigNull()
            Me(Me.tabletblDocument.PNGOrigColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDXFNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.DXFColumn)
        End Function
        
        Public Sub SetDXFNull()
            Me(Me.tabletblDocument.DXFColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTLNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STLColumn)
        End Function
        
        Public Sub SetSTLNull()
            Me(Me.tabletblDocument.STLColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTEPNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STEPColumn)
        End Function
        
        Public Sub SetSTEPNull()
            Me(Me.tabletblDocument.STEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSATNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.SATColumn)
        End Function
        
        Public Sub SetSATNull()
            Me(Me.tabletblDocument.SATColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsIKNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.IKColumn)
        End Function
        
        Public Sub SetIKNull()
            Me(Me.tabletblDocument.IKColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tabletblDocument.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEnabledNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.EnabledColumn)
        End Function
        
        Public Sub SetEnabledNull()
            Me(Me.tabletblDocument.EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTSGroupNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STSGroupColumn)
        End Function
        
        Public Sub SetSTSGroupNull()
            Me(Me.tabletblDocument.STSGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS1Column)
        End Function
        
        Public Sub SetSTS1Null()
            Me(Me.tabletblDocument.STS1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS1TextColumn)
        End Function
        
        Public Sub SetSTS1TextNull()
            Me(Me.tabletblDocument.STS1TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS2Column)
        End Function
        
        Public Sub SetSTS2Null()
            Me(Me.tabletblDocument.STS2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS2TextColumn)
        End Function
        
        Public Sub SetSTS2TextNull()
            Me(Me.tabletblDocument.STS2TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS3Column)
        End Function
        
        Public Sub SetSTS3Null()
            Me(Me.tabletblDocument.STS3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS3TextColumn)
        End Function
        
        Public Sub SetSTS3TextNull()
            Me(Me.tabletblDocument.STS3TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS4Column)
        End Function
        
        Public Sub SetSTS4Null()
            Me(Me.tabletblDocument.STS4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS4TextColumn)
        End Function
        
        Public Sub SetSTS4TextNull()
            Me(Me.tabletblDocument.STS4TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS5Column)
        End Function
        
        Public Sub SetSTS5Null()
            Me(Me.tabletblDocument.STS5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS5TextColumn)
        End Function
        
        Public Sub SetSTS5TextNull()
            Me(Me.tabletblDocument.STS5TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS6Column)
        End Function
        
        Public Sub SetSTS6Null()
            Me(Me.tabletblDocument.STS6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS6TextColumn)
        End Function
        
        Public Sub SetSTS6TextNull()
            Me(Me.tabletblDocument.STS6TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS7Column)
        End Function
        
        Public Sub SetSTS7Null()
            Me(Me.tabletblDocument.STS7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS7TextColumn)
        End Function
        
        Public Sub SetSTS7TextNull()
            Me(Me.tabletblDocument.STS7TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS8Column)
        End Function
        
        Public Sub SetSTS8Null()
            Me(Me.tabletblDocument.STS8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS8TextColumn)
        End Function
        
        Public Sub SetSTS8TextNull()
            Me(Me.tabletblDocument.STS8TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS9Column)
        End Function
        
        Public Sub SetSTS9Null()
            Me(Me.tabletblDocument.STS9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS9TextColumn)
        End Function
        
        Public Sub SetSTS9TextNull()
            Me(Me.tabletblDocument.STS9TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS10Column)
        End Function
        
        Public Sub SetSTS10Null()
            Me(Me.tabletblDocument.STS10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS10TextColumn)
        End Function
        
        Public Sub SetSTS10TextNull()
            Me(Me.tabletblDocument.STS10TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS11Column)
        End Function
        
        Public Sub SetSTS11Null()
            Me(Me.tabletblDocument.STS11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS11TextColumn)
        End Function
        
        Public Sub SetSTS11TextNull()
            Me(Me.tabletblDocument.STS11TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS12Column)
        End Function
        
        Public Sub SetSTS12Null()
            Me(Me.tabletblDocument.STS12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS12TextColumn)
        End Function
        
        Public Sub SetSTS12TextNull()
            Me(Me.tabletblDocument.STS12TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS13Column)
        End Function
        
        Public Sub SetSTS13Null()
            Me(Me.tabletblDocument.STS13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS13TextColumn)
        End Function
        
        Public Sub SetSTS13TextNull()
            Me(Me.tabletblDocument.STS13TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS14Column)
        End Function
        
        Public Sub SetSTS14Null()
            Me(Me.tabletblDocument.STS14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS14TextColumn)
        End Function
        
        Public Sub SetSTS14TextNull()
            Me(Me.tabletblDocument.STS14TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS15Column)
        End Function
        
        Public Sub SetSTS15Null()
            Me(Me.tabletblDocument.STS15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS15TextColumn)
        End Function
        
        Public Sub SetSTS15TextNull()
            Me(Me.tabletblDocument.STS15TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS16Column)
        End Function
        
        Public Sub SetSTS16Null()
            Me(Me.tabletblDocument.STS16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16TextNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS16TextColumn)
        End Function
        
        Public Sub SetSTS16TextNull()
            Me(Me.tabletblDocument.STS16TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS17Column)
        End Function
        
        Public Sub SetSTS17Null()
            Me(Me.tabletblDocument.STS17Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17TEXTNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS17TEXTColumn)
        End Function
        
        Public Sub SetSTS17TEXTNull()
            Me(Me.tabletblDocument.STS17TEXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS18Column)
        End Function
        
        Public Sub SetSTS18Null()
            Me(Me.tabletblDocument.STS18Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18TEXTNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS18TEXTColumn)
        End Function
        
        Public Sub SetSTS18TEXTNull()
            Me(Me.tabletblDocument.STS18TEXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS19Column)
        End Function
        
        Public Sub SetSTS19Null()
            Me(Me.tabletblDocument.STS19Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19TEXTNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS19TEXTColumn)
        End Function
        
        Public Sub SetSTS19TEXTNull()
            Me(Me.tabletblDocument.STS19TEXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS20Column)
        End Function
        
        Public Sub SetSTS20Null()
            Me(Me.tabletblDocument.STS20Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20TEXTNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS20TEXTColumn)
        End Function
        
        Public Sub SetSTS20TEXTNull()
            Me(Me.tabletblDocument.STS20TEXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescription3Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Description3Column)
        End Function
        
        Public Sub SetDescription3Null()
            Me(Me.tabletblDocument.Description3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPNGDrawingNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PNGDrawingColumn)
        End Function
        
        Public Sub SetPNGDrawingNull()
            Me(Me.tabletblDocument.PNGDrawingColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocument2Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Document2Column)
        End Function
        
        Public Sub SetDocument2Null()
            Me(Me.tabletblDocument.Document2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.DimensionColumn)
        End Function
        
        Public Sub SetDimensionNull()
            Me(Me.tabletblDocument.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFK_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.FK_tblDimensioningIDColumn)
        End Function
        
        Public Sub SetFK_tblDimensioningIDNull()
            Me(Me.tabletblDocument.FK_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDimensionCommentNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.DimensionCommentColumn)
        End Function
        
        Public Sub SetDimensionCommentNull()
            Me(Me.tabletblDocument.DimensionCommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_A_1Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Pict_CAD_A_1Column)
        End Function
        
        Public Sub SetPict_CAD_A_1Null()
            Me(Me.tabletblDocument.Pict_CAD_A_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_A_2Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Pict_CAD_A_2Column)
        End Function
        
        Public Sub SetPict_CAD_A_2Null()
            Me(Me.tabletblDocument.Pict_CAD_A_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_S_1Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Pict_CAD_S_1Column)
        End Function
        
        Public Sub SetPict_CAD_S_1Null()
            Me(Me.tabletblDocument.Pict_CAD_S_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_S_2Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Pict_CAD_S_2Column)
        End Function
        
        Public Sub SetPict_CAD_S_2Null()
            Me(Me.tabletblDocument.Pict_CAD_S_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_G_1Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Pict_CAD_G_1Column)
        End Function
        
        Public Sub SetPict_CAD_G_1Null()
            Me(Me.tabletblDocument.Pict_CAD_G_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_G_2Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Pict_CAD_G_2Column)
        End Function
        
        Public Sub SetPict_CAD_G_2Null()
            Me(Me.tabletblDocument.Pict_CAD_G_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tabletblDocument.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsToolDirectionNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.ToolDirectionColumn)
        End Function
        
        Public Sub SetToolDirectionNull()
            Me(Me.tabletblDocument.ToolDirectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTorqueNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.TorqueColumn)
        End Function
        
        Public Sub SetTorqueNull()
            Me(Me.tabletblDocument.TorqueColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpindleSpeedNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.SpindleSpeedColumn)
        End Function
        
        Public Sub SetSpindleSpeedNull()
            Me(Me.tabletblDocument.SpindleSpeedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDirectionOfRotationNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.DirectionOfRotationColumn)
        End Function
        
        Public Sub SetDirectionOfRotationNull()
            Me(Me.tabletblDocument.DirectionOfRotationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTransmissionNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.TransmissionColumn)
        End Function
        
        Public Sub SetTransmissionNull()
            Me(Me.tabletblDocument.TransmissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPressureNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PressureColumn)
        End Function
        
        Public Sub SetPressureNull()
            Me(Me.tabletblDocument.PressureColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsGewichtNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.GewichtColumn)
        End Function
        
        Public Sub SetGewichtNull()
            Me(Me.tabletblDocument.GewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStandardPreisNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.StandardPreisColumn)
        End Function
        
        Public Sub SetStandardPreisNull()
            Me(Me.tabletblDocument.StandardPreisColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tabletblDocument.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tabletblDocument.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tabletblDocument.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tabletblDocument.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_POD_ColNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Pict_POD_ColColumn)
        End Function
        
        Public Sub SetPict_POD_ColNull()
            Me(Me.tabletblDocument.Pict_POD_ColColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_POD_SWNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.Pict_POD_SWColumn)
        End Function
        
        Public Sub SetPict_POD_SWNull()
            Me(Me.tabletblDocument.Pict_POD_SWColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTEPDIN4003Null() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STEPDIN4003Column)
        End Function
        
        Public Sub SetSTEPDIN4003Null()
            Me(Me.tabletblDocument.STEPDIN4003Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS_IDNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.STS_IDColumn)
        End Function
        
        Public Sub SetSTS_IDNull()
            Me(Me.tabletblDocument.STS_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPlmIdentityNull() As Boolean
            Return Me.IsNull(Me.tabletblDocument.PlmIdentityColumn)
        End Function
        
        Public Sub SetPlmIdentityNull()
            Me(Me.tabletblDocument.PlmIdentityColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class MachineListRow
        Inherits Global.System.Data.DataRow
        
        Private tableMachineList As MachineListDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMachineList = CType(Me.Table,MachineListDataTable)
        End Sub
        
        Public Property tblHerstellerTypID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMachineList.tblHerstellerTypIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblHerstellerTypID' in table 'MachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineList.tblHerstellerTypIDColumn) = value
            End Set
        End Property
        
        Public Property Hersteller() As String
            Get
                Try 
                    Return CType(Me(Me.tableMachineList.HerstellerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hersteller' in table 'MachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineList.HerstellerColumn) = value
            End Set
        End Property
        
        Public Property Typ() As String
            Get
                Try 
                    Return CType(Me(Me.tableMachineList.TypColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Typ' in table 'MachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineList.TypColumn) = value
            End Set
        End Property
        
        Public Property Kategorie() As String
            Get
                Try 
                    Return CType(Me(Me.tableMachineList.KategorieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kategorie' in table 'MachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineList.KategorieColumn) = value
            End Set
        End Property
        
        Public Property tblTypID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMachineList.tblTypIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblTypID' in table 'MachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineList.tblTypIDColumn) = value
            End Set
        End Property
        
        Public Property tblHerstellerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMachineList.tblHerstellerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblHerstellerID' in table 'MachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineList.tblHerstellerIDColumn) = value
            End Set
        End Property
        
        Public Property Spezifikation() As String
            Get
                Try 
                    Return CType(Me(Me.tableMachineList.SpezifikationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spezifikation' in table 'MachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineList.SpezifikationColumn) = value
            End Set
        End Property
        
        Public Property tblKategorieID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMachineList.tblKategorieIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblKategorieID' in table 'MachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineList.tblKategorieIDColumn) = value
            End Set
        End Property
        
        Public Function IstblHerstellerTypIDNull() As Boolean
            Return Me.IsNull(Me.tableMachineList.tblHerstellerTypIDColumn)
        End Function
        
        Public Sub SettblHerstellerTypIDNull()
            Me(Me.tableMachineList.tblHerstellerTypIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsHerstellerNull() As Boolean
            Return Me.IsNull(Me.tableMachineList.HerstellerColumn)
        End Function
        
        Public Sub SetHerstellerNull()
            Me(Me.tableMachineList.HerstellerColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypNull() As Boolean
            Return Me.IsNull(Me.tableMachineList.TypColumn)
        End Function
        
        Public Sub SetTypNull()
            Me(Me.tableMachineList.TypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieNull() As Boolean
            Return Me.IsNull(Me.tableMachineList.KategorieColumn)
        End Function
        
        Public Sub SetKategorieNull()
            Me(Me.tableMachineList.KategorieColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblTypIDNull() As Boolean
            Return Me.IsNull(Me.tableMachineList.tblTypIDColumn)
        End Function
        
        Public Sub SettblTypIDNull()
            Me(Me.tableMachineList.tblTypIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblHerstellerIDNull() As Boolean
            Return Me.IsNull(Me.tableMachineList.tblHerstellerIDColumn)
        End Function
        
        Public Sub SettblHerstellerIDNull()
            Me(Me.tableMachineList.tblHerstellerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpezifikationNull() As Boolean
            Return Me.IsNull(Me.tableMachineList.SpezifikationColumn)
        End Function
        
        Public Sub SetSpezifikationNull()
            Me(Me.tableMachineList.SpezifikationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tableMachineList.tblKategorieIDColumn)
        End Function
        
        Public Sub SettblKategorieIDNull()
            Me(Me.tableMachineList.tblKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DocumentKategorieListRow
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDocumentKategorieList = CType(Me.Table,DocumentKategorieListDataTable)
        End Sub
        
        Public Property tblDocumentID() As Integer
            Get
                Return CType(Me(Me.tableDocumentKategorieList.tblDocumentIDColumn),Integer)
            End Get
            Set
                Me(Me.tableDocumentKategorieList.tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property FK_tblSTSAllocationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.FK_tblSTSAllocationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FK_tblSTSAllocationID' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.FK_tblSTSAllocationIDColumn) = value
            End Set
        End Property
        
        Public Property Document() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.DocumentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Document' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.DocumentColumn) = value
            End Set
        End Property
        
        Public Property Path() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.PathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Path' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.PathColumn) = value
            End Set
        End Property
        
        Public Property Comment() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.CommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comment' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.CommentColumn) = value
            End Set
        End Property
        
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.CategoryColumn) = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.MessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Message' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.MessageColumn) = value
            End Set
        End Property
        
        Public Property CAD_DOCNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.CAD_DOCNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAD_DOCNR' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.CAD_DOCNRColumn) = value
            End Set
        End Property
        
        Public Property CAD_Version() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.CAD_VersionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAD_Version' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.CAD_VersionColumn) = value
            End Set
        End Property
        
        Public Property X() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.XColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.XColumn) = value
            End Set
        End Property
        
        Public Property Adjustment() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.AdjustmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Adjustment' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.AdjustmentColumn) = value
            End Set
        End Property
        
        Public Property Novelties() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.NoveltiesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Novelties' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.NoveltiesColumn) = value
            End Set
        End Property
        
        Public Property NoveltiesDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.NoveltiesDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NoveltiesDate' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.NoveltiesDateColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.KTXTColumn) = value
            End Set
        End Property
        
        Public Property Preview() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.PreviewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Preview' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.PreviewColumn) = value
            End Set
        End Property
        
        Public Property PreviewThumb() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.PreviewThumbColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreviewThumb' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.PreviewThumbColumn) = value
            End Set
        End Property
        
        Public Property Animation() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.AnimationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Animation' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.AnimationColumn) = value
            End Set
        End Property
        
        Public Property StaticAnimation() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.StaticAnimationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StaticAnimation' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.StaticAnimationColumn) = value
            End Set
        End Property
        
        Public Property PDF() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.PDFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDF' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.PDFColumn) = value
            End Set
        End Property
        
        Public Property PDFOrig() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.PDFOrigColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDFOrig' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.PDFOrigColumn) = value
            End Set
        End Property
        
        Public Property PNGOrig() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.PNGOrigColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PNGOrig' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.PNGOrigColumn) = value
            End Set
        End Property
        
        Public Property DXF() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.DXFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DXF' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.DXFColumn) = value
            End Set
        End Property
        
        Public Property STL() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STL' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STLColumn) = value
            End Set
        End Property
        
        Public Property _STEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STEP' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STEPColumn) = value
            End Set
        End Property
        
        Public Property SAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.SATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAT' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.SATColumn) = value
            End Set
        End Property
        
        Public Property IK() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.IKColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IK' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.IKColumn) = value
            End Set
        End Property
        
        Public Property DemoUrl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.DemoUrlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DemoUrl' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.DemoUrlColumn) = value
            End Set
        End Property
        
        Public Property MasterKey_() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.MasterKey_Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MasterKey_' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.MasterKey_Column) = value
            End Set
        End Property
        
        Public Property Orientation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.OrientationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Orientation' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.OrientationColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.MNRColumn) = value
            End Set
        End Property
        
        Public Property Enabled() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.EnabledColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Enabled' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.EnabledColumn) = value
            End Set
        End Property
        
        Public Property Pict_CAD_A_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.Pict_CAD_A_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_A_1' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.Pict_CAD_A_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_A_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.Pict_CAD_A_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_A_2' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.Pict_CAD_A_2Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_S_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.Pict_CAD_S_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_S_1' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.Pict_CAD_S_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_S_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.Pict_CAD_S_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_S_2' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.Pict_CAD_S_2Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_G_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.Pict_CAD_G_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_G_1' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.Pict_CAD_G_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_G_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.Pict_CAD_G_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_G_2' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.Pict_CAD_G_2Column) = value
            End Set
        End Property
        
        Public Property ToolDirection() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.ToolDirectionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToolDirection' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.ToolDirectionColumn) = value
            End Set
        End Property
        
        Public Property Kategorie() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.KategorieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kategorie' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.KategorieColumn) = value
            End Set
        End Property
        
        Public Property KategorieTyp() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.KategorieTypColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KategorieTyp' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.KategorieTypColumn) = value
            End Set
        End Property
        
        Public Property tblKategorieID() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.tblKategorieIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblKategorieID' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.tblKategorieIDColumn) = value
            End Set
        End Property
        
        Public Function IsFK_tblSTSAllocationIDNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.FK_tblSTSAllocationIDColumn)
        End Function
        
        Public Sub SetFK_tblSTSAllocationIDNull()
            Me(Me.tableDocumentKategorieList.FK_tblSTSAllocationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocumentNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.DocumentColumn)
        End Function
        
        Public Sub SetDocumentNull()
            Me(Me.tableDocumentKategorieList.DocumentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPathNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.PathColumn)
        End Function
        
        Public Sub SetPathNull()
            Me(Me.tableDocumentKategorieList.PathColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.CommentColumn)
        End Function
        
        Public Sub SetCommentNull()
            Me(Me.tableDocumentKategorieList.CommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.CategoryColumn)
        End Function
        
        Public Sub SetCategoryNull()
            Me(Me.tableDocumentKategorieList.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMessageNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.MessageColumn)
        End Function
        
        Public Sub SetMessageNull()
            Me(Me.tableDocumentKategorieList.MessageColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_DOCNRNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.CAD_DOCNRColumn)
        End Function
        
        Public Sub SetCAD_DOCNRNull()
            Me(Me.tableDocumentKategorieList.CAD_DOCNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_VersionNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.CAD_VersionColumn)
        End Function
        
        Public Sub SetCAD_VersionNull()
            Me(Me.tableDocumentKategorieList.CAD_VersionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsXNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.XColumn)
        End Function
        
        Public Sub SetXNull()
            Me(Me.tableDocumentKategorieList.XColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAdjustmentNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.AdjustmentColumn)
        End Function
        
        Public Sub SetAdjustmentNull()
            Me(Me.tableDocumentKategorieList.AdjustmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNoveltiesNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.NoveltiesColumn)
        End Function
        
        Public Sub SetNoveltiesNull()
            Me(Me.tableDocumentKategorieList.NoveltiesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNoveltiesDateNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.NoveltiesDateColumn)
        End Function
        
        Public Sub SetNoveltiesDateNull()
            Me(Me.tableDocumentKategorieList.NoveltiesDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableDocumentKategorieList.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPreviewNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.PreviewColumn)
        End Function
        
        Public Sub SetPreviewNull()
            Me(Me.tableDocumentKategorieList.PreviewColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPreviewThumbNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.PreviewThumbColumn)
        End Function
        
        Public Sub SetPreviewThumbNull()
            Me(Me.tableDocumentKategorieList.PreviewThumbColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAnimationNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.AnimationColumn)
        End Function
        
        Public Sub SetAnimationNull()
            Me(Me.tableDocumentKategorieList.AnimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStaticAnimationNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.StaticAnimationColumn)
        End Function
        
        Public Sub SetStaticAnimationNull()
            Me(Me.tableDocumentKategorieList.StaticAnimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPDFNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.PDFColumn)
        End Function
        
        Public Sub SetPDFNull()
            Me(Me.tableDocumentKategorieList.PDFColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPDFOrigNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.PDFOrigColumn)
        End Function
        
        Public Sub SetPDFOrigNull()
            Me(Me.tableDocumentKategorieList.PDFOrigColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPNGOrigNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.PNGOrigColumn)
        End Function
        
        Public Sub SetPNGOrigNull()
            Me(Me.tableDocumentKategorieList.PNGOrigColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDXFNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.DXFColumn)
        End Function
        
        Public Sub SetDXFNull()
            Me(Me.tableDocumentKategorieList.DXFColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTLNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STLColumn)
        End Function
        
        Public Sub SetSTLNull()
            Me(Me.tableDocumentKategorieList.STLColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTEPNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STEPColumn)
        End Function
        
        Public Sub SetSTEPNull()
            Me(Me.tableDocumentKategorieList.STEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSATNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.SATColumn)
        End Function
        
        Public Sub SetSATNull()
            Me(Me.tableDocumentKategorieList.SATColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsIKNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.IKColumn)
        End Function
        
        Public Sub SetIKNull()
            Me(Me.tableDocumentKategorieList.IKColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDemoUrlNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.DemoUrlColumn)
        End Function
        
        Public Sub SetDemoUrlNull()
            Me(Me.tableDocumentKategorieList.DemoUrlColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMasterKey_Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.MasterKey_Column)
        End Function
        
        Public Sub SetMasterKey_Null()
            Me(Me.tableDocumentKategorieList.MasterKey_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsOrientationNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.OrientationColumn)
        End Function
        
        Public Sub SetOrientationNull()
            Me(Me.tableDocumentKategorieList.OrientationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableDocumentKategorieList.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEnabledNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.EnabledColumn)
        End Function
        
        Public Sub SetEnabledNull()
            Me(Me.tableDocumentKategorieList.EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTSGroupNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STSGroupColumn)
        End Function
        
        Public Sub SetSTSGroupNull()
            Me(Me.tableDocumentKategorieList.STSGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS1Column)
        End Function
        
        Public Sub SetSTS1Null()
            Me(Me.tableDocumentKategorieList.STS1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS1TextColumn)
        End Function
        
        Public Sub SetSTS1TextNull()
            Me(Me.tableDocumentKategorieList.STS1TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS2Column)
        End Function
        
        Public Sub SetSTS2Null()
            Me(Me.tableDocumentKategorieList.STS2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS2TextColumn)
        End Function
        
        Public Sub SetSTS2TextNull()
            Me(Me.tableDocumentKategorieList.STS2TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS3Column)
        End Function
        
        Public Sub SetSTS3Null()
            Me(Me.tableDocumentKategorieList.STS3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS3TextColumn)
        End Function
        
        Public Sub SetSTS3TextNull()
            Me(Me.tableDocumentKategorieList.STS3TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS4Column)
        End Function
        
        Public Sub SetSTS4Null()
            Me(Me.tableDocumentKategorieList.STS4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS4TextColumn)
        End Function
        
        Public Sub SetSTS4TextNull()
            Me(Me.tableDocumentKategorieList.STS4TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS5Column)
        End Function
        
        Public Sub SetSTS5Null()
            Me(Me.tableDocumentKategorieList.STS5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS5TextColumn)
        End Function
        
        Public Sub SetSTS5TextNull()
            Me(Me.tableDocumentKategorieList.STS5TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS6Column)
        End Function
        
        Public Sub SetSTS6Null()
            Me(Me.tableDocumentKategorieList.STS6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS6TextColumn)
        End Function
        
        Public Sub SetSTS6TextNull()
            Me(Me.tableDocumentKategorieList.STS6TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS7Column)
        End Function
        
        Public Sub SetSTS7Null()
            Me(Me.tableDocumentKategorieList.STS7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS7TextColumn)
        End Function
        
        Public Sub SetSTS7TextNull()
            Me(Me.tableDocumentKategorieList.STS7TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS8Column)
        End Function
        
        Public Sub SetSTS8Null()
            Me(Me.tableDocumentKategorieList.STS8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS8TextColumn)
        End Function
        
        Public Sub SetSTS8TextNull()
            Me(Me.tableDocumentKategorieList.STS8TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS9Column)
        End Function
        
        Public Sub SetSTS9Null()
            Me(Me.tableDocumentKategorieList.STS9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS9TextColumn)
        End Function
        
        Public Sub SetSTS9TextNull()
            Me(Me.tableDocumentKategorieList.STS9TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS10Column)
        End Function
        
        Public Sub SetSTS10Null()
            Me(Me.tableDocumentKategorieList.STS10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS10TextColumn)
        End Function
        
        Public Sub SetSTS10TextNull()
            Me(Me.tableDocumentKategorieList.STS10TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS11Column)
        End Function
        
        Public Sub SetSTS11Null()
            Me(Me.tableDocumentKategorieList.STS11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS11TextColumn)
        End Function
        
        Public Sub SetSTS11TextNull()
            Me(Me.tableDocumentKategorieList.STS11TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS12Column)
        End Function
        
        Public Sub SetSTS12Null()
            Me(Me.tableDocumentKategorieList.STS12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS12TextColumn)
        End Function
        
        Public Sub SetSTS12TextNull()
            Me(Me.tableDocumentKategorieList.STS12TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS13Column)
        End Function
        
        Public Sub SetSTS13Null()
            Me(Me.tableDocumentKategorieList.STS13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS13TextColumn)
        End Function
        
        Public Sub SetSTS13TextNull()
            Me(Me.tableDocumentKategorieList.STS13TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS14Column)
        End Function
        
        Public Sub SetSTS14Null()
            Me(Me.tableDocumentKategorieList.STS14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS14TextColumn)
        End Function
        
        Public Sub SetSTS14TextNull()
            Me(Me.tableDocumentKategorieList.STS14TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS15Column)
        End Function
        
        Public Sub SetSTS15Null()
            Me(Me.tableDocumentKategorieList.STS15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS15TextColumn)
        End Function
        
        Public Sub SetSTS15TextNull()
            Me(Me.tableDocumentKategorieList.STS15TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS16Column)
        End Function
        
        Public Sub SetSTS16Null()
            Me(Me.tableDocumentKategorieList.STS16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16TextNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.STS16TextColumn)
        End Function
        
        Public Sub SetSTS16TextNull()
            Me(Me.tableDocumentKategorieList.STS16TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescription3Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.Description3Column)
        End Function
        
        Public Sub SetDescription3Null()
            Me(Me.tableDocumentKategorieList.Description3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPNGDrawingNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.PNGDrawingColumn)
        End Function
        
        Public Sub SetPNGDrawingNull()
            Me(Me.tableDocumentKategorieList.PNGDrawingColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocument2Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.Document2Column)
        End Function
        
        Public Sub SetDocument2Null()
            Me(Me.tableDocumentKategorieList.Document2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDimensionNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.DimensionColumn)
        End Function
        
        Public Sub SetDimensionNull()
            Me(Me.tableDocumentKategorieList.DimensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFK_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.FK_tblDimensioningIDColumn)
        End Function
        
        Public Sub SetFK_tblDimensioningIDNull()
            Me(Me.tableDocumentKategorieList.FK_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_A_1Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.Pict_CAD_A_1Column)
        End Function
        
        Public Sub SetPict_CAD_A_1Null()
            Me(Me.tableDocumentKategorieList.Pict_CAD_A_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_A_2Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.Pict_CAD_A_2Column)
        End Function
        
        Public Sub SetPict_CAD_A_2Null()
            Me(Me.tableDocumentKategorieList.Pict_CAD_A_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_S_1Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.Pict_CAD_S_1Column)
        End Function
        
        Public Sub SetPict_CAD_S_1Null()
            Me(Me.tableDocumentKategorieList.Pict_CAD_S_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_S_2Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.Pict_CAD_S_2Column)
        End Function
        
        Public Sub SetPict_CAD_S_2Null()
            Me(Me.tableDocumentKategorieList.Pict_CAD_S_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_G_1Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.Pict_CAD_G_1Column)
        End Function
        
        Public Sub SetPict_CAD_G_1Null()
            Me(Me.tableDocumentKategorieList.Pict_CAD_G_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_G_2Null() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.Pict_CAD_G_2Column)
        End Function
        
        Public Sub SetPict_CAD_G_2Null()
            Me(Me.tableDocumentKategorieList.Pict_CAD_G_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsToolDirectionNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.ToolDirectionColumn)
        End Function
        
        Public Sub SetToolDirectionNull()
            Me(Me.tableDocumentKategorieList.ToolDirectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.KategorieColumn)
        End Function
        
        Public Sub SetKategorieNull()
            Me(Me.tableDocumentKategorieList.KategorieColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieTypNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.KategorieTypColumn)
        End Function
        
        Public Sub SetKategorieTypNull()
            Me(Me.tableDocumentKategorieList.KategorieTypColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Result_Dorveren_KatalogRow
        
        Public Property STS16TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS16TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS16TEXT_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS16TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS16TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS16TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property STS17_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS17_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS17_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS17_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS17_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS17_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property STS17TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS17TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS17TEXT_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS17TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS17TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS17TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property STS18_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS18_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS18_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS18_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS18_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS18_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property STS18TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS18TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS18TEXT_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS18TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS18TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS18TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property STS19_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS19_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS19_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS19_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS19_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS19_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property STS19TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS19TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS19TEXT_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS19TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS19TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS19TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property STS20_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS20_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS20_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS20_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS20_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS20_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property STS20TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS20TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS20TEXT_KatalogColumn) = value
            End Set
        End Property
        
        Public Property STS20TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS20TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS20TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property Gewicht_Katalog() As Double
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.Gewicht_KatalogColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gewicht_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.Gewicht_KatalogColumn) = value
            End Set
        End Property
        
        Public Property Gewicht_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.Gewicht_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gewicht_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.Gewicht_DORVERENColumn) = value
            End Set
        End Property
        
        Public Property StandardPreis_Katalog() As Double
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.StandardPreis_KatalogColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StandardPreis_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.StandardPreis_KatalogColumn) = value
            End Set
        End Property
        
        Public Property StandardPreis_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.StandardPreis_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StandardPreis_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.StandardPreis_DORVERENColumn) = value
            End Set
        End Property
        
        Public Function IstblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.tblDocumentIDColumn)
        End Function
        
        Public Sub SettblDocumentIDNull()
            Me(Me.tableResult_Dorveren_Katalog.tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNR_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.MNR_KatalogColumn)
        End Function
        
        Public Sub SetMNR_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.MNR_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNR_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.MNR_DORVERENColumn)
        End Function
        
        Public Sub SetMNR_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.MNR_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.KTXT_KatalogColumn)
        End Function
        
        Public Sub SetKTXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.KTXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.KTXT_DORVERENColumn)
        End Function
        
        Public Sub SetKTXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.KTXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTSGroup_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STSGroup_KatalogColumn)
        End Function
        
        Public Sub SetSTSGroup_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STSGroup_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTSGroup_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STSGroup_DORVERENColumn)
        End Function
        
        Public Sub SetSTSGroup_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STSGroup_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS1_KatalogColumn)
        End Function
        
        Public Sub SetSTS1_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS1_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS1_DORVERENColumn)
        End Function
        
        Public Sub SetSTS1_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS1_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS1TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS1TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS1TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS1TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS1TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS1TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS2_KatalogColumn)
        End Function
        
        Public Sub SetSTS2_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS2_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS2_DORVERENColumn)
        End Function
        
        Public Sub SetSTS2_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS2_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS2TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS2TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS2TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS2TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS2TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS2TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS3_KatalogColumn)
        End Function
        
        Public Sub SetSTS3_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS3_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS3_DORVERENColumn)
        End Function
        
        Public Sub SetSTS3_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS3_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS3TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS3TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS3TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS3TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS3TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS3TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS4_KatalogColumn)
        End Function
        
        Public Sub SetSTS4_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS4_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS4_DORVERENColumn)
        End Function
        
        Public Sub SetSTS4_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS4_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS4TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS4TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS4TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS4TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS4TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS4TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS5_KatalogColumn)
        End Function
        
        Public Sub SetSTS5_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS5_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS5_DORVERENColumn)
        End Function
        
        Public Sub SetSTS5_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS5_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS5TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS5TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS5TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS5TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS5TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS5TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS6_KatalogColumn)
        End Function
        
        Public Sub SetSTS6_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS6_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS6_DORVERENColumn)
        End Function
        
        Public Sub SetSTS6_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS6_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS6TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS6TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS6TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS6TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS6TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS6TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS7_KatalogColumn)
        End Function
        
        Public Sub SetSTS7_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS7_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS7_DORVERENColumn)
        End Function
        
        Public Sub SetSTS7_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS7_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS7TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS7TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS7TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS7TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS7TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS7TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS8_KatalogColumn)
        End Function
        
        Public Sub SetSTS8_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS8_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS8_DORVERENColumn)
        End Function
        
        Public Sub SetSTS8_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS8_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS8TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS8TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS8TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS8TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS8TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS8TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS9_KatalogColumn)
        End Function
        
        Public Sub SetSTS9_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS9_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS9_DORVERENColumn)
        End Function
        
        Public Sub SetSTS9_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS9_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS9TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS9TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS9TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS9TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS9TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS9TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS10_KatalogColumn)
        End Function
        
        Public Sub SetSTS10_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS10_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS10_DORVERENColumn)
        End Function
        
        Public Sub SetSTS10_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS10_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS10TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS10TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS10TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS10TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS10TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS10TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS11_KatalogColumn)
        End Function
        
        Public Sub SetSTS11_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS11_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS11_DORVERENColumn)
        End Function
        
        Public Sub SetSTS11_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS11_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS11TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS11TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS11TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS11TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS11TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS11TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS12_KatalogColumn)
        End Function
        
        Public Sub SetSTS12_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS12_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS12_DORVERENColumn)
        End Function
        
        Public Sub SetSTS12_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS12_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS12TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS12TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS12TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS12TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS12TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS12TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS13_KatalogColumn)
        End Function
        
        Public Sub SetSTS13_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS13_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS13_DORVERENColumn)
        End Function
        
        Public Sub SetSTS13_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS13_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS13TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS13TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS13TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS13TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS13TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS13TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS14_KatalogColumn)
        End Function
        
        Public Sub SetSTS14_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS14_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS14_DORVERENColumn)
        End Function
        
        Public Sub SetSTS14_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS14_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS14TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS14TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS14TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS14TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS14TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS14TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS15_KatalogColumn)
        End Function
        
        Public Sub SetSTS15_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS15_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS15_DORVERENColumn)
        End Function
        
        Public Sub SetSTS15_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS15_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS15TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS15TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS15TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS15TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS15TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS15TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS16_KatalogColumn)
        End Function
        
        Public Sub SetSTS16_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS16_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS16_DORVERENColumn)
        End Function
        
        Public Sub SetSTS16_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS16_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS16TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS16TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS16TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS16TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS16TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS16TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS17_KatalogColumn)
        End Function
        
        Public Sub SetSTS17_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS17_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS17_DORVERENColumn)
        End Function
        
        Public Sub SetSTS17_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS17_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS17TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS17TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS17TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS17TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS17TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS17TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS18_KatalogColumn)
        End Function
        
        Public Sub SetSTS18_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS18_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS18_DORVERENColumn)
        End Function
        
        Public Sub SetSTS18_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS18_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS18TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS18TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS18TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS18TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS18TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS18TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS19_KatalogColumn)
        End Function
        
        Public Sub SetSTS19_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS19_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS19_DORVERENColumn)
        End Function
        
        Public Sub SetSTS19_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS19_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS19TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS19TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS19TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS19TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS19TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS19TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS20_KatalogColumn)
        End Function
        
        Public Sub SetSTS20_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS20_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS20_DORVERENColumn)
        End Function
        
        Public Sub SetSTS20_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS20_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20TEXT_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS20TEXT_KatalogColumn)
        End Function
        
        Public Sub SetSTS20TEXT_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.STS20TEXT_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20TEXT_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.STS20TEXT_DORVERENColumn)
        End Function
        
        Public Sub SetSTS20TEXT_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.STS20TEXT_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsGewicht_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.Gewicht_KatalogColumn)
        End Function
        
        Public Sub SetGewicht_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.Gewicht_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsGewicht_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.Gewicht_DORVERENColumn)
        End Function
        
        Public Sub SetGewicht_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.Gewicht_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStandardPreis_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.StandardPreis_KatalogColumn)
        End Function
        
        Public Sub SetStandardPreis_KatalogNull()
            Me(Me.tableResult_Dorveren_Katalog.StandardPreis_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStandardPreis_DORVERENNull() As Boolean
            Return Me.IsNull(Me.tableResult_Dorveren_Katalog.StandardPreis_DORVERENColumn)
        End Function
        
        Public Sub SetStandardPreis_DORVERENNull()
            Me(Me.tableResult_Dorveren_Katalog.StandardPreis_DORVERENColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblDocumentRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblDocumentRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblDocumentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblDocumentRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class MachineListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As MachineListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As MachineListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As MachineListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DocumentKategorieListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DocumentKategorieListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As DocumentKategorieListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As DocumentKategorieListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class Result_Dorveren_KatalogRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Result_Dorveren_KatalogRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As Result_Dorveren_KatalogRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As Result_Dorveren_KatalogRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
    
End Class
End Namespace
