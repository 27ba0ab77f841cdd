Option Strict Off
Option Explicit On

Namespace ToolCatalog
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPropertyCatalog"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsPropertyCatalog
    
    Private tablePCMainCategory As PCMainCategoryDataTable
    
    Private tablePCToolCategory As PCToolCategoryDataTable
    
    Private tablePCToolSubCategory As PCToolSubCategoryDataTable
    
    Private tablePCStep4STS As PCStep4STSDataTable
    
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
            If (Not (ds.Tables("PCMainCategory")) Is Nothing) Then
                MyBase.Tables.Add(New PCMainCategoryDataTable(ds.Tables("PCMainCategory")))
            End If
            If (Not (ds.Tables("PCToolCategory")) Is Nothing) Then
                MyBase.Tables.Add(New PCToolCategoryDataTable(ds.Tables("PCToolCategory")))
            End If
            If (Not (ds.Tables("PCToolSubCategory")) Is Nothing) Then
                MyBase.Tables.Add(New PCToolSubCategoryDataTable(ds.Tables("PCToolSubCategory")))
            End If
            If (Not (ds.Tables("PCStep4STS")) Is Nothing) Then
                MyBase.Tables.Add(New PCStep4STSDataTable(ds.Tables("PCStep4STS")))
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
    Public ReadOnly Property PCMainCategory() As PCMainCategoryDataTable
        Get
            Return Me.tablePCMainCategory
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PCToolCategory() As PCToolCategoryDataTable
        Get
            Return Me.tablePCToolCategory
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PCToolSubCategory() As PCToolSubCategoryDataTable
        Get
            Return Me.tablePCToolSubCategory
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PCStep4STS() As PCStep4STSDataTable
        Get
            Return Me.tablePCStep4STS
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
        Dim cln As dsPropertyCatalog = CType(MyBase.Clone,dsPropertyCatalog)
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
            If (Not (ds.Tables("PCMainCategory")) Is Nothing) Then
                MyBase.Tables.Add(New PCMainCategoryDataTable(ds.Tables("PCMainCategory")))
            End If
            If (Not (ds.Tables("PCToolCategory")) Is Nothing) Then
                MyBase.Tables.Add(New PCToolCategoryDataTable(ds.Tables("PCToolCategory")))
            End If
            If (Not (ds.Tables("PCToolSubCategory")) Is Nothing) Then
                MyBase.Tables.Add(New PCToolSubCategoryDataTable(ds.Tables("PCToolSubCategory")))
            End If
            If (Not (ds.Tables("PCStep4STS")) Is Nothing) Then
                MyBase.Tables.Add(New PCStep4STSDataTable(ds.Tables("PCStep4STS")))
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
        Me.tablePCMainCategory = CType(MyBase.Tables("PCMainCategory"),PCMainCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePCMainCategory) Is Nothing) Then
                Me.tablePCMainCategory.InitVars
            End If
        End If
        Me.tablePCToolCategory = CType(MyBase.Tables("PCToolCategory"),PCToolCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePCToolCategory) Is Nothing) Then
                Me.tablePCToolCategory.InitVars
            End If
        End If
        Me.tablePCToolSubCategory = CType(MyBase.Tables("PCToolSubCategory"),PCToolSubCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePCToolSubCategory) Is Nothing) Then
                Me.tablePCToolSubCategory.InitVars
            End If
        End If
        Me.tablePCStep4STS = CType(MyBase.Tables("PCStep4STS"),PCStep4STSDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePCStep4STS) Is Nothing) Then
                Me.tablePCStep4STS.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsPropertyCatalog"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsPropertyCatalog.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePCMainCategory = New PCMainCategoryDataTable()
        MyBase.Tables.Add(Me.tablePCMainCategory)
        Me.tablePCToolCategory = New PCToolCategoryDataTable()
        MyBase.Tables.Add(Me.tablePCToolCategory)
        Me.tablePCToolSubCategory = New PCToolSubCategoryDataTable()
        MyBase.Tables.Add(Me.tablePCToolSubCategory)
        Me.tablePCStep4STS = New PCStep4STSDataTable()
        MyBase.Tables.Add(Me.tablePCStep4STS)
    End Sub
    
    Private Function ShouldSerializePCMainCategory() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePCToolCategory() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePCToolSubCategory() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePCStep4STS() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsPropertyCatalog = New dsPropertyCatalog()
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
    
    Public Delegate Sub PCMainCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As PCMainCategoryRowChangeEvent)
    
    Public Delegate Sub PCToolCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As PCToolCategoryRowChangeEvent)
    
    Public Delegate Sub PCToolSubCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As PCToolSubCategoryRowChangeEvent)
    
    Public Delegate Sub PCStep4STSRowChangeEventHandler(ByVal sender As Object, ByVal e As PCStep4STSRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PCMainCategoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of PCMainCategoryRow)
        
        Private columntblPCMainCategoryID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieTranslationID As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnSchemaType As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "PCMainCategory"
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
        
        Public ReadOnly Property tblPCMainCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblPCMainCategoryID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property fk_tblKategorieTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieTranslationID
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
        
        Public ReadOnly Property SchemaTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSchemaType
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As PCMainCategoryRow
            Get
                Return CType(Me.Rows(index),PCMainCategoryRow)
            End Get
        End Property
        
        Public Event PCMainCategoryRowChanging As PCMainCategoryRowChangeEventHandler
        
        Public Event PCMainCategoryRowChanged As PCMainCategoryRowChangeEventHandler
        
        Public Event PCMainCategoryRowDeleting As PCMainCategoryRowChangeEventHandler
        
        Public Event PCMainCategoryRowDeleted As PCMainCategoryRowChangeEventHandler
        
        Public Overloads Sub AddPCMainCategoryRow(ByVal row As PCMainCategoryRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddPCMainCategoryRow(ByVal tblPCMainCategoryID As Integer, ByVal Name As String, ByVal fk_tblKategorieTranslationID As Integer, ByVal Created As Date, ByVal Modified As Date, ByVal SchemaType As Integer) As PCMainCategoryRow
            Dim rowPCMainCategoryRow As PCMainCategoryRow = CType(Me.NewRow,PCMainCategoryRow)
            Dim columnValuesArray() As Object = New Object() {tblPCMainCategoryID, Name, fk_tblKategorieTranslationID, Created, Modified, SchemaType}
            rowPCMainCategoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPCMainCategoryRow)
            Return rowPCMainCategoryRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PCMainCategoryDataTable = CType(MyBase.Clone,PCMainCategoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PCMainCategoryDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblPCMainCategoryID = MyBase.Columns("tblPCMainCategoryID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnfk_tblKategorieTranslationID = MyBase.Columns("fk_tblKategorieTranslationID")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnSchemaType = MyBase.Columns("SchemaType")
        End Sub
        
        Private Sub InitClass()
            Me.columntblPCMainCategoryID = New Global.System.Data.DataColumn("tblPCMainCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblPCMainCategoryID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnfk_tblKategorieTranslationID = New Global.System.Data.DataColumn("fk_tblKategorieTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieTranslationID)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnSchemaType = New Global.System.Data.DataColumn("SchemaType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSchemaType)
        End Sub
        
        Public Function NewPCMainCategoryRow() As PCMainCategoryRow
            Return CType(Me.NewRow,PCMainCategoryRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PCMainCategoryRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PCMainCategoryRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PCMainCategoryRowChangedEvent) Is Nothing) Then
                RaiseEvent PCMainCategoryRowChanged(Me, New PCMainCategoryRowChangeEvent(CType(e.Row,PCMainCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PCMainCategoryRowChangingEvent) Is Nothing) Then
                RaiseEvent PCMainCategoryRowChanging(Me, New PCMainCategoryRowChangeEvent(CType(e.Row,PCMainCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PCMainCategoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent PCMainCategoryRowDeleted(Me, New PCMainCategoryRowChangeEvent(CType(e.Row,PCMainCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PCMainCategoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent PCMainCategoryRowDeleting(Me, New PCMainCategoryRowChangeEvent(CType(e.Row,PCMainCategoryRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovePCMainCategoryRow(ByVal row As PCMainCategoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPropertyCatalog = New dsPropertyCatalog()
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
            attribute2.FixedValue = "PCMainCategoryDataTable"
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
    Partial Public Class PCToolCategoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of PCToolCategoryRow)
        
        Private columntblPCToolCategoryID As Global.System.Data.DataColumn
        
        Private columnfk_tblPCMainCategoryID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieTranslationID As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreatedHost As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Private columnModifiedHost As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "PCToolCategory"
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
        
        Public ReadOnly Property tblPCToolCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblPCToolCategoryID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblPCMainCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblPCMainCategoryID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property fk_tblKategorieTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieTranslationID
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
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As PCToolCategoryRow
            Get
                Return CType(Me.Rows(index),PCToolCategoryRow)
            End Get
        End Property
        
        Public Event PCToolCategoryRowChanging As PCToolCategoryRowChangeEventHandler
        
        Public Event PCToolCategoryRowChanged As PCToolCategoryRowChangeEventHandler
        
        Public Event PCToolCategoryRowDeleting As PCToolCategoryRowChangeEventHandler
        
        Public Event PCToolCategoryRowDeleted As PCToolCategoryRowChangeEventHandler
        
        Public Overloads Sub AddPCToolCategoryRow(ByVal row As PCToolCategoryRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddPCToolCategoryRow(ByVal tblPCToolCategoryID As Integer, ByVal fk_tblPCMainCategoryID As Integer, ByVal Name As String, ByVal fk_tblKategorieTranslationID As Integer, ByVal CreatedBy As String, ByVal CreatedHost As String, ByVal Created As Date, ByVal ModifiedBy As String, ByVal ModifiedHost As String, ByVal Modified As Date) As PCToolCategoryRow
            Dim rowPCToolCategoryRow As PCToolCategoryRow = CType(Me.NewRow,PCToolCategoryRow)
            Dim columnValuesArray() As Object = New Object() {tblPCToolCategoryID, fk_tblPCMainCategoryID, Name, fk_tblKategorieTranslationID, CreatedBy, CreatedHost, Created, ModifiedBy, ModifiedHost, Modified}
            rowPCToolCategoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPCToolCategoryRow)
            Return rowPCToolCategoryRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PCToolCategoryDataTable = CType(MyBase.Clone,PCToolCategoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PCToolCategoryDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblPCToolCategoryID = MyBase.Columns("tblPCToolCategoryID")
            Me.columnfk_tblPCMainCategoryID = MyBase.Columns("fk_tblPCMainCategoryID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnfk_tblKategorieTranslationID = MyBase.Columns("fk_tblKategorieTranslationID")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreatedHost = MyBase.Columns("CreatedHost")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
            Me.columnModifiedHost = MyBase.Columns("ModifiedHost")
            Me.columnModified = MyBase.Columns("Modified")
        End Sub
        
        Private Sub InitClass()
            Me.columntblPCToolCategoryID = New Global.System.Data.DataColumn("tblPCToolCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblPCToolCategoryID)
            Me.columnfk_tblPCMainCategoryID = New Global.System.Data.DataColumn("fk_tblPCMainCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblPCMainCategoryID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnfk_tblKategorieTranslationID = New Global.System.Data.DataColumn("fk_tblKategorieTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieTranslationID)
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
        End Sub
        
        Public Function NewPCToolCategoryRow() As PCToolCategoryRow
            Return CType(Me.NewRow,PCToolCategoryRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PCToolCategoryRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PCToolCategoryRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PCToolCategoryRowChangedEvent) Is Nothing) Then
                RaiseEvent PCToolCategoryRowChanged(Me, New PCToolCategoryRowChangeEvent(CType(e.Row,PCToolCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PCToolCategoryRowChangingEvent) Is Nothing) Then
                RaiseEvent PCToolCategoryRowChanging(Me, New PCToolCategoryRowChangeEvent(CType(e.Row,PCToolCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PCToolCategoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent PCToolCategoryRowDeleted(Me, New PCToolCategoryRowChangeEvent(CType(e.Row,PCToolCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PCToolCategoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent PCToolCategoryRowDeleting(Me, New PCToolCategoryRowChangeEvent(CType(e.Row,PCToolCategoryRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovePCToolCategoryRow(ByVal row As PCToolCategoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPropertyCatalog = New dsPropertyCatalog()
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
            attribute2.FixedValue = "PCToolCategoryDataTable"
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
    Partial Public Class PCToolSubCategoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of PCToolSubCategoryRow)
        
        Private columntblPCToolSubCategoryID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnVorschritt As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieTranslationID As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnfk_tblDimensioningID As Global.System.Data.DataColumn
        
        Private columnfk_tblPCToolCategoryID As Global.System.Data.DataColumn
        
        Private columnParamsName As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "PCToolSubCategory"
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
        
        Public ReadOnly Property tblPCToolSubCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblPCToolSubCategoryID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property VorschrittColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVorschritt
            End Get
        End Property
        
        Public ReadOnly Property fk_tblKategorieTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieTranslationID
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
        
        Public ReadOnly Property fk_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDimensioningID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblPCToolCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblPCToolCategoryID
            End Get
        End Property
        
        Public ReadOnly Property ParamsNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParamsName
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As PCToolSubCategoryRow
            Get
                Return CType(Me.Rows(index),PCToolSubCategoryRow)
            End Get
        End Property
        
        Public Event PCToolSubCategoryRowChanging As PCToolSubCategoryRowChangeEventHandler
        
        Public Event PCToolSubCategoryRowChanged As PCToolSubCategoryRowChangeEventHandler
        
        Public Event PCToolSubCategoryRowDeleting As PCToolSubCategoryRowChangeEventHandler
        
        Public Event PCToolSubCategoryRowDeleted As PCToolSubCategoryRowChangeEventHandler
        
        Public Overloads Sub AddPCToolSubCategoryRow(ByVal row As PCToolSubCategoryRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddPCToolSubCategoryRow(ByVal tblPCToolSubCategoryID As Integer, ByVal Name As String, ByVal Vorschritt As String, ByVal fk_tblKategorieTranslationID As Integer, ByVal Created As Date, ByVal Modified As Date, ByVal fk_tblDimensioningID As Integer, ByVal fk_tblPCToolCategoryID As Integer, ByVal ParamsName As String) As PCToolSubCategoryRow
            Dim rowPCToolSubCategoryRow As PCToolSubCategoryRow = CType(Me.NewRow,PCToolSubCategoryRow)
            Dim columnValuesArray() As Object = New Object() {tblPCToolSubCategoryID, Name, Vorschritt, fk_tblKategorieTranslationID, Created, Modified, fk_tblDimensioningID, fk_tblPCToolCategoryID, ParamsName}
            rowPCToolSubCategoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPCToolSubCategoryRow)
            Return rowPCToolSubCategoryRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PCToolSubCategoryDataTable = CType(MyBase.Clone,PCToolSubCategoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PCToolSubCategoryDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblPCToolSubCategoryID = MyBase.Columns("tblPCToolSubCategoryID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnVorschritt = MyBase.Columns("Vorschritt")
            Me.columnfk_tblKategorieTranslationID = MyBase.Columns("fk_tblKategorieTranslationID")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnfk_tblDimensioningID = MyBase.Columns("fk_tblDimensioningID")
            Me.columnfk_tblPCToolCategoryID = MyBase.Columns("fk_tblPCToolCategoryID")
            Me.columnParamsName = MyBase.Columns("ParamsName")
        End Sub
        
        Private Sub InitClass()
            Me.columntblPCToolSubCategoryID = New Global.System.Data.DataColumn("tblPCToolSubCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblPCToolSubCategoryID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnVorschritt = New Global.System.Data.DataColumn("Vorschritt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVorschritt)
            Me.columnfk_tblKategorieTranslationID = New Global.System.Data.DataColumn("fk_tblKategorieTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieTranslationID)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnfk_tblDimensioningID = New Global.System.Data.DataColumn("fk_tblDimensioningID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDimensioningID)
            Me.columnfk_tblPCToolCategoryID = New Global.System.Data.DataColumn("fk_tblPCToolCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblPCToolCategoryID)
            Me.columnParamsName = New Global.System.Data.DataColumn("ParamsName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParamsName)
        End Sub
        
        Public Function NewPCToolSubCategoryRow() As PCToolSubCategoryRow
            Return CType(Me.NewRow,PCToolSubCategoryRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PCToolSubCategoryRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PCToolSubCategoryRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PCToolSubCategoryRowChangedEvent) Is Nothing) Then
                RaiseEvent PCToolSubCategoryRowChanged(Me, New PCToolSubCategoryRowChangeEvent(CType(e.Row,PCToolSubCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PCToolSubCategoryRowChangingEvent) Is Nothing) Then
                RaiseEvent PCToolSubCategoryRowChanging(Me, New PCToolSubCategoryRowChangeEvent(CType(e.Row,PCToolSubCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PCToolSubCategoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent PCToolSubCategoryRowDeleted(Me, New PCToolSubCategoryRowChangeEvent(CType(e.Row,PCToolSubCategoryRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PCToolSubCategoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent PCToolSubCategoryRowDeleting(Me, New PCToolSubCategoryRowChangeEvent(CType(e.Row,PCToolSubCategoryRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovePCToolSubCategoryRow(ByVal row As PCToolSubCategoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPropertyCatalog = New dsPropertyCatalog()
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
            attribute2.FixedValue = "PCToolSubCategoryDataTable"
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
    Partial Public Class PCStep4STSDataTable
        
        Private columntblPCStep4STSID As Global.System.Data.DataColumn
        
        Private columnfk_tblPCToolSubCategoryID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnName1 As Global.System.Data.DataColumn
        
        Private columnName2 As Global.System.Data.DataColumn
        
        Private columnName3 As Global.System.Data.DataColumn
        
        Private columnName4 As Global.System.Data.DataColumn
        
        Private columnPicture As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreatedHost As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Private columnModifiedHost As Global.System.Data.DataColumn
        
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
        
        Private columnSTS17Text As Global.System.Data.DataColumn
        
        Private columnSTS18 As Global.System.Data.DataColumn
        
        Private columnSTS18Text As Global.System.Data.DataColumn
        
        Private columnSTS19 As Global.System.Data.DataColumn
        
        Private columnSTS19Text As Global.System.Data.DataColumn
        
        Private columnSTS20 As Global.System.Data.DataColumn
        
        Private columnSTS20Text As Global.System.Data.DataColumn
        
        Private columnfk_tblDimensioningID As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "PCStep4STS"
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
        
        Public ReadOnly Property tblPCStep4STSIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblPCStep4STSID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblPCToolSubCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblPCToolSubCategoryID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property Name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnName1
            End Get
        End Property
        
        Public ReadOnly Property Name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnName2
            End Get
        End Property
        
        Public ReadOnly Property Name3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnName3
            End Get
        End Property
        
        Public ReadOnly Property Name4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnName4
            End Get
        End Property
        
        Public ReadOnly Property PictureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture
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
        
        Public ReadOnly Property STS17TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS17Text
            End Get
        End Property
        
        Public ReadOnly Property STS18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18
            End Get
        End Property
        
        Public ReadOnly Property STS18TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18Text
            End Get
        End Property
        
        Public ReadOnly Property STS19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19
            End Get
        End Property
        
        Public ReadOnly Property STS19TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19Text
            End Get
        End Property
        
        Public ReadOnly Property STS20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20
            End Get
        End Property
        
        Public ReadOnly Property STS20TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20Text
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDimensioningID
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As PCStep4STSRow
            Get
                Return CType(Me.Rows(index),PCStep4STSRow)
            End Get
        End Property
        
        Public Event PCStep4STSRowChanging As PCStep4STSRowChangeEventHandler
        
        Public Event PCStep4STSRowChanged As PCStep4STSRowChangeEventHandler
        
        Public Event PCStep4STSRowDeleting As PCStep4STSRowChangeEventHandler
        
        Public Event PCStep4STSRowDeleted As PCStep4STSRowChangeEventHandler
        
        Public Sub AddPCStep4STSRow(ByVal row As PCStep4STSRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PCMainCategoryRow
        
        Public Function IstblPCMainCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tablePCMainCategory.tblPCMainCategoryIDColumn)
        End Function
        
        Public Sub SettblPCMainCategoryIDNull()
            Me(Me.tablePCMainCategory.tblPCMainCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCMainCategory.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tablePCMainCategory.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tablePCMainCategory.fk_tblKategorieTranslationIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieTranslationIDNull()
            Me(Me.tablePCMainCategory.fk_tblKategorieTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePCMainCategory.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tablePCMainCategory.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tablePCMainCategory.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tablePCMainCategory.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSchemaTypeNull() As Boolean
            Return Me.IsNull(Me.tablePCMainCategory.SchemaTypeColumn)
        End Function
        
        Public Sub SetSchemaTypeNull()
            Me(Me.tablePCMainCategory.SchemaTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PCToolCategoryRow
        Inherits Global.System.Data.DataRow
        
        Private tablePCToolCategory As PCToolCategoryDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePCToolCategory = CType(Me.Table,PCToolCategoryDataTable)
        End Sub
        
        Public Property tblPCToolCategoryID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.tblPCToolCategoryIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblPCToolCategoryID' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.tblPCToolCategoryIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblPCMainCategoryID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.fk_tblPCMainCategoryIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblPCMainCategoryID' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.fk_tblPCMainCategoryIDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.NameColumn) = value
            End Set
        End Property
        
        Public Property fk_tblKategorieTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.fk_tblKategorieTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieTranslationID' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.fk_tblKategorieTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property CreatedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.CreatedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedHost' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.CreatedHostColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.CreatedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property ModifiedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.ModifiedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedHost' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.ModifiedHostColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCToolCategory.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'PCToolCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolCategory.ModifiedColumn) = value
            End Set
        End Property
        
        Public Function IstblPCToolCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.tblPCToolCategoryIDColumn)
        End Function
        
        Public Sub SettblPCToolCategoryIDNull()
            Me(Me.tablePCToolCategory.tblPCToolCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblPCMainCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.fk_tblPCMainCategoryIDColumn)
        End Function
        
        Public Sub Setfk_tblPCMainCategoryIDNull()
            Me(Me.tablePCToolCategory.fk_tblPCMainCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tablePCToolCategory.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.fk_tblKategorieTranslationIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieTranslationIDNull()
            Me(Me.tablePCToolCategory.fk_tblKategorieTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tablePCToolCategory.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedHostNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.CreatedHostColumn)
        End Function
        
        Public Sub SetCreatedHostNull()
            Me(Me.tablePCToolCategory.CreatedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tablePCToolCategory.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tablePCToolCategory.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedHostNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.ModifiedHostColumn)
        End Function
        
        Public Sub SetModifiedHostNull()
            Me(Me.tablePCToolCategory.ModifiedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tablePCToolCategory.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tablePCToolCategory.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PCToolSubCategoryRow
        Inherits Global.System.Data.DataRow
        
        Private tablePCToolSubCategory As PCToolSubCategoryDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePCToolSubCategory = CType(Me.Table,PCToolSubCategoryDataTable)
        End Sub
        
        Public Property tblPCToolSubCategoryID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.tblPCToolSubCategoryIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblPCToolSubCategoryID' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.tblPCToolSubCategoryIDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.NameColumn) = value
            End Set
        End Property
        
        Public Property Vorschritt() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.VorschrittColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vorschritt' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.VorschrittColumn) = value
            End Set
        End Property
        
        Public Property fk_tblKategorieTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.fk_tblKategorieTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieTranslationID' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.fk_tblKategorieTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.CreatedColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.fk_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDimensioningID' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.fk_tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblPCToolCategoryID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.fk_tblPCToolCategoryIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblPCToolCategoryID' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.fk_tblPCToolCategoryIDColumn) = value
            End Set
        End Property
        
        Public Property ParamsName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCToolSubCategory.ParamsNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParamsName' in table 'PCToolSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCToolSubCategory.ParamsNameColumn) = value
            End Set
        End Property
        
        Public Function IstblPCToolSubCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.tblPCToolSubCategoryIDColumn)
        End Function
        
        Public Sub SettblPCToolSubCategoryIDNull()
            Me(Me.tablePCToolSubCategory.tblPCToolSubCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tablePCToolSubCategory.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsVorschrittNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.VorschrittColumn)
        End Function
        
        Public Sub SetVorschrittNull()
            Me(Me.tablePCToolSubCategory.VorschrittColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.fk_tblKategorieTranslationIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieTranslationIDNull()
            Me(Me.tablePCToolSubCategory.fk_tblKategorieTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tablePCToolSubCategory.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tablePCToolSubCategory.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.fk_tblDimensioningIDColumn)
        End Function
        
        Public Sub Setfk_tblDimensioningIDNull()
            Me(Me.tablePCToolSubCategory.fk_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblPCToolCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.fk_tblPCToolCategoryIDColumn)
        End Function
        
        Public Sub Setfk_tblPCToolCategoryIDNull()
            Me(Me.tablePCToolSubCategory.fk_tblPCToolCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsParamsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCToolSubCategory.ParamsNameColumn)
        End Function
        
        Public Sub SetParamsNameNull()
            Me(Me.tablePCToolSubCategory.ParamsNameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PCStep4STSRow
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePCStep4STS = CType(Me.Table,PCStep4STSDataTable)
        End Sub
        
        Public Property tblPCStep4STSID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.tblPCStep4STSIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblPCStep4STSID' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.tblPCStep4STSIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblPCToolSubCategoryID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.fk_tblPCToolSubCategoryIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblPCToolSubCategoryID' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.fk_tblPCToolSubCategoryIDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.NameColumn) = value
            End Set
        End Property
        
        Public Property Name1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.Name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name1' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.Name1Column) = value
            End Set
        End Property
        
        Public Property Name2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.Name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name2' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.Name2Column) = value
            End Set
        End Property
        
        Public Property Name3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.Name3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name3' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.Name3Column) = value
            End Set
        End Property
        
        Public Property Name4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.Name4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name4' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.Name4Column) = value
            End Set
        End Property
        
        Public Property Picture() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.PictureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.PictureColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.CreatedColumn) = value
            End Set
        End Property
        
        Public Property STS18() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS18Column) = value
            End Set
        End Property
        
        Public Property STS18Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS18TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS18TextColumn) = value
            End Set
        End Property
        
        Public Property STS19() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS19Column) = value
            End Set
        End Property
        
        Public Property STS19Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS19TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS19TextColumn) = value
            End Set
        End Property
        
        Public Property STS20() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS20Column) = value
            End Set
        End Property
        
        Public Property STS20Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS20TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS20TextColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.fk_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDimensioningID' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.fk_tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Function IstblPCStep4STSIDNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.tblPCStep4STSIDColumn)
        End Function
        
        Public Sub SettblPCStep4STSIDNull()
            Me(Me.tablePCStep4STS.tblPCStep4STSIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblPCToolSubCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.fk_tblPCToolSubCategoryIDColumn)
        End Function
        
        Public Sub Setfk_tblPCToolSubCategoryIDNull()
            Me(Me.tablePCStep4STS.fk_tblPCToolSubCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tablePCStep4STS.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsName1Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.Name1Column)
        End Function
        
        Public Sub SetName1Null()
            Me(Me.tablePCStep4STS.Name1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsName2Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.Name2Column)
        End Function
        
        Public Sub SetName2Null()
            Me(Me.tablePCStep4STS.Name2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsName3Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.Name3Column)
        End Function
        
        Public Sub SetName3Null()
            Me(Me.tablePCStep4STS.Name3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsName4Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.Name4Column)
        End Function
        
        Public Sub SetName4Null()
            Me(Me.tablePCStep4STS.Name4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPictureNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.PictureColumn)
        End Function
        
        Public Sub SetPictureNull()
            Me(Me.tablePCStep4STS.PictureColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tablePCStep4STS.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tablePCStep4STS.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tablePCStep4STS.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedHostNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.CreatedHostColumn)
        End Function
        
        Public Sub SetCreatedHostNull()
            Me(Me.tablePCStep4STS.CreatedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tablePCStep4STS.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedHostNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.ModifiedHostColumn)
        End Function
        
        Public Sub SetModifiedHostNull()
            Me(Me.tablePCStep4STS.ModifiedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS1Column)
        End Function
        
        Public Sub SetSTS1Null()
            Me(Me.tablePCStep4STS.STS1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS1TextColumn)
        End Function
        
        Public Sub SetSTS1TextNull()
            Me(Me.tablePCStep4STS.STS1TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS2Column)
        End Function
        
        Public Sub SetSTS2Null()
            Me(Me.tablePCStep4STS.STS2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS2TextColumn)
        End Function
        
        Public Sub SetSTS2TextNull()
            Me(Me.tablePCStep4STS.STS2TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS3Column)
        End Function
        
        Public Sub SetSTS3Null()
            Me(Me.tablePCStep4STS.STS3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS3TextColumn)
        End Function
        
        Public Sub SetSTS3TextNull()
            Me(Me.tablePCStep4STS.STS3TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS4Column)
        End Function
        
        Public Sub SetSTS4Null()
            Me(Me.tablePCStep4STS.STS4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS4TextColumn)
        End Function
        
        Public Sub SetSTS4TextNull()
            Me(Me.tablePCStep4STS.STS4TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS5Column)
        End Function
        
        Public Sub SetSTS5Null()
            Me(Me.tablePCStep4STS.STS5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS5TextColumn)
        End Function
        
        Public Sub SetSTS5TextNull()
            Me(Me.tablePCStep4STS.STS5TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS6Column)
        End Function
        
        Public Sub SetSTS6Null()
            Me(Me.tablePCStep4STS.STS6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS6TextColumn)
        End Function
        
        Public Sub SetSTS6TextNull()
            Me(Me.tablePCStep4STS.STS6TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS7Column)
        End Function
        
        Public Sub SetSTS7Null()
            Me(Me.tablePCStep4STS.STS7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS7TextColumn)
        End Function
        
        Public Sub SetSTS7TextNull()
            Me(Me.tablePCStep4STS.STS7TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS8Column)
        End Function
        
        Public Sub SetSTS8Null()
            Me(Me.tablePCStep4STS.STS8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS8TextColumn)
        End Function
        
        Public Sub SetSTS8TextNull()
            Me(Me.tablePCStep4STS.STS8TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS9Column)
        End Function
        
        Public Sub SetSTS9Null()
            Me(Me.tablePCStep4STS.STS9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS9TextColumn)
        End Function
        
        Public Sub SetSTS9TextNull()
            Me(Me.tablePCStep4STS.STS9TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS10Column)
        End Function
        
        Public Sub SetSTS10Null()
            Me(Me.tablePCStep4STS.STS10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS10TextColumn)
        End Function
        
        Public Sub SetSTS10TextNull()
            Me(Me.tablePCStep4STS.STS10TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS11Column)
        End Function
        
        Public Sub SetSTS11Null()
            Me(Me.tablePCStep4STS.STS11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS11TextColumn)
        End Function
        
        Public Sub SetSTS11TextNull()
            Me(Me.tablePCStep4STS.STS11TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS12Column)
        End Function
        
        Public Sub SetSTS12Null()
            Me(Me.tablePCStep4STS.STS12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS12TextColumn)
        End Function
        
        Public Sub SetSTS12TextNull()
            Me(Me.tablePCStep4STS.STS12TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS13Column)
        End Function
        
        Public Sub SetSTS13Null()
            Me(Me.tablePCStep4STS.STS13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS13TextColumn)
        End Function
        
        Public Sub SetSTS13TextNull()
            Me(Me.tablePCStep4STS.STS13TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS14Column)
        End Function
        
        Public Sub SetSTS14Null()
            Me(Me.tablePCStep4STS.STS14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS14TextColumn)
        End Function
        
        Public Sub SetSTS14TextNull()
            Me(Me.tablePCStep4STS.STS14TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS15Column)
        End Function
        
        Public Sub SetSTS15Null()
            Me(Me.tablePCStep4STS.STS15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS15TextColumn)
        End Function
        
        Public Sub SetSTS15TextNull()
            Me(Me.tablePCStep4STS.STS15TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS16Column)
        End Function
        
        Public Sub SetSTS16Null()
            Me(Me.tablePCStep4STS.STS16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS16TextColumn)
        End Function
        
        Public Sub SetSTS16TextNull()
            Me(Me.tablePCStep4STS.STS16TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS17Column)
        End Function
        
        Public Sub SetSTS17Null()
            Me(Me.tablePCStep4STS.STS17Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS17TextColumn)
        End Function
        
        Public Sub SetSTS17TextNull()
            Me(Me.tablePCStep4STS.STS17TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS18Column)
        End Function
        
        Public Sub SetSTS18Null()
            Me(Me.tablePCStep4STS.STS18Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS18TextColumn)
        End Function
        
        Public Sub SetSTS18TextNull()
            Me(Me.tablePCStep4STS.STS18TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS19Column)
        End Function
        
        Public Sub SetSTS19Null()
            Me(Me.tablePCStep4STS.STS19Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS19TextColumn)
        End Function
        
        Public Sub SetSTS19TextNull()
            Me(Me.tablePCStep4STS.STS19TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20Null() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS20Column)
        End Function
        
        Public Sub SetSTS20Null()
            Me(Me.tablePCStep4STS.STS20Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20TextNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.STS20TextColumn)
        End Function
        
        Public Sub SetSTS20TextNull()
            Me(Me.tablePCStep4STS.STS20TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tablePCStep4STS.fk_tblDimensioningIDColumn)
        End Function
        
        Public Sub Setfk_tblDimensioningIDNull()
            Me(Me.tablePCStep4STS.fk_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PCMainCategoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PCMainCategoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As PCMainCategoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PCMainCategoryRow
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
    Public Class PCToolCategoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PCToolCategoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As PCToolCategoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PCToolCategoryRow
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
    Public Class PCToolSubCategoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PCToolSubCategoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As PCToolSubCategoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PCToolSubCategoryRow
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
    Public Class PCStep4STSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PCStep4STSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As PCStep4STSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PCStep4STSRow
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
