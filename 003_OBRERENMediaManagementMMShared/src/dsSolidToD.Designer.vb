Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSolidToD"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsSolidToD
    Inherits Global.System.Data.DataSet
    
    Private tabletblSolidToDo As tblSolidToDoDataTable
    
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
            If (Not (ds.Tables("tblSolidToDo")) Is Nothing) Then
                MyBase.Tables.Add(New tblSolidToDoDataTable(ds.Tables("tblSolidToDo")))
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
    Public ReadOnly Property tblSolidToDo() As tblSolidToDoDataTable
        Get
            Return Me.tabletblSolidToDo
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
        Dim cln As dsSolidToD = CType(MyBase.Clone,dsSolidToD)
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
            If (Not (ds.Tables("tblSolidToDo")) Is Nothing) Then
                MyBase.Tables.Add(New tblSolidToDoDataTable(ds.Tables("tblSolidToDo")))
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
        Me.tabletblSolidToDo = CType(MyBase.Tables("tblSolidToDo"),tblSolidToDoDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSolidToDo) Is Nothing) Then
                Me.tabletblSolidToDo.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsSolidToD"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSolidToD.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblSolidToDo = New tblSolidToDoDataTable()
        MyBase.Tables.Add(Me.tabletblSolidToDo)
    End Sub
    
    Private Function ShouldSerializetblSolidToDo() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsSolidToD = New dsSolidToD()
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
    
    Public Delegate Sub tblSolidToDoRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSolidToDoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblSolidToDoDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSolidToDoRow)
        
        Private columntblSolidToDoID As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Private columnDocNumber As Global.System.Data.DataColumn
        
        Private columnDate As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        Private columntblSuggestionDefinitionID As Global.System.Data.DataColumn
        
        Private columnSuggestionName As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblSolidToDo"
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
        
        Public ReadOnly Property tblSolidToDoIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSolidToDoID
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
        
        Public ReadOnly Property DocNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocNumber
            End Get
        End Property
        
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
            End Get
        End Property
        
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
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblSolidToDoRow
            Get
                Return CType(Me.Rows(index),tblSolidToDoRow)
            End Get
        End Property
        
        Public Event tblSolidToDoRowChanging As tblSolidToDoRowChangeEventHandler
        
        Public Event tblSolidToDoRowChanged As tblSolidToDoRowChangeEventHandler
        
        Public Event tblSolidToDoRowDeleting As tblSolidToDoRowChangeEventHandler
        
        Public Event tblSolidToDoRowDeleted As tblSolidToDoRowChangeEventHandler
        
        Public Overloads Sub AddtblSolidToDoRow(ByVal row As tblSolidToDoRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblSolidToDoRow(ByVal tblSolidToDoID As Integer, ByVal MNR As String, ByVal KTXT As String, ByVal DocNumber As String, ByVal _Date As Date, ByVal Status As Integer, ByVal Comment As String, ByVal tblSuggestionDefinitionID As Integer, ByVal SuggestionName As String) As tblSolidToDoRow
            Dim rowtblSolidToDoRow As tblSolidToDoRow = CType(Me.NewRow,tblSolidToDoRow)
            Dim columnValuesArray() As Object = New Object() {tblSolidToDoID, MNR, KTXT, DocNumber, _Date, Status, Comment, tblSuggestionDefinitionID, SuggestionName}
            rowtblSolidToDoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSolidToDoRow)
            Return rowtblSolidToDoRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSolidToDoDataTable = CType(MyBase.Clone,tblSolidToDoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSolidToDoDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSolidToDoID = MyBase.Columns("tblSolidToDoID")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnDocNumber = MyBase.Columns("DocNumber")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnComment = MyBase.Columns("Comment")
            Me.columntblSuggestionDefinitionID = MyBase.Columns("tblSuggestionDefinitionID")
            Me.columnSuggestionName = MyBase.Columns("SuggestionName")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSolidToDoID = New Global.System.Data.DataColumn("tblSolidToDoID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSolidToDoID)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnDocNumber = New Global.System.Data.DataColumn("DocNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocNumber)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnComment = New Global.System.Data.DataColumn("Comment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComment)
            Me.columntblSuggestionDefinitionID = New Global.System.Data.DataColumn("tblSuggestionDefinitionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSuggestionDefinitionID)
            Me.columnSuggestionName = New Global.System.Data.DataColumn("SuggestionName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuggestionName)
        End Sub
        
        Public Function NewtblSolidToDoRow() As tblSolidToDoRow
            Return CType(Me.NewRow,tblSolidToDoRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSolidToDoRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSolidToDoRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblSolidToDoRowChangedEvent) Is Nothing) Then
                RaiseEvent tblSolidToDoRowChanged(Me, New tblSolidToDoRowChangeEvent(CType(e.Row,tblSolidToDoRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblSolidToDoRowChangingEvent) Is Nothing) Then
                RaiseEvent tblSolidToDoRowChanging(Me, New tblSolidToDoRowChangeEvent(CType(e.Row,tblSolidToDoRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblSolidToDoRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblSolidToDoRowDeleted(Me, New tblSolidToDoRowChangeEvent(CType(e.Row,tblSolidToDoRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblSolidToDoRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblSolidToDoRowDeleting(Me, New tblSolidToDoRowChangeEvent(CType(e.Row,tblSolidToDoRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblSolidToDoRow(ByVal row As tblSolidToDoRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSolidToD = New dsSolidToD()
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
            attribute2.FixedValue = "tblSolidToDoDataTable"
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
    Partial Public Class tblSolidToDoRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSolidToDo As tblSolidToDoDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSolidToDo = CType(Me.Table,tblSolidToDoDataTable)
        End Sub
        
        Public Property tblSolidToDoID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.tblSolidToDoIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSolidToDoID' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.tblSolidToDoIDColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.MNRColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.KTXTColumn) = value
            End Set
        End Property
        
        Public Property DocNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.DocNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocNumber' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.DocNumberColumn) = value
            End Set
        End Property
        
        Public Property _Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.DateColumn) = value
            End Set
        End Property
        
        Public Property Status() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.StatusColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.StatusColumn) = value
            End Set
        End Property
        
        Public Property Comment() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.CommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comment' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.CommentColumn) = value
            End Set
        End Property
        
        Public Property tblSuggestionDefinitionID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.tblSuggestionDefinitionIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSuggestionDefinitionID' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.tblSuggestionDefinitionIDColumn) = value
            End Set
        End Property
        
        Public Property SuggestionName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSolidToDo.SuggestionNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SuggestionName' in table 'tblSolidToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSolidToDo.SuggestionNameColumn) = value
            End Set
        End Property
        
        Public Function IstblSolidToDoIDNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.tblSolidToDoIDColumn)
        End Function
        
        Public Sub SettblSolidToDoIDNull()
            Me(Me.tabletblSolidToDo.tblSolidToDoIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tabletblSolidToDo.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tabletblSolidToDo.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocNumberNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.DocNumberColumn)
        End Function
        
        Public Sub SetDocNumberNull()
            Me(Me.tabletblSolidToDo.DocNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDateNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.DateColumn)
        End Function
        
        Public Sub SetDateNull()
            Me(Me.tabletblSolidToDo.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.StatusColumn)
        End Function
        
        Public Sub SetStatusNull()
            Me(Me.tabletblSolidToDo.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.CommentColumn)
        End Function
        
        Public Sub SetCommentNull()
            Me(Me.tabletblSolidToDo.CommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblSuggestionDefinitionIDNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.tblSuggestionDefinitionIDColumn)
        End Function
        
        Public Sub SettblSuggestionDefinitionIDNull()
            Me(Me.tabletblSolidToDo.tblSuggestionDefinitionIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSuggestionNameNull() As Boolean
            Return Me.IsNull(Me.tabletblSolidToDo.SuggestionNameColumn)
        End Function
        
        Public Sub SetSuggestionNameNull()
            Me(Me.tabletblSolidToDo.SuggestionNameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblSolidToDoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblSolidToDoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblSolidToDoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblSolidToDoRow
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
