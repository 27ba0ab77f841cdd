Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsMachineSTSAllocationBlackList"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsMachineSTSAllocationBlackList
    Inherits Global.System.Data.DataSet
    
    Private tableMachineSTSAllocationBlackList As MachineSTSAllocationBlackListDataTable
    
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
            If (Not (ds.Tables("MachineSTSAllocationBlackList")) Is Nothing) Then
                MyBase.Tables.Add(New MachineSTSAllocationBlackListDataTable(ds.Tables("MachineSTSAllocationBlackList")))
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
    Public ReadOnly Property MachineSTSAllocationBlackList() As MachineSTSAllocationBlackListDataTable
        Get
            Return Me.tableMachineSTSAllocationBlackList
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
        Dim cln As dsMachineSTSAllocationBlackList = CType(MyBase.Clone,dsMachineSTSAllocationBlackList)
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
            If (Not (ds.Tables("MachineSTSAllocationBlackList")) Is Nothing) Then
                MyBase.Tables.Add(New MachineSTSAllocationBlackListDataTable(ds.Tables("MachineSTSAllocationBlackList")))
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
        Me.tableMachineSTSAllocationBlackList = CType(MyBase.Tables("MachineSTSAllocationBlackList"),MachineSTSAllocationBlackListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMachineSTSAllocationBlackList) Is Nothing) Then
                Me.tableMachineSTSAllocationBlackList.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsMachineSTSAllocationBlackList"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsMachineSTSAllocationBlackList.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableMachineSTSAllocationBlackList = New MachineSTSAllocationBlackListDataTable()
        MyBase.Tables.Add(Me.tableMachineSTSAllocationBlackList)
    End Sub
    
    Private Function ShouldSerializeMachineSTSAllocationBlackList() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsMachineSTSAllocationBlackList = New dsMachineSTSAllocationBlackList()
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
    
    Public Delegate Sub MachineSTSAllocationBlackListRowChangeEventHandler(ByVal sender As Object, ByVal e As MachineSTSAllocationBlackListRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class MachineSTSAllocationBlackListDataTable
        Inherits Global.System.Data.TypedTableBase(Of MachineSTSAllocationBlackListRow)
        
        Private columntblMachineSTSAllocationBlackListID As Global.System.Data.DataColumn
        
        Private columnfk_tblDocumentID As Global.System.Data.DataColumn
        
        Private columnfk_tblSpezifikationTypHerstellerID As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "MachineSTSAllocationBlackList"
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
        
        Public ReadOnly Property tblMachineSTSAllocationBlackListIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblMachineSTSAllocationBlackListID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblSpezifikationTypHerstellerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblSpezifikationTypHerstellerID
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As MachineSTSAllocationBlackListRow
            Get
                Return CType(Me.Rows(index),MachineSTSAllocationBlackListRow)
            End Get
        End Property
        
        Public Event MachineSTSAllocationBlackListRowChanging As MachineSTSAllocationBlackListRowChangeEventHandler
        
        Public Event MachineSTSAllocationBlackListRowChanged As MachineSTSAllocationBlackListRowChangeEventHandler
        
        Public Event MachineSTSAllocationBlackListRowDeleting As MachineSTSAllocationBlackListRowChangeEventHandler
        
        Public Event MachineSTSAllocationBlackListRowDeleted As MachineSTSAllocationBlackListRowChangeEventHandler
        
        Public Overloads Sub AddMachineSTSAllocationBlackListRow(ByVal row As MachineSTSAllocationBlackListRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddMachineSTSAllocationBlackListRow(ByVal tblMachineSTSAllocationBlackListID As Integer, ByVal fk_tblDocumentID As Integer, ByVal fk_tblSpezifikationTypHerstellerID As Integer, ByVal MNR As String, ByVal KTXT As String) As MachineSTSAllocationBlackListRow
            Dim rowMachineSTSAllocationBlackListRow As MachineSTSAllocationBlackListRow = CType(Me.NewRow,MachineSTSAllocationBlackListRow)
            Dim columnValuesArray() As Object = New Object() {tblMachineSTSAllocationBlackListID, fk_tblDocumentID, fk_tblSpezifikationTypHerstellerID, MNR, KTXT}
            rowMachineSTSAllocationBlackListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMachineSTSAllocationBlackListRow)
            Return rowMachineSTSAllocationBlackListRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MachineSTSAllocationBlackListDataTable = CType(MyBase.Clone,MachineSTSAllocationBlackListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MachineSTSAllocationBlackListDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblMachineSTSAllocationBlackListID = MyBase.Columns("tblMachineSTSAllocationBlackListID")
            Me.columnfk_tblDocumentID = MyBase.Columns("fk_tblDocumentID")
            Me.columnfk_tblSpezifikationTypHerstellerID = MyBase.Columns("fk_tblSpezifikationTypHerstellerID")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnKTXT = MyBase.Columns("KTXT")
        End Sub
        
        Private Sub InitClass()
            Me.columntblMachineSTSAllocationBlackListID = New Global.System.Data.DataColumn("tblMachineSTSAllocationBlackListID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblMachineSTSAllocationBlackListID)
            Me.columnfk_tblDocumentID = New Global.System.Data.DataColumn("fk_tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDocumentID)
            Me.columnfk_tblSpezifikationTypHerstellerID = New Global.System.Data.DataColumn("fk_tblSpezifikationTypHerstellerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblSpezifikationTypHerstellerID)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
        End Sub
        
        Public Function NewMachineSTSAllocationBlackListRow() As MachineSTSAllocationBlackListRow
            Return CType(Me.NewRow,MachineSTSAllocationBlackListRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MachineSTSAllocationBlackListRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MachineSTSAllocationBlackListRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MachineSTSAllocationBlackListRowChangedEvent) Is Nothing) Then
                RaiseEvent MachineSTSAllocationBlackListRowChanged(Me, New MachineSTSAllocationBlackListRowChangeEvent(CType(e.Row,MachineSTSAllocationBlackListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MachineSTSAllocationBlackListRowChangingEvent) Is Nothing) Then
                RaiseEvent MachineSTSAllocationBlackListRowChanging(Me, New MachineSTSAllocationBlackListRowChangeEvent(CType(e.Row,MachineSTSAllocationBlackListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MachineSTSAllocationBlackListRowDeletedEvent) Is Nothing) Then
                RaiseEvent MachineSTSAllocationBlackListRowDeleted(Me, New MachineSTSAllocationBlackListRowChangeEvent(CType(e.Row,MachineSTSAllocationBlackListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MachineSTSAllocationBlackListRowDeletingEvent) Is Nothing) Then
                RaiseEvent MachineSTSAllocationBlackListRowDeleting(Me, New MachineSTSAllocationBlackListRowChangeEvent(CType(e.Row,MachineSTSAllocationBlackListRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveMachineSTSAllocationBlackListRow(ByVal row As MachineSTSAllocationBlackListRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsMachineSTSAllocationBlackList = New dsMachineSTSAllocationBlackList()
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
            attribute2.FixedValue = "MachineSTSAllocationBlackListDataTable"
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
    Partial Public Class MachineSTSAllocationBlackListRow
        Inherits Global.System.Data.DataRow
        
        Private tableMachineSTSAllocationBlackList As MachineSTSAllocationBlackListDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMachineSTSAllocationBlackList = CType(Me.Table,MachineSTSAllocationBlackListDataTable)
        End Sub
        
        Public Property tblMachineSTSAllocationBlackListID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMachineSTSAllocationBlackList.tblMachineSTSAllocationBlackListIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblMachineSTSAllocationBlackListID' in table 'MachineSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineSTSAllocationBlackList.tblMachineSTSAllocationBlackListIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMachineSTSAllocationBlackList.fk_tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDocumentID' in table 'MachineSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineSTSAllocationBlackList.fk_tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblSpezifikationTypHerstellerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMachineSTSAllocationBlackList.fk_tblSpezifikationTypHerstellerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblSpezifikationTypHerstellerID' in table 'MachineSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineSTSAllocationBlackList.fk_tblSpezifikationTypHerstellerIDColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableMachineSTSAllocationBlackList.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'MachineSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineSTSAllocationBlackList.MNRColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableMachineSTSAllocationBlackList.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'MachineSTSAllocationBlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMachineSTSAllocationBlackList.KTXTColumn) = value
            End Set
        End Property
        
        Public Function IstblMachineSTSAllocationBlackListIDNull() As Boolean
            Return Me.IsNull(Me.tableMachineSTSAllocationBlackList.tblMachineSTSAllocationBlackListIDColumn)
        End Function
        
        Public Sub SettblMachineSTSAllocationBlackListIDNull()
            Me(Me.tableMachineSTSAllocationBlackList.tblMachineSTSAllocationBlackListIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableMachineSTSAllocationBlackList.fk_tblDocumentIDColumn)
        End Function
        
        Public Sub Setfk_tblDocumentIDNull()
            Me(Me.tableMachineSTSAllocationBlackList.fk_tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblSpezifikationTypHerstellerIDNull() As Boolean
            Return Me.IsNull(Me.tableMachineSTSAllocationBlackList.fk_tblSpezifikationTypHerstellerIDColumn)
        End Function
        
        Public Sub Setfk_tblSpezifikationTypHerstellerIDNull()
            Me(Me.tableMachineSTSAllocationBlackList.fk_tblSpezifikationTypHerstellerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableMachineSTSAllocationBlackList.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableMachineSTSAllocationBlackList.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableMachineSTSAllocationBlackList.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableMachineSTSAllocationBlackList.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class MachineSTSAllocationBlackListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As MachineSTSAllocationBlackListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As MachineSTSAllocationBlackListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As MachineSTSAllocationBlackListRow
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
