Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsDrawingToD"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsDrawingToD
    Inherits Global.System.Data.DataSet
    
    Private tabletblDrawingToDo As tblDrawingToDoDataTable
    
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
            If (Not (ds.Tables("tblDrawingToDo")) Is Nothing) Then
                MyBase.Tables.Add(New tblDrawingToDoDataTable(ds.Tables("tblDrawingToDo")))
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
    Public ReadOnly Property tblDrawingToDo() As tblDrawingToDoDataTable
        Get
            Return Me.tabletblDrawingToDo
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
        Dim cln As dsDrawingToD = CType(MyBase.Clone,dsDrawingToD)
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
            If (Not (ds.Tables("tblDrawingToDo")) Is Nothing) Then
                MyBase.Tables.Add(New tblDrawingToDoDataTable(ds.Tables("tblDrawingToDo")))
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
        Me.tabletblDrawingToDo = CType(MyBase.Tables("tblDrawingToDo"),tblDrawingToDoDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblDrawingToDo) Is Nothing) Then
                Me.tabletblDrawingToDo.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsDrawingToD"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsDrawingToD.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblDrawingToDo = New tblDrawingToDoDataTable()
        MyBase.Tables.Add(Me.tabletblDrawingToDo)
    End Sub
    
    Private Function ShouldSerializetblDrawingToDo() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsDrawingToD = New dsDrawingToD()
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
    
    Public Delegate Sub tblDrawingToDoRowChangeEventHandler(ByVal sender As Object, ByVal e As tblDrawingToDoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblDrawingToDoDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblDrawingToDoRow)
        
        Private columntblDrawingToDoID As Global.System.Data.DataColumn
        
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
            Me.TableName = "tblDrawingToDo"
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
        
        Public ReadOnly Property tblDrawingToDoIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblDrawingToDoID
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblDrawingToDoRow
            Get
                Return CType(Me.Rows(index),tblDrawingToDoRow)
            End Get
        End Property
        
        Public Event tblDrawingToDoRowChanging As tblDrawingToDoRowChangeEventHandler
        
        Public Event tblDrawingToDoRowChanged As tblDrawingToDoRowChangeEventHandler
        
        Public Event tblDrawingToDoRowDeleting As tblDrawingToDoRowChangeEventHandler
        
        Public Event tblDrawingToDoRowDeleted As tblDrawingToDoRowChangeEventHandler
        
        Public Overloads Sub AddtblDrawingToDoRow(ByVal row As tblDrawingToDoRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblDrawingToDoRow(ByVal tblDrawingToDoID As Integer, ByVal MNR As String, ByVal KTXT As String, ByVal DocNumber As String, ByVal _Date As Date, ByVal Status As Integer, ByVal Comment As String, ByVal tblSuggestionDefinitionID As Integer, ByVal SuggestionName As String) As tblDrawingToDoRow
            Dim rowtblDrawingToDoRow As tblDrawingToDoRow = CType(Me.NewRow,tblDrawingToDoRow)
            Dim columnValuesArray() As Object = New Object() {tblDrawingToDoID, MNR, KTXT, DocNumber, _Date, Status, Comment, tblSuggestionDefinitionID, SuggestionName}
            rowtblDrawingToDoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblDrawingToDoRow)
            Return rowtblDrawingToDoRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblDrawingToDoDataTable = CType(MyBase.Clone,tblDrawingToDoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblDrawingToDoDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblDrawingToDoID = MyBase.Columns("tblDrawingToDoID")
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
            Me.columntblDrawingToDoID = New Global.System.Data.DataColumn("tblDrawingToDoID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDrawingToDoID)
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
        
        Public Function NewtblDrawingToDoRow() As tblDrawingToDoRow
            Return CType(Me.NewRow,tblDrawingToDoRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblDrawingToDoRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblDrawingToDoRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblDrawingToDoRowChangedEvent) Is Nothing) Then
                RaiseEvent tblDrawingToDoRowChanged(Me, New tblDrawingToDoRowChangeEvent(CType(e.Row,tblDrawingToDoRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblDrawingToDoRowChangingEvent) Is Nothing) Then
                RaiseEvent tblDrawingToDoRowChanging(Me, New tblDrawingToDoRowChangeEvent(CType(e.Row,tblDrawingToDoRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblDrawingToDoRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblDrawingToDoRowDeleted(Me, New tblDrawingToDoRowChangeEvent(CType(e.Row,tblDrawingToDoRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblDrawingToDoRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblDrawingToDoRowDeleting(Me, New tblDrawingToDoRowChangeEvent(CType(e.Row,tblDrawingToDoRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblDrawingToDoRow(ByVal row As tblDrawingToDoRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsDrawingToD = New dsDrawingToD()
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
            attribute2.FixedValue = "tblDrawingToDoDataTable"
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
    Partial Public Class tblDrawingToDoRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblDrawingToDo As tblDrawingToDoDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblDrawingToDo = CType(Me.Table,tblDrawingToDoDataTable)
        End Sub
        
        Public Property tblDrawingToDoID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.tblDrawingToDoIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblDrawingToDoID' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.tblDrawingToDoIDColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.MNRColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.KTXTColumn) = value
            End Set
        End Property
        
        Public Property DocNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.DocNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocNumber' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.DocNumberColumn) = value
            End Set
        End Property
        
        Public Property _Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.DateColumn) = value
            End Set
        End Property
        
        Public Property Status() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.StatusColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.StatusColumn) = value
            End Set
        End Property
        
        Public Property Comment() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.CommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comment' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.CommentColumn) = value
            End Set
        End Property
        
        Public Property tblSuggestionDefinitionID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.tblSuggestionDefinitionIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSuggestionDefinitionID' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.tblSuggestionDefinitionIDColumn) = value
            End Set
        End Property
        
        Public Property SuggestionName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblDrawingToDo.SuggestionNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SuggestionName' in table 'tblDrawingToDo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDrawingToDo.SuggestionNameColumn) = value
            End Set
        End Property
        
        Public Function IstblDrawingToDoIDNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.tblDrawingToDoIDColumn)
        End Function
        
        Public Sub SettblDrawingToDoIDNull()
            Me(Me.tabletblDrawingToDo.tblDrawingToDoIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tabletblDrawingToDo.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tabletblDrawingToDo.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocNumberNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.DocNumberColumn)
        End Function
        
        Public Sub SetDocNumberNull()
            Me(Me.tabletblDrawingToDo.DocNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDateNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.DateColumn)
        End Function
        
        Public Sub SetDateNull()
            Me(Me.tabletblDrawingToDo.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.StatusColumn)
        End Function
        
        Public Sub SetStatusNull()
            Me(Me.tabletblDrawingToDo.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.CommentColumn)
        End Function
        
        Public Sub SetCommentNull()
            Me(Me.tabletblDrawingToDo.CommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblSuggestionDefinitionIDNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.tblSuggestionDefinitionIDColumn)
        End Function
        
        Public Sub SettblSuggestionDefinitionIDNull()
            Me(Me.tabletblDrawingToDo.tblSuggestionDefinitionIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSuggestionNameNull() As Boolean
            Return Me.IsNull(Me.tabletblDrawingToDo.SuggestionNameColumn)
        End Function
        
        Public Sub SetSuggestionNameNull()
            Me(Me.tabletblDrawingToDo.SuggestionNameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblDrawingToDoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblDrawingToDoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblDrawingToDoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblDrawingToDoRow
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
