Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSuggestion"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsSuggestion
    Inherits Global.System.Data.DataSet
    
    Private tableSuggestionReportGraphic As SuggestionReportGraphicDataTable
    
    Private tableSuggestionPreflight As SuggestionPreflightDataTable
    
    Private tableSuggestionMachineList As SuggestionMachineListDataTable
    
    Private tabletblSuggestionDefinition As tblSuggestionDefinitionDataTable
    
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
            If (Not (ds.Tables("SuggestionReportGraphic")) Is Nothing) Then
                MyBase.Tables.Add(New SuggestionReportGraphicDataTable(ds.Tables("SuggestionReportGraphic")))
            End If
            If (Not (ds.Tables("SuggestionPreflight")) Is Nothing) Then
                MyBase.Tables.Add(New SuggestionPreflightDataTable(ds.Tables("SuggestionPreflight")))
            End If
            If (Not (ds.Tables("SuggestionMachineList")) Is Nothing) Then
                MyBase.Tables.Add(New SuggestionMachineListDataTable(ds.Tables("SuggestionMachineList")))
            End If
            If (Not (ds.Tables("tblSuggestionDefinition")) Is Nothing) Then
                MyBase.Tables.Add(New tblSuggestionDefinitionDataTable(ds.Tables("tblSuggestionDefinition")))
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
    Public ReadOnly Property SuggestionReportGraphic() As SuggestionReportGraphicDataTable
        Get
            Return Me.tableSuggestionReportGraphic
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuggestionPreflight() As SuggestionPreflightDataTable
        Get
            Return Me.tableSuggestionPreflight
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuggestionMachineList() As SuggestionMachineListDataTable
        Get
            Return Me.tableSuggestionMachineList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSuggestionDefinition() As tblSuggestionDefinitionDataTable
        Get
            Return Me.tabletblSuggestionDefinition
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
        Dim cln As dsSuggestion = CType(MyBase.Clone,dsSuggestion)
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
            If (Not (ds.Tables("SuggestionReportGraphic")) Is Nothing) Then
                MyBase.Tables.Add(New SuggestionReportGraphicDataTable(ds.Tables("SuggestionReportGraphic")))
            End If
            If (Not (ds.Tables("SuggestionPreflight")) Is Nothing) Then
                MyBase.Tables.Add(New SuggestionPreflightDataTable(ds.Tables("SuggestionPreflight")))
            End If
            If (Not (ds.Tables("SuggestionMachineList")) Is Nothing) Then
                MyBase.Tables.Add(New SuggestionMachineListDataTable(ds.Tables("SuggestionMachineList")))
            End If
            If (Not (ds.Tables("tblSuggestionDefinition")) Is Nothing) Then
                MyBase.Tables.Add(New tblSuggestionDefinitionDataTable(ds.Tables("tblSuggestionDefinition")))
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
        Me.tableSuggestionReportGraphic = CType(MyBase.Tables("SuggestionReportGraphic"),SuggestionReportGraphicDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuggestionReportGraphic) Is Nothing) Then
                Me.tableSuggestionReportGraphic.InitVars
            End If
        End If
        Me.tableSuggestionPreflight = CType(MyBase.Tables("SuggestionPreflight"),SuggestionPreflightDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuggestionPreflight) Is Nothing) Then
                Me.tableSuggestionPreflight.InitVars
            End If
        End If
        Me.tableSuggestionMachineList = CType(MyBase.Tables("SuggestionMachineList"),SuggestionMachineListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuggestionMachineList) Is Nothing) Then
                Me.tableSuggestionMachineList.InitVars
            End If
        End If
        Me.tabletblSuggestionDefinition = CType(MyBase.Tables("tblSuggestionDefinition"),tblSuggestionDefinitionDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSuggestionDefinition) Is Nothing) Then
                Me.tabletblSuggestionDefinition.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsSuggestion"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSuggestion.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSuggestionReportGraphic = New SuggestionReportGraphicDataTable()
        MyBase.Tables.Add(Me.tableSuggestionReportGraphic)
        Me.tableSuggestionPreflight = New SuggestionPreflightDataTable()
        MyBase.Tables.Add(Me.tableSuggestionPreflight)
        Me.tableSuggestionMachineList = New SuggestionMachineListDataTable()
        MyBase.Tables.Add(Me.tableSuggestionMachineList)
        Me.tabletblSuggestionDefinition = New tblSuggestionDefinitionDataTable()
        MyBase.Tables.Add(Me.tabletblSuggestionDefinition)
    End Sub
    
    Private Function ShouldSerializeSuggestionReportGraphic() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSuggestionPreflight() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSuggestionMachineList() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializetblSuggestionDefinition() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsSuggestion = New dsSuggestion()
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
    
    Public Delegate Sub SuggestionReportGraphicRowChangeEventHandler(ByVal sender As Object, ByVal e As SuggestionReportGraphicRowChangeEvent)
    
    Public Delegate Sub SuggestionPreflightRowChangeEventHandler(ByVal sender As Object, ByVal e As SuggestionPreflightRowChangeEvent)
    
    Public Delegate Sub SuggestionMachineListRowChangeEventHandler(ByVal sender As Object, ByVal e As SuggestionMachineListRowChangeEvent)
    
    Public Delegate Sub tblSuggestionDefinitionRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSuggestionDefinitionRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SuggestionReportGraphicDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuggestionReportGraphicRow)
        
        Private columnGraphic As Global.System.Data.DataColumn
        
        Private columnNavigateURL As Global.System.Data.DataColumn
        
        Private columnPosHeader As Global.System.Data.DataColumn
        
        Private columnPosText As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "SuggestionReportGraphic"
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
        
        Public ReadOnly Property GraphicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGraphic
            End Get
        End Property
        
        Public ReadOnly Property NavigateURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNavigateURL
            End Get
        End Property
        
        Public ReadOnly Property PosHeaderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosHeader
            End Get
        End Property
        
        Public ReadOnly Property PosTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosText
            End Get
        End Property
        
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As SuggestionReportGraphicRow
            Get
                Return CType(Me.Rows(index),SuggestionReportGraphicRow)
            End Get
        End Property
        
        Public Event SuggestionReportGraphicRowChanging As SuggestionReportGraphicRowChangeEventHandler
        
        Public Event SuggestionReportGraphicRowChanged As SuggestionReportGraphicRowChangeEventHandler
        
        Public Event SuggestionReportGraphicRowDeleting As SuggestionReportGraphicRowChangeEventHandler
        
        Public Event SuggestionReportGraphicRowDeleted As SuggestionReportGraphicRowChangeEventHandler
        
        Public Overloads Sub AddSuggestionReportGraphicRow(ByVal row As SuggestionReportGraphicRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddSuggestionReportGraphicRow(ByVal Graphic As Object, ByVal NavigateURL As String, ByVal PosHeader As String, ByVal PosText As String, ByVal Quantity As String) As SuggestionReportGraphicRow
            Dim rowSuggestionReportGraphicRow As SuggestionReportGraphicRow = CType(Me.NewRow,SuggestionReportGraphicRow)
            Dim columnValuesArray() As Object = New Object() {Graphic, NavigateURL, PosHeader, PosText, Quantity}
            rowSuggestionReportGraphicRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSuggestionReportGraphicRow)
            Return rowSuggestionReportGraphicRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuggestionReportGraphicDataTable = CType(MyBase.Clone,SuggestionReportGraphicDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuggestionReportGraphicDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnGraphic = MyBase.Columns("Graphic")
            Me.columnNavigateURL = MyBase.Columns("NavigateURL")
            Me.columnPosHeader = MyBase.Columns("PosHeader")
            Me.columnPosText = MyBase.Columns("PosText")
            Me.columnQuantity = MyBase.Columns("Quantity")
        End Sub
        
        Private Sub InitClass()
            Me.columnGraphic = New Global.System.Data.DataColumn("Graphic", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGraphic)
            Me.columnNavigateURL = New Global.System.Data.DataColumn("NavigateURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNavigateURL)
            Me.columnPosHeader = New Global.System.Data.DataColumn("PosHeader", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosHeader)
            Me.columnPosText = New Global.System.Data.DataColumn("PosText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosText)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
        End Sub
        
        Public Function NewSuggestionReportGraphicRow() As SuggestionReportGraphicRow
            Return CType(Me.NewRow,SuggestionReportGraphicRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuggestionReportGraphicRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuggestionReportGraphicRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SuggestionReportGraphicRowChangedEvent) Is Nothing) Then
                RaiseEvent SuggestionReportGraphicRowChanged(Me, New SuggestionReportGraphicRowChangeEvent(CType(e.Row,SuggestionReportGraphicRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SuggestionReportGraphicRowChangingEvent) Is Nothing) Then
                RaiseEvent SuggestionReportGraphicRowChanging(Me, New SuggestionReportGraphicRowChangeEvent(CType(e.Row,SuggestionReportGraphicRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SuggestionReportGraphicRowDeletedEvent) Is Nothing) Then
                RaiseEvent SuggestionReportGraphicRowDeleted(Me, New SuggestionReportGraphicRowChangeEvent(CType(e.Row,SuggestionReportGraphicRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SuggestionReportGraphicRowDeletingEvent) Is Nothing) Then
                RaiseEvent SuggestionReportGraphicRowDeleting(Me, New SuggestionReportGraphicRowChangeEvent(CType(e.Row,SuggestionReportGraphicRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveSuggestionReportGraphicRow(ByVal row As SuggestionReportGraphicRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSuggestion = New dsSuggestion()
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
            attribute2.FixedValue = "SuggestionReportGraphicDataTable"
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
    Partial Public Class SuggestionPreflightDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuggestionPreflightRow)
        
        Private columntblSuggestionDefinitionID As Global.System.Data.DataColumn
        
        Private columnSuggestionName As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Private columnStatusCode As Global.System.Data.DataColumn
        
        Private columnStatusCodeText As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "SuggestionPreflight"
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
        
        Public ReadOnly Property tblSuggestionDefinitionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSuggestionDefinitionID
            End Get
        End Property
        
        Public ReadOnly Property SuggestionNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuggestionName
            End Get
        End Property
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        Public ReadOnly Property KTXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKTXT
            End Get
        End Property
        
        Public ReadOnly Property StatusCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatusCode
            End Get
        End Property
        
        Public ReadOnly Property StatusCodeTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatusCodeText
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As SuggestionPreflightRow
            Get
                Return CType(Me.Rows(index),SuggestionPreflightRow)
            End Get
        End Property
        
        Public Event SuggestionPreflightRowChanging As SuggestionPreflightRowChangeEventHandler
        
        Public Event SuggestionPreflightRowChanged As SuggestionPreflightRowChangeEventHandler
        
        Public Event SuggestionPreflightRowDeleting As SuggestionPreflightRowChangeEventHandler
        
        Public Event SuggestionPreflightRowDeleted As SuggestionPreflightRowChangeEventHandler
        
        Public Overloads Sub AddSuggestionPreflightRow(ByVal row As SuggestionPreflightRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddSuggestionPreflightRow(ByVal tblSuggestionDefinitionID As Integer, ByVal SuggestionName As String, ByVal MNR As String, ByVal KTXT As String, ByVal StatusCode As Integer, ByVal StatusCodeText As String) As SuggestionPreflightRow
            Dim rowSuggestionPreflightRow As SuggestionPreflightRow = CType(Me.NewRow,SuggestionPreflightRow)
            Dim columnValuesArray() As Object = New Object() {tblSuggestionDefinitionID, SuggestionName, MNR, KTXT, StatusCode, StatusCodeText}
            rowSuggestionPreflightRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSuggestionPreflightRow)
            Return rowSuggestionPreflightRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuggestionPreflightDataTable = CType(MyBase.Clone,SuggestionPreflightDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuggestionPreflightDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSuggestionDefinitionID = MyBase.Columns("tblSuggestionDefinitionID")
            Me.columnSuggestionName = MyBase.Columns("SuggestionName")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnStatusCode = MyBase.Columns("StatusCode")
            Me.columnStatusCodeText = MyBase.Columns("StatusCodeText")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSuggestionDefinitionID = New Global.System.Data.DataColumn("tblSuggestionDefinitionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSuggestionDefinitionID)
            Me.columnSuggestionName = New Global.System.Data.DataColumn("SuggestionName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuggestionName)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnStatusCode = New Global.System.Data.DataColumn("StatusCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusCode)
            Me.columnStatusCodeText = New Global.System.Data.DataColumn("StatusCodeText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusCodeText)
        End Sub
        
        Public Function NewSuggestionPreflightRow() As SuggestionPreflightRow
            Return CType(Me.NewRow,SuggestionPreflightRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuggestionPreflightRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuggestionPreflightRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SuggestionPreflightRowChangedEvent) Is Nothing) Then
                RaiseEvent SuggestionPreflightRowChanged(Me, New SuggestionPreflightRowChangeEvent(CType(e.Row,SuggestionPreflightRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SuggestionPreflightRowChangingEvent) Is Nothing) Then
                RaiseEvent SuggestionPreflightRowChanging(Me, New SuggestionPreflightRowChangeEvent(CType(e.Row,SuggestionPreflightRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SuggestionPreflightRowDeletedEvent) Is Nothing) Then
                RaiseEvent SuggestionPreflightRowDeleted(Me, New SuggestionPreflightRowChangeEvent(CType(e.Row,SuggestionPreflightRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SuggestionPreflightRowDeletingEvent) Is Nothing) Then
                RaiseEvent SuggestionPreflightRowDeleting(Me, New SuggestionPreflightRowChangeEvent(CType(e.Row,SuggestionPreflightRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveSuggestionPreflightRow(ByVal row As SuggestionPreflightRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSuggestion = New dsSuggestion()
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
            attribute2.FixedValue = "SuggestionPreflightDataTable"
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
    Partial Public Class SuggestionMachineListDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuggestionMachineListRow)
        
        Private columntblSuggestionDefinitionID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnEAVNumber As Global.System.Data.DataColumn
        
        Private columnQuote As Global.System.Data.DataColumn
        
        Private columnActual As Global.System.Data.DataColumn
        
        Private columnTyp As Global.System.Data.DataColumn
        
        Private columnHersteller As Global.System.Data.DataColumn
        
        Private columnMaschineTyp As Global.System.Data.DataColumn
        
        Private columnSpezifikation As Global.System.Data.DataColumn
        
        Private columntblSpezifikationTypHerstellerID As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "SuggestionMachineList"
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
        
        Public ReadOnly Property tblSuggestionDefinitionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSuggestionDefinitionID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property EAVNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEAVNumber
            End Get
        End Property
        
        Public ReadOnly Property QuoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuote
            End Get
        End Property
        
        Public ReadOnly Property ActualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActual
            End Get
        End Property
        
        Public ReadOnly Property TypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTyp
            End Get
        End Property
        
        Public ReadOnly Property HerstellerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHersteller
            End Get
        End Property
        
        Public ReadOnly Property MaschineTypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaschineTyp
            End Get
        End Property
        
        Public ReadOnly Property SpezifikationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpezifikation
            End Get
        End Property
        
        Public ReadOnly Property tblSpezifikationTypHerstellerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSpezifikationTypHerstellerID
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As SuggestionMachineListRow
            Get
                Return CType(Me.Rows(index),SuggestionMachineListRow)
            End Get
        End Property
        
        Public Event SuggestionMachineListRowChanging As SuggestionMachineListRowChangeEventHandler
        
        Public Event SuggestionMachineListRowChanged As SuggestionMachineListRowChangeEventHandler
        
        Public Event SuggestionMachineListRowDeleting As SuggestionMachineListRowChangeEventHandler
        
        Public Event SuggestionMachineListRowDeleted As SuggestionMachineListRowChangeEventHandler
        
        Public Overloads Sub AddSuggestionMachineListRow(ByVal row As SuggestionMachineListRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddSuggestionMachineListRow(ByVal tblSuggestionDefinitionID As Integer, ByVal Name As String, ByVal EAVNumber As String, ByVal Quote As Boolean, ByVal Actual As Boolean, ByVal Typ As Integer, ByVal Hersteller As String, ByVal MaschineTyp As String, ByVal Spezifikation As String, ByVal tblSpezifikationTypHerstellerID As Integer) As SuggestionMachineListRow
            Dim rowSuggestionMachineListRow As SuggestionMachineListRow = CType(Me.NewRow,SuggestionMachineListRow)
            Dim columnValuesArray() As Object = New Object() {tblSuggestionDefinitionID, Name, EAVNumber, Quote, Actual, Typ, Hersteller, MaschineTyp, Spezifikation, tblSpezifikationTypHerstellerID}
            rowSuggestionMachineListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSuggestionMachineListRow)
            Return rowSuggestionMachineListRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuggestionMachineListDataTable = CType(MyBase.Clone,SuggestionMachineListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuggestionMachineListDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSuggestionDefinitionID = MyBase.Columns("tblSuggestionDefinitionID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnEAVNumber = MyBase.Columns("EAVNumber")
            Me.columnQuote = MyBase.Columns("Quote")
            Me.columnActual = MyBase.Columns("Actual")
            Me.columnTyp = MyBase.Columns("Typ")
            Me.columnHersteller = MyBase.Columns("Hersteller")
            Me.columnMaschineTyp = MyBase.Columns("MaschineTyp")
            Me.columnSpezifikation = MyBase.Columns("Spezifikation")
            Me.columntblSpezifikationTypHerstellerID = MyBase.Columns("tblSpezifikationTypHerstellerID")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSuggestionDefinitionID = New Global.System.Data.DataColumn("tblSuggestionDefinitionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSuggestionDefinitionID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnEAVNumber = New Global.System.Data.DataColumn("EAVNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEAVNumber)
            Me.columnQuote = New Global.System.Data.DataColumn("Quote", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuote)
            Me.columnActual = New Global.System.Data.DataColumn("Actual", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActual)
            Me.columnTyp = New Global.System.Data.DataColumn("Typ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTyp)
            Me.columnHersteller = New Global.System.Data.DataColumn("Hersteller", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHersteller)
            Me.columnMaschineTyp = New Global.System.Data.DataColumn("MaschineTyp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaschineTyp)
            Me.columnSpezifikation = New Global.System.Data.DataColumn("Spezifikation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpezifikation)
            Me.columntblSpezifikationTypHerstellerID = New Global.System.Data.DataColumn("tblSpezifikationTypHerstellerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSpezifikationTypHerstellerID)
        End Sub
        
        Public Function NewSuggestionMachineListRow() As SuggestionMachineListRow
            Return CType(Me.NewRow,SuggestionMachineListRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuggestionMachineListRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuggestionMachineListRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SuggestionMachineListRowChangedEvent) Is Nothing) Then
                RaiseEvent SuggestionMachineListRowChanged(Me, New SuggestionMachineListRowChangeEvent(CType(e.Row,SuggestionMachineListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SuggestionMachineListRowChangingEvent) Is Nothing) Then
                RaiseEvent SuggestionMachineListRowChanging(Me, New SuggestionMachineListRowChangeEvent(CType(e.Row,SuggestionMachineListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SuggestionMachineListRowDeletedEvent) Is Nothing) Then
                RaiseEvent SuggestionMachineListRowDeleted(Me, New SuggestionMachineListRowChangeEvent(CType(e.Row,SuggestionMachineListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SuggestionMachineListRowDeletingEvent) Is Nothing) Then
                RaiseEvent SuggestionMachineListRowDeleting(Me, New SuggestionMachineListRowChangeEvent(CType(e.Row,SuggestionMachineListRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveSuggestionMachineListRow(ByVal row As SuggestionMachineListRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSuggestion = New dsSuggestion()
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
            attribute2.FixedValue = "SuggestionMachineListDataTable"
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
    Partial Public Class tblSuggestionDefinitionDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSuggestionDefinitionRow)
        
        Private columntblSuggestionDefinitionID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnTitleValue As Global.System.Data.DataColumn
        
        Private columnTyp As Global.System.Data.DataColumn
        
        Private columnEAVNumber As Global.System.Data.DataColumn
        
        Private columnQuote As Global.System.Data.DataColumn
        
        Private columnActual As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblSuggestionDefinition"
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
        
        Public ReadOnly Property tblSuggestionDefinitionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSuggestionDefinitionID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property TitleValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitleValue
            End Get
        End Property
        
        Public ReadOnly Property TypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTyp
            End Get
        End Property
        
        Public ReadOnly Property EAVNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEAVNumber
            End Get
        End Property
        
        Public ReadOnly Property QuoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuote
            End Get
        End Property
        
        Public ReadOnly Property ActualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActual
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblSuggestionDefinitionRow
            Get
                Return CType(Me.Rows(index),tblSuggestionDefinitionRow)
            End Get
        End Property
        
        Public Event tblSuggestionDefinitionRowChanging As tblSuggestionDefinitionRowChangeEventHandler
        
        Public Event tblSuggestionDefinitionRowChanged As tblSuggestionDefinitionRowChangeEventHandler
        
        Public Event tblSuggestionDefinitionRowDeleting As tblSuggestionDefinitionRowChangeEventHandler
        
        Public Event tblSuggestionDefinitionRowDeleted As tblSuggestionDefinitionRowChangeEventHandler
        
        Public Overloads Sub AddtblSuggestionDefinitionRow(ByVal row As tblSuggestionDefinitionRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblSuggestionDefinitionRow(ByVal tblSuggestionDefinitionID As Integer, ByVal Name As String, ByVal Description As String, ByVal TitleValue As String, ByVal Typ As Integer, ByVal EAVNumber As String, ByVal Quote As Boolean, ByVal Actual As Boolean) As tblSuggestionDefinitionRow
            Dim rowtblSuggestionDefinitionRow As tblSuggestionDefinitionRow = CType(Me.NewRow,tblSuggestionDefinitionRow)
            Dim columnValuesArray() As Object = New Object() {tblSuggestionDefinitionID, Name, Description, TitleValue, Typ, EAVNumber, Quote, Actual}
            rowtblSuggestionDefinitionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSuggestionDefinitionRow)
            Return rowtblSuggestionDefinitionRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSuggestionDefinitionDataTable = CType(MyBase.Clone,tblSuggestionDefinitionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSuggestionDefinitionDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSuggestionDefinitionID = MyBase.Columns("tblSuggestionDefinitionID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnTitleValue = MyBase.Columns("TitleValue")
            Me.columnTyp = MyBase.Columns("Typ")
            Me.columnEAVNumber = MyBase.Columns("EAVNumber")
            Me.columnQuote = MyBase.Columns("Quote")
            Me.columnActual = MyBase.Columns("Actual")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSuggestionDefinitionID = New Global.System.Data.DataColumn("tblSuggestionDefinitionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSuggestionDefinitionID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnTitleValue = New Global.System.Data.DataColumn("TitleValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitleValue)
            Me.columnTyp = New Global.System.Data.DataColumn("Typ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTyp)
            Me.columnEAVNumber = New Global.System.Data.DataColumn("EAVNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEAVNumber)
            Me.columnQuote = New Global.System.Data.DataColumn("Quote", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuote)
            Me.columnActual = New Global.System.Data.DataColumn("Actual", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActual)
        End Sub
        
        Public Function NewtblSuggestionDefinitionRow() As tblSuggestionDefinitionRow
            Return CType(Me.NewRow,tblSuggestionDefinitionRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSuggestionDefinitionRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSuggestionDefinitionRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblSuggestionDefinitionRowChangedEvent) Is Nothing) Then
                RaiseEvent tblSuggestionDefinitionRowChanged(Me, New tblSuggestionDefinitionRowChangeEvent(CType(e.Row,tblSuggestionDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblSuggestionDefinitionRowChangingEvent) Is Nothing) Then
                RaiseEvent tblSuggestionDefinitionRowChanging(Me, New tblSuggestionDefinitionRowChangeEvent(CType(e.Row,tblSuggestionDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblSuggestionDefinitionRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblSuggestionDefinitionRowDeleted(Me, New tblSuggestionDefinitionRowChangeEvent(CType(e.Row,tblSuggestionDefinitionRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblSuggestionDefinitionRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblSuggestionDefinitionRowDeleting(Me, New tblSuggestionDefinitionRowChangeEvent(CType(e.Row,tblSuggestionDefinitionRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblSuggestionDefinitionRow(ByVal row As tblSuggestionDefinitionRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSuggestion = New dsSuggestion()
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
            attribute2.FixedValue = "tblSuggestionDefinitionDataTable"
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
    Partial Public Class SuggestionReportGraphicRow
        Inherits Global.System.Data.DataRow
        
        Private tableSuggestionReportGraphic As SuggestionReportGraphicDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuggestionReportGraphic = CType(Me.Table,SuggestionReportGraphicDataTable)
        End Sub
        
        Public Property Graphic() As Object
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionReportGraphic.GraphicColumn),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Graphic' in table 'SuggestionReportGraphic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionReportGraphic.GraphicColumn) = value
            End Set
        End Property
        
        Public Property NavigateURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionReportGraphic.NavigateURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NavigateURL' in table 'SuggestionReportGraphic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionReportGraphic.NavigateURLColumn) = value
            End Set
        End Property
        
        Public Property PosHeader() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionReportGraphic.PosHeaderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PosHeader' in table 'SuggestionReportGraphic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionReportGraphic.PosHeaderColumn) = value
            End Set
        End Property
        
        Public Property PosText() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionReportGraphic.PosTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PosText' in table 'SuggestionReportGraphic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionReportGraphic.PosTextColumn) = value
            End Set
        End Property
        
        Public Property Quantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionReportGraphic.QuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'SuggestionReportGraphic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionReportGraphic.QuantityColumn) = value
            End Set
        End Property
        
        Public Function IsGraphicNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionReportGraphic.GraphicColumn)
        End Function
        
        Public Sub SetGraphicNull()
            Me(Me.tableSuggestionReportGraphic.GraphicColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNavigateURLNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionReportGraphic.NavigateURLColumn)
        End Function
        
        Public Sub SetNavigateURLNull()
            Me(Me.tableSuggestionReportGraphic.NavigateURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPosHeaderNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionReportGraphic.PosHeaderColumn)
        End Function
        
        Public Sub SetPosHeaderNull()
            Me(Me.tableSuggestionReportGraphic.PosHeaderColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPosTextNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionReportGraphic.PosTextColumn)
        End Function
        
        Public Sub SetPosTextNull()
            Me(Me.tableSuggestionReportGraphic.PosTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionReportGraphic.QuantityColumn)
        End Function
        
        Public Sub SetQuantityNull()
            Me(Me.tableSuggestionReportGraphic.QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SuggestionPreflightRow
        Inherits Global.System.Data.DataRow
        
        Private tableSuggestionPreflight As SuggestionPreflightDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuggestionPreflight = CType(Me.Table,SuggestionPreflightDataTable)
        End Sub
        
        Public Property tblSuggestionDefinitionID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionPreflight.tblSuggestionDefinitionIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSuggestionDefinitionID' in table 'SuggestionPreflight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionPreflight.tblSuggestionDefinitionIDColumn) = value
            End Set
        End Property
        
        Public Property SuggestionName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionPreflight.SuggestionNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SuggestionName' in table 'SuggestionPreflight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionPreflight.SuggestionNameColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionPreflight.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'SuggestionPreflight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionPreflight.MNRColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionPreflight.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'SuggestionPreflight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionPreflight.KTXTColumn) = value
            End Set
        End Property
        
        Public Property StatusCode() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionPreflight.StatusCodeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusCode' in table 'SuggestionPreflight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionPreflight.StatusCodeColumn) = value
            End Set
        End Property
        
        Public Property StatusCodeText() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionPreflight.StatusCodeTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusCodeText' in table 'SuggestionPreflight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionPreflight.StatusCodeTextColumn) = value
            End Set
        End Property
        
        Public Function IstblSuggestionDefinitionIDNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionPreflight.tblSuggestionDefinitionIDColumn)
        End Function
        
        Public Sub SettblSuggestionDefinitionIDNull()
            Me(Me.tableSuggestionPreflight.tblSuggestionDefinitionIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSuggestionNameNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionPreflight.SuggestionNameColumn)
        End Function
        
        Public Sub SetSuggestionNameNull()
            Me(Me.tableSuggestionPreflight.SuggestionNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionPreflight.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableSuggestionPreflight.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionPreflight.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableSuggestionPreflight.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStatusCodeNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionPreflight.StatusCodeColumn)
        End Function
        
        Public Sub SetStatusCodeNull()
            Me(Me.tableSuggestionPreflight.StatusCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStatusCodeTextNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionPreflight.StatusCodeTextColumn)
        End Function
        
        Public Sub SetStatusCodeTextNull()
            Me(Me.tableSuggestionPreflight.StatusCodeTextColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SuggestionMachineListRow
        Inherits Global.System.Data.DataRow
        
        Private tableSuggestionMachineList As SuggestionMachineListDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuggestionMachineList = CType(Me.Table,SuggestionMachineListDataTable)
        End Sub
        
        Public Property tblSuggestionDefinitionID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.tblSuggestionDefinitionIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSuggestionDefinitionID' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.tblSuggestionDefinitionIDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.NameColumn) = value
            End Set
        End Property
        
        Public Property EAVNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.EAVNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EAVNumber' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.EAVNumberColumn) = value
            End Set
        End Property
        
        Public Property Quote() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.QuoteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quote' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.QuoteColumn) = value
            End Set
        End Property
        
        Public Property Actual() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.ActualColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Actual' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.ActualColumn) = value
            End Set
        End Property
        
        Public Property Typ() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.TypColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Typ' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.TypColumn) = value
            End Set
        End Property
        
        Public Property Hersteller() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.HerstellerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hersteller' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.HerstellerColumn) = value
            End Set
        End Property
        
        Public Property MaschineTyp() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.MaschineTypColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaschineTyp' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.MaschineTypColumn) = value
            End Set
        End Property
        
        Public Property Spezifikation() As String
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.SpezifikationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spezifikation' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.SpezifikationColumn) = value
            End Set
        End Property
        
        Public Property tblSpezifikationTypHerstellerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSuggestionMachineList.tblSpezifikationTypHerstellerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSpezifikationTypHerstellerID' in table 'SuggestionMachineList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSuggestionMachineList.tblSpezifikationTypHerstellerIDColumn) = value
            End Set
        End Property
        
        Public Function IstblSuggestionDefinitionIDNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.tblSuggestionDefinitionIDColumn)
        End Function
        
        Public Sub SettblSuggestionDefinitionIDNull()
            Me(Me.tableSuggestionMachineList.tblSuggestionDefinitionIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tableSuggestionMachineList.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEAVNumberNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.EAVNumberColumn)
        End Function
        
        Public Sub SetEAVNumberNull()
            Me(Me.tableSuggestionMachineList.EAVNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsQuoteNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.QuoteColumn)
        End Function
        
        Public Sub SetQuoteNull()
            Me(Me.tableSuggestionMachineList.QuoteColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsActualNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.ActualColumn)
        End Function
        
        Public Sub SetActualNull()
            Me(Me.tableSuggestionMachineList.ActualColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.TypColumn)
        End Function
        
        Public Sub SetTypNull()
            Me(Me.tableSuggestionMachineList.TypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsHerstellerNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.HerstellerColumn)
        End Function
        
        Public Sub SetHerstellerNull()
            Me(Me.tableSuggestionMachineList.HerstellerColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMaschineTypNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.MaschineTypColumn)
        End Function
        
        Public Sub SetMaschineTypNull()
            Me(Me.tableSuggestionMachineList.MaschineTypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpezifikationNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.SpezifikationColumn)
        End Function
        
        Public Sub SetSpezifikationNull()
            Me(Me.tableSuggestionMachineList.SpezifikationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblSpezifikationTypHerstellerIDNull() As Boolean
            Return Me.IsNull(Me.tableSuggestionMachineList.tblSpezifikationTypHerstellerIDColumn)
        End Function
        
        Public Sub SettblSpezifikationTypHerstellerIDNull()
            Me(Me.tableSuggestionMachineList.tblSpezifikationTypHerstellerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblSuggestionDefinitionRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSuggestionDefinition As tblSuggestionDefinitionDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSuggestionDefinition = CType(Me.Table,tblSuggestionDefinitionDataTable)
        End Sub
        
        Public Property tblSuggestionDefinitionID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSuggestionDefinition.tblSuggestionDefinitionIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSuggestionDefinitionID' in table 'tblSuggestionDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSuggestionDefinition.tblSuggestionDefinitionIDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSuggestionDefinition.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblSuggestionDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSuggestionDefinition.NameColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSuggestionDefinition.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblSuggestionDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSuggestionDefinition.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property TitleValue() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSuggestionDefinition.TitleValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TitleValue' in table 'tblSuggestionDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSuggestionDefinition.TitleValueColumn) = value
            End Set
        End Property
        
        Public Property Typ() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSuggestionDefinition.TypColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Typ' in table 'tblSuggestionDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSuggestionDefinition.TypColumn) = value
            End Set
        End Property
        
        Public Property EAVNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSuggestionDefinition.EAVNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EAVNumber' in table 'tblSuggestionDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSuggestionDefinition.EAVNumberColumn) = value
            End Set
        End Property
        
        Public Property Quote() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSuggestionDefinition.QuoteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quote' in table 'tblSuggestionDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSuggestionDefinition.QuoteColumn) = value
            End Set
        End Property
        
        Public Property Actual() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSuggestionDefinition.ActualColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Actual' in table 'tblSuggestionDefinition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSuggestionDefinition.ActualColumn) = value
            End Set
        End Property
        
        Public Function IstblSuggestionDefinitionIDNull() As Boolean
            Return Me.IsNull(Me.tabletblSuggestionDefinition.tblSuggestionDefinitionIDColumn)
        End Function
        
        Public Sub SettblSuggestionDefinitionIDNull()
            Me(Me.tabletblSuggestionDefinition.tblSuggestionDefinitionIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblSuggestionDefinition.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tabletblSuggestionDefinition.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblSuggestionDefinition.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tabletblSuggestionDefinition.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTitleValueNull() As Boolean
            Return Me.IsNull(Me.tabletblSuggestionDefinition.TitleValueColumn)
        End Function
        
        Public Sub SetTitleValueNull()
            Me(Me.tabletblSuggestionDefinition.TitleValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypNull() As Boolean
            Return Me.IsNull(Me.tabletblSuggestionDefinition.TypColumn)
        End Function
        
        Public Sub SetTypNull()
            Me(Me.tabletblSuggestionDefinition.TypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEAVNumberNull() As Boolean
            Return Me.IsNull(Me.tabletblSuggestionDefinition.EAVNumberColumn)
        End Function
        
        Public Sub SetEAVNumberNull()
            Me(Me.tabletblSuggestionDefinition.EAVNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsQuoteNull() As Boolean
            Return Me.IsNull(Me.tabletblSuggestionDefinition.QuoteColumn)
        End Function
        
        Public Sub SetQuoteNull()
            Me(Me.tabletblSuggestionDefinition.QuoteColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsActualNull() As Boolean
            Return Me.IsNull(Me.tabletblSuggestionDefinition.ActualColumn)
        End Function
        
        Public Sub SetActualNull()
            Me(Me.tabletblSuggestionDefinition.ActualColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SuggestionReportGraphicRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SuggestionReportGraphicRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As SuggestionReportGraphicRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As SuggestionReportGraphicRow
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
    Public Class SuggestionPreflightRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SuggestionPreflightRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As SuggestionPreflightRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As SuggestionPreflightRow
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
    Public Class SuggestionMachineListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SuggestionMachineListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As SuggestionMachineListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As SuggestionMachineListRow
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
    Public Class tblSuggestionDefinitionRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblSuggestionDefinitionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblSuggestionDefinitionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblSuggestionDefinitionRow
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
