Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSpezifikationSetKategorie"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsSpezifikationSetKategorie
    Inherits Global.System.Data.DataSet
    
    Private tableSpezifikationSetKategorie As SpezifikationSetKategorieDataTable
    
    Private tableSpezifikationSetKategorieSubKategorie As SpezifikationSetKategorieSubKategorieDataTable
    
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
            If (Not (ds.Tables("SpezifikationSetKategorie")) Is Nothing) Then
                MyBase.Tables.Add(New SpezifikationSetKategorieDataTable(ds.Tables("SpezifikationSetKategorie")))
            End If
            If (Not (ds.Tables("SpezifikationSetKategorieSubKategorie")) Is Nothing) Then
                MyBase.Tables.Add(New SpezifikationSetKategorieSubKategorieDataTable(ds.Tables("SpezifikationSetKategorieSubKategorie")))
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
    Public ReadOnly Property SpezifikationSetKategorie() As SpezifikationSetKategorieDataTable
        Get
            Return Me.tableSpezifikationSetKategorie
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SpezifikationSetKategorieSubKategorie() As SpezifikationSetKategorieSubKategorieDataTable
        Get
            Return Me.tableSpezifikationSetKategorieSubKategorie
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
        Dim cln As dsSpezifikationSetKategorie = CType(MyBase.Clone,dsSpezifikationSetKategorie)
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
            If (Not (ds.Tables("SpezifikationSetKategorie")) Is Nothing) Then
                MyBase.Tables.Add(New SpezifikationSetKategorieDataTable(ds.Tables("SpezifikationSetKategorie")))
            End If
            If (Not (ds.Tables("SpezifikationSetKategorieSubKategorie")) Is Nothing) Then
                MyBase.Tables.Add(New SpezifikationSetKategorieSubKategorieDataTable(ds.Tables("SpezifikationSetKategorieSubKategorie")))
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
        Me.tableSpezifikationSetKategorie = CType(MyBase.Tables("SpezifikationSetKategorie"),SpezifikationSetKategorieDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSpezifikationSetKategorie) Is Nothing) Then
                Me.tableSpezifikationSetKategorie.InitVars
            End If
        End If
        Me.tableSpezifikationSetKategorieSubKategorie = CType(MyBase.Tables("SpezifikationSetKategorieSubKategorie"),SpezifikationSetKategorieSubKategorieDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSpezifikationSetKategorieSubKategorie) Is Nothing) Then
                Me.tableSpezifikationSetKategorieSubKategorie.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsSpezifikationSetKategorie"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSpezifikationSetKategorie.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSpezifikationSetKategorie = New SpezifikationSetKategorieDataTable()
        MyBase.Tables.Add(Me.tableSpezifikationSetKategorie)
        Me.tableSpezifikationSetKategorieSubKategorie = New SpezifikationSetKategorieSubKategorieDataTable()
        MyBase.Tables.Add(Me.tableSpezifikationSetKategorieSubKategorie)
    End Sub
    
    Private Function ShouldSerializeSpezifikationSetKategorie() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSpezifikationSetKategorieSubKategorie() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsSpezifikationSetKategorie = New dsSpezifikationSetKategorie()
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
    
    Public Delegate Sub SpezifikationSetKategorieRowChangeEventHandler(ByVal sender As Object, ByVal e As SpezifikationSetKategorieRowChangeEvent)
    
    Public Delegate Sub SpezifikationSetKategorieSubKategorieRowChangeEventHandler(ByVal sender As Object, ByVal e As SpezifikationSetKategorieSubKategorieRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SpezifikationSetKategorieDataTable
        Inherits Global.System.Data.TypedTableBase(Of SpezifikationSetKategorieRow)
        
        Private columntblSpezifikationSetKategorieID As Global.System.Data.DataColumn
        
        Private columnSpezifikationSet As Global.System.Data.DataColumn
        
        Private columntblKategorieID As Global.System.Data.DataColumn
        
        Private columnKategorieName As Global.System.Data.DataColumn
        
        Private columnKategorieKeyName As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieTranslationID As Global.System.Data.DataColumn
        
        Private columnTyp As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "SpezifikationSetKategorie"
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
        
        Public ReadOnly Property tblSpezifikationSetKategorieIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSpezifikationSetKategorieID
            End Get
        End Property
        
        Public ReadOnly Property SpezifikationSetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpezifikationSet
            End Get
        End Property
        
        Public ReadOnly Property tblKategorieIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblKategorieID
            End Get
        End Property
        
        Public ReadOnly Property KategorieNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKategorieName
            End Get
        End Property
        
        Public ReadOnly Property KategorieKeyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKategorieKeyName
            End Get
        End Property
        
        Public ReadOnly Property fk_tblKategorieTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieTranslationID
            End Get
        End Property
        
        Public ReadOnly Property TypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTyp
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As SpezifikationSetKategorieRow
            Get
                Return CType(Me.Rows(index),SpezifikationSetKategorieRow)
            End Get
        End Property
        
        Public Event SpezifikationSetKategorieRowChanging As SpezifikationSetKategorieRowChangeEventHandler
        
        Public Event SpezifikationSetKategorieRowChanged As SpezifikationSetKategorieRowChangeEventHandler
        
        Public Event SpezifikationSetKategorieRowDeleting As SpezifikationSetKategorieRowChangeEventHandler
        
        Public Event SpezifikationSetKategorieRowDeleted As SpezifikationSetKategorieRowChangeEventHandler
        
        Public Overloads Sub AddSpezifikationSetKategorieRow(ByVal row As SpezifikationSetKategorieRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddSpezifikationSetKategorieRow(ByVal tblSpezifikationSetKategorieID As Integer, ByVal SpezifikationSet As Integer, ByVal tblKategorieID As Integer, ByVal KategorieName As String, ByVal KategorieKeyName As String, ByVal fk_tblKategorieTranslationID As Integer, ByVal Typ As Integer) As SpezifikationSetKategorieRow
            Dim rowSpezifikationSetKategorieRow As SpezifikationSetKategorieRow = CType(Me.NewRow,SpezifikationSetKategorieRow)
            Dim columnValuesArray() As Object = New Object() {tblSpezifikationSetKategorieID, SpezifikationSet, tblKategorieID, KategorieName, KategorieKeyName, fk_tblKategorieTranslationID, Typ}
            rowSpezifikationSetKategorieRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSpezifikationSetKategorieRow)
            Return rowSpezifikationSetKategorieRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SpezifikationSetKategorieDataTable = CType(MyBase.Clone,SpezifikationSetKategorieDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SpezifikationSetKategorieDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSpezifikationSetKategorieID = MyBase.Columns("tblSpezifikationSetKategorieID")
            Me.columnSpezifikationSet = MyBase.Columns("SpezifikationSet")
            Me.columntblKategorieID = MyBase.Columns("tblKategorieID")
            Me.columnKategorieName = MyBase.Columns("KategorieName")
            Me.columnKategorieKeyName = MyBase.Columns("KategorieKeyName")
            Me.columnfk_tblKategorieTranslationID = MyBase.Columns("fk_tblKategorieTranslationID")
            Me.columnTyp = MyBase.Columns("Typ")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSpezifikationSetKategorieID = New Global.System.Data.DataColumn("tblSpezifikationSetKategorieID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSpezifikationSetKategorieID)
            Me.columnSpezifikationSet = New Global.System.Data.DataColumn("SpezifikationSet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpezifikationSet)
            Me.columntblKategorieID = New Global.System.Data.DataColumn("tblKategorieID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblKategorieID)
            Me.columnKategorieName = New Global.System.Data.DataColumn("KategorieName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorieName)
            Me.columnKategorieKeyName = New Global.System.Data.DataColumn("KategorieKeyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorieKeyName)
            Me.columnfk_tblKategorieTranslationID = New Global.System.Data.DataColumn("fk_tblKategorieTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieTranslationID)
            Me.columnTyp = New Global.System.Data.DataColumn("Typ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTyp)
        End Sub
        
        Public Function NewSpezifikationSetKategorieRow() As SpezifikationSetKategorieRow
            Return CType(Me.NewRow,SpezifikationSetKategorieRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SpezifikationSetKategorieRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SpezifikationSetKategorieRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SpezifikationSetKategorieRowChangedEvent) Is Nothing) Then
                RaiseEvent SpezifikationSetKategorieRowChanged(Me, New SpezifikationSetKategorieRowChangeEvent(CType(e.Row,SpezifikationSetKategorieRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SpezifikationSetKategorieRowChangingEvent) Is Nothing) Then
                RaiseEvent SpezifikationSetKategorieRowChanging(Me, New SpezifikationSetKategorieRowChangeEvent(CType(e.Row,SpezifikationSetKategorieRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SpezifikationSetKategorieRowDeletedEvent) Is Nothing) Then
                RaiseEvent SpezifikationSetKategorieRowDeleted(Me, New SpezifikationSetKategorieRowChangeEvent(CType(e.Row,SpezifikationSetKategorieRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SpezifikationSetKategorieRowDeletingEvent) Is Nothing) Then
                RaiseEvent SpezifikationSetKategorieRowDeleting(Me, New SpezifikationSetKategorieRowChangeEvent(CType(e.Row,SpezifikationSetKategorieRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveSpezifikationSetKategorieRow(ByVal row As SpezifikationSetKategorieRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSpezifikationSetKategorie = New dsSpezifikationSetKategorie()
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
            attribute2.FixedValue = "SpezifikationSetKategorieDataTable"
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
    Partial Public Class SpezifikationSetKategorieSubKategorieDataTable
        Inherits Global.System.Data.TypedTableBase(Of SpezifikationSetKategorieSubKategorieRow)
        
        Private columntblSpezifikationSetKategorieID As Global.System.Data.DataColumn
        
        Private columnSpezifikationSet As Global.System.Data.DataColumn
        
        Private columntblKategorieID As Global.System.Data.DataColumn
        
        Private columnKategorieName As Global.System.Data.DataColumn
        
        Private columnKategorieKeyName As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieTranslationID As Global.System.Data.DataColumn
        
        Private columnTyp As Global.System.Data.DataColumn
        
        Private columnSubKategorie As Global.System.Data.DataColumn
        
        Private columnSubKategorieKeyName As Global.System.Data.DataColumn
        
        Private columnSubKategorieHash As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "SpezifikationSetKategorieSubKategorie"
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
        
        Public ReadOnly Property tblSpezifikationSetKategorieIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSpezifikationSetKategorieID
            End Get
        End Property
        
        Public ReadOnly Property SpezifikationSetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpezifikationSet
            End Get
        End Property
        
        Public ReadOnly Property tblKategorieIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblKategorieID
            End Get
        End Property
        
        Public ReadOnly Property KategorieNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKategorieName
            End Get
        End Property
        
        Public ReadOnly Property KategorieKeyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKategorieKeyName
            End Get
        End Property
        
        Public ReadOnly Property fk_tblKategorieTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblKategorieTranslationID
            End Get
        End Property
        
        Public ReadOnly Property TypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTyp
            End Get
        End Property
        
        Public ReadOnly Property SubKategorieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubKategorie
            End Get
        End Property
        
        Public ReadOnly Property SubKategorieKeyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubKategorieKeyName
            End Get
        End Property
        
        Public ReadOnly Property SubKategorieHashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubKategorieHash
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As SpezifikationSetKategorieSubKategorieRow
            Get
                Return CType(Me.Rows(index),SpezifikationSetKategorieSubKategorieRow)
            End Get
        End Property
        
        Public Event SpezifikationSetKategorieSubKategorieRowChanging As SpezifikationSetKategorieSubKategorieRowChangeEventHandler
        
        Public Event SpezifikationSetKategorieSubKategorieRowChanged As SpezifikationSetKategorieSubKategorieRowChangeEventHandler
        
        Public Event SpezifikationSetKategorieSubKategorieRowDeleting As SpezifikationSetKategorieSubKategorieRowChangeEventHandler
        
        Public Event SpezifikationSetKategorieSubKategorieRowDeleted As SpezifikationSetKategorieSubKategorieRowChangeEventHandler
        
        Public Overloads Sub AddSpezifikationSetKategorieSubKategorieRow(ByVal row As SpezifikationSetKategorieSubKategorieRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddSpezifikationSetKategorieSubKategorieRow(ByVal tblSpezifikationSetKategorieID As Integer, ByVal SpezifikationSet As Integer, ByVal tblKategorieID As Integer, ByVal KategorieName As String, ByVal KategorieKeyName As String, ByVal fk_tblKategorieTranslationID As Integer, ByVal Typ As Integer, ByVal SubKategorie As String, ByVal SubKategorieKeyName As String, ByVal SubKategorieHash As String) As SpezifikationSetKategorieSubKategorieRow
            Dim rowSpezifikationSetKategorieSubKategorieRow As SpezifikationSetKategorieSubKategorieRow = CType(Me.NewRow,SpezifikationSetKategorieSubKategorieRow)
            Dim columnValuesArray() As Object = New Object() {tblSpezifikationSetKategorieID, SpezifikationSet, tblKategorieID, KategorieName, KategorieKeyName, fk_tblKategorieTranslationID, Typ, SubKategorie, SubKategorieKeyName, SubKategorieHash}
            rowSpezifikationSetKategorieSubKategorieRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSpezifikationSetKategorieSubKategorieRow)
            Return rowSpezifikationSetKategorieSubKategorieRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SpezifikationSetKategorieSubKategorieDataTable = CType(MyBase.Clone,SpezifikationSetKategorieSubKategorieDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SpezifikationSetKategorieSubKategorieDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSpezifikationSetKategorieID = MyBase.Columns("tblSpezifikationSetKategorieID")
            Me.columnSpezifikationSet = MyBase.Columns("SpezifikationSet")
            Me.columntblKategorieID = MyBase.Columns("tblKategorieID")
            Me.columnKategorieName = MyBase.Columns("KategorieName")
            Me.columnKategorieKeyName = MyBase.Columns("KategorieKeyName")
            Me.columnfk_tblKategorieTranslationID = MyBase.Columns("fk_tblKategorieTranslationID")
            Me.columnTyp = MyBase.Columns("Typ")
            Me.columnSubKategorie = MyBase.Columns("SubKategorie")
            Me.columnSubKategorieKeyName = MyBase.Columns("SubKategorieKeyName")
            Me.columnSubKategorieHash = MyBase.Columns("SubKategorieHash")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSpezifikationSetKategorieID = New Global.System.Data.DataColumn("tblSpezifikationSetKategorieID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSpezifikationSetKategorieID)
            Me.columnSpezifikationSet = New Global.System.Data.DataColumn("SpezifikationSet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpezifikationSet)
            Me.columntblKategorieID = New Global.System.Data.DataColumn("tblKategorieID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblKategorieID)
            Me.columnKategorieName = New Global.System.Data.DataColumn("KategorieName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorieName)
            Me.columnKategorieKeyName = New Global.System.Data.DataColumn("KategorieKeyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorieKeyName)
            Me.columnfk_tblKategorieTranslationID = New Global.System.Data.DataColumn("fk_tblKategorieTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieTranslationID)
            Me.columnTyp = New Global.System.Data.DataColumn("Typ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTyp)
            Me.columnSubKategorie = New Global.System.Data.DataColumn("SubKategorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubKategorie)
            Me.columnSubKategorieKeyName = New Global.System.Data.DataColumn("SubKategorieKeyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubKategorieKeyName)
            Me.columnSubKategorieHash = New Global.System.Data.DataColumn("SubKategorieHash", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubKategorieHash)
        End Sub
        
        Public Function NewSpezifikationSetKategorieSubKategorieRow() As SpezifikationSetKategorieSubKategorieRow
            Return CType(Me.NewRow,SpezifikationSetKategorieSubKategorieRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SpezifikationSetKategorieSubKategorieRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SpezifikationSetKategorieSubKategorieRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SpezifikationSetKategorieSubKategorieRowChangedEvent) Is Nothing) Then
                RaiseEvent SpezifikationSetKategorieSubKategorieRowChanged(Me, New SpezifikationSetKategorieSubKategorieRowChangeEvent(CType(e.Row,SpezifikationSetKategorieSubKategorieRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SpezifikationSetKategorieSubKategorieRowChangingEvent) Is Nothing) Then
                RaiseEvent SpezifikationSetKategorieSubKategorieRowChanging(Me, New SpezifikationSetKategorieSubKategorieRowChangeEvent(CType(e.Row,SpezifikationSetKategorieSubKategorieRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SpezifikationSetKategorieSubKategorieRowDeletedEvent) Is Nothing) Then
                RaiseEvent SpezifikationSetKategorieSubKategorieRowDeleted(Me, New SpezifikationSetKategorieSubKategorieRowChangeEvent(CType(e.Row,SpezifikationSetKategorieSubKategorieRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SpezifikationSetKategorieSubKategorieRowDeletingEvent) Is Nothing) Then
                RaiseEvent SpezifikationSetKategorieSubKategorieRowDeleting(Me, New SpezifikationSetKategorieSubKategorieRowChangeEvent(CType(e.Row,SpezifikationSetKategorieSubKategorieRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveSpezifikationSetKategorieSubKategorieRow(ByVal row As SpezifikationSetKategorieSubKategorieRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSpezifikationSetKategorie = New dsSpezifikationSetKategorie()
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
            attribute2.FixedValue = "SpezifikationSetKategorieSubKategorieDataTable"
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
    Partial Public Class SpezifikationSetKategorieRow
        Inherits Global.System.Data.DataRow
        
        Private tableSpezifikationSetKategorie As SpezifikationSetKategorieDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSpezifikationSetKategorie = CType(Me.Table,SpezifikationSetKategorieDataTable)
        End Sub
        
        Public Property tblSpezifikationSetKategorieID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorie.tblSpezifikationSetKategorieIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSpezifikationSetKategorieID' in table 'SpezifikationSetKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorie.tblSpezifikationSetKategorieIDColumn) = value
            End Set
        End Property
        
        Public Property SpezifikationSet() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorie.SpezifikationSetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpezifikationSet' in table 'SpezifikationSetKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorie.SpezifikationSetColumn) = value
            End Set
        End Property
        
        Public Property tblKategorieID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorie.tblKategorieIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblKategorieID' in table 'SpezifikationSetKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorie.tblKategorieIDColumn) = value
            End Set
        End Property
        
        Public Property KategorieName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorie.KategorieNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KategorieName' in table 'SpezifikationSetKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorie.KategorieNameColumn) = value
            End Set
        End Property
        
        Public Property KategorieKeyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorie.KategorieKeyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KategorieKeyName' in table 'SpezifikationSetKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorie.KategorieKeyNameColumn) = value
            End Set
        End Property
        
        Public Property fk_tblKategorieTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorie.fk_tblKategorieTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieTranslationID' in table 'SpezifikationSetKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorie.fk_tblKategorieTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property Typ() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorie.TypColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Typ' in table 'SpezifikationSetKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorie.TypColumn) = value
            End Set
        End Property
        
        Public Function IstblSpezifikationSetKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorie.tblSpezifikationSetKategorieIDColumn)
        End Function
        
        Public Sub SettblSpezifikationSetKategorieIDNull()
            Me(Me.tableSpezifikationSetKategorie.tblSpezifikationSetKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpezifikationSetNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorie.SpezifikationSetColumn)
        End Function
        
        Public Sub SetSpezifikationSetNull()
            Me(Me.tableSpezifikationSetKategorie.SpezifikationSetColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorie.tblKategorieIDColumn)
        End Function
        
        Public Sub SettblKategorieIDNull()
            Me(Me.tableSpezifikationSetKategorie.tblKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieNameNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorie.KategorieNameColumn)
        End Function
        
        Public Sub SetKategorieNameNull()
            Me(Me.tableSpezifikationSetKategorie.KategorieNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieKeyNameNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorie.KategorieKeyNameColumn)
        End Function
        
        Public Sub SetKategorieKeyNameNull()
            Me(Me.tableSpezifikationSetKategorie.KategorieKeyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorie.fk_tblKategorieTranslationIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieTranslationIDNull()
            Me(Me.tableSpezifikationSetKategorie.fk_tblKategorieTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorie.TypColumn)
        End Function
        
        Public Sub SetTypNull()
            Me(Me.tableSpezifikationSetKategorie.TypColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SpezifikationSetKategorieSubKategorieRow
        Inherits Global.System.Data.DataRow
        
        Private tableSpezifikationSetKategorieSubKategorie As SpezifikationSetKategorieSubKategorieDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSpezifikationSetKategorieSubKategorie = CType(Me.Table,SpezifikationSetKategorieSubKategorieDataTable)
        End Sub
        
        Public Property tblSpezifikationSetKategorieID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.tblSpezifikationSetKategorieIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSpezifikationSetKategorieID' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.tblSpezifikationSetKategorieIDColumn) = value
            End Set
        End Property
        
        Public Property SpezifikationSet() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.SpezifikationSetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpezifikationSet' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.SpezifikationSetColumn) = value
            End Set
        End Property
        
        Public Property tblKategorieID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.tblKategorieIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblKategorieID' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.tblKategorieIDColumn) = value
            End Set
        End Property
        
        Public Property KategorieName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.KategorieNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KategorieName' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.KategorieNameColumn) = value
            End Set
        End Property
        
        Public Property KategorieKeyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.KategorieKeyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KategorieKeyName' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.KategorieKeyNameColumn) = value
            End Set
        End Property
        
        Public Property fk_tblKategorieTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.fk_tblKategorieTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieTranslationID' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.fk_tblKategorieTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property Typ() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.TypColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Typ' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.TypColumn) = value
            End Set
        End Property
        
        Public Property SubKategorie() As String
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubKategorie' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieColumn) = value
            End Set
        End Property
        
        Public Property SubKategorieKeyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieKeyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubKategorieKeyName' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieKeyNameColumn) = value
            End Set
        End Property
        
        Public Property SubKategorieHash() As String
            Get
                Try 
                    Return CType(Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieHashColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubKategorieHash' in table 'SpezifikationSetKategorieSubKategorie' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieHashColumn) = value
            End Set
        End Property
        
        Public Function IstblSpezifikationSetKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.tblSpezifikationSetKategorieIDColumn)
        End Function
        
        Public Sub SettblSpezifikationSetKategorieIDNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.tblSpezifikationSetKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpezifikationSetNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.SpezifikationSetColumn)
        End Function
        
        Public Sub SetSpezifikationSetNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.SpezifikationSetColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.tblKategorieIDColumn)
        End Function
        
        Public Sub SettblKategorieIDNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.tblKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieNameNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.KategorieNameColumn)
        End Function
        
        Public Sub SetKategorieNameNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.KategorieNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKategorieKeyNameNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.KategorieKeyNameColumn)
        End Function
        
        Public Sub SetKategorieKeyNameNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.KategorieKeyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblKategorieTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.fk_tblKategorieTranslationIDColumn)
        End Function
        
        Public Sub Setfk_tblKategorieTranslationIDNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.fk_tblKategorieTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.TypColumn)
        End Function
        
        Public Sub SetTypNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.TypColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSubKategorieNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieColumn)
        End Function
        
        Public Sub SetSubKategorieNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSubKategorieKeyNameNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieKeyNameColumn)
        End Function
        
        Public Sub SetSubKategorieKeyNameNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieKeyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSubKategorieHashNull() As Boolean
            Return Me.IsNull(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieHashColumn)
        End Function
        
        Public Sub SetSubKategorieHashNull()
            Me(Me.tableSpezifikationSetKategorieSubKategorie.SubKategorieHashColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SpezifikationSetKategorieRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SpezifikationSetKategorieRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As SpezifikationSetKategorieRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As SpezifikationSetKategorieRow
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
    Public Class SpezifikationSetKategorieSubKategorieRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SpezifikationSetKategorieSubKategorieRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As SpezifikationSetKategorieSubKategorieRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As SpezifikationSetKategorieSubKategorieRow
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
