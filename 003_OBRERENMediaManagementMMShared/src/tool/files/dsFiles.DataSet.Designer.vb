Option Strict Off
Option Explicit On

Namespace tool.files
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsFiles"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsFiles
    
    Private tabletblToolFileBufferDocID As tblToolFileBufferDocIDDataTable
    
    Private tabletblToolFileBufferMNR As tblToolFileBufferMNRDataTable
    
    Private tabletblToolFileBuffer As tblToolFileBufferDataTable
    
    Private tabletblToolFile As tblToolFileDataTable
    
    Private tableToolFile As ToolFileDataTable
    
    Private tableCadExport As CadExportDataTable
    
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
            If (Not (ds.Tables("tblToolFileBufferDocID")) Is Nothing) Then
                MyBase.Tables.Add(New tblToolFileBufferDocIDDataTable(ds.Tables("tblToolFileBufferDocID")))
            End If
            If (Not (ds.Tables("tblToolFileBufferMNR")) Is Nothing) Then
                MyBase.Tables.Add(New tblToolFileBufferMNRDataTable(ds.Tables("tblToolFileBufferMNR")))
            End If
            If (Not (ds.Tables("tblToolFileBuffer")) Is Nothing) Then
                MyBase.Tables.Add(New tblToolFileBufferDataTable(ds.Tables("tblToolFileBuffer")))
            End If
            If (Not (ds.Tables("tblToolFile")) Is Nothing) Then
                MyBase.Tables.Add(New tblToolFileDataTable(ds.Tables("tblToolFile")))
            End If
            If (Not (ds.Tables("ToolFile")) Is Nothing) Then
                MyBase.Tables.Add(New ToolFileDataTable(ds.Tables("ToolFile")))
            End If
            If (Not (ds.Tables("CadExport")) Is Nothing) Then
                MyBase.Tables.Add(New CadExportDataTable(ds.Tables("CadExport")))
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
    Public ReadOnly Property tblToolFileBufferDocID() As tblToolFileBufferDocIDDataTable
        Get
            Return Me.tabletblToolFileBufferDocID
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblToolFileBufferMNR() As tblToolFileBufferMNRDataTable
        Get
            Return Me.tabletblToolFileBufferMNR
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblToolFileBuffer() As tblToolFileBufferDataTable
        Get
            Return Me.tabletblToolFileBuffer
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblToolFile() As tblToolFileDataTable
        Get
            Return Me.tabletblToolFile
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ToolFile() As ToolFileDataTable
        Get
            Return Me.tableToolFile
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CadExport() As CadExportDataTable
        Get
            Return Me.tableCadExport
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
        Dim cln As dsFiles = CType(MyBase.Clone,dsFiles)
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
            If (Not (ds.Tables("tblToolFileBufferDocID")) Is Nothing) Then
                MyBase.Tables.Add(New tblToolFileBufferDocIDDataTable(ds.Tables("tblToolFileBufferDocID")))
            End If
            If (Not (ds.Tables("tblToolFileBufferMNR")) Is Nothing) Then
                MyBase.Tables.Add(New tblToolFileBufferMNRDataTable(ds.Tables("tblToolFileBufferMNR")))
            End If
            If (Not (ds.Tables("tblToolFileBuffer")) Is Nothing) Then
                MyBase.Tables.Add(New tblToolFileBufferDataTable(ds.Tables("tblToolFileBuffer")))
            End If
            If (Not (ds.Tables("tblToolFile")) Is Nothing) Then
                MyBase.Tables.Add(New tblToolFileDataTable(ds.Tables("tblToolFile")))
            End If
            If (Not (ds.Tables("ToolFile")) Is Nothing) Then
                MyBase.Tables.Add(New ToolFileDataTable(ds.Tables("ToolFile")))
            End If
            If (Not (ds.Tables("CadExport")) Is Nothing) Then
                MyBase.Tables.Add(New CadExportDataTable(ds.Tables("CadExport")))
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
        Me.tabletblToolFileBufferDocID = CType(MyBase.Tables("tblToolFileBufferDocID"),tblToolFileBufferDocIDDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblToolFileBufferDocID) Is Nothing) Then
                Me.tabletblToolFileBufferDocID.InitVars
            End If
        End If
        Me.tabletblToolFileBufferMNR = CType(MyBase.Tables("tblToolFileBufferMNR"),tblToolFileBufferMNRDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblToolFileBufferMNR) Is Nothing) Then
                Me.tabletblToolFileBufferMNR.InitVars
            End If
        End If
        Me.tabletblToolFileBuffer = CType(MyBase.Tables("tblToolFileBuffer"),tblToolFileBufferDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblToolFileBuffer) Is Nothing) Then
                Me.tabletblToolFileBuffer.InitVars
            End If
        End If
        Me.tabletblToolFile = CType(MyBase.Tables("tblToolFile"),tblToolFileDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblToolFile) Is Nothing) Then
                Me.tabletblToolFile.InitVars
            End If
        End If
        Me.tableToolFile = CType(MyBase.Tables("ToolFile"),ToolFileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableToolFile) Is Nothing) Then
                Me.tableToolFile.InitVars
            End If
        End If
        Me.tableCadExport = CType(MyBase.Tables("CadExport"),CadExportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCadExport) Is Nothing) Then
                Me.tableCadExport.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsFiles"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsFiles.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblToolFileBufferDocID = New tblToolFileBufferDocIDDataTable()
        MyBase.Tables.Add(Me.tabletblToolFileBufferDocID)
        Me.tabletblToolFileBufferMNR = New tblToolFileBufferMNRDataTable()
        MyBase.Tables.Add(Me.tabletblToolFileBufferMNR)
        Me.tabletblToolFileBuffer = New tblToolFileBufferDataTable()
        MyBase.Tables.Add(Me.tabletblToolFileBuffer)
        Me.tabletblToolFile = New tblToolFileDataTable()
        MyBase.Tables.Add(Me.tabletblToolFile)
        Me.tableToolFile = New ToolFileDataTable()
        MyBase.Tables.Add(Me.tableToolFile)
        Me.tableCadExport = New CadExportDataTable()
        MyBase.Tables.Add(Me.tableCadExport)
    End Sub
    
    Private Function ShouldSerializetblToolFileBufferDocID() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializetblToolFileBufferMNR() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializetblToolFileBuffer() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializetblToolFile() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeToolFile() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeCadExport() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsFiles = New dsFiles()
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
    
    Public Delegate Sub tblToolFileBufferDocIDRowChangeEventHandler(ByVal sender As Object, ByVal e As tblToolFileBufferDocIDRowChangeEvent)
    
    Public Delegate Sub tblToolFileBufferMNRRowChangeEventHandler(ByVal sender As Object, ByVal e As tblToolFileBufferMNRRowChangeEvent)
    
    Public Delegate Sub tblToolFileBufferRowChangeEventHandler(ByVal sender As Object, ByVal e As tblToolFileBufferRowChangeEvent)
    
    Public Delegate Sub tblToolFileRowChangeEventHandler(ByVal sender As Object, ByVal e As tblToolFileRowChangeEvent)
    
    Public Delegate Sub ToolFileRowChangeEventHandler(ByVal sender As Object, ByVal e As ToolFileRowChangeEvent)
    
    Public Delegate Sub CadExportRowChangeEventHandler(ByVal sender As Object, ByVal e As CadExportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblToolFileBufferDocIDDataTable
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblToolFileBufferDocID"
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
        
        Public ReadOnly Property tblToolFileBufferIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblToolFileBufferID
            End Get
        End Property
        
        Public ReadOnly Property FileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property ExtensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtension
            End Get
        End Property
        
        Public ReadOnly Property HashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHash
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property CreatedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedBy
            End Get
        End Property
        
        Public ReadOnly Property CreatedHostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedHost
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
        
        Public ReadOnly Property ModifiedHostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedHost
            End Get
        End Property
        
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property
        
        Public ReadOnly Property DocTypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocTyp
            End Get
        End Property
        
        Public ReadOnly Property FileClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileClass
            End Get
        End Property
        
        Public ReadOnly Property FileSubClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileSubClass
            End Get
        End Property
        
        Public ReadOnly Property fk_tblThemeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblThemeID
            End Get
        End Property
        
        Public ReadOnly Property RevPflichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevPflicht
            End Get
        End Property
        
        Public ReadOnly Property rguidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrguid
            End Get
        End Property
        
        Public ReadOnly Property GZipCompressedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGZipCompressed
            End Get
        End Property
        
        Public ReadOnly Property CAD_VersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_Version
            End Get
        End Property
        
        Public ReadOnly Property CAD_RevisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_Revision
            End Get
        End Property
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblToolFileBufferDocIDRow
            Get
                Return CType(Me.Rows(index),tblToolFileBufferDocIDRow)
            End Get
        End Property
        
        Public Event tblToolFileBufferDocIDRowChanging As tblToolFileBufferDocIDRowChangeEventHandler
        
        Public Event tblToolFileBufferDocIDRowChanged As tblToolFileBufferDocIDRowChangeEventHandler
        
        Public Event tblToolFileBufferDocIDRowDeleting As tblToolFileBufferDocIDRowChangeEventHandler
        
    End Class
    
    Partial Public Class tblToolFileBufferMNRDataTable
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblToolFileBufferMNRDataTable = CType(MyBase.Clone,tblToolFileBufferMNRDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblToolFileBufferMNRDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnMNR = MyBase.Columns("MNR")
        End Sub
        
        Private Sub InitClass()
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
        End Sub
        
        Public Function NewtblToolFileBufferMNRRow() As tblToolFileBufferMNRRow
            Return CType(Me.NewRow,tblToolFileBufferMNRRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblToolFileBufferMNRRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblToolFileBufferMNRRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblToolFileBufferMNRRowChangedEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferMNRRowChanged(Me, New tblToolFileBufferMNRRowChangeEvent(CType(e.Row,tblToolFileBufferMNRRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblToolFileBufferMNRRowChangingEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferMNRRowChanging(Me, New tblToolFileBufferMNRRowChangeEvent(CType(e.Row,tblToolFileBufferMNRRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblToolFileBufferMNRRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferMNRRowDeleted(Me, New tblToolFileBufferMNRRowChangeEvent(CType(e.Row,tblToolFileBufferMNRRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblToolFileBufferMNRRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferMNRRowDeleting(Me, New tblToolFileBufferMNRRowChangeEvent(CType(e.Row,tblToolFileBufferMNRRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblToolFileBufferMNRRow(ByVal row As tblToolFileBufferMNRRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFiles = New dsFiles()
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
            attribute2.FixedValue = "tblToolFileBufferMNRDataTable"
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
    Partial Public Class tblToolFileBufferDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblToolFileBufferRow)
        
        Private columntblDocumentID As Global.System.Data.DataColumn
        
        Private columntblToolFileBufferID As Global.System.Data.DataColumn
        
        Private columnFile As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnExtension As Global.System.Data.DataColumn
        
        Private columnHash As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreatedHost As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Private columnModifiedHost As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnDocTyp As Global.System.Data.DataColumn
        
        Private columnFileClass As Global.System.Data.DataColumn
        
        Private columnFileSubClass As Global.System.Data.DataColumn
        
        Private columnfk_tblThemeID As Global.System.Data.DataColumn
        
        Private columnRevPflicht As Global.System.Data.DataColumn
        
        Private columnrguid As Global.System.Data.DataColumn
        
        Private columnGZipCompressed As Global.System.Data.DataColumn
        
        Private columnCAD_Version As Global.System.Data.DataColumn
        
        Private columnCAD_Revision As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblToolFileBuffer"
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
        
        Public ReadOnly Property tblToolFileBufferIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblToolFileBufferID
            End Get
        End Property
        
        Public ReadOnly Property FileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property ExtensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtension
            End Get
        End Property
        
        Public ReadOnly Property HashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHash
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property CreatedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedBy
            End Get
        End Property
        
        Public ReadOnly Property CreatedHostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedHost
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
        
        Public ReadOnly Property ModifiedHostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedHost
            End Get
        End Property
        
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property
        
        Public ReadOnly Property DocTypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocTyp
            End Get
        End Property
        
        Public ReadOnly Property FileClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileClass
            End Get
        End Property
        
        Public ReadOnly Property FileSubClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileSubClass
            End Get
        End Property
        
        Public ReadOnly Property fk_tblThemeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblThemeID
            End Get
        End Property
        
        Public ReadOnly Property RevPflichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevPflicht
            End Get
        End Property
        
        Public ReadOnly Property rguidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrguid
            End Get
        End Property
        
        Public ReadOnly Property GZipCompressedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGZipCompressed
            End Get
        End Property
        
        Public ReadOnly Property CAD_VersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_Version
            End Get
        End Property
        
        Public ReadOnly Property CAD_RevisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAD_Revision
            End Get
        End Property
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblToolFileBufferRow
            Get
                Return CType(Me.Rows(index),tblToolFileBufferRow)
            End Get
        End Property
        
        Public Event tblToolFileBufferRowChanging As tblToolFileBufferRowChangeEventHandler
        
        Public Event tblToolFileBufferRowChanged As tblToolFileBufferRowChangeEventHandler
        
        Public Event tblToolFileBufferRowDeleting As tblToolFileBufferRowChangeEventHandler
        
        Public Event tblToolFileBufferRowDeleted As tblToolFileBufferRowChangeEventHandler
        
        Public Overloads Sub AddtblToolFileBufferRow(ByVal row As tblToolFileBufferRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblToolFileBufferRow(ByVal tblDocumentID As String, ByVal File() As Byte, ByVal Name As String, ByVal Extension As String, ByVal Hash As String, ByVal Description As String, ByVal CreatedBy As String, ByVal CreatedHost As String, ByVal Created As Date, ByVal ModifiedBy As String, ByVal ModifiedHost As String, ByVal Modified As Date, ByVal DocTyp As Short, ByVal FileClass As Short, ByVal FileSubClass As Short, ByVal fk_tblThemeID As Integer, ByVal RevPflicht As Boolean, ByVal rguid As Global.System.Guid, ByVal GZipCompressed As Boolean, ByVal CAD_Version As String, ByVal CAD_Revision As String, ByVal MNR As String) As tblToolFileBufferRow
            Dim rowtblToolFileBufferRow As tblToolFileBufferRow = CType(Me.NewRow,tblToolFileBufferRow)
            Dim columnValuesArray() As Object = New Object() {tblDocumentID, Nothing, File, Name, Extension, Hash, Description, CreatedBy, CreatedHost, Created, ModifiedBy, ModifiedHost, Modified, DocTyp, FileClass, FileSubClass, fk_tblThemeID, RevPflicht, rguid, GZipCompressed, CAD_Version, CAD_Revision, MNR}
            rowtblToolFileBufferRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblToolFileBufferRow)
            Return rowtblToolFileBufferRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblToolFileBufferDataTable = CType(MyBase.Clone,tblToolFileBufferDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblToolFileBufferDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblDocumentID = MyBase.Columns("tblDocumentID")
            Me.columntblToolFileBufferID = MyBase.Columns("tblToolFileBufferID")
            Me.columnFile = MyBase.Columns("File")
            Me.columnName = MyBase.Columns("Name")
            Me.columnExtension = MyBase.Columns("Extension")
            Me.columnHash = MyBase.Columns("Hash")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreatedHost = MyBase.Columns("CreatedHost")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
            Me.columnModifiedHost = MyBase.Columns("ModifiedHost")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnDocTyp = MyBase.Columns("DocTyp")
            Me.columnFileClass = MyBase.Columns("FileClass")
            Me.columnFileSubClass = MyBase.Columns("FileSubClass")
            Me.columnfk_tblThemeID = MyBase.Columns("fk_tblThemeID")
            Me.columnRevPflicht = MyBase.Columns("RevPflicht")
            Me.columnrguid = MyBase.Columns("rguid")
            Me.columnGZipCompressed = MyBase.Columns("GZipCompressed")
            Me.columnCAD_Version = MyBase.Columns("CAD_Version")
            Me.columnCAD_Revision = MyBase.Columns("CAD_Revision")
            Me.columnMNR = MyBase.Columns("MNR")
        End Sub
        
        Private Sub InitClass()
            Me.columntblDocumentID = New Global.System.Data.DataColumn("tblDocumentID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDocumentID)
            Me.columntblToolFileBufferID = New Global.System.Data.DataColumn("tblToolFileBufferID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblToolFileBufferID)
            Me.columnFile = New Global.System.Data.DataColumn("File", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnExtension = New Global.System.Data.DataColumn("Extension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtension)
            Me.columnHash = New Global.System.Data.DataColumn("Hash", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHash)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnCreatedHost = New Global.System.Data.DataColumn("CreatedHost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedHost)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModifiedBy = New Global.System.Data.DataColumn("ModifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedBy)
            Me.columnModifiedHost = New Global.System.Data.DataColumn("ModifiedHost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedHost)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnDocTyp = New Global.System.Data.DataColumn("DocTyp", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocTyp)
            Me.columnFileClass = New Global.System.Data.DataColumn("FileClass", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileClass)
            Me.columnFileSubClass = New Global.System.Data.DataColumn("FileSubClass", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileSubClass)
            Me.columnfk_tblThemeID = New Global.System.Data.DataColumn("fk_tblThemeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblThemeID)
            Me.columnRevPflicht = New Global.System.Data.DataColumn("RevPflicht", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevPflicht)
            Me.columnrguid = New Global.System.Data.DataColumn("rguid", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrguid)
            Me.columnGZipCompressed = New Global.System.Data.DataColumn("GZipCompressed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGZipCompressed)
            Me.columnCAD_Version = New Global.System.Data.DataColumn("CAD_Version", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAD_Version)
            Me.columnCAD_Revision = New Global.System.Data.DataColumn("CAD_Revision", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAD_Revision)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columntblToolFileBufferID.AutoIncrement = true
            Me.columntblToolFileBufferID.AutoIncrementSeed = -1
            Me.columntblToolFileBufferID.AutoIncrementStep = -1
            Me.columntblToolFileBufferID.AllowDBNull = false
            Me.columntblToolFileBufferID.ReadOnly = true
            Me.columnName.MaxLength = 100
            Me.columnExtension.MaxLength = 50
            Me.columnHash.MaxLength = 64
            Me.columnDescription.MaxLength = 250
            Me.columnCreatedBy.MaxLength = 50
            Me.columnCreatedHost.MaxLength = 50
            Me.columnModifiedBy.MaxLength = 50
            Me.columnModifiedHost.MaxLength = 50
            Me.columnCAD_Version.MaxLength = 6
            Me.columnCAD_Revision.MaxLength = 6
            Me.columnMNR.MaxLength = 50
        End Sub
        
        Public Function NewtblToolFileBufferRow() As tblToolFileBufferRow
            Return CType(Me.NewRow,tblToolFileBufferRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblToolFileBufferRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblToolFileBufferRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblToolFileBufferRowChangedEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferRowChanged(Me, New tblToolFileBufferRowChangeEvent(CType(e.Row,tblToolFileBufferRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblToolFileBufferRowChangingEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferRowChanging(Me, New tblToolFileBufferRowChangeEvent(CType(e.Row,tblToolFileBufferRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblToolFileBufferRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferRowDeleted(Me, New tblToolFileBufferRowChangeEvent(CType(e.Row,tblToolFileBufferRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblToolFileBufferRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferRowDeleting(Me, New tblToolFileBufferRowChangeEvent(CType(e.Row,tblToolFileBufferRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblToolFileBufferRow(ByVal row As tblToolFileBufferRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFiles = New dsFiles()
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
            attribute2.FixedValue = "tblToolFileBufferDataTable"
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
    Partial Public Class tblToolFileDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblToolFileRow)
        
        Private columntblToolFileID As Global.System.Data.DataColumn
        
        Private columnfk_tblDocumentID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnExtension As Global.System.Data.DataColumn
        
        Private columnHash As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnDocTyp As Global.System.Data.DataColumn
        
        Private columnFileClass As Global.System.Data.DataColumn
        
        Private columnFileSubClass As Global.System.Data.DataColumn
        
        Private columnfk_tblThemeID As Global.System.Data.DataColumn
        
        Private columnRevPflicht As Global.System.Data.DataColumn
        
        Private columnGZipCompressed As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblToolFile"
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
        
        Public ReadOnly Property tblToolFileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblToolFileID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property ExtensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtension
            End Get
        End Property
        
        Public ReadOnly Property HashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHash
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property DocTypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocTyp
            End Get
        End Property
        
        Public ReadOnly Property FileClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileClass
            End Get
        End Property
        
        Public ReadOnly Property FileSubClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileSubClass
            End Get
        End Property
        
        Public ReadOnly Property fk_tblThemeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblThemeID
            End Get
        End Property
        
        Public ReadOnly Property RevPflichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevPflicht
            End Get
        End Property
        
        Public ReadOnly Property GZipCompressedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGZipCompressed
            End Get
        End Property
        
        Public ReadOnly Property CreatedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedBy
            End Get
        End Property
        
        Public ReadOnly Property CreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblToolFileRow
            Get
                Return CType(Me.Rows(index),tblToolFileRow)
            End Get
        End Property
        
        Public Event tblToolFileRowChanging As tblToolFileRowChangeEventHandler
        
        Public Event tblToolFileRowChanged As tblToolFileRowChangeEventHandler
        
        Public Event tblToolFileRowDeleting As tblToolFileRowChangeEventHandler
        
        Public Event tblToolFileRowDeleted As tblToolFileRowChangeEventHandler
        
        Public Overloads Sub AddtblToolFileRow(ByVal row As tblToolFileRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblToolFileRow(ByVal tblToolFileID As Integer, ByVal fk_tblDocumentID As Integer, ByVal Name As String, ByVal Extension As String, ByVal Hash As String, ByVal Description As String, ByVal DocTyp As Short, ByVal FileClass As Short, ByVal FileSubClass As Short, ByVal fk_tblThemeID As Integer, ByVal RevPflicht As Boolean, ByVal GZipCompressed As Boolean, ByVal CreatedBy As String, ByVal Created As Date) As tblToolFileRow
            Dim rowtblToolFileRow As tblToolFileRow = CType(Me.NewRow,tblToolFileRow)
            Dim columnValuesArray() As Object = New Object() {tblToolFileID, fk_tblDocumentID, Name, Extension, Hash, Description, DocTyp, FileClass, FileSubClass, fk_tblThemeID, RevPflicht, GZipCompressed, CreatedBy, Created}
            rowtblToolFileRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblToolFileRow)
            Return rowtblToolFileRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblToolFileDataTable = CType(MyBase.Clone,tblToolFileDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblToolFileDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblToolFileID = MyBase.Columns("tblToolFileID")
            Me.columnfk_tblDocumentID = MyBase.Columns("fk_tblDocumentID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnExtension = MyBase.Columns("Extension")
            Me.columnHash = MyBase.Columns("Hash")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnDocTyp = MyBase.Columns("DocTyp")
            Me.columnFileClass = MyBase.Columns("FileClass")
            Me.columnFileSubClass = MyBase.Columns("FileSubClass")
            Me.columnfk_tblThemeID = MyBase.Columns("fk_tblThemeID")
            Me.columnRevPflicht = MyBase.Columns("RevPflicht")
            Me.columnGZipCompressed = MyBase.Columns("GZipCompressed")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreated = MyBase.Columns("Created")
        End Sub
        
        Private Sub InitClass()
            Me.columntblToolFileID = New Global.System.Data.DataColumn("tblToolFileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblToolFileID)
            Me.columnfk_tblDocumentID = New Global.System.Data.DataColumn("fk_tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDocumentID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnExtension = New Global.System.Data.DataColumn("Extension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtension)
            Me.columnHash = New Global.System.Data.DataColumn("Hash", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHash)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnDocTyp = New Global.System.Data.DataColumn("DocTyp", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocTyp)
            Me.columnFileClass = New Global.System.Data.DataColumn("FileClass", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileClass)
            Me.columnFileSubClass = New Global.System.Data.DataColumn("FileSubClass", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileSubClass)
            Me.columnfk_tblThemeID = New Global.System.Data.DataColumn("fk_tblThemeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblThemeID)
            Me.columnRevPflicht = New Global.System.Data.DataColumn("RevPflicht", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevPflicht)
            Me.columnGZipCompressed = New Global.System.Data.DataColumn("GZipCompressed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGZipCompressed)
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
        End Sub
        
        Public Function NewtblToolFileRow() As tblToolFileRow
            Return CType(Me.NewRow,tblToolFileRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblToolFileRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblToolFileRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblToolFileRowChangedEvent) Is Nothing) Then
                RaiseEvent tblToolFileRowChanged(Me, New tblToolFileRowChangeEvent(CType(e.Row,tblToolFileRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblToolFileRowChangingEvent) Is Nothing) Then
                RaiseEvent tblToolFileRowChanging(Me, New tblToolFileRowChangeEvent(CType(e.Row,tblToolFileRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblToolFileRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblToolFileRowDeleted(Me, New tblToolFileRowChangeEvent(CType(e.Row,tblToolFileRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblToolFileRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblToolFileRowDeleting(Me, New tblToolFileRowChangeEvent(CType(e.Row,tblToolFileRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblToolFileRow(ByVal row As tblToolFileRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFiles = New dsFiles()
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
            attribute2.FixedValue = "tblToolFileDataTable"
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
    Partial Public Class ToolFileDataTable
        Inherits Global.System.Data.TypedTableBase(Of ToolFileRow)
        
        Private columntblToolFileID As Global.System.Data.DataColumn
        
        Private columnfk_tblDocumentID As Global.System.Data.DataColumn
        
        Private columnFile As Global.System.Data.DataColumn
        
        Private columnFileName As Global.System.Data.DataColumn
        
        Private columnDocTyp As Global.System.Data.DataColumn
        
        Private columnFileClass As Global.System.Data.DataColumn
        
        Private columnFileSubClass As Global.System.Data.DataColumn
        
        Private columnfk_tblThemeID As Global.System.Data.DataColumn
        
        Private columnThemeName As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "ToolFile"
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
        
        Public ReadOnly Property tblToolFileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblToolFileID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property FileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile
            End Get
        End Property
        
        Public ReadOnly Property FileNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileName
            End Get
        End Property
        
        Public ReadOnly Property DocTypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocTyp
            End Get
        End Property
        
        Public ReadOnly Property FileClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileClass
            End Get
        End Property
        
        Public ReadOnly Property FileSubClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileSubClass
            End Get
        End Property
        
        Public ReadOnly Property fk_tblThemeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblThemeID
            End Get
        End Property
        
        Public ReadOnly Property ThemeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThemeName
            End Get
        End Property
        
        Public ReadOnly Property CreatedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedBy
            End Get
        End Property
        
        Public ReadOnly Property CreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated
            End Get
        End Property
        
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property
        
        Public ReadOnly Property ModifiedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedBy
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As ToolFileRow
            Get
                Return CType(Me.Rows(index),ToolFileRow)
            End Get
        End Property
        
        Public Event ToolFileRowChanging As ToolFileRowChangeEventHandler
        
        Public Event ToolFileRowChanged As ToolFileRowChangeEventHandler
        
        Public Event ToolFileRowDeleting As ToolFileRowChangeEventHandler
        
        Public Event ToolFileRowDeleted As ToolFileRowChangeEventHandler
        
        Public Overloads Sub AddToolFileRow(ByVal row As ToolFileRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddToolFileRow(ByVal tblToolFileID As Integer, ByVal fk_tblDocumentID As Integer, ByVal File() As Byte, ByVal FileName As String, ByVal DocTyp As Short, ByVal FileClass As Short, ByVal FileSubClass As Short, ByVal fk_tblThemeID As Integer, ByVal ThemeName As String, ByVal CreatedBy As String, ByVal Created As Date, ByVal Modified As Date, ByVal ModifiedBy As String) As ToolFileRow
            Dim rowToolFileRow As ToolFileRow = CType(Me.NewRow,ToolFileRow)
            Dim columnValuesArray() As Object = New Object() {tblToolFileID, fk_tblDocumentID, File, FileName, DocTyp, FileClass, FileSubClass, fk_tblThemeID, ThemeName, CreatedBy, Created, Modified, ModifiedBy}
            rowToolFileRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowToolFileRow)
            Return rowToolFileRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ToolFileDataTable = CType(MyBase.Clone,ToolFileDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ToolFileDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblToolFileID = MyBase.Columns("tblToolFileID")
            Me.columnfk_tblDocumentID = MyBase.Columns("fk_tblDocumentID")
            Me.columnFile = MyBase.Columns("File")
            Me.columnFileName = MyBase.Columns("FileName")
            Me.columnDocTyp = MyBase.Columns("DocTyp")
            Me.columnFileClass = MyBase.Columns("FileClass")
            Me.columnFileSubClass = MyBase.Columns("FileSubClass")
            Me.columnfk_tblThemeID = MyBase.Columns("fk_tblThemeID")
            Me.columnThemeName = MyBase.Columns("ThemeName")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
        End Sub
        
        Private Sub InitClass()
            Me.columntblToolFileID = New Global.System.Data.DataColumn("tblToolFileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblToolFileID)
            Me.columnfk_tblDocumentID = New Global.System.Data.DataColumn("fk_tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDocumentID)
            Me.columnFile = New Global.System.Data.DataColumn("File", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile)
            Me.columnFileName = New Global.System.Data.DataColumn("FileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileName)
            Me.columnDocTyp = New Global.System.Data.DataColumn("DocTyp", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocTyp)
            Me.columnFileClass = New Global.System.Data.DataColumn("FileClass", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileClass)
            Me.columnFileSubClass = New Global.System.Data.DataColumn("FileSubClass", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileSubClass)
            Me.columnfk_tblThemeID = New Global.System.Data.DataColumn("fk_tblThemeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblThemeID)
            Me.columnThemeName = New Global.System.Data.DataColumn("ThemeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThemeName)
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnModifiedBy = New Global.System.Data.DataColumn("ModifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedBy)
        End Sub
        
        Public Function NewToolFileRow() As ToolFileRow
            Return CType(Me.NewRow,ToolFileRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ToolFileRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ToolFileRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ToolFileRowChangedEvent) Is Nothing) Then
                RaiseEvent ToolFileRowChanged(Me, New ToolFileRowChangeEvent(CType(e.Row,ToolFileRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ToolFileRowChangingEvent) Is Nothing) Then
                RaiseEvent ToolFileRowChanging(Me, New ToolFileRowChangeEvent(CType(e.Row,ToolFileRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ToolFileRowDeletedEvent) Is Nothing) Then
                RaiseEvent ToolFileRowDeleted(Me, New ToolFileRowChangeEvent(CType(e.Row,ToolFileRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ToolFileRowDeletingEvent) Is Nothing) Then
                RaiseEvent ToolFileRowDeleting(Me, New ToolFileRowChangeEvent(CType(e.Row,ToolFileRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveToolFileRow(ByVal row As ToolFileRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFiles = New dsFiles()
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
            attribute2.FixedValue = "ToolFileDataTable"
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
    Partial Public Class CadExportDataTable
        Inherits Global.System.Data.TypedTableBase(Of CadExportRow)
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnDoc As Global.System.Data.DataColumn
        
        Private columnVersion As Global.System.Data.DataColumn
        
        Private columnPDFFile As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Private columnKatalog As Global.System.Data.DataColumn
        
        Private columntblDocumentID As Global.System.Data.DataColumn
        
        Private columnDXFFile As Global.System.Data.DataColumn
        
        Private columnPNGFile As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "CadExport"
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
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        Public ReadOnly Property DocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoc
            End Get
        End Property
        
        Public ReadOnly Property VersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersion
            End Get
        End Property
        
        Public ReadOnly Property PDFFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDFFile
            End Get
        End Property
        
        Public ReadOnly Property KTXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKTXT
            End Get
        End Property
        
        Public ReadOnly Property KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKatalog
            End Get
        End Property
        
        Public ReadOnly Property tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property DXFFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDXFFile
            End Get
        End Property
        
        Public ReadOnly Property PNGFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPNGFile
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As CadExportRow
            Get
                Return CType(Me.Rows(index),CadExportRow)
            End Get
        End Property
        
        Public Event CadExportRowChanging As CadExportRowChangeEventHandler
        
        Public Event CadExportRowChanged As CadExportRowChangeEventHandler
        
        Public Event CadExportRowDeleting As CadExportRowChangeEventHandler
        
        Public Event CadExportRowDeleted As CadExportRowChangeEventHandler
        
        Public Overloads Sub AddCadExportRow(ByVal row As CadExportRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddCadExportRow(ByVal MNR As String, ByVal Doc As String, ByVal Version As String, ByVal PDFFile As String, ByVal KTXT As String, ByVal Katalog As Boolean, ByVal tblDocumentID As Integer, ByVal DXFFile As String, ByVal PNGFile As String) As CadExportRow
            Dim rowCadExportRow As CadExportRow = CType(Me.NewRow,CadExportRow)
            Dim columnValuesArray() As Object = New Object() {MNR, Doc, Version, PDFFile, KTXT, Katalog, tblDocumentID, DXFFile, PNGFile}
            rowCadExportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCadExportRow)
            Return rowCadExportRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CadExportDataTable = CType(MyBase.Clone,CadExportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CadExportDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnDoc = MyBase.Columns("Doc")
            Me.columnVersion = MyBase.Columns("Version")
            Me.columnPDFFile = MyBase.Columns("PDFFile")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnKatalog = MyBase.Columns("Katalog")
            Me.columntblDocumentID = MyBase.Columns("tblDocumentID")
            Me.columnDXFFile = MyBase.Columns("DXFFile")
            Me.columnPNGFile = MyBase.Columns("PNGFile")
        End Sub
        
        Private Sub InitClass()
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnDoc = New Global.System.Data.DataColumn("Doc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoc)
            Me.columnVersion = New Global.System.Data.DataColumn("Version", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersion)
            Me.columnPDFFile = New Global.System.Data.DataColumn("PDFFile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDFFile)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnKatalog = New Global.System.Data.DataColumn("Katalog", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKatalog)
            Me.columntblDocumentID = New Global.System.Data.DataColumn("tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDocumentID)
            Me.columnDXFFile = New Global.System.Data.DataColumn("DXFFile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDXFFile)
            Me.columnPNGFile = New Global.System.Data.DataColumn("PNGFile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPNGFile)
        End Sub
        
        Public Function NewCadExportRow() As CadExportRow
            Return CType(Me.NewRow,CadExportRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CadExportRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CadExportRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CadExportRowChangedEvent) Is Nothing) Then
                RaiseEvent CadExportRowChanged(Me, New CadExportRowChangeEvent(CType(e.Row,CadExportRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CadExportRowChangingEvent) Is Nothing) Then
                RaiseEvent CadExportRowChanging(Me, New CadExportRowChangeEvent(CType(e.Row,CadExportRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CadExportRowDeletedEvent) Is Nothing) Then
                RaiseEvent CadExportRowDeleted(Me, New CadExportRowChangeEvent(CType(e.Row,CadExportRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CadExportRowDeletingEvent) Is Nothing) Then
                RaiseEvent CadExportRowDeleting(Me, New CadExportRowChangeEvent(CType(e.Row,CadExportRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveCadExportRow(ByVal row As CadExportRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFiles = New dsFiles()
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
            attribute2.FixedValue = "CadExportDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblToolFileBufferDocIDRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblToolFileBufferDocID As tblToolFileBufferDocIDDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblToolFileBufferDocID = CType(Me.Table,tblToolFileBufferDocIDDataTable)
        End Sub
        
        Public Property tblDocumentID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.tblDocumentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblDocumentID' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property tblToolFileBufferID() As Integer
            Get
                Return CType(Me(Me.tabletblToolFileBufferDocID.tblToolFileBufferIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.tblToolFileBufferIDColumn) = value
            End Set
        End Property
        
        Public Property File() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.FileColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'File' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.FileColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return CType(Me(Me.tabletblToolFileBufferDocID.NameColumn),String)
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.NameColumn) = value
            End Set
        End Property
        
        Public Property Extension() As String
            Get
                Return CType(Me(Me.tabletblToolFileBufferDocID.ExtensionColumn),String)
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.ExtensionColumn) = value
            End Set
        End Property
        
        Public Property Hash() As String
            Get
                Return CType(Me(Me.tabletblToolFileBufferDocID.HashColumn),String)
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.HashColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property CreatedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.CreatedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedHost' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.CreatedHostColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.CreatedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property ModifiedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.ModifiedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedHost' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.ModifiedHostColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property DocTyp() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.DocTypColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocTyp' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.DocTypColumn) = value
            End Set
        End Property
        
        Public Property FileClass() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.FileClassColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileClass' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.FileClassColumn) = value
            End Set
        End Property
        
        Public Property FileSubClass() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.FileSubClassColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileSubClass' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.FileSubClassColumn) = value
            End Set
        End Property
        
        Public Property fk_tblThemeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.fk_tblThemeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblThemeID' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.fk_tblThemeIDColumn) = value
            End Set
        End Property
        
        Public Property RevPflicht() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.RevPflichtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RevPflicht' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.RevPflichtColumn) = value
            End Set
        End Property
        
        Public Property rguid() As Global.System.Guid
            Get
                Return CType(Me(Me.tabletblToolFileBufferDocID.rguidColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.rguidColumn) = value
            End Set
        End Property
        
        Public Property GZipCompressed() As Boolean
            Get
                Return CType(Me(Me.tabletblToolFileBufferDocID.GZipCompressedColumn),Boolean)
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.GZipCompressedColumn) = value
            End Set
        End Property
        
        Public Property CAD_Version() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.CAD_VersionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAD_Version' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.CAD_VersionColumn) = value
            End Set
        End Property
        
        Public Property CAD_Revision() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.CAD_RevisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAD_Revision' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.CAD_RevisionColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferDocID.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'tblToolFileBufferDocID' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferDocID.MNRColumn) = value
            End Set
        End Property
        
        Public Function IstblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.tblDocumentIDColumn)
        End Function
        
        Public Sub SettblDocumentIDNull()
            Me(Me.tabletblToolFileBufferDocID.tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.FileColumn)
        End Function
        
        Public Sub SetFileNull()
            Me(Me.tabletblToolFileBufferDocID.FileColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tabletblToolFileBufferDocID.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tabletblToolFileBufferDocID.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedHostNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.CreatedHostColumn)
        End Function
        
        Public Sub SetCreatedHostNull()
            Me(Me.tabletblToolFileBufferDocID.CreatedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tabletblToolFileBufferDocID.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tabletblToolFileBufferDocID.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedHostNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.ModifiedHostColumn)
        End Function
        
        Public Sub SetModifiedHostNull()
            Me(Me.tabletblToolFileBufferDocID.ModifiedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tabletblToolFileBufferDocID.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocTypNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.DocTypColumn)
        End Function
        
        Public Sub SetDocTypNull()
            Me(Me.tabletblToolFileBufferDocID.DocTypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileClassNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.FileClassColumn)
        End Function
        
        Public Sub SetFileClassNull()
            Me(Me.tabletblToolFileBufferDocID.FileClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileSubClassNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.FileSubClassColumn)
        End Function
        
        Public Sub SetFileSubClassNull()
            Me(Me.tabletblToolFileBufferDocID.FileSubClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblThemeIDNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.fk_tblThemeIDColumn)
        End Function
        
        Public Sub Setfk_tblThemeIDNull()
            Me(Me.tabletblToolFileBufferDocID.fk_tblThemeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRevPflichtNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.RevPflichtColumn)
        End Function
        
        Public Sub SetRevPflichtNull()
            Me(Me.tabletblToolFileBufferDocID.RevPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_VersionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.CAD_VersionColumn)
        End Function
        
        Public Sub SetCAD_VersionNull()
            Me(Me.tabletblToolFileBufferDocID.CAD_VersionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_RevisionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.CAD_RevisionColumn)
        End Function
        
        Public Sub SetCAD_RevisionNull()
            Me(Me.tabletblToolFileBufferDocID.CAD_RevisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferDocID.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tabletblToolFileBufferDocID.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblToolFileBufferMNRRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblToolFileBufferMNR As tblToolFileBufferMNRDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblToolFileBufferMNR = CType(Me.Table,tblToolFileBufferMNRDataTable)
        End Sub
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBufferMNR.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'tblToolFileBufferMNR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBufferMNR.MNRColumn) = value
            End Set
        End Property
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBufferMNR.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tabletblToolFileBufferMNR.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblToolFileBufferRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblToolFileBuffer As tblToolFileBufferDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblToolFileBuffer = CType(Me.Table,tblToolFileBufferDataTable)
        End Sub
        
        Public Property tblDocumentID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.tblDocumentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblDocumentID' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property tblToolFileBufferID() As Integer
            Get
                Return CType(Me(Me.tabletblToolFileBuffer.tblToolFileBufferIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.tblToolFileBufferIDColumn) = value
            End Set
        End Property
        
        Public Property File() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.FileColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'File' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.FileColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.NameColumn) = value
            End Set
        End Property
        
        Public Property Extension() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.ExtensionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Extension' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.ExtensionColumn) = value
            End Set
        End Property
        
        Public Property Hash() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.HashColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hash' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.HashColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property CreatedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.CreatedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedHost' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.CreatedHostColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.CreatedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property ModifiedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.ModifiedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedHost' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.ModifiedHostColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property DocTyp() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.DocTypColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocTyp' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.DocTypColumn) = value
            End Set
        End Property
        
        Public Property FileClass() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.FileClassColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileClass' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.FileClassColumn) = value
            End Set
        End Property
        
        Public Property FileSubClass() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.FileSubClassColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileSubClass' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.FileSubClassColumn) = value
            End Set
        End Property
        
        Public Property fk_tblThemeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.fk_tblThemeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblThemeID' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.fk_tblThemeIDColumn) = value
            End Set
        End Property
        
        Public Property RevPflicht() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.RevPflichtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RevPflicht' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.RevPflichtColumn) = value
            End Set
        End Property
        
        Public Property rguid() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.rguidColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rguid' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.rguidColumn) = value
            End Set
        End Property
        
        Public Property GZipCompressed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.GZipCompressedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GZipCompressed' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.GZipCompressedColumn) = value
            End Set
        End Property
        
        Public Property CAD_Version() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.CAD_VersionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAD_Version' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.CAD_VersionColumn) = value
            End Set
        End Property
        
        Public Property CAD_Revision() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.CAD_RevisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAD_Revision' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.CAD_RevisionColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFileBuffer.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'tblToolFileBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFileBuffer.MNRColumn) = value
            End Set
        End Property
        
        Public Function IstblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.tblDocumentIDColumn)
        End Function
        
        Public Sub SettblDocumentIDNull()
            Me(Me.tabletblToolFileBuffer.tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.FileColumn)
        End Function
        
        Public Sub SetFileNull()
            Me(Me.tabletblToolFileBuffer.FileColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tabletblToolFileBuffer.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsExtensionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.ExtensionColumn)
        End Function
        
        Public Sub SetExtensionNull()
            Me(Me.tabletblToolFileBuffer.ExtensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsHashNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.HashColumn)
        End Function
        
        Public Sub SetHashNull()
            Me(Me.tabletblToolFileBuffer.HashColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tabletblToolFileBuffer.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tabletblToolFileBuffer.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedHostNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.CreatedHostColumn)
        End Function
        
        Public Sub SetCreatedHostNull()
            Me(Me.tabletblToolFileBuffer.CreatedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tabletblToolFileBuffer.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tabletblToolFileBuffer.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedHostNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.ModifiedHostColumn)
        End Function
        
        Public Sub SetModifiedHostNull()
            Me(Me.tabletblToolFileBuffer.ModifiedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tabletblToolFileBuffer.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocTypNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.DocTypColumn)
        End Function
        
        Public Sub SetDocTypNull()
            Me(Me.tabletblToolFileBuffer.DocTypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileClassNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.FileClassColumn)
        End Function
        
        Public Sub SetFileClassNull()
            Me(Me.tabletblToolFileBuffer.FileClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileSubClassNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.FileSubClassColumn)
        End Function
        
        Public Sub SetFileSubClassNull()
            Me(Me.tabletblToolFileBuffer.FileSubClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblThemeIDNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.fk_tblThemeIDColumn)
        End Function
        
        Public Sub Setfk_tblThemeIDNull()
            Me(Me.tabletblToolFileBuffer.fk_tblThemeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRevPflichtNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.RevPflichtColumn)
        End Function
        
        Public Sub SetRevPflichtNull()
            Me(Me.tabletblToolFileBuffer.RevPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsrguidNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.rguidColumn)
        End Function
        
        Public Sub SetrguidNull()
            Me(Me.tabletblToolFileBuffer.rguidColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsGZipCompressedNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.GZipCompressedColumn)
        End Function
        
        Public Sub SetGZipCompressedNull()
            Me(Me.tabletblToolFileBuffer.GZipCompressedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_VersionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.CAD_VersionColumn)
        End Function
        
        Public Sub SetCAD_VersionNull()
            Me(Me.tabletblToolFileBuffer.CAD_VersionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCAD_RevisionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.CAD_RevisionColumn)
        End Function
        
        Public Sub SetCAD_RevisionNull()
            Me(Me.tabletblToolFileBuffer.CAD_RevisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFileBuffer.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tabletblToolFileBuffer.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblToolFileRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblToolFile As tblToolFileDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblToolFile = CType(Me.Table,tblToolFileDataTable)
        End Sub
        
        Public Property tblToolFileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.tblToolFileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblToolFileID' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.tblToolFileIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.fk_tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDocumentID' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.fk_tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.NameColumn) = value
            End Set
        End Property
        
        Public Property Extension() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.ExtensionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Extension' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.ExtensionColumn) = value
            End Set
        End Property
        
        Public Property Hash() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.HashColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hash' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.HashColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property DocTyp() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.DocTypColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocTyp' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.DocTypColumn) = value
            End Set
        End Property
        
        Public Property FileClass() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.FileClassColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileClass' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.FileClassColumn) = value
            End Set
        End Property
        
        Public Property FileSubClass() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.FileSubClassColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileSubClass' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.FileSubClassColumn) = value
            End Set
        End Property
        
        Public Property fk_tblThemeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.fk_tblThemeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblThemeID' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.fk_tblThemeIDColumn) = value
            End Set
        End Property
        
        Public Property RevPflicht() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.RevPflichtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RevPflicht' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.RevPflichtColumn) = value
            End Set
        End Property
        
        Public Property GZipCompressed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.GZipCompressedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GZipCompressed' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.GZipCompressedColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblToolFile.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'tblToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblToolFile.CreatedColumn) = value
            End Set
        End Property
        
        Public Function IstblToolFileIDNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.tblToolFileIDColumn)
        End Function
        
        Public Sub SettblToolFileIDNull()
            Me(Me.tabletblToolFile.tblToolFileIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.fk_tblDocumentIDColumn)
        End Function
        
        Public Sub Setfk_tblDocumentIDNull()
            Me(Me.tabletblToolFile.fk_tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tabletblToolFile.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsExtensionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.ExtensionColumn)
        End Function
        
        Public Sub SetExtensionNull()
            Me(Me.tabletblToolFile.ExtensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsHashNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.HashColumn)
        End Function
        
        Public Sub SetHashNull()
            Me(Me.tabletblToolFile.HashColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tabletblToolFile.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocTypNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.DocTypColumn)
        End Function
        
        Public Sub SetDocTypNull()
            Me(Me.tabletblToolFile.DocTypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileClassNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.FileClassColumn)
        End Function
        
        Public Sub SetFileClassNull()
            Me(Me.tabletblToolFile.FileClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileSubClassNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.FileSubClassColumn)
        End Function
        
        Public Sub SetFileSubClassNull()
            Me(Me.tabletblToolFile.FileSubClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblThemeIDNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.fk_tblThemeIDColumn)
        End Function
        
        Public Sub Setfk_tblThemeIDNull()
            Me(Me.tabletblToolFile.fk_tblThemeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRevPflichtNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.RevPflichtColumn)
        End Function
        
        Public Sub SetRevPflichtNull()
            Me(Me.tabletblToolFile.RevPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsGZipCompressedNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.GZipCompressedColumn)
        End Function
        
        Public Sub SetGZipCompressedNull()
            Me(Me.tabletblToolFile.GZipCompressedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tabletblToolFile.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tabletblToolFile.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tabletblToolFile.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ToolFileRow
        Inherits Global.System.Data.DataRow
        
        Private tableToolFile As ToolFileDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableToolFile = CType(Me.Table,ToolFileDataTable)
        End Sub
        
        Public Property tblToolFileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.tblToolFileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblToolFileID' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.tblToolFileIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.fk_tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDocumentID' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.fk_tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property File() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.FileColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'File' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.FileColumn) = value
            End Set
        End Property
        
        Public Property FileName() As String
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.FileNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileName' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.FileNameColumn) = value
            End Set
        End Property
        
        Public Property DocTyp() As Short
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.DocTypColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocTyp' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.DocTypColumn) = value
            End Set
        End Property
        
        Public Property FileClass() As Short
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.FileClassColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileClass' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.FileClassColumn) = value
            End Set
        End Property
        
        Public Property FileSubClass() As Short
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.FileSubClassColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileSubClass' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.FileSubClassColumn) = value
            End Set
        End Property
        
        Public Property fk_tblThemeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.fk_tblThemeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblThemeID' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.fk_tblThemeIDColumn) = value
            End Set
        End Property
        
        Public Property ThemeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.ThemeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThemeName' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.ThemeNameColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.CreatedColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableToolFile.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'ToolFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableToolFile.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Function IstblToolFileIDNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.tblToolFileIDColumn)
        End Function
        
        Public Sub SettblToolFileIDNull()
            Me(Me.tableToolFile.tblToolFileIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.fk_tblDocumentIDColumn)
        End Function
        
        Public Sub Setfk_tblDocumentIDNull()
            Me(Me.tableToolFile.fk_tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.FileColumn)
        End Function
        
        Public Sub SetFileNull()
            Me(Me.tableToolFile.FileColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.FileNameColumn)
        End Function
        
        Public Sub SetFileNameNull()
            Me(Me.tableToolFile.FileNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocTypNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.DocTypColumn)
        End Function
        
        Public Sub SetDocTypNull()
            Me(Me.tableToolFile.DocTypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileClassNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.FileClassColumn)
        End Function
        
        Public Sub SetFileClassNull()
            Me(Me.tableToolFile.FileClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFileSubClassNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.FileSubClassColumn)
        End Function
        
        Public Sub SetFileSubClassNull()
            Me(Me.tableToolFile.FileSubClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblThemeIDNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.fk_tblThemeIDColumn)
        End Function
        
        Public Sub Setfk_tblThemeIDNull()
            Me(Me.tableToolFile.fk_tblThemeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsThemeNameNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.ThemeNameColumn)
        End Function
        
        Public Sub SetThemeNameNull()
            Me(Me.tableToolFile.ThemeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tableToolFile.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tableToolFile.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tableToolFile.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tableToolFile.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tableToolFile.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CadExportRow
        Inherits Global.System.Data.DataRow
        
        Private tableCadExport As CadExportDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCadExport = CType(Me.Table,CadExportDataTable)
        End Sub
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.MNRColumn) = value
            End Set
        End Property
        
        Public Property Doc() As String
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.DocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Doc' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.DocColumn) = value
            End Set
        End Property
        
        Public Property Version() As String
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.VersionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Version' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.VersionColumn) = value
            End Set
        End Property
        
        Public Property PDFFile() As String
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.PDFFileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDFFile' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.PDFFileColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.KTXTColumn) = value
            End Set
        End Property
        
        Public Property Katalog() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.KatalogColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Katalog' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.KatalogColumn) = value
            End Set
        End Property
        
        Public Property tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblDocumentID' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property DXFFile() As String
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.DXFFileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DXFFile' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.DXFFileColumn) = value
            End Set
        End Property
        
        Public Property PNGFile() As String
            Get
                Try 
                    Return CType(Me(Me.tableCadExport.PNGFileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PNGFile' in table 'CadExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCadExport.PNGFileColumn) = value
            End Set
        End Property
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableCadExport.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.DocColumn)
        End Function
        
        Public Sub SetDocNull()
            Me(Me.tableCadExport.DocColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsVersionNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.VersionColumn)
        End Function
        
        Public Sub SetVersionNull()
            Me(Me.tableCadExport.VersionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPDFFileNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.PDFFileColumn)
        End Function
        
        Public Sub SetPDFFileNull()
            Me(Me.tableCadExport.PDFFileColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableCadExport.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKatalogNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.KatalogColumn)
        End Function
        
        Public Sub SetKatalogNull()
            Me(Me.tableCadExport.KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.tblDocumentIDColumn)
        End Function
        
        Public Sub SettblDocumentIDNull()
            Me(Me.tableCadExport.tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDXFFileNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.DXFFileColumn)
        End Function
        
        Public Sub SetDXFFileNull()
            Me(Me.tableCadExport.DXFFileColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPNGFileNull() As Boolean
            Return Me.IsNull(Me.tableCadExport.PNGFileColumn)
        End Function
        
        Public Sub SetPNGFileNull()
            Me(Me.tableCadExport.PNGFileColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblToolFileBufferDocIDRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblToolFileBufferDocIDRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblToolFileBufferDocIDRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblToolFileBufferDocIDRow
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
    Public Class tblToolFileBufferMNRRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblToolFileBufferMNRRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblToolFileBufferMNRRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblToolFileBufferMNRRow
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
    Public Class tblToolFileBufferRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblToolFileBufferRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblToolFileBufferRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblToolFileBufferRow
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
    Public Class tblToolFileRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblToolFileRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblToolFileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblToolFileRow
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
    Public Class ToolFileRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ToolFileRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As ToolFileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As ToolFileRow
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
    Public Class CadExportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CadExportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As CadExportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As CadExportRow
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
