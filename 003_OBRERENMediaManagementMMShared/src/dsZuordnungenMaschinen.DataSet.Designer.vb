Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsZuordnungenMaschinen"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsZuordnungenMaschinen
    
    Private tabletblGroupSTSAllocation As tblGroupSTSAllocationDataTable
    
    Private tableGroupSTSAllocationList As GroupSTSAllocationListDataTable
    
    Private tableGroupSTSAllocationList2 As GroupSTSAllocationList2DataTable
    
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
            If (Not (ds.Tables("tblGroupSTSAllocation")) Is Nothing) Then
                MyBase.Tables.Add(New tblGroupSTSAllocationDataTable(ds.Tables("tblGroupSTSAllocation")))
            End If
            If (Not (ds.Tables("GroupSTSAllocationList")) Is Nothing) Then
                MyBase.Tables.Add(New GroupSTSAllocationListDataTable(ds.Tables("GroupSTSAllocationList")))
            End If
            If (Not (ds.Tables("GroupSTSAllocationList2")) Is Nothing) Then
                MyBase.Tables.Add(New GroupSTSAllocationList2DataTable(ds.Tables("GroupSTSAllocationList2")))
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
    Public ReadOnly Property tblGroupSTSAllocation() As tblGroupSTSAllocationDataTable
        Get
            Return Me.tabletblGroupSTSAllocation
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GroupSTSAllocationList() As GroupSTSAllocationListDataTable
        Get
            Return Me.tableGroupSTSAllocationList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GroupSTSAllocationList2() As GroupSTSAllocationList2DataTable
        Get
            Return Me.tableGroupSTSAllocationList2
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
        Dim cln As dsZuordnungenMaschinen = CType(MyBase.Clone,dsZuordnungenMaschinen)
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
            If (Not (ds.Tables("tblGroupSTSAllocation")) Is Nothing) Then
                MyBase.Tables.Add(New tblGroupSTSAllocationDataTable(ds.Tables("tblGroupSTSAllocation")))
            End If
            If (Not (ds.Tables("GroupSTSAllocationList")) Is Nothing) Then
                MyBase.Tables.Add(New GroupSTSAllocationListDataTable(ds.Tables("GroupSTSAllocationList")))
            End If
            If (Not (ds.Tables("GroupSTSAllocationList2")) Is Nothing) Then
                MyBase.Tables.Add(New GroupSTSAllocationList2DataTable(ds.Tables("GroupSTSAllocationList2")))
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
        Me.tabletblGroupSTSAllocation = CType(MyBase.Tables("tblGroupSTSAllocation"),tblGroupSTSAllocationDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblGroupSTSAllocation) Is Nothing) Then
                Me.tabletblGroupSTSAllocation.InitVars
            End If
        End If
        Me.tableGroupSTSAllocationList = CType(MyBase.Tables("GroupSTSAllocationList"),GroupSTSAllocationListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGroupSTSAllocationList) Is Nothing) Then
                Me.tableGroupSTSAllocationList.InitVars
            End If
        End If
        Me.tableGroupSTSAllocationList2 = CType(MyBase.Tables("GroupSTSAllocationList2"),GroupSTSAllocationList2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableGroupSTSAllocationList2) Is Nothing) Then
                Me.tableGroupSTSAllocationList2.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsZuordnungenMaschinen"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsZuordnungenMaschinen.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblGroupSTSAllocation = New tblGroupSTSAllocationDataTable()
        MyBase.Tables.Add(Me.tabletblGroupSTSAllocation)
        Me.tableGroupSTSAllocationList = New GroupSTSAllocationListDataTable()
        MyBase.Tables.Add(Me.tableGroupSTSAllocationList)
        Me.tableGroupSTSAllocationList2 = New GroupSTSAllocationList2DataTable()
        MyBase.Tables.Add(Me.tableGroupSTSAllocationList2)
    End Sub
    
    Private Function ShouldSerializetblGroupSTSAllocation() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeGroupSTSAllocationList() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeGroupSTSAllocationList2() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsZuordnungenMaschinen = New dsZuordnungenMaschinen()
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
    
    Public Delegate Sub tblGroupSTSAllocationRowChangeEventHandler(ByVal sender As Object, ByVal e As tblGroupSTSAllocationRowChangeEvent)
    
    Public Delegate Sub GroupSTSAllocationListRowChangeEventHandler(ByVal sender As Object, ByVal e As GroupSTSAllocationListRowChangeEvent)
    
    Public Delegate Sub GroupSTSAllocationList2RowChangeEventHandler(ByVal sender As Object, ByVal e As GroupSTSAllocationList2RowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblGroupSTSAllocationDataTable
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblGroupSTSAllocation"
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
        
        Public ReadOnly Property tblGroupSTSAllocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblGroupSTSAllocationID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblGroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblGroupID
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property STS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1
            End Get
        End Property
        
        Public ReadOnly Property STS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2
            End Get
        End Property
        
        Public ReadOnly Property STS3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3
            End Get
        End Property
        
        Public ReadOnly Property STS4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4
            End Get
        End Property
        
        Public ReadOnly Property STS5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5
            End Get
        End Property
        
        Public ReadOnly Property STS6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6
            End Get
        End Property
        
        Public ReadOnly Property STS7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7
            End Get
        End Property
        
        Public ReadOnly Property STS8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8
            End Get
        End Property
        
        Public ReadOnly Property STS9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9
            End Get
        End Property
        
        Public ReadOnly Property STS10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10
            End Get
        End Property
        
        Public ReadOnly Property STS11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11
            End Get
        End Property
        
        Public ReadOnly Property STS12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12
            End Get
        End Property
        
        Public ReadOnly Property STS13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13
            End Get
        End Property
        
        Public ReadOnly Property STS14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14
            End Get
        End Property
        
        Public ReadOnly Property STS15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15
            End Get
        End Property
        
        Public ReadOnly Property STS16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16
            End Get
        End Property
        
        Public ReadOnly Property STS17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS17
            End Get
        End Property
        
        Public ReadOnly Property STS18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS18
            End Get
        End Property
        
        Public ReadOnly Property STS19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS19
            End Get
        End Property
        
        Public ReadOnly Property STS20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS20
            End Get
        End Property
        
        Public ReadOnly Property fk_tblKategorieIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieID
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblGroupSTSAllocationRow
            Get
                Return CType(Me.Rows(index),tblGroupSTSAllocationRow)
            End Get
        End Property
        
        Public Event tblGroupSTSAllocationRowChanging As tblGroupSTSAllocationRowChangeEventHandler
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class GroupSTSAllocationList2DataTable
        Inherits Global.System.Data.TypedTableBase(Of GroupSTSAllocationList2Row)
        
        Private columntblGroupSTSAllocationID As Global.System.Data.DataColumn
        
        Private columnfk_tblGroupID As Global.System.Data.DataColumn
        
        Private columnTyp As Global.System.Data.DataColumn
        
        Private columnKategorie As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieID As Global.System.Data.DataColumn
        
        Private columnDocument As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        Private columnDocument2 As Global.System.Data.DataColumn
        
        Private columnDescription3 As Global.System.Data.DataColumn
        
        Private columnx As Global.System.Data.DataColumn
        
        Private columnToolDirection As Global.System.Data.DataColumn
        
        Private columnfk_tblDocumentID As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "GroupSTSAllocationList2"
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
        
        Public ReadOnly Property tblGroupSTSAllocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblGroupSTSAllocationID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblGroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblGroupID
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
        
        Public ReadOnly Property fk_tblKategorieIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieID
            End Get
        End Property
        
        Public ReadOnly Property DocumentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocument
            End Get
        End Property
        
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
            End Get
        End Property
        
        Public ReadOnly Property Document2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocument2
            End Get
        End Property
        
        Public ReadOnly Property Description3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription3
            End Get
        End Property
        
        Public ReadOnly Property xColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnx
            End Get
        End Property
        
        Public ReadOnly Property ToolDirectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToolDirection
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As GroupSTSAllocationList2Row
            Get
                Return CType(Me.Rows(index),GroupSTSAllocationList2Row)
            End Get
        End Property
        
        Public Event GroupSTSAllocationList2RowChanging As GroupSTSAllocationList2RowChangeEventHandler
        
        Public Event GroupSTSAllocationList2RowChanged As GroupSTSAllocationList2RowChangeEventHandler
        
        Public Event GroupSTSAllocationList2RowDeleting As GroupSTSAllocationList2RowChangeEventHandler
        
        Public Event GroupSTSAllocationList2RowDeleted As GroupSTSAllocationList2RowChangeEventHandler
        
        Public Overloads Sub AddGroupSTSAllocationList2Row(ByVal row As GroupSTSAllocationList2Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddGroupSTSAllocationList2Row(ByVal tblGroupSTSAllocationID As Integer, ByVal fk_tblGroupID As Integer, ByVal Typ As String, ByVal Kategorie As String, ByVal fk_tblKategorieID As Integer, ByVal Document As String, ByVal Comment As String, ByVal Document2 As String, ByVal Description3 As String, ByVal x As Double, ByVal ToolDirection As Integer, ByVal fk_tblDocumentID As Integer, ByVal KTXT As String, ByVal Created As Date) As GroupSTSAllocationList2Row
            Dim rowGroupSTSAllocationList2Row As GroupSTSAllocationList2Row = CType(Me.NewRow,GroupSTSAllocationList2Row)
            Dim columnValuesArray() As Object = New Object() {tblGroupSTSAllocationID, fk_tblGroupID, Typ, Kategorie, fk_tblKategorieID, Document, Comment, Document2, Description3, x, ToolDirection, fk_tblDocumentID, KTXT, Created}
            rowGroupSTSAllocationList2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowGroupSTSAllocationList2Row)
            Return rowGroupSTSAllocationList2Row
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As GroupSTSAllocationList2DataTable = CType(MyBase.Clone,GroupSTSAllocationList2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New GroupSTSAllocationList2DataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblGroupSTSAllocationID = MyBase.Columns("tblGroupSTSAllocationID")
            Me.columnfk_tblGroupID = MyBase.Columns("fk_tblGroupID")
            Me.columnTyp = MyBase.Columns("Typ")
            Me.columnKategorie = MyBase.Columns("Kategorie")
            Me.columnfk_tblKategorieID = MyBase.Columns("fk_tblKategorieID")
            Me.columnDocument = MyBase.Columns("Document")
            Me.columnComment = MyBase.Columns("Comment")
            Me.columnDocument2 = MyBase.Columns("Document2")
            Me.columnDescription3 = MyBase.Columns("Description3")
            Me.columnx = MyBase.Columns("x")
            Me.columnToolDirection = MyBase.Columns("ToolDirection")
            Me.columnfk_tblDocumentID = MyBase.Columns("fk_tblDocumentID")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnCreated = MyBase.Columns("Created")
        End Sub
        
        Private Sub InitClass()
            Me.columntblGroupSTSAllocationID = New Global.System.Data.DataColumn("tblGroupSTSAllocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblGroupSTSAllocationID)
            Me.columnfk_tblGroupID = New Global.System.Data.DataColumn("fk_tblGroupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblGroupID)
            Me.columnTyp = New Global.System.Data.DataColumn("Typ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTyp)
            Me.columnKategorie = New Global.System.Data.DataColumn("Kategorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorie)
            Me.columnfk_tblKategorieID = New Global.System.Data.DataColumn("fk_tblKategorieID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieID)
            Me.columnDocument = New Global.System.Data.DataColumn("Document", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument)
            Me.columnComment = New Global.System.Data.DataColumn("Comment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComment)
            Me.columnDocument2 = New Global.System.Data.DataColumn("Document2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument2)
            Me.columnDescription3 = New Global.System.Data.DataColumn("Description3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription3)
            Me.columnx = New Global.System.Data.DataColumn("x", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnx)
            Me.columnToolDirection = New Global.System.Data.DataColumn("ToolDirection", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToolDirection)
            Me.columnfk_tblDocumentID = New Global.System.Data.DataColumn("fk_tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDocumentID)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
        End Sub
        
        Public Function NewGroupSTSAllocationList2Row() As GroupSTSAllocationList2Row
            Return CType(Me.NewRow,GroupSTSAllocationList2Row)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GroupSTSAllocationList2Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GroupSTSAllocationList2Row)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.GroupSTSAllocationList2RowChangedEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationList2RowChanged(Me, New GroupSTSAllocationList2RowChangeEvent(CType(e.Row,GroupSTSAllocationList2Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.GroupSTSAllocationList2RowChangingEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationList2RowChanging(Me, New GroupSTSAllocationList2RowChangeEvent(CType(e.Row,GroupSTSAllocationList2Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.GroupSTSAllocationList2RowDeletedEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationList2RowDeleted(Me, New GroupSTSAllocationList2RowChangeEvent(CType(e.Row,GroupSTSAllocationList2Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.GroupSTSAllocationList2RowDeletingEvent) Is Nothing) Then
                RaiseEvent GroupSTSAllocationList2RowDeleting(Me, New GroupSTSAllocationList2RowChangeEvent(CType(e.Row,GroupSTSAllocationList2Row), e.Action))
            End If
        End Sub
        
        Public Sub RemoveGroupSTSAllocationList2Row(ByVal row As GroupSTSAllocationList2Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsZuordnungenMaschinen = New dsZuordnungenMaschinen()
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
            attribute2.FixedValue = "GroupSTSAllocationList2DataTable"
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
    Partial Public Class tblGroupSTSAllocationRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblGroupSTSAllocation As tblGroupSTSAllocationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblGroupSTSAllocation = CType(Me.Table,tblGroupSTSAllocationDataTable)
        End Sub
        
        Public Property tblGroupSTSAllocationID() As Integer
            Get
                Return CType(Me(Me.tabletblGroupSTSAllocation.tblGroupSTSAllocationIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.tblGroupSTSAllocationIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblGroupID() As Integer
            Get
                Return CType(Me(Me.tabletblGroupSTSAllocation.fk_tblGroupIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.fk_tblGroupIDColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property STS1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS1Column) = value
            End Set
        End Property
        
        Public Property STS2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS2Column) = value
            End Set
        End Property
        
        Public Property STS3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS3Column) = value
            End Set
        End Property
        
        Public Property STS4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS4Column) = value
            End Set
        End Property
        
        Public Property STS5() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS5Column) = value
            End Set
        End Property
        
        Public Property STS6() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS6Column) = value
            End Set
        End Property
        
        Public Property STS7() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS7Column) = value
            End Set
        End Property
        
        Public Property STS8() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS8Column) = value
            End Set
        End Property
        
        Public Property STS9() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS9Column) = value
            End Set
        End Property
        
        Public Property STS10() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS10Column) = value
            End Set
        End Property
        
        Public Property STS11() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS11Column) = value
            End Set
        End Property
        
        Public Property STS12() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS12Column) = value
            End Set
        End Property
        
        Public Property STS13() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS13Column) = value
            End Set
        End Property
        
        Public Property STS14() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS14Column) = value
            End Set
        End Property
        
        Public Property STS15() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS15Column) = value
            End Set
        End Property
        
        Public Property STS16() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS16Column) = value
            End Set
        End Property
        
        Public Property STS17() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS17Column) = value
            End Set
        End Property
        
        Public Property STS18() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS18Column) = value
            End Set
        End Property
        
        Public Property STS19() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS19Column) = value
            End Set
        End Property
        
        Public Property STS20() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.STS20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.STS20Column) = value
            End Set
        End Property
        
        Public Property fk_tblKategorieID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGroupSTSAllocation.fk_tblKategorieIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieID' in table 'tblGroupSTSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGroupSTSAllocation.fk_tblKategorieIDColumn) = value
            End Set
        End Property
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tabletblGroupSTSAllocation.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS1Column)
        End Function
        
        Public Sub SetSTS1Null()
            Me(Me.tabletblGroupSTSAllocation.STS1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS2Column)
        End Function
        
        Public Sub SetSTS2Null()
            Me(Me.tabletblGroupSTSAllocation.STS2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS3Column)
        End Function
        
        Public Sub SetSTS3Null()
            Me(Me.tabletblGroupSTSAllocation.STS3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS4Column)
        End Function
        
        Public Sub SetSTS4Null()
            Me(Me.tabletblGroupSTSAllocation.STS4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS5Column)
        End Function
        
        Public Sub SetSTS5Null()
            Me(Me.tabletblGroupSTSAllocation.STS5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS6Column)
        End Function
        
        Public Sub SetSTS6Null()
            Me(Me.tabletblGroupSTSAllocation.STS6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS7Column)
        End Function
        
        Public Sub SetSTS7Null()
            Me(Me.tabletblGroupSTSAllocation.STS7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS8Column)
        End Function
        
        Public Sub SetSTS8Null()
            Me(Me.tabletblGroupSTSAllocation.STS8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS9Column)
        End Function
        
        Public Sub SetSTS9Null()
            Me(Me.tabletblGroupSTSAllocation.STS9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS10Column)
        End Function
        
        Public Sub SetSTS10Null()
            Me(Me.tabletblGroupSTSAllocation.STS10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS11Column)
        End Function
        
        Public Sub SetSTS11Null()
            Me(Me.tabletblGroupSTSAllocation.STS11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS12Column)
        End Function
        
        Public Sub SetSTS12Null()
            Me(Me.tabletblGroupSTSAllocation.STS12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS13Column)
        End Function
        
        Public Sub SetSTS13Null()
            Me(Me.tabletblGroupSTSAllocation.STS13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS14Column)
        End Function
        
        Public Sub SetSTS14Null()
            Me(Me.tabletblGroupSTSAllocation.STS14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS15Column)
        End Function
        
        Public Sub SetSTS15Null()
            Me(Me.tabletblGroupSTSAllocation.STS15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS16Column)
        End Function
        
        Public Sub SetSTS16Null()
            Me(Me.tabletblGroupSTSAllocation.STS16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS17Column)
        End Function
        
        Public Sub SetSTS17Null()
            Me(Me.tabletblGroupSTSAllocation.STS17Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS18Column)
        End Function
        
        Public Sub SetSTS18Null()
            Me(Me.tabletblGroupSTSAllocation.STS18Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS19Column)
        End Function
        
        Public Sub SetSTS19Null()
            Me(Me.tabletblGroupSTSAllocation.STS19Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20Null() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.STS20Column)
        End Function
        
        Public Sub SetSTS20Null()
            Me(Me.tabletblGroupSTSAllocation.STS20Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tabletblGroupSTSAllocation.fk_tblKategorieIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieIDNull()
            Me(Me.tabletblGroupSTSAllocation.fk_tblKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class GroupSTSAllocationListRow
        Inherits Global.System.Data.DataRow
        
        Private tableGroupSTSAllocationList As GroupSTSAllocationListDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGroupSTSAllocationList = CType(Me.Table,GroupSTSAllocationListDataTable)
        End Sub
        
        Public Property tblGroupSTSAllocationID() As Integer
            Get
                Return CType(Me(Me.tableGroupSTSAllocationList.tblGroupSTSAllocationIDColumn),Integer)
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.tblGroupSTSAllocationIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblGroupID() As Integer
            Get
                Return CType(Me(Me.tableGroupSTSAllocationList.fk_tblGroupIDColumn),Integer)
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.fk_tblGroupIDColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property STS1() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS1Column) = value
            End Set
        End Property
        
        Public Property STS2() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS2Column) = value
            End Set
        End Property
        
        Public Property STS3() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS3Column) = value
            End Set
        End Property
        
        Public Property STS4() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS4Column) = value
            End Set
        End Property
        
        Public Property STS5() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS5Column) = value
            End Set
        End Property
        
        Public Property STS6() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS6Column) = value
            End Set
        End Property
        
        Public Property STS7() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS7Column) = value
            End Set
        End Property
        
        Public Property STS8() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS8Column) = value
            End Set
        End Property
        
        Public Property STS9() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS9Column) = value
            End Set
        End Property
        
        Public Property STS10() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS10Column) = value
            End Set
        End Property
        
        Public Property STS11() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS11Column) = value
            End Set
        End Property
        
        Public Property STS12() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS12Column) = value
            End Set
        End Property
        
        Public Property STS13() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS13Column) = value
            End Set
        End Property
        
        Public Property STS14() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS14Column) = value
            End Set
        End Property
        
        Public Property STS15() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS15Column) = value
            End Set
        End Property
        
        Public Property STS16() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS16Column) = value
            End Set
        End Property
        
        Public Property STS17() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS17Column) = value
            End Set
        End Property
        
        Public Property STS18() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS18Column) = value
            End Set
        End Property
        
        Public Property STS19() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS19Column) = value
            End Set
        End Property
        
        Public Property STS20() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.STS20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.STS20Column) = value
            End Set
        End Property
        
        Public Property Typ() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.TypColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Typ' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.TypColumn) = value
            End Set
        End Property
        
        Public Property Kategorie() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.KategorieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kategorie' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.KategorieColumn) = value
            End Set
        End Property
        
        Public Property fk_tblKategorieID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList.fk_tblKategorieIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieID' in table 'GroupSTSAllocationList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList.fk_tblKategorieIDColumn) = value
            End Set
        End Property
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tableGroupSTSAllocationList.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS1Column)
        End Function
        
        Public Sub SetSTS1Null()
            Me(Me.tableGroupSTSAllocationList.STS1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS2Column)
        End Function
        
        Public Sub SetSTS2Null()
            Me(Me.tableGroupSTSAllocationList.STS2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS3Column)
        End Function
        
        Public Sub SetSTS3Null()
            Me(Me.tableGroupSTSAllocationList.STS3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS4Column)
        End Function
        
        Public Sub SetSTS4Null()
            Me(Me.tableGroupSTSAllocationList.STS4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS5Column)
        End Function
        
        Public Sub SetSTS5Null()
            Me(Me.tableGroupSTSAllocationList.STS5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS6Column)
        End Function
        
        Public Sub SetSTS6Null()
            Me(Me.tableGroupSTSAllocationList.STS6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS7Column)
        End Function
        
        Public Sub SetSTS7Null()
            Me(Me.tableGroupSTSAllocationList.STS7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS8Column)
        End Function
        
        Public Sub SetSTS8Null()
            Me(Me.tableGroupSTSAllocationList.STS8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS9Column)
        End Function
        
        Public Sub SetSTS9Null()
            Me(Me.tableGroupSTSAllocationList.STS9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS10Column)
        End Function
        
        Public Sub SetSTS10Null()
            Me(Me.tableGroupSTSAllocationList.STS10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS11Column)
        End Function
        
        Public Sub SetSTS11Null()
            Me(Me.tableGroupSTSAllocationList.STS11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS12Column)
        End Function
        
        Public Sub SetSTS12Null()
            Me(Me.tableGroupSTSAllocationList.STS12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS13Column)
        End Function
        
        Public Sub SetSTS13Null()
            Me(Me.tableGroupSTSAllocationList.STS13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS14Column)
        End Function
        
        Public Sub SetSTS14Null()
            Me(Me.tableGroupSTSAllocationList.STS14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS15Column)
        End Function
        
        Public Sub SetSTS15Null()
            Me(Me.tableGroupSTSAllocationList.STS15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS16Column)
        End Function
        
        Public Sub SetSTS16Null()
            Me(Me.tableGroupSTSAllocationList.STS16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS17Column)
        End Function
        
        Public Sub SetSTS17Null()
            Me(Me.tableGroupSTSAllocationList.STS17Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS18Column)
        End Function
        
        Public Sub SetSTS18Null()
            Me(Me.tableGroupSTSAllocationList.STS18Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS19Column)
        End Function
        
        Public Sub SetSTS19Null()
            Me(Me.tableGroupSTSAllocationList.STS19Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.STS20Column)
        End Function
        
        Public Sub SetSTS20Null()
            Me(Me.tableGroupSTSAllocationList.STS20Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.TypColumn)
        End Function
        
        Public Sub SetTypNull()
            Me(Me.tableGroupSTSAllocationList.TypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.KategorieColumn)
        End Function
        
        Public Sub SetKategorieNull()
            Me(Me.tableGroupSTSAllocationList.KategorieColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList.fk_tblKategorieIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieIDNull()
            Me(Me.tableGroupSTSAllocationList.fk_tblKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class GroupSTSAllocationList2Row
        Inherits Global.System.Data.DataRow
        
        Private tableGroupSTSAllocationList2 As GroupSTSAllocationList2DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGroupSTSAllocationList2 = CType(Me.Table,GroupSTSAllocationList2DataTable)
        End Sub
        
        Public Property tblGroupSTSAllocationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.tblGroupSTSAllocationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblGroupSTSAllocationID' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.tblGroupSTSAllocationIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblGroupID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.fk_tblGroupIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblGroupID' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.fk_tblGroupIDColumn) = value
            End Set
        End Property
        
        Public Property Typ() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.TypColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Typ' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.TypColumn) = value
            End Set
        End Property
        
        Public Property Kategorie() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.KategorieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kategorie' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.KategorieColumn) = value
            End Set
        End Property
        
        Public Property fk_tblKategorieID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.fk_tblKategorieIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieID' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.fk_tblKategorieIDColumn) = value
            End Set
        End Property
        
        Public Property Document() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.DocumentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Document' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.DocumentColumn) = value
            End Set
        End Property
        
        Public Property Comment() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.CommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comment' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.CommentColumn) = value
            End Set
        End Property
        
        Public Property Document2() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.Document2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Document2' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.Document2Column) = value
            End Set
        End Property
        
        Public Property Description3() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.Description3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description3' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.Description3Column) = value
            End Set
        End Property
        
        Public Property x() As Double
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.xColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'x' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.xColumn) = value
            End Set
        End Property
        
        Public Property ToolDirection() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.ToolDirectionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToolDirection' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.ToolDirectionColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.fk_tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDocumentID' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.fk_tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.KTXTColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tableGroupSTSAllocationList2.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'GroupSTSAllocationList2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupSTSAllocationList2.CreatedColumn) = value
            End Set
        End Property
        
        Public Function IstblGroupSTSAllocationIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.tblGroupSTSAllocationIDColumn)
        End Function
        
        Public Sub SettblGroupSTSAllocationIDNull()
            Me(Me.tableGroupSTSAllocationList2.tblGroupSTSAllocationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblGroupIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.fk_tblGroupIDColumn)
        End Function
        
        Public Sub Setfk_tblGroupIDNull()
            Me(Me.tableGroupSTSAllocationList2.fk_tblGroupIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.TypColumn)
        End Function
        
        Public Sub SetTypNull()
            Me(Me.tableGroupSTSAllocationList2.TypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.KategorieColumn)
        End Function
        
        Public Sub SetKategorieNull()
            Me(Me.tableGroupSTSAllocationList2.KategorieColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.fk_tblKategorieIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieIDNull()
            Me(Me.tableGroupSTSAllocationList2.fk_tblKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocumentNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.DocumentColumn)
        End Function
        
        Public Sub SetDocumentNull()
            Me(Me.tableGroupSTSAllocationList2.DocumentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.CommentColumn)
        End Function
        
        Public Sub SetCommentNull()
            Me(Me.tableGroupSTSAllocationList2.CommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocument2Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.Document2Column)
        End Function
        
        Public Sub SetDocument2Null()
            Me(Me.tableGroupSTSAllocationList2.Document2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescription3Null() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.Description3Column)
        End Function
        
        Public Sub SetDescription3Null()
            Me(Me.tableGroupSTSAllocationList2.Description3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsxNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.xColumn)
        End Function
        
        Public Sub SetxNull()
            Me(Me.tableGroupSTSAllocationList2.xColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsToolDirectionNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.ToolDirectionColumn)
        End Function
        
        Public Sub SetToolDirectionNull()
            Me(Me.tableGroupSTSAllocationList2.ToolDirectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.fk_tblDocumentIDColumn)
        End Function
        
        Public Sub Setfk_tblDocumentIDNull()
            Me(Me.tableGroupSTSAllocationList2.fk_tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableGroupSTSAllocationList2.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tableGroupSTSAllocationList2.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tableGroupSTSAllocationList2.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblGroupSTSAllocationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblGroupSTSAllocationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblGroupSTSAllocationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblGroupSTSAllocationRow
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
    Public Class GroupSTSAllocationListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As GroupSTSAllocationListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As GroupSTSAllocationListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As GroupSTSAllocationListRow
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
    Public Class GroupSTSAllocationList2RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As GroupSTSAllocationList2Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As GroupSTSAllocationList2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As GroupSTSAllocationList2Row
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
