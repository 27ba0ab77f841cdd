Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsHerstellerTyp"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsHerstellerTyp
    Inherits Global.System.Data.DataSet
    
    Private tableHerstellerTyp As HerstellerTypDataTable
    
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
            If (Not (ds.Tables("HerstellerTyp")) Is Nothing) Then
                MyBase.Tables.Add(New HerstellerTypDataTable(ds.Tables("HerstellerTyp")))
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
    Public ReadOnly Property HerstellerTyp() As HerstellerTypDataTable
        Get
            Return Me.tableHerstellerTyp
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
        Dim cln As dsHerstellerTyp = CType(MyBase.Clone,dsHerstellerTyp)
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
            If (Not (ds.Tables("HerstellerTyp")) Is Nothing) Then
                MyBase.Tables.Add(New HerstellerTypDataTable(ds.Tables("HerstellerTyp")))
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
        Me.tableHerstellerTyp = CType(MyBase.Tables("HerstellerTyp"),HerstellerTypDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHerstellerTyp) Is Nothing) Then
                Me.tableHerstellerTyp.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsHerstellerTyp"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsHerstellerTyp.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableHerstellerTyp = New HerstellerTypDataTable()
        MyBase.Tables.Add(Me.tableHerstellerTyp)
    End Sub
    
    Private Function ShouldSerializeHerstellerTyp() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsHerstellerTyp = New dsHerstellerTyp()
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
    
    Public Delegate Sub HerstellerTypRowChangeEventHandler(ByVal sender As Object, ByVal e As HerstellerTypRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class HerstellerTypDataTable
        Inherits Global.System.Data.TypedTableBase(Of HerstellerTypRow)
        
        Private columnHerstellerName As Global.System.Data.DataColumn
        
        Private columnTypName As Global.System.Data.DataColumn
        
        Private columntblTypID As Global.System.Data.DataColumn
        
        Private columntblHerstellerTypID As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "HerstellerTyp"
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
        
        Public ReadOnly Property HerstellerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHerstellerName
            End Get
        End Property
        
        Public ReadOnly Property TypNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypName
            End Get
        End Property
        
        Public ReadOnly Property tblTypIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblTypID
            End Get
        End Property
        
        Public ReadOnly Property tblHerstellerTypIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblHerstellerTypID
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As HerstellerTypRow
            Get
                Return CType(Me.Rows(index),HerstellerTypRow)
            End Get
        End Property
        
        Public Event HerstellerTypRowChanging As HerstellerTypRowChangeEventHandler
        
        Public Event HerstellerTypRowChanged As HerstellerTypRowChangeEventHandler
        
        Public Event HerstellerTypRowDeleting As HerstellerTypRowChangeEventHandler
        
        Public Event HerstellerTypRowDeleted As HerstellerTypRowChangeEventHandler
        
        Public Overloads Sub AddHerstellerTypRow(ByVal row As HerstellerTypRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddHerstellerTypRow(ByVal HerstellerName As String, ByVal TypName As String, ByVal tblTypID As Integer, ByVal tblHerstellerTypID As Integer) As HerstellerTypRow
            Dim rowHerstellerTypRow As HerstellerTypRow = CType(Me.NewRow,HerstellerTypRow)
            Dim columnValuesArray() As Object = New Object() {HerstellerName, TypName, tblTypID, tblHerstellerTypID}
            rowHerstellerTypRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHerstellerTypRow)
            Return rowHerstellerTypRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HerstellerTypDataTable = CType(MyBase.Clone,HerstellerTypDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HerstellerTypDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnHerstellerName = MyBase.Columns("HerstellerName")
            Me.columnTypName = MyBase.Columns("TypName")
            Me.columntblTypID = MyBase.Columns("tblTypID")
            Me.columntblHerstellerTypID = MyBase.Columns("tblHerstellerTypID")
        End Sub
        
        Private Sub InitClass()
            Me.columnHerstellerName = New Global.System.Data.DataColumn("HerstellerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHerstellerName)
            Me.columnTypName = New Global.System.Data.DataColumn("TypName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypName)
            Me.columntblTypID = New Global.System.Data.DataColumn("tblTypID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblTypID)
            Me.columntblHerstellerTypID = New Global.System.Data.DataColumn("tblHerstellerTypID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblHerstellerTypID)
        End Sub
        
        Public Function NewHerstellerTypRow() As HerstellerTypRow
            Return CType(Me.NewRow,HerstellerTypRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HerstellerTypRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HerstellerTypRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.HerstellerTypRowChangedEvent) Is Nothing) Then
                RaiseEvent HerstellerTypRowChanged(Me, New HerstellerTypRowChangeEvent(CType(e.Row,HerstellerTypRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.HerstellerTypRowChangingEvent) Is Nothing) Then
                RaiseEvent HerstellerTypRowChanging(Me, New HerstellerTypRowChangeEvent(CType(e.Row,HerstellerTypRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.HerstellerTypRowDeletedEvent) Is Nothing) Then
                RaiseEvent HerstellerTypRowDeleted(Me, New HerstellerTypRowChangeEvent(CType(e.Row,HerstellerTypRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.HerstellerTypRowDeletingEvent) Is Nothing) Then
                RaiseEvent HerstellerTypRowDeleting(Me, New HerstellerTypRowChangeEvent(CType(e.Row,HerstellerTypRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveHerstellerTypRow(ByVal row As HerstellerTypRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsHerstellerTyp = New dsHerstellerTyp()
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
            attribute2.FixedValue = "HerstellerTypDataTable"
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
    Partial Public Class HerstellerTypRow
        Inherits Global.System.Data.DataRow
        
        Private tableHerstellerTyp As HerstellerTypDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHerstellerTyp = CType(Me.Table,HerstellerTypDataTable)
        End Sub
        
        Public Property HerstellerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTyp.HerstellerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HerstellerName' in table 'HerstellerTyp' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTyp.HerstellerNameColumn) = value
            End Set
        End Property
        
        Public Property TypName() As String
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTyp.TypNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TypName' in table 'HerstellerTyp' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTyp.TypNameColumn) = value
            End Set
        End Property
        
        Public Property tblTypID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTyp.tblTypIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblTypID' in table 'HerstellerTyp' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTyp.tblTypIDColumn) = value
            End Set
        End Property
        
        Public Property tblHerstellerTypID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTyp.tblHerstellerTypIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblHerstellerTypID' in table 'HerstellerTyp' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTyp.tblHerstellerTypIDColumn) = value
            End Set
        End Property
        
        Public Function IsHerstellerNameNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTyp.HerstellerNameColumn)
        End Function
        
        Public Sub SetHerstellerNameNull()
            Me(Me.tableHerstellerTyp.HerstellerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypNameNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTyp.TypNameColumn)
        End Function
        
        Public Sub SetTypNameNull()
            Me(Me.tableHerstellerTyp.TypNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblTypIDNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTyp.tblTypIDColumn)
        End Function
        
        Public Sub SettblTypIDNull()
            Me(Me.tableHerstellerTyp.tblTypIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblHerstellerTypIDNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTyp.tblHerstellerTypIDColumn)
        End Function
        
        Public Sub SettblHerstellerTypIDNull()
            Me(Me.tableHerstellerTyp.tblHerstellerTypIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class HerstellerTypRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As HerstellerTypRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As HerstellerTypRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As HerstellerTypRow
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
