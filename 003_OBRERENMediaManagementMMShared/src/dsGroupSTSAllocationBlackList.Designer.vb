Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsGroupSTSAllocationBlackList"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsGroupSTSAllocationBlackList
    Inherits Global.System.Data.DataSet
    
    Private tableGroupSTSAllocationBlackList As GroupSTSAllocationBlackListDataTable
    
    Private tableGroupSTSAllocationBlackListComplete As GroupSTSAllocationBlackListCompleteDataTable
    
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
            If (Not (ds.Tables("GroupSTSAllocationBlackList")) Is Nothing) Then
                MyBase.Tables.Add(New GroupSTSAllocationBlackListDataTable(ds.Tables("GroupSTSAllocationBlackList")))
            End If
            If (Not (ds.Tables("GroupSTSAllocationBlackListComplete")) Is Nothing) Then
                MyBase.Tables.Add(New GroupSTSAllocationBlackListCompleteDataTable(ds.Tables("GroupSTSAllocationBlackListComplete")))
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
    Public ReadOnly Property GroupSTSAllocationBlackList() As GroupSTSAllocationBlackListDataTable
        Get
            Return Me.tableGroupSTSAllocationBlackList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GroupSTSAllocationBlackListComplete() As GroupSTSAllocationBlackListCompleteDataTable
        Get
            Return Me.tableGroupSTSAllocationBlackListComplete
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
        Dim cln As dsGroupSTSAllocationBlackList = CType(MyBase.Clone,dsGroupSTSAllocationBlackList)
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
            If (Not (ds.Tables("GroupSTSAllocationBlackList")) Is Nothing) Then
                MyBase.Tables.Add(New GroupSTSAllocationBlackListDataTable(ds.Tables("GroupSTSAllocationBlackList")))
            End If
            If (Not (ds.Tables("GroupSTSAllocationBlackListComplete")) Is Nothing) Then
                MyBase.Tables.Add(New GroupSTSAllocationBlackListCompleteDataTable(ds.Tables("GroupSTSAllocationBlackListComplete")))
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
        Me.tableGroupSTSAllocationBlackList = CType(MyBase.Tables("GroupSTSAllocationBlackList"),GroupSTSAllocationBlackListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGroupSTSAllocationBlackList) Is Nothing) Then
                Me.tableGroupSTSAllocationBlackList.InitVars
            End If
        End If
        Me.tableGroupSTSAllocationBlackListComplete = CType(MyBase.Tables("GroupSTSAllocationBlackListComplete"),GroupSTSAllocationBlackListCompleteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGroupSTSAllocationBlackListComplete) Is Nothing) Then
                Me.tableGroupSTSAllocationBlackListComplete.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsGroupSTSAllocationBlackList"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsGroupSTSAllocationBlackList.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableGroupSTSAllocationBlackList = New GroupSTSAllocationBlackListDataTable()
        MyBase.Tables.Add(Me.tableGroupSTSAllocationBlackList)
        Me.tableGroupSTSAllocationBlackListComplete = New GroupSTSAllocationBlackListCompleteDataTable()
        MyBase.Tables.Add(Me.tableGroupSTSAllocationBlackListComplete)
    End Sub
    
    Private Function ShouldSerializeGroupSTSAllocationBlackList() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeGroupSTSAllocationBlackListComplete() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsGroupSTSAllocationBlackList = New dsGroupSTSAllocationBlackList()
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
    
    Public Delegate Sub GroupSTSAllocationBlackListRowChangeEventHandler(ByVal sender As Object, ByVal e As GroupSTSAllocationBlackListRowChangeEvent)
    
    Public Delegate Sub GroupSTSAllocationBlackListCompleteRowChangeEventHandler(ByVal sender As Object, ByVal e As GroupSTSAllocationBlackListCompleteRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class GroupSTSAllocationBlackListDataTable
        Inherits Global.System.Data.TypedTableBase(Of GroupSTSAllocationBlackListRow)
        
        Private columntblGroupSTSAllocationBlackListID As Global.System.Data.DataColumn
        
        Private columnfk_tblDocumentID As Global.System.Data.DataColumn
        
        Private columnfk_tblGroupID As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "GroupSTSAllocationBlackList"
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
        
        Public ReadOnly Property tblGroupSTSAllocationBlackListIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblGroupSTSAllocationBlackListID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblGroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblGroupID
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
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As GroupSTSAllocationBlackListRow
            Get
                Return CType(Me.Rows(index),GroupSTSAllocationBlackListRow)
            End Get
        End Property
        
        Public Event GroupSTSAllocationBlackListRowChanging As GroupSTSAllocationBlackListRowChangeEventHandler
        
        Public Event GroupSTSAllocationBlackListRowChanged As GroupSTSAllocationBlackListRowChangeEventHandler
        
        Public Event GroupSTSAllocationBlackListRowDeleting As GroupSTSAllocationBlackListRowChangeEventHandler
        
        Public Event GroupSTSAllocationBlackListRowDeleted As GroupSTSAllocationBlackListRowChangeEventHandler
        
        Public Overloads Sub AddGroupSTSAllocationBlackListRow(ByVal row As GroupSTSAllocationBlackListRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddGroupSTSAllocationBlackListRow(ByVal tblGroupSTSAllocationBlackListID As Integer, ByVal fk_tblDocumentID As Integer, ByVal fk_tblGroupID As Integer, ByVal MNR As String, ByVal KTXT As String) As GroupSTSAllocationBlackListRow
            Dim rowGroupSTSAllocationBlackListRow As GroupSTSAllocationBlackListRow = CType(Me.NewRow,GroupSTSAllocationBlackListRow)
            Dim columnValuesArray() As Object = New Object() {tblGroupSTSAllocationBlackListID, fk_tblDocumentID, fk_tblGroupID, MNR, KTXT}
            rowGroupSTSAllocationBlackListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowGroupSTSAllocationBlackListRow)
            Return rowGroupSTSAllocationBlackListRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As GroupSTSAllocationBlackListDataTable = CType(MyBase.Clone,GroupSTSAllocationBlackListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New GroupSTSAllocationBlackListDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblGroupSTSAllocationBlackListID = MyBase.Columns("tblGroupSTSAllocationBlackListID")
            Me.columnfk_tblDocumentID = MyBase.Columns("fk_tblDocumentID")
            Me.columnfk_tblGroupID = MyBase.Columns("fk_tblGroupID")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnKTXT = MyBase.Columns("KTXT")
        End Sub
        
        Private Sub InitClass()
            Me.columntblGroupSTSAllocationBlackListID = New Global.System.Data.DataColumn("tblGroupSTSAllocationBlackListID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblGroupSTSAllocationBlackListID)
            Me.columnfk_tblDocumentID = New Global.System.Data.DataColumn("fk_tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDocumentID)
            Me.columnfk_tblGroupID = New Global.System.Data.DataColumn("fk_tblGroupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblGroupID)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
        End Sub
        
        Public Function NewGroupSTSAllocationBlackListRow() As GroupSTSAllocationBlackListRow
            Return CType(Me.NewRow,GroupSTSAllocationBlackListRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GroupSTSAllocationBlackListRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GroupSTSAllocationBlackListRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.GroupSTSAllocationBlackListRowChangedEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationBlackListRowChanged(Me, New GroupSTSAllocationBlackListRowChangeEvent(CType(e.Row,GroupSTSAllocationBlackListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.GroupSTSAllocationBlackListRowChangingEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationBlackListRowChanging(Me, New GroupSTSAllocationBlackListRowChangeEvent(CType(e.Row,GroupSTSAllocationBlackListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.GroupSTSAllocationBlackListRowDeletedEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationBlackListRowDeleted(Me, New GroupSTSAllocationBlackListRowChangeEvent(CType(e.Row,GroupSTSAllocationBlackListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.GroupSTSAllocationBlackListRowDeletingEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationBlackListRowDeleting(Me, New GroupSTSAllocationBlackListRowChangeEvent(CType(e.Row,GroupSTSAllocationBlackListRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveGroupSTSAllocationBlackListRow(ByVal row As GroupSTSAllocationBlackListRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsGroupSTSAllocationBlackList = New dsGroupSTSAllocationBlackList()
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
            attribute2.FixedValue = "GroupSTSAllocationBlackListDataTable"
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
    Partial Public Class GroupSTSAllocationBlackListCompleteDataTable
        Inherits Global.System.Data.TypedTableBase(Of GroupSTSAllocationBlackListCompleteRow)
        
        Private columntblGroupSTSAllocationBlackListID As Global.System.Data.DataColumn
        
        Private columnfk_tblDocumentID As Global.System.Data.DataColumn
        
        Private columnfk_tblGroupID As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "GroupSTSAllocationBlackListComplete"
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
        
        Public ReadOnly Property tblGroupSTSAllocationBlackListIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblGroupSTSAllocationBlackListID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblGroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblGroupID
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
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As GroupSTSAllocationBlackListCompleteRow
            Get
                Return CType(Me.Rows(index),GroupSTSAllocationBlackListCompleteRow)
            End Get
        End Property
        
        Public Event GroupSTSAllocationBlackListCompleteRowChanging As GroupSTSAllocationBlackListCompleteRowChangeEventHandler
        
        Public Event GroupSTSAllocationBlackListCompleteRowChanged As GroupSTSAllocationBlackListCompleteRowChangeEventHandler
        
        Public Event GroupSTSAllocationBlackListCompleteRowDeleting As GroupSTSAllocationBlackListCompleteRowChangeEventHandler
        
        Public Event GroupSTSAllocationBlackListCompleteRowDeleted As GroupSTSAllocationBlackListCompleteRowChangeEventHandler
        
        Public Overloads Sub AddGroupSTSAllocationBlackListCompleteRow(ByVal row As GroupSTSAllocationBlackListCompleteRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddGroupSTSAllocationBlackListCompleteRow(ByVal tblGroupSTSAllocationBlackListID As Integer, ByVal fk_tblDocumentID As Integer, ByVal fk_tblGroupID As Integer, ByVal MNR As String, ByVal KTXT As String, ByVal Name As String) As GroupSTSAllocationBlackListCompleteRow
            Dim rowGroupSTSAllocationBlackListCompleteRow As GroupSTSAllocationBlackListCompleteRow = CType(Me.NewRow,GroupSTSAllocationBlackListCompleteRow)
            Dim columnValuesArray() As Object = New Object() {tblGroupSTSAllocationBlackListID, fk_tblDocumentID, fk_tblGroupID, MNR, KTXT, Name}
            rowGroupSTSAllocationBlackListCompleteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowGroupSTSAllocationBlackListCompleteRow)
            Return rowGroupSTSAllocationBlackListCompleteRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As GroupSTSAllocationBlackListCompleteDataTable = CType(MyBase.Clone,GroupSTSAllocationBlackListCompleteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New GroupSTSAllocationBlackListCompleteDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblGroupSTSAllocationBlackListID = MyBase.Columns("tblGroupSTSAllocationBlackListID")
            Me.columnfk_tblDocumentID = MyBase.Columns("fk_tblDocumentID")
            Me.columnfk_tblGroupID = MyBase.Columns("fk_tblGroupID")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnName = MyBase.Columns("Name")
        End Sub
        
        Private Sub InitClass()
            Me.columntblGroupSTSAllocationBlackListID = New Global.System.Data.DataColumn("tblGroupSTSAllocationBlackListID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblGroupSTSAllocationBlackListID)
            Me.columnfk_tblDocumentID = New Global.System.Data.DataColumn("fk_tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDocumentID)
            Me.columnfk_tblGroupID = New Global.System.Data.DataColumn("fk_tblGroupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblGroupID)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
        End Sub
        
        Public Function NewGroupSTSAllocationBlackListCompleteRow() As GroupSTSAllocationBlackListCompleteRow
            Return CType(Me.NewRow,GroupSTSAllocationBlackListCompleteRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GroupSTSAllocationBlackListCompleteRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GroupSTSAllocationBlackListCompleteRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.GroupSTSAllocationBlackListCompleteRowChangedEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationBlackListCompleteRowChanged(Me, New GroupSTSAllocationBlackListCompleteRowChangeEvent(CType(e.Row,GroupSTSAllocationBlackListCompleteRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.GroupSTSAllocationBlackListCompleteRowChangingEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationBlackListCompleteRowChanging(Me, New GroupSTSAllocationBlackListCompleteRowChangeEvent(CType(e.Row,GroupSTSAllocationBlackListCompleteRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.GroupSTSAllocationBlackListCompleteRowDeletedEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationBlackListCompleteRowDeleted(Me, New GroupSTSAllocationBlackListCompleteRowChangeEvent(CType(e.Row,GroupSTSAllocationBlackListCompleteRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.GroupSTSAllocationBlackListCompleteRowDeletingEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationBlackListCompleteRowDeleting(Me, New GroupSTSAllocationBlackListCompleteRowChangeEvent(CType(e.Row,GroupSTSAllocationBlackListCompleteRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveGroupSTSAllocationBlackListCompleteRow(ByVal row As GroupSTSAllocationBlackListCompleteRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsGroupSTSAllocationBlackList = New dsGroupSTSAllocationBlackList()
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
            attribute2.FixedValue = "GroupSTSAllocationBlackListCompleteDataTable"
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
    Partial Public Class GroupSTSAllocationBlackListRow
        Inherits Global.System.Data.DataRow
        
        Private tableGroupSTSAllocationBlackList As GroupSTSAllocationBlackListDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGroupSTSAllocationBlackList = CType(Me.Table,GroupSTSAllocationBlackListDataTable)
        End Sub
        
        Public Property tblGroupSTSAllocationBlackListID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackList.tblGroupSTSAllocationBlackListIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblGroupSTSAllocationBlackListID' in table 'GroupSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackList.tblGroupSTSAllocationBlackListIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackList.fk_tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDocumentID' in table 'GroupSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackList.fk_tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblGroupID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackList.fk_tblGroupIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblGroupID' in table 'GroupSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackList.fk_tblGroupIDColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackList.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'GroupSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackList.MNRColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackList.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'GroupSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackList.KTXTColumn) = value
            End Set
        End Property
        
        Public Function IstblGroupSTSAllocationBlackListIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackList.tblGroupSTSAllocationBlackListIDColumn)
        End Function
        
        Public Sub SettblGroupSTSAllocationBlackListIDNull()
            Me(Me.tableGroupSTSAllocationBlackList.tblGroupSTSAllocationBlackListIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackList.fk_tblDocumentIDColumn)
        End Function
        
        Public Sub Setfk_tblDocumentIDNull()
            Me(Me.tableGroupSTSAllocationBlackList.fk_tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblGroupIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackList.fk_tblGroupIDColumn)
        End Function
        
        Public Sub Setfk_tblGroupIDNull()
            Me(Me.tableGroupSTSAllocationBlackList.fk_tblGroupIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackList.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableGroupSTSAllocationBlackList.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackList.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableGroupSTSAllocationBlackList.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class GroupSTSAllocationBlackListCompleteRow
        Inherits Global.System.Data.DataRow
        
        Private tableGroupSTSAllocationBlackListComplete As GroupSTSAllocationBlackListCompleteDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGroupSTSAllocationBlackListComplete = CType(Me.Table,GroupSTSAllocationBlackListCompleteDataTable)
        End Sub
        
        Public Property tblGroupSTSAllocationBlackListID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackListComplete.tblGroupSTSAllocationBlackListIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblGroupSTSAllocationBlackListID' in table 'GroupSTSAllocationBlackListComplete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackListComplete.tblGroupSTSAllocationBlackListIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackListComplete.fk_tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDocumentID' in table 'GroupSTSAllocationBlackListComplete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackListComplete.fk_tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblGroupID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackListComplete.fk_tblGroupIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblGroupID' in table 'GroupSTSAllocationBlackListComplete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackListComplete.fk_tblGroupIDColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackListComplete.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'GroupSTSAllocationBlackListComplete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackListComplete.MNRColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackListComplete.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'GroupSTSAllocationBlackListComplete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackListComplete.KTXTColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationBlackListComplete.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'GroupSTSAllocationBlackListComplete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationBlackListComplete.NameColumn) = value
            End Set
        End Property
        
        Public Function IstblGroupSTSAllocationBlackListIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackListComplete.tblGroupSTSAllocationBlackListIDColumn)
        End Function
        
        Public Sub SettblGroupSTSAllocationBlackListIDNull()
            Me(Me.tableGroupSTSAllocationBlackListComplete.tblGroupSTSAllocationBlackListIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackListComplete.fk_tblDocumentIDColumn)
        End Function
        
        Public Sub Setfk_tblDocumentIDNull()
            Me(Me.tableGroupSTSAllocationBlackListComplete.fk_tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblGroupIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackListComplete.fk_tblGroupIDColumn)
        End Function
        
        Public Sub Setfk_tblGroupIDNull()
            Me(Me.tableGroupSTSAllocationBlackListComplete.fk_tblGroupIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackListComplete.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableGroupSTSAllocationBlackListComplete.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackListComplete.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableGroupSTSAllocationBlackListComplete.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationBlackListComplete.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tableGroupSTSAllocationBlackListComplete.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class GroupSTSAllocationBlackListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As GroupSTSAllocationBlackListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As GroupSTSAllocationBlackListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As GroupSTSAllocationBlackListRow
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
    Public Class GroupSTSAllocationBlackListCompleteRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As GroupSTSAllocationBlackListCompleteRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As GroupSTSAllocationBlackListCompleteRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As GroupSTSAllocationBlackListCompleteRow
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
