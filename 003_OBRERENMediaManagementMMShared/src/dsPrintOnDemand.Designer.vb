Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPrintOnDemand"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsPrintOnDemand
    Inherits Global.System.Data.DataSet
    
    Private tableCatalogDefinition As CatalogDefinitionDataTable
    
    Private tableDimensionDefinition As DimensionDefinitionDataTable
    
    Private tableParamsData As ParamsDataDataTable
    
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
            If (Not (ds.Tables("CatalogDefinition")) Is Nothing) Then
                MyBase.Tables.Add(New CatalogDefinitionDataTable(ds.Tables("CatalogDefinition")))
            End If
            If (Not (ds.Tables("NeededDimensions")) Is Nothing) Then
                MyBase.Tables.Add(New DimensionDefinitionDataTable(ds.Tables("NeededDimensions")))
            End If
            If (Not (ds.Tables("ParamsData")) Is Nothing) Then
                MyBase.Tables.Add(New ParamsDataDataTable(ds.Tables("ParamsData")))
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
    Public ReadOnly Property CatalogDefinition() As CatalogDefinitionDataTable
        Get
            Return Me.tableCatalogDefinition
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DimensionDefinition() As DimensionDefinitionDataTable
        Get
            Return Me.tableDimensionDefinition
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ParamsData() As ParamsDataDataTable
        Get
            Return Me.tableParamsData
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
        Dim cln As dsPrintOnDemand = CType(MyBase.Clone,dsPrintOnDemand)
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
            If (Not (ds.Tables("CatalogDefinition")) Is Nothing) Then
                MyBase.Tables.Add(New CatalogDefinitionDataTable(ds.Tables("CatalogDefinition")))
            End If
            If (Not (ds.Tables("NeededDimensions")) Is Nothing) Then
                MyBase.Tables.Add(New DimensionDefinitionDataTable(ds.Tables("NeededDimensions")))
            End If
            If (Not (ds.Tables("ParamsData")) Is Nothing) Then
                MyBase.Tables.Add(New ParamsDataDataTable(ds.Tables("ParamsData")))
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
        Me.tableCatalogDefinition = CType(MyBase.Tables("CatalogDefinition"),CatalogDefinitionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCatalogDefinition) Is Nothing) Then
                Me.tableCatalogDefinition.InitVars
            End If
        End If
        Me.tableDimensionDefinition = CType(MyBase.Tables("NeededDimensions"),DimensionDefinitionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDimensionDefinition) Is Nothing) Then
                Me.tableDimensionDefinition.InitVars
            End If
        End If
        Me.tableParamsData = CType(MyBase.Tables("ParamsData"),ParamsDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableParamsData) Is Nothing) Then
                Me.tableParamsData.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsPrintOnDemand"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsPrintOnDemand.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCatalogDefinition = New CatalogDefinitionDataTable()
        MyBase.Tables.Add(Me.tableCatalogDefinition)
        Me.tableDimensionDefinition = New DimensionDefinitionDataTable()
        MyBase.Tables.Add(Me.tableDimensionDefinition)
        Me.tableParamsData = New ParamsDataDataTable()
        MyBase.Tables.Add(Me.tableParamsData)
    End Sub
    
    Private Function ShouldSerializeCatalogDefinition() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeDimensionDefinition() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeParamsData() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsPrintOnDemand = New dsPrintOnDemand()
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
    
    Public Delegate Sub CatalogDefinitionRowChangeEventHandler(ByVal sender As Object, ByVal e As CatalogDefinitionRowChangeEvent)
    
    Public Delegate Sub DimensionDefinitionRowChangeEventHandler(ByVal sender As Object, ByVal e As DimensionDefinitionRowChangeEvent)
    
    Public Delegate Sub ParamsDataRowChangeEventHandler(ByVal sender As Object, ByVal e As ParamsDataRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CatalogDefinitionDataTable
        Inherits Global.System.Data.TypedTableBase(Of CatalogDefinitionRow)
        
        Private columnPricelist As Global.System.Data.DataColumn
        
        Private columnDetailText As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "CatalogDefinition"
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
        
        Public ReadOnly Property PricelistColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPricelist
            End Get
        End Property
        
        Public ReadOnly Property DetailTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetailText
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As CatalogDefinitionRow
            Get
                Return CType(Me.Rows(index),CatalogDefinitionRow)
            End Get
        End Property
        
        Public Event CatalogDefinitionRowChanging As CatalogDefinitionRowChangeEventHandler
        
        Public Event CatalogDefinitionRowChanged As CatalogDefinitionRowChangeEventHandler
        
        Public Event CatalogDefinitionRowDeleting As CatalogDefinitionRowChangeEventHandler
        
        Public Event CatalogDefinitionRowDeleted As CatalogDefinitionRowChangeEventHandler
        
        Public Overloads Sub AddCatalogDefinitionRow(ByVal row As CatalogDefinitionRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddCatalogDefinitionRow(ByVal Pricelist As Integer, ByVal DetailText As String) As CatalogDefinitionRow
            Dim rowCatalogDefinitionRow As CatalogDefinitionRow = CType(Me.NewRow,CatalogDefinitionRow)
            Dim columnValuesArray() As Object = New Object() {Pricelist, DetailText}
            rowCatalogDefinitionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCatalogDefinitionRow)
            Return rowCatalogDefinitionRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CatalogDefinitionDataTable = CType(MyBase.Clone,CatalogDefinitionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CatalogDefinitionDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnPricelist = MyBase.Columns("Pricelist")
            Me.columnDetailText = MyBase.Columns("DetailText")
        End Sub
        
        Private Sub InitClass()
            Me.columnPricelist = New Global.System.Data.DataColumn("Pricelist", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPricelist)
            Me.columnDetailText = New Global.System.Data.DataColumn("DetailText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailText)
        End Sub
        
        Public Function NewCatalogDefinitionRow() As CatalogDefinitionRow
            Return CType(Me.NewRow,CatalogDefinitionRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CatalogDefinitionRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CatalogDefinitionRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CatalogDefinitionRowChangedEvent) Is Nothing) Then
                RaiseEvent CatalogDefinitionRowChanged(Me, New CatalogDefinitionRowChangeEvent(CType(e.Row,CatalogDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CatalogDefinitionRowChangingEvent) Is Nothing) Then
                RaiseEvent CatalogDefinitionRowChanging(Me, New CatalogDefinitionRowChangeEvent(CType(e.Row,CatalogDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CatalogDefinitionRowDeletedEvent) Is Nothing) Then
                RaiseEvent CatalogDefinitionRowDeleted(Me, New CatalogDefinitionRowChangeEvent(CType(e.Row,CatalogDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CatalogDefinitionRowDeletingEvent) Is Nothing) Then
                RaiseEvent CatalogDefinitionRowDeleting(Me, New CatalogDefinitionRowChangeEvent(CType(e.Row,CatalogDefinitionRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveCatalogDefinitionRow(ByVal row As CatalogDefinitionRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPrintOnDemand = New dsPrintOnDemand()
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
            attribute2.FixedValue = "CatalogDefinitionDataTable"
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
    Partial Public Class DimensionDefinitionDataTable
        Inherits Global.System.Data.TypedTableBase(Of DimensionDefinitionRow)
        
        Private columntblDimensioningID As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        Private columnDimensioning As Global.System.Data.DataColumn
        
        Private columnPicture_Katalog As Global.System.Data.DataColumn
        
        Private columnPicture_tblDocID As Global.System.Data.DataColumn
        
        Private columnPrintOnDemandTyp As Global.System.Data.DataColumn
        
        Private columnPicture_Tool As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "NeededDimensions"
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
        
        Public ReadOnly Property tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblDimensioningID
            End Get
        End Property
        
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
            End Get
        End Property
        
        Public ReadOnly Property DimensioningColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimensioning
            End Get
        End Property
        
        Public ReadOnly Property Picture_KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture_Katalog
            End Get
        End Property
        
        Public ReadOnly Property Picture_tblDocIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture_tblDocID
            End Get
        End Property
        
        Public ReadOnly Property PrintOnDemandTypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrintOnDemandTyp
            End Get
        End Property
        
        Public ReadOnly Property Picture_ToolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture_Tool
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As DimensionDefinitionRow
            Get
                Return CType(Me.Rows(index),DimensionDefinitionRow)
            End Get
        End Property
        
        Public Event DimensionDefinitionRowChanging As DimensionDefinitionRowChangeEventHandler
        
        Public Event DimensionDefinitionRowChanged As DimensionDefinitionRowChangeEventHandler
        
        Public Event DimensionDefinitionRowDeleting As DimensionDefinitionRowChangeEventHandler
        
        Public Event DimensionDefinitionRowDeleted As DimensionDefinitionRowChangeEventHandler
        
        Public Overloads Sub AddDimensionDefinitionRow(ByVal row As DimensionDefinitionRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddDimensionDefinitionRow(ByVal tblDimensioningID As Integer, ByVal Comment As String, ByVal Dimensioning As String, ByVal Picture_Katalog() As Byte, ByVal Picture_tblDocID As Integer, ByVal PrintOnDemandTyp As Integer, ByVal Picture_Tool As Object) As DimensionDefinitionRow
            Dim rowDimensionDefinitionRow As DimensionDefinitionRow = CType(Me.NewRow,DimensionDefinitionRow)
            Dim columnValuesArray() As Object = New Object() {tblDimensioningID, Comment, Dimensioning, Picture_Katalog, Picture_tblDocID, PrintOnDemandTyp, Picture_Tool}
            rowDimensionDefinitionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDimensionDefinitionRow)
            Return rowDimensionDefinitionRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DimensionDefinitionDataTable = CType(MyBase.Clone,DimensionDefinitionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DimensionDefinitionDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblDimensioningID = MyBase.Columns("tblDimensioningID")
            Me.columnComment = MyBase.Columns("Comment")
            Me.columnDimensioning = MyBase.Columns("Dimensioning")
            Me.columnPicture_Katalog = MyBase.Columns("Picture_Katalog")
            Me.columnPicture_tblDocID = MyBase.Columns("Picture_tblDocID")
            Me.columnPrintOnDemandTyp = MyBase.Columns("PrintOnDemandTyp")
            Me.columnPicture_Tool = MyBase.Columns("Picture_Tool")
        End Sub
        
        Private Sub InitClass()
            Me.columntblDimensioningID = New Global.System.Data.DataColumn("tblDimensioningID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDimensioningID)
            Me.columnComment = New Global.System.Data.DataColumn("Comment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComment)
            Me.columnDimensioning = New Global.System.Data.DataColumn("Dimensioning", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimensioning)
            Me.columnPicture_Katalog = New Global.System.Data.DataColumn("Picture_Katalog", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture_Katalog)
            Me.columnPicture_tblDocID = New Global.System.Data.DataColumn("Picture_tblDocID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture_tblDocID)
            Me.columnPrintOnDemandTyp = New Global.System.Data.DataColumn("PrintOnDemandTyp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintOnDemandTyp)
            Me.columnPicture_Tool = New Global.System.Data.DataColumn("Picture_Tool", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture_Tool)
        End Sub
        
        Public Function NewDimensionDefinitionRow() As DimensionDefinitionRow
            Return CType(Me.NewRow,DimensionDefinitionRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DimensionDefinitionRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DimensionDefinitionRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DimensionDefinitionRowChangedEvent) Is Nothing) Then
                RaiseEvent DimensionDefinitionRowChanged(Me, New DimensionDefinitionRowChangeEvent(CType(e.Row,DimensionDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DimensionDefinitionRowChangingEvent) Is Nothing) Then
                RaiseEvent DimensionDefinitionRowChanging(Me, New DimensionDefinitionRowChangeEvent(CType(e.Row,DimensionDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DimensionDefinitionRowDeletedEvent) Is Nothing) Then
                RaiseEvent DimensionDefinitionRowDeleted(Me, New DimensionDefinitionRowChangeEvent(CType(e.Row,DimensionDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DimensionDefinitionRowDeletingEvent) Is Nothing) Then
                RaiseEvent DimensionDefinitionRowDeleting(Me, New DimensionDefinitionRowChangeEvent(CType(e.Row,DimensionDefinitionRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveDimensionDefinitionRow(ByVal row As DimensionDefinitionRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPrintOnDemand = New dsPrintOnDemand()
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
            attribute2.FixedValue = "DimensionDefinitionDataTable"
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
    Partial Public Class ParamsDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParamsDataRow)
        
        Private columnfk_tblDimensioningID As Global.System.Data.DataColumn
        
        Private columnfk_tblDocumentID As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "ParamsData"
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
        
        Public ReadOnly Property fk_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDimensioningID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property KTXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKTXT
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As ParamsDataRow
            Get
                Return CType(Me.Rows(index),ParamsDataRow)
            End Get
        End Property
        
        Public Event ParamsDataRowChanging As ParamsDataRowChangeEventHandler
        
        Public Event ParamsDataRowChanged As ParamsDataRowChangeEventHandler
        
        Public Event ParamsDataRowDeleting As ParamsDataRowChangeEventHandler
        
        Public Event ParamsDataRowDeleted As ParamsDataRowChangeEventHandler
        
        Public Overloads Sub AddParamsDataRow(ByVal row As ParamsDataRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddParamsDataRow(ByVal fk_tblDimensioningID As Integer, ByVal fk_tblDocumentID As Integer, ByVal KTXT As String) As ParamsDataRow
            Dim rowParamsDataRow As ParamsDataRow = CType(Me.NewRow,ParamsDataRow)
            Dim columnValuesArray() As Object = New Object() {fk_tblDimensioningID, fk_tblDocumentID, KTXT}
            rowParamsDataRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParamsDataRow)
            Return rowParamsDataRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParamsDataDataTable = CType(MyBase.Clone,ParamsDataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParamsDataDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnfk_tblDimensioningID = MyBase.Columns("fk_tblDimensioningID")
            Me.columnfk_tblDocumentID = MyBase.Columns("fk_tblDocumentID")
            Me.columnKTXT = MyBase.Columns("KTXT")
        End Sub
        
        Private Sub InitClass()
            Me.columnfk_tblDimensioningID = New Global.System.Data.DataColumn("fk_tblDimensioningID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDimensioningID)
            Me.columnfk_tblDocumentID = New Global.System.Data.DataColumn("fk_tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDocumentID)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
        End Sub
        
        Public Function NewParamsDataRow() As ParamsDataRow
            Return CType(Me.NewRow,ParamsDataRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParamsDataRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParamsDataRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ParamsDataRowChangedEvent) Is Nothing) Then
                RaiseEvent ParamsDataRowChanged(Me, New ParamsDataRowChangeEvent(CType(e.Row,ParamsDataRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ParamsDataRowChangingEvent) Is Nothing) Then
                RaiseEvent ParamsDataRowChanging(Me, New ParamsDataRowChangeEvent(CType(e.Row,ParamsDataRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ParamsDataRowDeletedEvent) Is Nothing) Then
                RaiseEvent ParamsDataRowDeleted(Me, New ParamsDataRowChangeEvent(CType(e.Row,ParamsDataRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ParamsDataRowDeletingEvent) Is Nothing) Then
                RaiseEvent ParamsDataRowDeleting(Me, New ParamsDataRowChangeEvent(CType(e.Row,ParamsDataRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveParamsDataRow(ByVal row As ParamsDataRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPrintOnDemand = New dsPrintOnDemand()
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
            attribute2.FixedValue = "ParamsDataDataTable"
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
    Partial Public Class CatalogDefinitionRow
        Inherits Global.System.Data.DataRow
        
        Private tableCatalogDefinition As CatalogDefinitionDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCatalogDefinition = CType(Me.Table,CatalogDefinitionDataTable)
        End Sub
        
        Public Property Pricelist() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCatalogDefinition.PricelistColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pricelist' in table 'CatalogDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCatalogDefinition.PricelistColumn) = value
            End Set
        End Property
        
        Public Property DetailText() As String
            Get
                Try 
                    Return CType(Me(Me.tableCatalogDefinition.DetailTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DetailText' in table 'CatalogDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCatalogDefinition.DetailTextColumn) = value
            End Set
        End Property
        
        Public Function IsPricelistNull() As Boolean
            Return Me.IsNull(Me.tableCatalogDefinition.PricelistColumn)
        End Function
        
        Public Sub SetPricelistNull()
            Me(Me.tableCatalogDefinition.PricelistColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDetailTextNull() As Boolean
            Return Me.IsNull(Me.tableCatalogDefinition.DetailTextColumn)
        End Function
        
        Public Sub SetDetailTextNull()
            Me(Me.tableCatalogDefinition.DetailTextColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DimensionDefinitionRow
        Inherits Global.System.Data.DataRow
        
        Private tableDimensionDefinition As DimensionDefinitionDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDimensionDefinition = CType(Me.Table,DimensionDefinitionDataTable)
        End Sub
        
        Public Property tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDimensionDefinition.tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblDimensioningID' in table 'NeededDimensions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDimensionDefinition.tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Property Comment() As String
            Get
                Try 
                    Return CType(Me(Me.tableDimensionDefinition.CommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comment' in table 'NeededDimensions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDimensionDefinition.CommentColumn) = value
            End Set
        End Property
        
        Public Property Dimensioning() As String
            Get
                Try 
                    Return CType(Me(Me.tableDimensionDefinition.DimensioningColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dimensioning' in table 'NeededDimensions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDimensionDefinition.DimensioningColumn) = value
            End Set
        End Property
        
        Public Property Picture_Katalog() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableDimensionDefinition.Picture_KatalogColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture_Katalog' in table 'NeededDimensions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDimensionDefinition.Picture_KatalogColumn) = value
            End Set
        End Property
        
        Public Property Picture_tblDocID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDimensionDefinition.Picture_tblDocIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture_tblDocID' in table 'NeededDimensions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDimensionDefinition.Picture_tblDocIDColumn) = value
            End Set
        End Property
        
        Public Property PrintOnDemandTyp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDimensionDefinition.PrintOnDemandTypColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrintOnDemandTyp' in table 'NeededDimensions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDimensionDefinition.PrintOnDemandTypColumn) = value
            End Set
        End Property
        
        Public Property Picture_Tool() As Object
            Get
                Try 
                    Return CType(Me(Me.tableDimensionDefinition.Picture_ToolColumn),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture_Tool' in table 'NeededDimensions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDimensionDefinition.Picture_ToolColumn) = value
            End Set
        End Property
        
        Public Function IstblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tableDimensionDefinition.tblDimensioningIDColumn)
        End Function
        
        Public Sub SettblDimensioningIDNull()
            Me(Me.tableDimensionDefinition.tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentNull() As Boolean
            Return Me.IsNull(Me.tableDimensionDefinition.CommentColumn)
        End Function
        
        Public Sub SetCommentNull()
            Me(Me.tableDimensionDefinition.CommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDimensioningNull() As Boolean
            Return Me.IsNull(Me.tableDimensionDefinition.DimensioningColumn)
        End Function
        
        Public Sub SetDimensioningNull()
            Me(Me.tableDimensionDefinition.DimensioningColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPicture_KatalogNull() As Boolean
            Return Me.IsNull(Me.tableDimensionDefinition.Picture_KatalogColumn)
        End Function
        
        Public Sub SetPicture_KatalogNull()
            Me(Me.tableDimensionDefinition.Picture_KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPicture_tblDocIDNull() As Boolean
            Return Me.IsNull(Me.tableDimensionDefinition.Picture_tblDocIDColumn)
        End Function
        
        Public Sub SetPicture_tblDocIDNull()
            Me(Me.tableDimensionDefinition.Picture_tblDocIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPrintOnDemandTypNull() As Boolean
            Return Me.IsNull(Me.tableDimensionDefinition.PrintOnDemandTypColumn)
        End Function
        
        Public Sub SetPrintOnDemandTypNull()
            Me(Me.tableDimensionDefinition.PrintOnDemandTypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPicture_ToolNull() As Boolean
            Return Me.IsNull(Me.tableDimensionDefinition.Picture_ToolColumn)
        End Function
        
        Public Sub SetPicture_ToolNull()
            Me(Me.tableDimensionDefinition.Picture_ToolColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ParamsDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableParamsData As ParamsDataDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableParamsData = CType(Me.Table,ParamsDataDataTable)
        End Sub
        
        Public Property fk_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableParamsData.fk_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDimensioningID' in table 'ParamsData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsData.fk_tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableParamsData.fk_tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDocumentID' in table 'ParamsData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsData.fk_tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableParamsData.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'ParamsData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsData.KTXTColumn) = value
            End Set
        End Property
        
        Public Function Isfk_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tableParamsData.fk_tblDimensioningIDColumn)
        End Function
        
        Public Sub Setfk_tblDimensioningIDNull()
            Me(Me.tableParamsData.fk_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableParamsData.fk_tblDocumentIDColumn)
        End Function
        
        Public Sub Setfk_tblDocumentIDNull()
            Me(Me.tableParamsData.fk_tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableParamsData.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableParamsData.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class CatalogDefinitionRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CatalogDefinitionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As CatalogDefinitionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As CatalogDefinitionRow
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
    Public Class DimensionDefinitionRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DimensionDefinitionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As DimensionDefinitionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As DimensionDefinitionRow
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
    Public Class ParamsDataRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ParamsDataRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As ParamsDataRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As ParamsDataRow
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
