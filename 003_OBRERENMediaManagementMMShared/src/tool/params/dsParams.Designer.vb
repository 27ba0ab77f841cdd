Option Strict Off
Option Explicit On

Namespace tool.params
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsParams"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsParams
    Inherits Global.System.Data.DataSet
    
    Private tabletblParamsBuffer As tblParamsBufferDataTable
    
    Private tableParamsBufferWithChk As ParamsBufferWithChkDataTable
    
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
            If (Not (ds.Tables("tblParamsBuffer")) Is Nothing) Then
                MyBase.Tables.Add(New tblParamsBufferDataTable(ds.Tables("tblParamsBuffer")))
            End If
            If (Not (ds.Tables("ParamsBufferWithChk")) Is Nothing) Then
                MyBase.Tables.Add(New ParamsBufferWithChkDataTable(ds.Tables("ParamsBufferWithChk")))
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
    Public ReadOnly Property tblParamsBuffer() As tblParamsBufferDataTable
        Get
            Return Me.tabletblParamsBuffer
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ParamsBufferWithChk() As ParamsBufferWithChkDataTable
        Get
            Return Me.tableParamsBufferWithChk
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
        Dim cln As dsParams = CType(MyBase.Clone,dsParams)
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
            If (Not (ds.Tables("tblParamsBuffer")) Is Nothing) Then
                MyBase.Tables.Add(New tblParamsBufferDataTable(ds.Tables("tblParamsBuffer")))
            End If
            If (Not (ds.Tables("ParamsBufferWithChk")) Is Nothing) Then
                MyBase.Tables.Add(New ParamsBufferWithChkDataTable(ds.Tables("ParamsBufferWithChk")))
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
        Me.tabletblParamsBuffer = CType(MyBase.Tables("tblParamsBuffer"),tblParamsBufferDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblParamsBuffer) Is Nothing) Then
                Me.tabletblParamsBuffer.InitVars
            End If
        End If
        Me.tableParamsBufferWithChk = CType(MyBase.Tables("ParamsBufferWithChk"),ParamsBufferWithChkDataTable)
        If (initTable = true) Then
            If (Not (Me.tableParamsBufferWithChk) Is Nothing) Then
                Me.tableParamsBufferWithChk.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsParams"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsParams.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblParamsBuffer = New tblParamsBufferDataTable()
        MyBase.Tables.Add(Me.tabletblParamsBuffer)
        Me.tableParamsBufferWithChk = New ParamsBufferWithChkDataTable()
        MyBase.Tables.Add(Me.tableParamsBufferWithChk)
    End Sub
    
    Private Function ShouldSerializetblParamsBuffer() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeParamsBufferWithChk() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsParams = New dsParams()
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
    
    Public Delegate Sub tblParamsBufferRowChangeEventHandler(ByVal sender As Object, ByVal e As tblParamsBufferRowChangeEvent)
    
    Public Delegate Sub ParamsBufferWithChkRowChangeEventHandler(ByVal sender As Object, ByVal e As ParamsBufferWithChkRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblParamsBufferDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblParamsBufferRow)
        
        Private columntblParamsBufferID As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnParamsValueString As Global.System.Data.DataColumn
        
        Private columnfk_tblDimensioningID As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblParamsBuffer"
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
        
        Public ReadOnly Property tblParamsBufferIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblParamsBufferID
            End Get
        End Property
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        Public ReadOnly Property ParamsValueStringColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParamsValueString
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDimensioningID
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblParamsBufferRow
            Get
                Return CType(Me.Rows(index),tblParamsBufferRow)
            End Get
        End Property
        
        Public Event tblParamsBufferRowChanging As tblParamsBufferRowChangeEventHandler
        
        Public Event tblParamsBufferRowChanged As tblParamsBufferRowChangeEventHandler
        
        Public Event tblParamsBufferRowDeleting As tblParamsBufferRowChangeEventHandler
        
        Public Event tblParamsBufferRowDeleted As tblParamsBufferRowChangeEventHandler
        
        Public Overloads Sub AddtblParamsBufferRow(ByVal row As tblParamsBufferRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblParamsBufferRow(ByVal tblParamsBufferID As Integer, ByVal MNR As String, ByVal ParamsValueString As String, ByVal fk_tblDimensioningID As Integer, ByVal Created As Date, ByVal Modified As Date, ByVal CreatedBy As String, ByVal ModifiedBy As String) As tblParamsBufferRow
            Dim rowtblParamsBufferRow As tblParamsBufferRow = CType(Me.NewRow,tblParamsBufferRow)
            Dim columnValuesArray() As Object = New Object() {tblParamsBufferID, MNR, ParamsValueString, fk_tblDimensioningID, Created, Modified, CreatedBy, ModifiedBy}
            rowtblParamsBufferRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblParamsBufferRow)
            Return rowtblParamsBufferRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblParamsBufferDataTable = CType(MyBase.Clone,tblParamsBufferDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblParamsBufferDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblParamsBufferID = MyBase.Columns("tblParamsBufferID")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnParamsValueString = MyBase.Columns("ParamsValueString")
            Me.columnfk_tblDimensioningID = MyBase.Columns("fk_tblDimensioningID")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
        End Sub
        
        Private Sub InitClass()
            Me.columntblParamsBufferID = New Global.System.Data.DataColumn("tblParamsBufferID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblParamsBufferID)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnParamsValueString = New Global.System.Data.DataColumn("ParamsValueString", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParamsValueString)
            Me.columnfk_tblDimensioningID = New Global.System.Data.DataColumn("fk_tblDimensioningID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDimensioningID)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnModifiedBy = New Global.System.Data.DataColumn("ModifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedBy)
        End Sub
        
        Public Function NewtblParamsBufferRow() As tblParamsBufferRow
            Return CType(Me.NewRow,tblParamsBufferRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblParamsBufferRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblParamsBufferRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblParamsBufferRowChangedEvent) Is Nothing) Then
                RaiseEvent tblParamsBufferRowChanged(Me, New tblParamsBufferRowChangeEvent(CType(e.Row,tblParamsBufferRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblParamsBufferRowChangingEvent) Is Nothing) Then
                RaiseEvent tblParamsBufferRowChanging(Me, New tblParamsBufferRowChangeEvent(CType(e.Row,tblParamsBufferRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblParamsBufferRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblParamsBufferRowDeleted(Me, New tblParamsBufferRowChangeEvent(CType(e.Row,tblParamsBufferRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblParamsBufferRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblParamsBufferRowDeleting(Me, New tblParamsBufferRowChangeEvent(CType(e.Row,tblParamsBufferRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblParamsBufferRow(ByVal row As tblParamsBufferRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsParams = New dsParams()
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
            attribute2.FixedValue = "tblParamsBufferDataTable"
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
    Partial Public Class ParamsBufferWithChkDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParamsBufferWithChkRow)
        
        Private columnChk As Global.System.Data.DataColumn
        
        Private columntblParamsBufferID As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnParamsValueString As Global.System.Data.DataColumn
        
        Private columnfk_tblDimensioningID As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "ParamsBufferWithChk"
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
        
        Public ReadOnly Property ChkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChk
            End Get
        End Property
        
        Public ReadOnly Property tblParamsBufferIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblParamsBufferID
            End Get
        End Property
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        Public ReadOnly Property ParamsValueStringColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParamsValueString
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDimensioningID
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As ParamsBufferWithChkRow
            Get
                Return CType(Me.Rows(index),ParamsBufferWithChkRow)
            End Get
        End Property
        
        Public Event ParamsBufferWithChkRowChanging As ParamsBufferWithChkRowChangeEventHandler
        
        Public Event ParamsBufferWithChkRowChanged As ParamsBufferWithChkRowChangeEventHandler
        
        Public Event ParamsBufferWithChkRowDeleting As ParamsBufferWithChkRowChangeEventHandler
        
        Public Event ParamsBufferWithChkRowDeleted As ParamsBufferWithChkRowChangeEventHandler
        
        Public Overloads Sub AddParamsBufferWithChkRow(ByVal row As ParamsBufferWithChkRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddParamsBufferWithChkRow(ByVal Chk As Boolean, ByVal tblParamsBufferID As Integer, ByVal MNR As String, ByVal ParamsValueString As String, ByVal fk_tblDimensioningID As Integer, ByVal Created As Date, ByVal Modified As Date, ByVal CreatedBy As String, ByVal ModifiedBy As String) As ParamsBufferWithChkRow
            Dim rowParamsBufferWithChkRow As ParamsBufferWithChkRow = CType(Me.NewRow,ParamsBufferWithChkRow)
            Dim columnValuesArray() As Object = New Object() {Chk, tblParamsBufferID, MNR, ParamsValueString, fk_tblDimensioningID, Created, Modified, CreatedBy, ModifiedBy}
            rowParamsBufferWithChkRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParamsBufferWithChkRow)
            Return rowParamsBufferWithChkRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParamsBufferWithChkDataTable = CType(MyBase.Clone,ParamsBufferWithChkDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParamsBufferWithChkDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnChk = MyBase.Columns("Chk")
            Me.columntblParamsBufferID = MyBase.Columns("tblParamsBufferID")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnParamsValueString = MyBase.Columns("ParamsValueString")
            Me.columnfk_tblDimensioningID = MyBase.Columns("fk_tblDimensioningID")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
        End Sub
        
        Private Sub InitClass()
            Me.columnChk = New Global.System.Data.DataColumn("Chk", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChk)
            Me.columntblParamsBufferID = New Global.System.Data.DataColumn("tblParamsBufferID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblParamsBufferID)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnParamsValueString = New Global.System.Data.DataColumn("ParamsValueString", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParamsValueString)
            Me.columnfk_tblDimensioningID = New Global.System.Data.DataColumn("fk_tblDimensioningID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDimensioningID)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnModifiedBy = New Global.System.Data.DataColumn("ModifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedBy)
        End Sub
        
        Public Function NewParamsBufferWithChkRow() As ParamsBufferWithChkRow
            Return CType(Me.NewRow,ParamsBufferWithChkRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParamsBufferWithChkRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParamsBufferWithChkRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ParamsBufferWithChkRowChangedEvent) Is Nothing) Then
                RaiseEvent ParamsBufferWithChkRowChanged(Me, New ParamsBufferWithChkRowChangeEvent(CType(e.Row,ParamsBufferWithChkRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ParamsBufferWithChkRowChangingEvent) Is Nothing) Then
                RaiseEvent ParamsBufferWithChkRowChanging(Me, New ParamsBufferWithChkRowChangeEvent(CType(e.Row,ParamsBufferWithChkRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ParamsBufferWithChkRowDeletedEvent) Is Nothing) Then
                RaiseEvent ParamsBufferWithChkRowDeleted(Me, New ParamsBufferWithChkRowChangeEvent(CType(e.Row,ParamsBufferWithChkRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ParamsBufferWithChkRowDeletingEvent) Is Nothing) Then
                RaiseEvent ParamsBufferWithChkRowDeleting(Me, New ParamsBufferWithChkRowChangeEvent(CType(e.Row,ParamsBufferWithChkRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveParamsBufferWithChkRow(ByVal row As ParamsBufferWithChkRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsParams = New dsParams()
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
            attribute2.FixedValue = "ParamsBufferWithChkDataTable"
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
    Partial Public Class tblParamsBufferRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblParamsBuffer As tblParamsBufferDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblParamsBuffer = CType(Me.Table,tblParamsBufferDataTable)
        End Sub
        
        Public Property tblParamsBufferID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblParamsBuffer.tblParamsBufferIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblParamsBufferID' in table 'tblParamsBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblParamsBuffer.tblParamsBufferIDColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblParamsBuffer.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'tblParamsBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblParamsBuffer.MNRColumn) = value
            End Set
        End Property
        
        Public Property ParamsValueString() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblParamsBuffer.ParamsValueStringColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParamsValueString' in table 'tblParamsBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblParamsBuffer.ParamsValueStringColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblParamsBuffer.fk_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDimensioningID' in table 'tblParamsBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblParamsBuffer.fk_tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblParamsBuffer.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'tblParamsBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblParamsBuffer.CreatedColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblParamsBuffer.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'tblParamsBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblParamsBuffer.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblParamsBuffer.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'tblParamsBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblParamsBuffer.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblParamsBuffer.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'tblParamsBuffer' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblParamsBuffer.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Function IstblParamsBufferIDNull() As Boolean
            Return Me.IsNull(Me.tabletblParamsBuffer.tblParamsBufferIDColumn)
        End Function
        
        Public Sub SettblParamsBufferIDNull()
            Me(Me.tabletblParamsBuffer.tblParamsBufferIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tabletblParamsBuffer.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tabletblParamsBuffer.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsParamsValueStringNull() As Boolean
            Return Me.IsNull(Me.tabletblParamsBuffer.ParamsValueStringColumn)
        End Function
        
        Public Sub SetParamsValueStringNull()
            Me(Me.tabletblParamsBuffer.ParamsValueStringColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tabletblParamsBuffer.fk_tblDimensioningIDColumn)
        End Function
        
        Public Sub Setfk_tblDimensioningIDNull()
            Me(Me.tabletblParamsBuffer.fk_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tabletblParamsBuffer.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tabletblParamsBuffer.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tabletblParamsBuffer.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tabletblParamsBuffer.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tabletblParamsBuffer.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tabletblParamsBuffer.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tabletblParamsBuffer.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tabletblParamsBuffer.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ParamsBufferWithChkRow
        Inherits Global.System.Data.DataRow
        
        Private tableParamsBufferWithChk As ParamsBufferWithChkDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableParamsBufferWithChk = CType(Me.Table,ParamsBufferWithChkDataTable)
        End Sub
        
        Public Property Chk() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.ChkColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Chk' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.ChkColumn) = value
            End Set
        End Property
        
        Public Property tblParamsBufferID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.tblParamsBufferIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblParamsBufferID' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.tblParamsBufferIDColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.MNRColumn) = value
            End Set
        End Property
        
        Public Property ParamsValueString() As String
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.ParamsValueStringColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParamsValueString' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.ParamsValueStringColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.fk_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDimensioningID' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.fk_tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.CreatedColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableParamsBufferWithChk.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'ParamsBufferWithChk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParamsBufferWithChk.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Function IsChkNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.ChkColumn)
        End Function
        
        Public Sub SetChkNull()
            Me(Me.tableParamsBufferWithChk.ChkColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblParamsBufferIDNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.tblParamsBufferIDColumn)
        End Function
        
        Public Sub SettblParamsBufferIDNull()
            Me(Me.tableParamsBufferWithChk.tblParamsBufferIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableParamsBufferWithChk.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsParamsValueStringNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.ParamsValueStringColumn)
        End Function
        
        Public Sub SetParamsValueStringNull()
            Me(Me.tableParamsBufferWithChk.ParamsValueStringColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.fk_tblDimensioningIDColumn)
        End Function
        
        Public Sub Setfk_tblDimensioningIDNull()
            Me(Me.tableParamsBufferWithChk.fk_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tableParamsBufferWithChk.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tableParamsBufferWithChk.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tableParamsBufferWithChk.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tableParamsBufferWithChk.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tableParamsBufferWithChk.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblParamsBufferRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblParamsBufferRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblParamsBufferRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblParamsBufferRow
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
    Public Class ParamsBufferWithChkRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ParamsBufferWithChkRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As ParamsBufferWithChkRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As ParamsBufferWithChkRow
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
