Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCategorySetDocument"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsCategorySetDocument
    Inherits Global.System.Data.DataSet
    
    Private tableKategorieSetDocument As KategorieSetDocumentDataTable
    
    Private tableKategorieList As KategorieListDataTable
    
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
            If (Not (ds.Tables("KategorieSetDocument")) Is Nothing) Then
                MyBase.Tables.Add(New KategorieSetDocumentDataTable(ds.Tables("KategorieSetDocument")))
            End If
            If (Not (ds.Tables("KategorieList")) Is Nothing) Then
                MyBase.Tables.Add(New KategorieListDataTable(ds.Tables("KategorieList")))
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
    Public ReadOnly Property KategorieSetDocument() As KategorieSetDocumentDataTable
        Get
            Return Me.tableKategorieSetDocument
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property KategorieList() As KategorieListDataTable
        Get
            Return Me.tableKategorieList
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
        Dim cln As dsCategorySetDocument = CType(MyBase.Clone,dsCategorySetDocument)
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
            If (Not (ds.Tables("KategorieSetDocument")) Is Nothing) Then
                MyBase.Tables.Add(New KategorieSetDocumentDataTable(ds.Tables("KategorieSetDocument")))
            End If
            If (Not (ds.Tables("KategorieList")) Is Nothing) Then
                MyBase.Tables.Add(New KategorieListDataTable(ds.Tables("KategorieList")))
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
        Me.tableKategorieSetDocument = CType(MyBase.Tables("KategorieSetDocument"),KategorieSetDocumentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableKategorieSetDocument) Is Nothing) Then
                Me.tableKategorieSetDocument.InitVars
            End If
        End If
        Me.tableKategorieList = CType(MyBase.Tables("KategorieList"),KategorieListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableKategorieList) Is Nothing) Then
                Me.tableKategorieList.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsCategorySetDocument"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCategorySetDocument.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableKategorieSetDocument = New KategorieSetDocumentDataTable()
        MyBase.Tables.Add(Me.tableKategorieSetDocument)
        Me.tableKategorieList = New KategorieListDataTable()
        MyBase.Tables.Add(Me.tableKategorieList)
    End Sub
    
    Private Function ShouldSerializeKategorieSetDocument() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeKategorieList() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsCategorySetDocument = New dsCategorySetDocument()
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
    
    Public Delegate Sub KategorieSetDocumentRowChangeEventHandler(ByVal sender As Object, ByVal e As KategorieSetDocumentRowChangeEvent)
    
    Public Delegate Sub KategorieListRowChangeEventHandler(ByVal sender As Object, ByVal e As KategorieListRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class KategorieSetDocumentDataTable
        Inherits Global.System.Data.TypedTableBase(Of KategorieSetDocumentRow)
        
        Private columntblKategorieSetDocumentID As Global.System.Data.DataColumn
        
        Private columnKategorieSet As Global.System.Data.DataColumn
        
        Private columnDocument As Global.System.Data.DataColumn
        
        Private columnDocumentName As Global.System.Data.DataColumn
        
        Private columnCommentName As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnX As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Private columnPreviewThumb As Global.System.Data.DataColumn
        
        Private columnStaticAnimation As Global.System.Data.DataColumn
        
        Private columnIK As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnDescription3Name As Global.System.Data.DataColumn
        
        Private columnDocument2Name As Global.System.Data.DataColumn
        
        Private columnToolDirection As Global.System.Data.DataColumn
        
        Private columntblDocumentID As Global.System.Data.DataColumn
        
        Private columnDirectionOfRotation As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "KategorieSetDocument"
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
        
        Public ReadOnly Property tblKategorieSetDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblKategorieSetDocumentID
            End Get
        End Property
        
        Public ReadOnly Property KategorieSetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKategorieSet
            End Get
        End Property
        
        Public ReadOnly Property DocumentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocument
            End Get
        End Property
        
        Public ReadOnly Property DocumentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentName
            End Get
        End Property
        
        Public ReadOnly Property CommentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommentName
            End Get
        End Property
        
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        Public ReadOnly Property XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX
            End Get
        End Property
        
        Public ReadOnly Property KTXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKTXT
            End Get
        End Property
        
        Public ReadOnly Property PreviewThumbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviewThumb
            End Get
        End Property
        
        Public ReadOnly Property StaticAnimationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStaticAnimation
            End Get
        End Property
        
        Public ReadOnly Property IKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIK
            End Get
        End Property
        
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        Public ReadOnly Property Description3NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription3Name
            End Get
        End Property
        
        Public ReadOnly Property Document2NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocument2Name
            End Get
        End Property
        
        Public ReadOnly Property ToolDirectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToolDirection
            End Get
        End Property
        
        Public ReadOnly Property tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property DirectionOfRotationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDirectionOfRotation
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As KategorieSetDocumentRow
            Get
                Return CType(Me.Rows(index),KategorieSetDocumentRow)
            End Get
        End Property
        
        Public Event KategorieSetDocumentRowChanging As KategorieSetDocumentRowChangeEventHandler
        
        Public Event KategorieSetDocumentRowChanged As KategorieSetDocumentRowChangeEventHandler
        
        Public Event KategorieSetDocumentRowDeleting As KategorieSetDocumentRowChangeEventHandler
        
        Public Event KategorieSetDocumentRowDeleted As KategorieSetDocumentRowChangeEventHandler
        
        Public Overloads Sub AddKategorieSetDocumentRow(ByVal row As KategorieSetDocumentRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddKategorieSetDocumentRow(ByVal tblKategorieSetDocumentID As Integer, ByVal KategorieSet As Integer, ByVal Document As Integer, ByVal DocumentName As String, ByVal CommentName As String, ByVal Category As String, ByVal X As Double, ByVal KTXT As String, ByVal PreviewThumb As String, ByVal StaticAnimation As String, ByVal IK As Boolean, ByVal MNR As String, ByVal Description3Name As String, ByVal Document2Name As String, ByVal ToolDirection As Integer, ByVal tblDocumentID As Integer, ByVal DirectionOfRotation As Integer) As KategorieSetDocumentRow
            Dim rowKategorieSetDocumentRow As KategorieSetDocumentRow = CType(Me.NewRow,KategorieSetDocumentRow)
            Dim columnValuesArray() As Object = New Object() {tblKategorieSetDocumentID, KategorieSet, Document, DocumentName, CommentName, Category, X, KTXT, PreviewThumb, StaticAnimation, IK, MNR, Description3Name, Document2Name, ToolDirection, tblDocumentID, DirectionOfRotation}
            rowKategorieSetDocumentRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowKategorieSetDocumentRow)
            Return rowKategorieSetDocumentRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As KategorieSetDocumentDataTable = CType(MyBase.Clone,KategorieSetDocumentDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New KategorieSetDocumentDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblKategorieSetDocumentID = MyBase.Columns("tblKategorieSetDocumentID")
            Me.columnKategorieSet = MyBase.Columns("KategorieSet")
            Me.columnDocument = MyBase.Columns("Document")
            Me.columnDocumentName = MyBase.Columns("DocumentName")
            Me.columnCommentName = MyBase.Columns("CommentName")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnX = MyBase.Columns("X")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnPreviewThumb = MyBase.Columns("PreviewThumb")
            Me.columnStaticAnimation = MyBase.Columns("StaticAnimation")
            Me.columnIK = MyBase.Columns("IK")
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnDescription3Name = MyBase.Columns("Description3Name")
            Me.columnDocument2Name = MyBase.Columns("Document2Name")
            Me.columnToolDirection = MyBase.Columns("ToolDirection")
            Me.columntblDocumentID = MyBase.Columns("tblDocumentID")
            Me.columnDirectionOfRotation = MyBase.Columns("DirectionOfRotation")
        End Sub
        
        Private Sub InitClass()
            Me.columntblKategorieSetDocumentID = New Global.System.Data.DataColumn("tblKategorieSetDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblKategorieSetDocumentID)
            Me.columnKategorieSet = New Global.System.Data.DataColumn("KategorieSet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorieSet)
            Me.columnDocument = New Global.System.Data.DataColumn("Document", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument)
            Me.columnDocumentName = New Global.System.Data.DataColumn("DocumentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentName)
            Me.columnCommentName = New Global.System.Data.DataColumn("CommentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommentName)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnX = New Global.System.Data.DataColumn("X", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnPreviewThumb = New Global.System.Data.DataColumn("PreviewThumb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviewThumb)
            Me.columnStaticAnimation = New Global.System.Data.DataColumn("StaticAnimation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStaticAnimation)
            Me.columnIK = New Global.System.Data.DataColumn("IK", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIK)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnDescription3Name = New Global.System.Data.DataColumn("Description3Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription3Name)
            Me.columnDocument2Name = New Global.System.Data.DataColumn("Document2Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument2Name)
            Me.columnToolDirection = New Global.System.Data.DataColumn("ToolDirection", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToolDirection)
            Me.columntblDocumentID = New Global.System.Data.DataColumn("tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDocumentID)
            Me.columnDirectionOfRotation = New Global.System.Data.DataColumn("DirectionOfRotation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirectionOfRotation)
        End Sub
        
        Public Function NewKategorieSetDocumentRow() As KategorieSetDocumentRow
            Return CType(Me.NewRow,KategorieSetDocumentRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KategorieSetDocumentRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KategorieSetDocumentRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.KategorieSetDocumentRowChangedEvent) Is Nothing) Then
                RaiseEvent KategorieSetDocumentRowChanged(Me, New KategorieSetDocumentRowChangeEvent(CType(e.Row,KategorieSetDocumentRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.KategorieSetDocumentRowChangingEvent) Is Nothing) Then
                RaiseEvent KategorieSetDocumentRowChanging(Me, New KategorieSetDocumentRowChangeEvent(CType(e.Row,KategorieSetDocumentRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.KategorieSetDocumentRowDeletedEvent) Is Nothing) Then
                RaiseEvent KategorieSetDocumentRowDeleted(Me, New KategorieSetDocumentRowChangeEvent(CType(e.Row,KategorieSetDocumentRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.KategorieSetDocumentRowDeletingEvent) Is Nothing) Then
                RaiseEvent KategorieSetDocumentRowDeleting(Me, New KategorieSetDocumentRowChangeEvent(CType(e.Row,KategorieSetDocumentRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveKategorieSetDocumentRow(ByVal row As KategorieSetDocumentRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCategorySetDocument = New dsCategorySetDocument()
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
            attribute2.FixedValue = "KategorieSetDocumentDataTable"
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
    Partial Public Class KategorieListDataTable
        Inherits Global.System.Data.TypedTableBase(Of KategorieListRow)
        
        Private columnCommentName As Global.System.Data.DataColumn
        
        Private columnDocumentName As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "KategorieList"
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
        
        Public ReadOnly Property CommentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommentName
            End Get
        End Property
        
        Public ReadOnly Property DocumentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentName
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As KategorieListRow
            Get
                Return CType(Me.Rows(index),KategorieListRow)
            End Get
        End Property
        
        Public Event KategorieListRowChanging As KategorieListRowChangeEventHandler
        
        Public Event KategorieListRowChanged As KategorieListRowChangeEventHandler
        
        Public Event KategorieListRowDeleting As KategorieListRowChangeEventHandler
        
        Public Event KategorieListRowDeleted As KategorieListRowChangeEventHandler
        
        Public Overloads Sub AddKategorieListRow(ByVal row As KategorieListRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddKategorieListRow(ByVal CommentName As String, ByVal DocumentName As String) As KategorieListRow
            Dim rowKategorieListRow As KategorieListRow = CType(Me.NewRow,KategorieListRow)
            Dim columnValuesArray() As Object = New Object() {CommentName, DocumentName}
            rowKategorieListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowKategorieListRow)
            Return rowKategorieListRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As KategorieListDataTable = CType(MyBase.Clone,KategorieListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New KategorieListDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnCommentName = MyBase.Columns("CommentName")
            Me.columnDocumentName = MyBase.Columns("DocumentName")
        End Sub
        
        Private Sub InitClass()
            Me.columnCommentName = New Global.System.Data.DataColumn("CommentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommentName)
            Me.columnDocumentName = New Global.System.Data.DataColumn("DocumentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentName)
        End Sub
        
        Public Function NewKategorieListRow() As KategorieListRow
            Return CType(Me.NewRow,KategorieListRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KategorieListRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KategorieListRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.KategorieListRowChangedEvent) Is Nothing) Then
                RaiseEvent KategorieListRowChanged(Me, New KategorieListRowChangeEvent(CType(e.Row,KategorieListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.KategorieListRowChangingEvent) Is Nothing) Then
                RaiseEvent KategorieListRowChanging(Me, New KategorieListRowChangeEvent(CType(e.Row,KategorieListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.KategorieListRowDeletedEvent) Is Nothing) Then
                RaiseEvent KategorieListRowDeleted(Me, New KategorieListRowChangeEvent(CType(e.Row,KategorieListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.KategorieListRowDeletingEvent) Is Nothing) Then
                RaiseEvent KategorieListRowDeleting(Me, New KategorieListRowChangeEvent(CType(e.Row,KategorieListRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveKategorieListRow(ByVal row As KategorieListRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCategorySetDocument = New dsCategorySetDocument()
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
            attribute2.FixedValue = "KategorieListDataTable"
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
    Partial Public Class KategorieSetDocumentRow
        Inherits Global.System.Data.DataRow
        
        Private tableKategorieSetDocument As KategorieSetDocumentDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKategorieSetDocument = CType(Me.Table,KategorieSetDocumentDataTable)
        End Sub
        
        Public Property tblKategorieSetDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.tblKategorieSetDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblKategorieSetDocumentID' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.tblKategorieSetDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property KategorieSet() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.KategorieSetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KategorieSet' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.KategorieSetColumn) = value
            End Set
        End Property
        
        Public Property Document() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.DocumentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Document' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.DocumentColumn) = value
            End Set
        End Property
        
        Public Property DocumentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.DocumentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentName' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.DocumentNameColumn) = value
            End Set
        End Property
        
        Public Property CommentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.CommentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommentName' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.CommentNameColumn) = value
            End Set
        End Property
        
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.CategoryColumn) = value
            End Set
        End Property
        
        Public Property X() As Double
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.XColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.XColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.KTXTColumn) = value
            End Set
        End Property
        
        Public Property PreviewThumb() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.PreviewThumbColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreviewThumb' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.PreviewThumbColumn) = value
            End Set
        End Property
        
        Public Property StaticAnimation() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.StaticAnimationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StaticAnimation' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.StaticAnimationColumn) = value
            End Set
        End Property
        
        Public Property IK() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.IKColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IK' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.IKColumn) = value
            End Set
        End Property
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.MNRColumn) = value
            End Set
        End Property
        
        Public Property Description3Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.Description3NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description3Name' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.Description3NameColumn) = value
            End Set
        End Property
        
        Public Property Document2Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.Document2NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Document2Name' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.Document2NameColumn) = value
            End Set
        End Property
        
        Public Property ToolDirection() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.ToolDirectionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToolDirection' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.ToolDirectionColumn) = value
            End Set
        End Property
        
        Public Property tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblDocumentID' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property DirectionOfRotation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableKategorieSetDocument.DirectionOfRotationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DirectionOfRotation' in table 'KategorieSetDocument' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieSetDocument.DirectionOfRotationColumn) = value
            End Set
        End Property
        
        Public Function IstblKategorieSetDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.tblKategorieSetDocumentIDColumn)
        End Function
        
        Public Sub SettblKategorieSetDocumentIDNull()
            Me(Me.tableKategorieSetDocument.tblKategorieSetDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieSetNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.KategorieSetColumn)
        End Function
        
        Public Sub SetKategorieSetNull()
            Me(Me.tableKategorieSetDocument.KategorieSetColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocumentNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.DocumentColumn)
        End Function
        
        Public Sub SetDocumentNull()
            Me(Me.tableKategorieSetDocument.DocumentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocumentNameNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.DocumentNameColumn)
        End Function
        
        Public Sub SetDocumentNameNull()
            Me(Me.tableKategorieSetDocument.DocumentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentNameNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.CommentNameColumn)
        End Function
        
        Public Sub SetCommentNameNull()
            Me(Me.tableKategorieSetDocument.CommentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.CategoryColumn)
        End Function
        
        Public Sub SetCategoryNull()
            Me(Me.tableKategorieSetDocument.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsXNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.XColumn)
        End Function
        
        Public Sub SetXNull()
            Me(Me.tableKategorieSetDocument.XColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableKategorieSetDocument.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPreviewThumbNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.PreviewThumbColumn)
        End Function
        
        Public Sub SetPreviewThumbNull()
            Me(Me.tableKategorieSetDocument.PreviewThumbColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStaticAnimationNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.StaticAnimationColumn)
        End Function
        
        Public Sub SetStaticAnimationNull()
            Me(Me.tableKategorieSetDocument.StaticAnimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsIKNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.IKColumn)
        End Function
        
        Public Sub SetIKNull()
            Me(Me.tableKategorieSetDocument.IKColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableKategorieSetDocument.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescription3NameNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.Description3NameColumn)
        End Function
        
        Public Sub SetDescription3NameNull()
            Me(Me.tableKategorieSetDocument.Description3NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocument2NameNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.Document2NameColumn)
        End Function
        
        Public Sub SetDocument2NameNull()
            Me(Me.tableKategorieSetDocument.Document2NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsToolDirectionNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.ToolDirectionColumn)
        End Function
        
        Public Sub SetToolDirectionNull()
            Me(Me.tableKategorieSetDocument.ToolDirectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.tblDocumentIDColumn)
        End Function
        
        Public Sub SettblDocumentIDNull()
            Me(Me.tableKategorieSetDocument.tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDirectionOfRotationNull() As Boolean
            Return Me.IsNull(Me.tableKategorieSetDocument.DirectionOfRotationColumn)
        End Function
        
        Public Sub SetDirectionOfRotationNull()
            Me(Me.tableKategorieSetDocument.DirectionOfRotationColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class KategorieListRow
        Inherits Global.System.Data.DataRow
        
        Private tableKategorieList As KategorieListDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKategorieList = CType(Me.Table,KategorieListDataTable)
        End Sub
        
        Public Property CommentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieList.CommentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommentName' in table 'KategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieList.CommentNameColumn) = value
            End Set
        End Property
        
        Public Property DocumentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableKategorieList.DocumentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentName' in table 'KategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKategorieList.DocumentNameColumn) = value
            End Set
        End Property
        
        Public Function IsCommentNameNull() As Boolean
            Return Me.IsNull(Me.tableKategorieList.CommentNameColumn)
        End Function
        
        Public Sub SetCommentNameNull()
            Me(Me.tableKategorieList.CommentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocumentNameNull() As Boolean
            Return Me.IsNull(Me.tableKategorieList.DocumentNameColumn)
        End Function
        
        Public Sub SetDocumentNameNull()
            Me(Me.tableKategorieList.DocumentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class KategorieSetDocumentRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As KategorieSetDocumentRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As KategorieSetDocumentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As KategorieSetDocumentRow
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
    Public Class KategorieListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As KategorieListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As KategorieListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As KategorieListRow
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
