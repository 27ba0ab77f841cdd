Option Strict Off
Option Explicit On

Namespace ToolCatalogS3
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPropertyCatalog"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsPropertyCatalog
    
    Private tablePCS3Step1 As PCS3Step1DataTable
    
    Private tablePCS3Step2 As PCS3Step2DataTable
    
    Private tablePCS3Step3 As PCS3Step3DataTable
    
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
            If (Not (ds.Tables("PCS3Step1")) Is Nothing) Then
                MyBase.Tables.Add(New PCS3Step1DataTable(ds.Tables("PCS3Step1")))
            End If
            If (Not (ds.Tables("PCS3Step2")) Is Nothing) Then
                MyBase.Tables.Add(New PCS3Step2DataTable(ds.Tables("PCS3Step2")))
            End If
            If (Not (ds.Tables("PCS3Step3")) Is Nothing) Then
                MyBase.Tables.Add(New PCS3Step3DataTable(ds.Tables("PCS3Step3")))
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
    Public ReadOnly Property PCS3Step1() As PCS3Step1DataTable
        Get
            Return Me.tablePCS3Step1
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PCS3Step2() As PCS3Step2DataTable
        Get
            Return Me.tablePCS3Step2
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PCS3Step3() As PCS3Step3DataTable
        Get
            Return Me.tablePCS3Step3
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
        Dim cln As dsPropertyCatalog = CType(MyBase.Clone,dsPropertyCatalog)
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
            If (Not (ds.Tables("PCS3Step1")) Is Nothing) Then
                MyBase.Tables.Add(New PCS3Step1DataTable(ds.Tables("PCS3Step1")))
            End If
            If (Not (ds.Tables("PCS3Step2")) Is Nothing) Then
                MyBase.Tables.Add(New PCS3Step2DataTable(ds.Tables("PCS3Step2")))
            End If
            If (Not (ds.Tables("PCS3Step3")) Is Nothing) Then
                MyBase.Tables.Add(New PCS3Step3DataTable(ds.Tables("PCS3Step3")))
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
        Me.tablePCS3Step1 = CType(MyBase.Tables("PCS3Step1"),PCS3Step1DataTable)
        If (initTable = true) Then
            If (Not (Me.tablePCS3Step1) Is Nothing) Then
                Me.tablePCS3Step1.InitVars
            End If
        End If
        Me.tablePCS3Step2 = CType(MyBase.Tables("PCS3Step2"),PCS3Step2DataTable)
        If (initTable = true) Then
            If (Not (Me.tablePCS3Step2) Is Nothing) Then
                Me.tablePCS3Step2.InitVars
            End If
        End If
        Me.tablePCS3Step3 = CType(MyBase.Tables("PCS3Step3"),PCS3Step3DataTable)
        If (initTable = true) Then
            If (Not (Me.tablePCS3Step3) Is Nothing) Then
                Me.tablePCS3Step3.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsPropertyCatalog"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsPropertyCatalog.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePCS3Step1 = New PCS3Step1DataTable()
        MyBase.Tables.Add(Me.tablePCS3Step1)
        Me.tablePCS3Step2 = New PCS3Step2DataTable()
        MyBase.Tables.Add(Me.tablePCS3Step2)
        Me.tablePCS3Step3 = New PCS3Step3DataTable()
        MyBase.Tables.Add(Me.tablePCS3Step3)
    End Sub
    
    Private Function ShouldSerializePCS3Step1() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePCS3Step2() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePCS3Step3() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsPropertyCatalog = New dsPropertyCatalog()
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
    
    Public Delegate Sub PCS3Step1RowChangeEventHandler(ByVal sender As Object, ByVal e As PCS3Step1RowChangeEvent)
    
    Public Delegate Sub PCS3Step2RowChangeEventHandler(ByVal sender As Object, ByVal e As PCS3Step2RowChangeEvent)
    
    Public Delegate Sub PCS3Step3RowChangeEventHandler(ByVal sender As Object, ByVal e As PCS3Step3RowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PCS3Step1DataTable
        Inherits Global.System.Data.TypedTableBase(Of PCS3Step1Row)
        
        Private columntblPCS3Step1ID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieTranslationID As Global.System.Data.DataColumn
        
        Private columnPicture As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnSchemaType As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "PCS3Step1"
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
        
        Public ReadOnly Property tblPCS3Step1IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblPCS3Step1ID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property fk_tblKategorieTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieTranslationID
            End Get
        End Property
        
        Public ReadOnly Property PictureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture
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
        
        Public ReadOnly Property SchemaTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSchemaType
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As PCS3Step1Row
            Get
                Return CType(Me.Rows(index),PCS3Step1Row)
            End Get
        End Property
        
        Public Event PCS3Step1RowChanging As PCS3Step1RowChangeEventHandler
        
        Public Event PCS3Step1RowChanged As PCS3Step1RowChangeEventHandler
        
        Public Event PCS3Step1RowDeleting As PCS3Step1RowChangeEventHandler
        
        Public Event PCS3Step1RowDeleted As PCS3Step1RowChangeEventHandler
        
        Public Overloads Sub AddPCS3Step1Row(ByVal row As PCS3Step1Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddPCS3Step1Row(ByVal tblPCS3Step1ID As Integer, ByVal Name As String, ByVal fk_tblKategorieTranslationID As Integer, ByVal Picture() As Byte, ByVal Created As Date, ByVal Modified As Date, ByVal SchemaType As Integer) As PCS3Step1Row
            Dim rowPCS3Step1Row As PCS3Step1Row = CType(Me.NewRow,PCS3Step1Row)
            Dim columnValuesArray() As Object = New Object() {tblPCS3Step1ID, Name, fk_tblKategorieTranslationID, Picture, Created, Modified, SchemaType}
            rowPCS3Step1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowPCS3Step1Row)
            Return rowPCS3Step1Row
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PCS3Step1DataTable = CType(MyBase.Clone,PCS3Step1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PCS3Step1DataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblPCS3Step1ID = MyBase.Columns("tblPCS3Step1ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnfk_tblKategorieTranslationID = MyBase.Columns("fk_tblKategorieTranslationID")
            Me.columnPicture = MyBase.Columns("Picture")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnSchemaType = MyBase.Columns("SchemaType")
        End Sub
        
        Private Sub InitClass()
            Me.columntblPCS3Step1ID = New Global.System.Data.DataColumn("tblPCS3Step1ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblPCS3Step1ID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnfk_tblKategorieTranslationID = New Global.System.Data.DataColumn("fk_tblKategorieTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieTranslationID)
            Me.columnPicture = New Global.System.Data.DataColumn("Picture", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnSchemaType = New Global.System.Data.DataColumn("SchemaType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSchemaType)
        End Sub
        
        Public Function NewPCS3Step1Row() As PCS3Step1Row
            Return CType(Me.NewRow,PCS3Step1Row)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PCS3Step1Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PCS3Step1Row)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PCS3Step1RowChangedEvent) Is Nothing) Then
                RaiseEvent PCS3Step1RowChanged(Me, New PCS3Step1RowChangeEvent(CType(e.Row,PCS3Step1Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PCS3Step1RowChangingEvent) Is Nothing) Then
                RaiseEvent PCS3Step1RowChanging(Me, New PCS3Step1RowChangeEvent(CType(e.Row,PCS3Step1Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PCS3Step1RowDeletedEvent) Is Nothing) Then
                RaiseEvent PCS3Step1RowDeleted(Me, New PCS3Step1RowChangeEvent(CType(e.Row,PCS3Step1Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PCS3Step1RowDeletingEvent) Is Nothing) Then
                RaiseEvent PCS3Step1RowDeleting(Me, New PCS3Step1RowChangeEvent(CType(e.Row,PCS3Step1Row), e.Action))
            End If
        End Sub
        
        Public Sub RemovePCS3Step1Row(ByVal row As PCS3Step1Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPropertyCatalog = New dsPropertyCatalog()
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
            attribute2.FixedValue = "PCS3Step1DataTable"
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
    Partial Public Class PCS3Step2DataTable
        Inherits Global.System.Data.TypedTableBase(Of PCS3Step2Row)
        
        Private columntblPCS3Step2ID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnVorschritt As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieTranslationID As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnPicture As Global.System.Data.DataColumn
        
        Private columnfk_tblDimensioningID As Global.System.Data.DataColumn
        
        Private columnfk_tblPCS3Step1ID As Global.System.Data.DataColumn
        
        Private columnParamsName As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "PCS3Step2"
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
        
        Public ReadOnly Property tblPCS3Step2IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblPCS3Step2ID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property VorschrittColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVorschritt
            End Get
        End Property
        
        Public ReadOnly Property fk_tblKategorieTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieTranslationID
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
        
        Public ReadOnly Property PictureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDimensioningID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblPCS3Step1IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblPCS3Step1ID
            End Get
        End Property
        
        Public ReadOnly Property ParamsNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParamsName
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As PCS3Step2Row
            Get
                Return CType(Me.Rows(index),PCS3Step2Row)
            End Get
        End Property
        
        Public Event PCS3Step2RowChanging As PCS3Step2RowChangeEventHandler
        
        Public Event PCS3Step2RowChanged As PCS3Step2RowChangeEventHandler
        
        Public Event PCS3Step2RowDeleting As PCS3Step2RowChangeEventHandler
        
        Public Event PCS3Step2RowDeleted As PCS3Step2RowChangeEventHandler
        
        Public Overloads Sub AddPCS3Step2Row(ByVal row As PCS3Step2Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddPCS3Step2Row(ByVal tblPCS3Step2ID As Integer, ByVal Name As String, ByVal Vorschritt As String, ByVal fk_tblKategorieTranslationID As Integer, ByVal Created As Date, ByVal Modified As Date, ByVal Picture() As Byte, ByVal fk_tblDimensioningID As Integer, ByVal fk_tblPCS3Step1ID As Integer, ByVal ParamsName As String) As PCS3Step2Row
            Dim rowPCS3Step2Row As PCS3Step2Row = CType(Me.NewRow,PCS3Step2Row)
            Dim columnValuesArray() As Object = New Object() {tblPCS3Step2ID, Name, Vorschritt, fk_tblKategorieTranslationID, Created, Modified, Picture, fk_tblDimensioningID, fk_tblPCS3Step1ID, ParamsName}
            rowPCS3Step2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowPCS3Step2Row)
            Return rowPCS3Step2Row
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PCS3Step2DataTable = CType(MyBase.Clone,PCS3Step2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PCS3Step2DataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblPCS3Step2ID = MyBase.Columns("tblPCS3Step2ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnVorschritt = MyBase.Columns("Vorschritt")
            Me.columnfk_tblKategorieTranslationID = MyBase.Columns("fk_tblKategorieTranslationID")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnPicture = MyBase.Columns("Picture")
            Me.columnfk_tblDimensioningID = MyBase.Columns("fk_tblDimensioningID")
            Me.columnfk_tblPCS3Step1ID = MyBase.Columns("fk_tblPCS3Step1ID")
            Me.columnParamsName = MyBase.Columns("ParamsName")
        End Sub
        
        Private Sub InitClass()
            Me.columntblPCS3Step2ID = New Global.System.Data.DataColumn("tblPCS3Step2ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblPCS3Step2ID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnVorschritt = New Global.System.Data.DataColumn("Vorschritt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVorschritt)
            Me.columnfk_tblKategorieTranslationID = New Global.System.Data.DataColumn("fk_tblKategorieTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieTranslationID)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnPicture = New Global.System.Data.DataColumn("Picture", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture)
            Me.columnfk_tblDimensioningID = New Global.System.Data.DataColumn("fk_tblDimensioningID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDimensioningID)
            Me.columnfk_tblPCS3Step1ID = New Global.System.Data.DataColumn("fk_tblPCS3Step1ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblPCS3Step1ID)
            Me.columnParamsName = New Global.System.Data.DataColumn("ParamsName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParamsName)
        End Sub
        
        Public Function NewPCS3Step2Row() As PCS3Step2Row
            Return CType(Me.NewRow,PCS3Step2Row)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PCS3Step2Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PCS3Step2Row)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PCS3Step2RowChangedEvent) Is Nothing) Then
                RaiseEvent PCS3Step2RowChanged(Me, New PCS3Step2RowChangeEvent(CType(e.Row,PCS3Step2Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PCS3Step2RowChangingEvent) Is Nothing) Then
                RaiseEvent PCS3Step2RowChanging(Me, New PCS3Step2RowChangeEvent(CType(e.Row,PCS3Step2Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PCS3Step2RowDeletedEvent) Is Nothing) Then
                RaiseEvent PCS3Step2RowDeleted(Me, New PCS3Step2RowChangeEvent(CType(e.Row,PCS3Step2Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PCS3Step2RowDeletingEvent) Is Nothing) Then
                RaiseEvent PCS3Step2RowDeleting(Me, New PCS3Step2RowChangeEvent(CType(e.Row,PCS3Step2Row), e.Action))
            End If
        End Sub
        
        Public Sub RemovePCS3Step2Row(ByVal row As PCS3Step2Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPropertyCatalog = New dsPropertyCatalog()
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
            attribute2.FixedValue = "PCS3Step2DataTable"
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
    Partial Public Class PCS3Step3DataTable
        
        Private columntblPCS3Step3ID As Global.System.Data.DataColumn
        
        Private columnfk_tblPCS3Step2ID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnName1 As Global.System.Data.DataColumn
        
        Private columnName2 As Global.System.Data.DataColumn
        
        Private columnName3 As Global.System.Data.DataColumn
        
        Private columnName4 As Global.System.Data.DataColumn
        
        Private columnPicture As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreatedHost As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Private columnModifiedHost As Global.System.Data.DataColumn
        
        Private columnSTS1 As Global.System.Data.DataColumn
        
        Private columnSTS1Text As Global.System.Data.DataColumn
        
        Private columnSTS2 As Global.System.Data.DataColumn
        
        Private columnSTS2Text As Global.System.Data.DataColumn
        
        Private columnSTS3 As Global.System.Data.DataColumn
        
        Private columnSTS3Text As Global.System.Data.DataColumn
        
        Private columnSTS4 As Global.System.Data.DataColumn
        
        Private columnSTS4Text As Global.System.Data.DataColumn
        
        Private columnSTS5 As Global.System.Data.DataColumn
        
        Private columnSTS5Text As Global.System.Data.DataColumn
        
        Private columnSTS6 As Global.System.Data.DataColumn
        
        Private columnSTS6Text As Global.System.Data.DataColumn
        
        Private columnSTS7 As Global.System.Data.DataColumn
        
        Private columnSTS7Text As Global.System.Data.DataColumn
        
        Private columnSTS8 As Global.System.Data.DataColumn
        
        Private columnSTS8Text As Global.System.Data.DataColumn
        
        Private columnSTS9 As Global.System.Data.DataColumn
        
        Private columnSTS9Text As Global.System.Data.DataColumn
        
        Private columnSTS10 As Global.System.Data.DataColumn
        
        Private columnSTS10Text As Global.System.Data.DataColumn
        
        Private columnSTS11 As Global.System.Data.DataColumn
        
        Private columnSTS11Text As Global.System.Data.DataColumn
        
        Private columnSTS12 As Global.System.Data.DataColumn
        
        Private columnSTS12Text As Global.System.Data.DataColumn
        
        Private columnSTS13 As Global.System.Data.DataColumn
        
        Private columnSTS13Text As Global.System.Data.DataColumn
        
        Private columnSTS14 As Global.System.Data.DataColumn
        
        Private columnSTS14Text As Global.System.Data.DataColumn
        
        Private columnSTS15 As Global.System.Data.DataColumn
        
        Private columnSTS15Text As Global.System.Data.DataColumn
        
        Private columnSTS16 As Global.System.Data.DataColumn
        
        Private columnSTS16Text As Global.System.Data.DataColumn
        
        Private columnfk_tblDimensioningID As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "PCS3Step3"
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
        
        Public ReadOnly Property tblPCS3Step3IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblPCS3Step3ID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblPCS3Step2IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblPCS3Step2ID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property Name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnName1
            End Get
        End Property
        
        Public ReadOnly Property Name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnName2
            End Get
        End Property
        
        Public ReadOnly Property Name3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnName3
            End Get
        End Property
        
        Public ReadOnly Property Name4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnName4
            End Get
        End Property
        
        Public ReadOnly Property PictureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture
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
        
        Public ReadOnly Property CreatedHostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedHost
            End Get
        End Property
        
        Public ReadOnly Property ModifiedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedBy
            End Get
        End Property
        
        Public ReadOnly Property ModifiedHostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedHost
            End Get
        End Property
        
        Public ReadOnly Property STS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1
            End Get
        End Property
        
        Public ReadOnly Property STS1TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1Text
            End Get
        End Property
        
        Public ReadOnly Property STS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2
            End Get
        End Property
        
        Public ReadOnly Property STS2TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2Text
            End Get
        End Property
        
        Public ReadOnly Property STS3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3
            End Get
        End Property
        
        Public ReadOnly Property STS3TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3Text
            End Get
        End Property
        
        Public ReadOnly Property STS4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4
            End Get
        End Property
        
        Public ReadOnly Property STS4TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4Text
            End Get
        End Property
        
        Public ReadOnly Property STS5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5
            End Get
        End Property
        
        Public ReadOnly Property STS5TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5Text
            End Get
        End Property
        
        Public ReadOnly Property STS6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6
            End Get
        End Property
        
        Public ReadOnly Property STS6TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6Text
            End Get
        End Property
        
        Public ReadOnly Property STS7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7
            End Get
        End Property
        
        Public ReadOnly Property STS7TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7Text
            End Get
        End Property
        
        Public ReadOnly Property STS8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8
            End Get
        End Property
        
        Public ReadOnly Property STS8TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8Text
            End Get
        End Property
        
        Public ReadOnly Property STS9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9
            End Get
        End Property
        
        Public ReadOnly Property STS9TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS9Text
            End Get
        End Property
        
        Public ReadOnly Property STS10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10
            End Get
        End Property
        
        Public ReadOnly Property STS10TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS10Text
            End Get
        End Property
        
        Public ReadOnly Property STS11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11
            End Get
        End Property
        
        Public ReadOnly Property STS11TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS11Text
            End Get
        End Property
        
        Public ReadOnly Property STS12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12
            End Get
        End Property
        
        Public ReadOnly Property STS12TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS12Text
            End Get
        End Property
        
        Public ReadOnly Property STS13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13
            End Get
        End Property
        
        Public ReadOnly Property STS13TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS13Text
            End Get
        End Property
        
        Public ReadOnly Property STS14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14
            End Get
        End Property
        
        Public ReadOnly Property STS14TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS14Text
            End Get
        End Property
        
        Public ReadOnly Property STS15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15
            End Get
        End Property
        
        Public ReadOnly Property STS15TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS15Text
            End Get
        End Property
        
        Public ReadOnly Property STS16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16
            End Get
        End Property
        
        Public ReadOnly Property STS16TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS16Text
            End Get
        End Property
        
        Public ReadOnly Property fk_tblDimensioningIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblDimensioningID
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As PCS3Step3Row
            Get
                Return CType(Me.Rows(index),PCS3Step3Row)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PCS3Step1Row
        
        Public Property fk_tblKategorieTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step1.fk_tblKategorieTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieTranslationID' in table 'PCS3Step1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step1.fk_tblKategorieTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property Picture() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step1.PictureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture' in table 'PCS3Step1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step1.PictureColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step1.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'PCS3Step1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step1.CreatedColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step1.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'PCS3Step1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step1.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property SchemaType() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step1.SchemaTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SchemaType' in table 'PCS3Step1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step1.SchemaTypeColumn) = value
            End Set
        End Property
        
        Public Function IstblPCS3Step1IDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step1.tblPCS3Step1IDColumn)
        End Function
        
        Public Sub SettblPCS3Step1IDNull()
            Me(Me.tablePCS3Step1.tblPCS3Step1IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step1.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tablePCS3Step1.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step1.fk_tblKategorieTranslationIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieTranslationIDNull()
            Me(Me.tablePCS3Step1.fk_tblKategorieTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPictureNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step1.PictureColumn)
        End Function
        
        Public Sub SetPictureNull()
            Me(Me.tablePCS3Step1.PictureColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step1.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tablePCS3Step1.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step1.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tablePCS3Step1.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSchemaTypeNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step1.SchemaTypeColumn)
        End Function
        
        Public Sub SetSchemaTypeNull()
            Me(Me.tablePCS3Step1.SchemaTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PCS3Step2Row
        Inherits Global.System.Data.DataRow
        
        Private tablePCS3Step2 As PCS3Step2DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePCS3Step2 = CType(Me.Table,PCS3Step2DataTable)
        End Sub
        
        Public Property tblPCS3Step2ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.tblPCS3Step2IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblPCS3Step2ID' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.tblPCS3Step2IDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.NameColumn) = value
            End Set
        End Property
        
        Public Property Vorschritt() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.VorschrittColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vorschritt' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.VorschrittColumn) = value
            End Set
        End Property
        
        Public Property fk_tblKategorieTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.fk_tblKategorieTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieTranslationID' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.fk_tblKategorieTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.CreatedColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property Picture() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.PictureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.PictureColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.fk_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDimensioningID' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.fk_tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblPCS3Step1ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.fk_tblPCS3Step1IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblPCS3Step1ID' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.fk_tblPCS3Step1IDColumn) = value
            End Set
        End Property
        
        Public Property ParamsName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step2.ParamsNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParamsName' in table 'PCS3Step2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step2.ParamsNameColumn) = value
            End Set
        End Property
        
        Public Function IstblPCS3Step2IDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.tblPCS3Step2IDColumn)
        End Function
        
        Public Sub SettblPCS3Step2IDNull()
            Me(Me.tablePCS3Step2.tblPCS3Step2IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tablePCS3Step2.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsVorschrittNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.VorschrittColumn)
        End Function
        
        Public Sub SetVorschrittNull()
            Me(Me.tablePCS3Step2.VorschrittColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.fk_tblKategorieTranslationIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieTranslationIDNull()
            Me(Me.tablePCS3Step2.fk_tblKategorieTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tablePCS3Step2.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tablePCS3Step2.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPictureNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.PictureColumn)
        End Function
        
        Public Sub SetPictureNull()
            Me(Me.tablePCS3Step2.PictureColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.fk_tblDimensioningIDColumn)
        End Function
        
        Public Sub Setfk_tblDimensioningIDNull()
            Me(Me.tablePCS3Step2.fk_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblPCS3Step1IDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.fk_tblPCS3Step1IDColumn)
        End Function
        
        Public Sub Setfk_tblPCS3Step1IDNull()
            Me(Me.tablePCS3Step2.fk_tblPCS3Step1IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsParamsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step2.ParamsNameColumn)
        End Function
        
        Public Sub SetParamsNameNull()
            Me(Me.tablePCS3Step2.ParamsNameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PCS3Step3Row
        Inherits Global.System.Data.DataRow
        
        Private tablePCS3Step3 As PCS3Step3DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePCS3Step3 = CType(Me.Table,PCS3Step3DataTable)
        End Sub
        
        Public Property tblPCS3Step3ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.tblPCS3Step3IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblPCS3Step3ID' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.tblPCS3Step3IDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblPCS3Step2ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.fk_tblPCS3Step2IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblPCS3Step2ID' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.fk_tblPCS3Step2IDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.NameColumn) = value
            End Set
        End Property
        
        Public Property Name1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.Name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name1' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.Name1Column) = value
            End Set
        End Property
        
        Public Property Name2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.Name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name2' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.Name2Column) = value
            End Set
        End Property
        
        Public Property Name3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.Name3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name3' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.Name3Column) = value
            End Set
        End Property
        
        Public Property Name4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.Name4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name4' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.Name4Column) = value
            End Set
        End Property
        
        Public Property Picture() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.PictureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.PictureColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.CreatedColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.ModifiedColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property CreatedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.CreatedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedHost' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.CreatedHostColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property ModifiedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.ModifiedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedHost' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.ModifiedHostColumn) = value
            End Set
        End Property
        
        Public Property STS1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS1Column) = value
            End Set
        End Property
        
        Public Property STS1Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS1TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS1TextColumn) = value
            End Set
        End Property
        
        Public Property STS2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS2Column) = value
            End Set
        End Property
        
        Public Property STS2Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS2TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS2TextColumn) = value
            End Set
        End Property
        
        Public Property STS3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS3Column) = value
            End Set
        End Property
        
        Public Property STS3Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS3TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS3TextColumn) = value
            End Set
        End Property
        
        Public Property STS4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS4Column) = value
            End Set
        End Property
        
        Public Property STS4Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS4TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS4TextColumn) = value
            End Set
        End Property
        
        Public Property STS5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS5Column) = value
            End Set
        End Property
        
        Public Property STS5Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS5TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS5TextColumn) = value
            End Set
        End Property
        
        Public Property STS6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS6Column) = value
            End Set
        End Property
        
        Public Property STS6Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS6TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS6TextColumn) = value
            End Set
        End Property
        
        Public Property STS7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS7Column) = value
            End Set
        End Property
        
        Public Property STS7Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS7TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS7TextColumn) = value
            End Set
        End Property
        
        Public Property STS8() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS8Column) = value
            End Set
        End Property
        
        Public Property STS8Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS8TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS8TextColumn) = value
            End Set
        End Property
        
        Public Property STS9() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS9Column) = value
            End Set
        End Property
        
        Public Property STS9Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS9TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS9TextColumn) = value
            End Set
        End Property
        
        Public Property STS10() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS10Column) = value
            End Set
        End Property
        
        Public Property STS10Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS10TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS10TextColumn) = value
            End Set
        End Property
        
        Public Property STS11() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS11Column) = value
            End Set
        End Property
        
        Public Property STS11Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS11TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS11TextColumn) = value
            End Set
        End Property
        
        Public Property STS12() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS12Column) = value
            End Set
        End Property
        
        Public Property STS12Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS12TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS12TextColumn) = value
            End Set
        End Property
        
        Public Property STS13() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS13Column) = value
            End Set
        End Property
        
        Public Property STS13Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS13TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS13TextColumn) = value
            End Set
        End Property
        
        Public Property STS14() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS14Column) = value
            End Set
        End Property
        
        Public Property STS14Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS14TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS14TextColumn) = value
            End Set
        End Property
        
        Public Property STS15() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS15Column) = value
            End Set
        End Property
        
        Public Property STS15Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS15TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS15TextColumn) = value
            End Set
        End Property
        
        Public Property STS16() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS16Column) = value
            End Set
        End Property
        
        Public Property STS16Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.STS16TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16Text' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.STS16TextColumn) = value
            End Set
        End Property
        
        Public Property fk_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCS3Step3.fk_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblDimensioningID' in table 'PCS3Step3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCS3Step3.fk_tblDimensioningIDColumn) = value
            End Set
        End Property
        
        Public Function IstblPCS3Step3IDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.tblPCS3Step3IDColumn)
        End Function
        
        Public Sub SettblPCS3Step3IDNull()
            Me(Me.tablePCS3Step3.tblPCS3Step3IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblPCS3Step2IDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.fk_tblPCS3Step2IDColumn)
        End Function
        
        Public Sub Setfk_tblPCS3Step2IDNull()
            Me(Me.tablePCS3Step3.fk_tblPCS3Step2IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tablePCS3Step3.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsName1Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.Name1Column)
        End Function
        
        Public Sub SetName1Null()
            Me(Me.tablePCS3Step3.Name1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsName2Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.Name2Column)
        End Function
        
        Public Sub SetName2Null()
            Me(Me.tablePCS3Step3.Name2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsName3Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.Name3Column)
        End Function
        
        Public Sub SetName3Null()
            Me(Me.tablePCS3Step3.Name3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsName4Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.Name4Column)
        End Function
        
        Public Sub SetName4Null()
            Me(Me.tablePCS3Step3.Name4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPictureNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.PictureColumn)
        End Function
        
        Public Sub SetPictureNull()
            Me(Me.tablePCS3Step3.PictureColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tablePCS3Step3.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tablePCS3Step3.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tablePCS3Step3.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedHostNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.CreatedHostColumn)
        End Function
        
        Public Sub SetCreatedHostNull()
            Me(Me.tablePCS3Step3.CreatedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tablePCS3Step3.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedHostNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.ModifiedHostColumn)
        End Function
        
        Public Sub SetModifiedHostNull()
            Me(Me.tablePCS3Step3.ModifiedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS1Column)
        End Function
        
        Public Sub SetSTS1Null()
            Me(Me.tablePCS3Step3.STS1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS1TextColumn)
        End Function
        
        Public Sub SetSTS1TextNull()
            Me(Me.tablePCS3Step3.STS1TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS2Column)
        End Function
        
        Public Sub SetSTS2Null()
            Me(Me.tablePCS3Step3.STS2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS2TextColumn)
        End Function
        
        Public Sub SetSTS2TextNull()
            Me(Me.tablePCS3Step3.STS2TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS3Column)
        End Function
        
        Public Sub SetSTS3Null()
            Me(Me.tablePCS3Step3.STS3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS3TextColumn)
        End Function
        
        Public Sub SetSTS3TextNull()
            Me(Me.tablePCS3Step3.STS3TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS4Column)
        End Function
        
        Public Sub SetSTS4Null()
            Me(Me.tablePCS3Step3.STS4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS4TextColumn)
        End Function
        
        Public Sub SetSTS4TextNull()
            Me(Me.tablePCS3Step3.STS4TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS5Column)
        End Function
        
        Public Sub SetSTS5Null()
            Me(Me.tablePCS3Step3.STS5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS5TextColumn)
        End Function
        
        Public Sub SetSTS5TextNull()
            Me(Me.tablePCS3Step3.STS5TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS6Column)
        End Function
        
        Public Sub SetSTS6Null()
            Me(Me.tablePCS3Step3.STS6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS6TextColumn)
        End Function
        
        Public Sub SetSTS6TextNull()
            Me(Me.tablePCS3Step3.STS6TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS7Column)
        End Function
        
        Public Sub SetSTS7Null()
            Me(Me.tablePCS3Step3.STS7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS7TextColumn)
        End Function
        
        Public Sub SetSTS7TextNull()
            Me(Me.tablePCS3Step3.STS7TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS8Column)
        End Function
        
        Public Sub SetSTS8Null()
            Me(Me.tablePCS3Step3.STS8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS8TextColumn)
        End Function
        
        Public Sub SetSTS8TextNull()
            Me(Me.tablePCS3Step3.STS8TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS9Column)
        End Function
        
        Public Sub SetSTS9Null()
            Me(Me.tablePCS3Step3.STS9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS9TextColumn)
        End Function
        
        Public Sub SetSTS9TextNull()
            Me(Me.tablePCS3Step3.STS9TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS10Column)
        End Function
        
        Public Sub SetSTS10Null()
            Me(Me.tablePCS3Step3.STS10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS10TextColumn)
        End Function
        
        Public Sub SetSTS10TextNull()
            Me(Me.tablePCS3Step3.STS10TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS11Column)
        End Function
        
        Public Sub SetSTS11Null()
            Me(Me.tablePCS3Step3.STS11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS11TextColumn)
        End Function
        
        Public Sub SetSTS11TextNull()
            Me(Me.tablePCS3Step3.STS11TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS12Column)
        End Function
        
        Public Sub SetSTS12Null()
            Me(Me.tablePCS3Step3.STS12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS12TextColumn)
        End Function
        
        Public Sub SetSTS12TextNull()
            Me(Me.tablePCS3Step3.STS12TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS13Column)
        End Function
        
        Public Sub SetSTS13Null()
            Me(Me.tablePCS3Step3.STS13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS13TextColumn)
        End Function
        
        Public Sub SetSTS13TextNull()
            Me(Me.tablePCS3Step3.STS13TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS14Column)
        End Function
        
        Public Sub SetSTS14Null()
            Me(Me.tablePCS3Step3.STS14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS14TextColumn)
        End Function
        
        Public Sub SetSTS14TextNull()
            Me(Me.tablePCS3Step3.STS14TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS15Column)
        End Function
        
        Public Sub SetSTS15Null()
            Me(Me.tablePCS3Step3.STS15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS15TextColumn)
        End Function
        
        Public Sub SetSTS15TextNull()
            Me(Me.tablePCS3Step3.STS15TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16Null() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS16Column)
        End Function
        
        Public Sub SetSTS16Null()
            Me(Me.tablePCS3Step3.STS16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16TextNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.STS16TextColumn)
        End Function
        
        Public Sub SetSTS16TextNull()
            Me(Me.tablePCS3Step3.STS16TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblDimensioningIDNull() As Boolean
            Return Me.IsNull(Me.tablePCS3Step3.fk_tblDimensioningIDColumn)
        End Function
        
        Public Sub Setfk_tblDimensioningIDNull()
            Me(Me.tablePCS3Step3.fk_tblDimensioningIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PCS3Step1RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PCS3Step1Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As PCS3Step1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PCS3Step1Row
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
    Public Class PCS3Step2RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PCS3Step2Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As PCS3Step2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PCS3Step2Row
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
    Public Class PCS3Step3RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PCS3Step3Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As PCS3Step3Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PCS3Step3Row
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
