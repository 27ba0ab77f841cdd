Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTranslations"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsTranslations
    
    Private tabletblCatalogGUITranslation As tblCatalogGUITranslationDataTable
    
    Private tabletblSprache As tblSpracheDataTable
    
    Private tabletblAdjustingSystemsTranslation As tblAdjustingSystemsTranslationDataTable
    
    Private tabletblSpezifikationTranslation As tblSpezifikationTranslationDataTable
    
    Private tableSTSAllocation As STSAllocationDataTable
    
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
            If (Not (ds.Tables("tblCatalogGUITranslation")) Is Nothing) Then
                MyBase.Tables.Add(New tblCatalogGUITranslationDataTable(ds.Tables("tblCatalogGUITranslation")))
            End If
            If (Not (ds.Tables("tblSprache")) Is Nothing) Then
                MyBase.Tables.Add(New tblSpracheDataTable(ds.Tables("tblSprache")))
            End If
            If (Not (ds.Tables("tblAdjustingSystemsTranslation")) Is Nothing) Then
                MyBase.Tables.Add(New tblAdjustingSystemsTranslationDataTable(ds.Tables("tblAdjustingSystemsTranslation")))
            End If
            If (Not (ds.Tables("tblSpezifikationTranslation")) Is Nothing) Then
                MyBase.Tables.Add(New tblSpezifikationTranslationDataTable(ds.Tables("tblSpezifikationTranslation")))
            End If
            If (Not (ds.Tables("STSAllocation")) Is Nothing) Then
                MyBase.Tables.Add(New STSAllocationDataTable(ds.Tables("STSAllocation")))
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
    Public ReadOnly Property tblCatalogGUITranslation() As tblCatalogGUITranslationDataTable
        Get
            Return Me.tabletblCatalogGUITranslation
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSprache() As tblSpracheDataTable
        Get
            Return Me.tabletblSprache
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblAdjustingSystemsTranslation() As tblAdjustingSystemsTranslationDataTable
        Get
            Return Me.tabletblAdjustingSystemsTranslation
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSpezifikationTranslation() As tblSpezifikationTranslationDataTable
        Get
            Return Me.tabletblSpezifikationTranslation
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property STSAllocation() As STSAllocationDataTable
        Get
            Return Me.tableSTSAllocation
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
        Dim cln As dsTranslations = CType(MyBase.Clone,dsTranslations)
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
            If (Not (ds.Tables("tblCatalogGUITranslation")) Is Nothing) Then
                MyBase.Tables.Add(New tblCatalogGUITranslationDataTable(ds.Tables("tblCatalogGUITranslation")))
            End If
            If (Not (ds.Tables("tblSprache")) Is Nothing) Then
                MyBase.Tables.Add(New tblSpracheDataTable(ds.Tables("tblSprache")))
            End If
            If (Not (ds.Tables("tblAdjustingSystemsTranslation")) Is Nothing) Then
                MyBase.Tables.Add(New tblAdjustingSystemsTranslationDataTable(ds.Tables("tblAdjustingSystemsTranslation")))
            End If
            If (Not (ds.Tables("tblSpezifikationTranslation")) Is Nothing) Then
                MyBase.Tables.Add(New tblSpezifikationTranslationDataTable(ds.Tables("tblSpezifikationTranslation")))
            End If
            If (Not (ds.Tables("STSAllocation")) Is Nothing) Then
                MyBase.Tables.Add(New STSAllocationDataTable(ds.Tables("STSAllocation")))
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
        Me.tabletblCatalogGUITranslation = CType(MyBase.Tables("tblCatalogGUITranslation"),tblCatalogGUITranslationDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblCatalogGUITranslation) Is Nothing) Then
                Me.tabletblCatalogGUITranslation.InitVars
            End If
        End If
        Me.tabletblSprache = CType(MyBase.Tables("tblSprache"),tblSpracheDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSprache) Is Nothing) Then
                Me.tabletblSprache.InitVars
            End If
        End If
        Me.tabletblAdjustingSystemsTranslation = CType(MyBase.Tables("tblAdjustingSystemsTranslation"),tblAdjustingSystemsTranslationDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblAdjustingSystemsTranslation) Is Nothing) Then
                Me.tabletblAdjustingSystemsTranslation.InitVars
            End If
        End If
        Me.tabletblSpezifikationTranslation = CType(MyBase.Tables("tblSpezifikationTranslation"),tblSpezifikationTranslationDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSpezifikationTranslation) Is Nothing) Then
                Me.tabletblSpezifikationTranslation.InitVars
            End If
        End If
        Me.tableSTSAllocation = CType(MyBase.Tables("STSAllocation"),STSAllocationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSTSAllocation) Is Nothing) Then
                Me.tableSTSAllocation.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsTranslations"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsTranslations.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblCatalogGUITranslation = New tblCatalogGUITranslationDataTable()
        MyBase.Tables.Add(Me.tabletblCatalogGUITranslation)
        Me.tabletblSprache = New tblSpracheDataTable()
        MyBase.Tables.Add(Me.tabletblSprache)
        Me.tabletblAdjustingSystemsTranslation = New tblAdjustingSystemsTranslationDataTable()
        MyBase.Tables.Add(Me.tabletblAdjustingSystemsTranslation)
        Me.tabletblSpezifikationTranslation = New tblSpezifikationTranslationDataTable()
        MyBase.Tables.Add(Me.tabletblSpezifikationTranslation)
        Me.tableSTSAllocation = New STSAllocationDataTable()
        MyBase.Tables.Add(Me.tableSTSAllocation)
    End Sub
    
    Private Function ShouldSerializetblCatalogGUITranslation() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializetblSprache() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializetblAdjustingSystemsTranslation() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializetblSpezifikationTranslation() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSTSAllocation() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsTranslations = New dsTranslations()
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
    
    Public Delegate Sub tblCatalogGUITranslationRowChangeEventHandler(ByVal sender As Object, ByVal e As tblCatalogGUITranslationRowChangeEvent)
    
    Public Delegate Sub tblSpracheRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSpracheRowChangeEvent)
    
    Public Delegate Sub tblAdjustingSystemsTranslationRowChangeEventHandler(ByVal sender As Object, ByVal e As tblAdjustingSystemsTranslationRowChangeEvent)
    
    Public Delegate Sub tblSpezifikationTranslationRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSpezifikationTranslationRowChangeEvent)
    
    Public Delegate Sub STSAllocationRowChangeEventHandler(ByVal sender As Object, ByVal e As STSAllocationRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblCatalogGUITranslationDataTable
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblCatalogGUITranslation"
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
        
        Public ReadOnly Property tblCatalogGUITranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblCatalogGUITranslationID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property deColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnde
            End Get
        End Property
        
        Public ReadOnly Property enColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnen
            End Get
        End Property
        
        Public ReadOnly Property frColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfr
            End Get
        End Property
        
        Public ReadOnly Property koColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnko
            End Get
        End Property
        
        Public ReadOnly Property itColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnit
            End Get
        End Property
        
        Public ReadOnly Property fiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfi
            End Get
        End Property
        
        Public ReadOnly Property zhtwColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzhtw
            End Get
        End Property
        
        Public ReadOnly Property daColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnda
            End Get
        End Property
        
        Public ReadOnly Property ruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnru
            End Get
        End Property
        
        Public ReadOnly Property slColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsl
            End Get
        End Property
        
        Public ReadOnly Property esColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnes
            End Get
        End Property
        
        Public ReadOnly Property heColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhe
            End Get
        End Property
        
        Public ReadOnly Property noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnno
            End Get
        End Property
        
        Public ReadOnly Property ptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpt
            End Get
        End Property
        
    End Class
    
    Partial Public Class tblSpracheDataTable
        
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
        
        Public ReadOnly Property tblSpracheIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSpracheID
            End Get
        End Property
        
        Public ReadOnly Property SpracheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSprache
            End Get
        End Property
        
        Public ReadOnly Property BeschreibungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBeschreibung
            End Get
        End Property
        
        Public ReadOnly Property Beschreibung_deColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBeschreibung_de
            End Get
        End Property
        
        Public ReadOnly Property TabelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTabelle
            End Get
        End Property
        
        Public ReadOnly Property CultureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCulture
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblSpracheRow
            Get
                Return CType(Me.Rows(index),tblSpracheRow)
            End Get
        End Property
        
        Public Event tblSpracheRowChanging As tblSpracheRowChangeEventHandler
        
        Public Event tblSpracheRowChanged As tblSpracheRowChangeEventHandler
        
        Public Event tblSpracheRowDeleting As tblSpracheRowChangeEventHandler
        
        Public Event tblSpracheRowDeleted As tblSpracheRowChangeEventHandler
        
        Public Overloads Sub AddtblSpracheRow(ByVal row As tblSpracheRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblSpracheRow(ByVal tblSpracheID As Integer, ByVal Sprache As String, ByVal Beschreibung As String, ByVal Beschreibung_de As String, ByVal Tabelle As String, ByVal Culture As String) As tblSpracheRow
            Dim rowtblSpracheRow As tblSpracheRow = CType(Me.NewRow,tblSpracheRow)
            Dim columnValuesArray() As Object = New Object() {tblSpracheID, Sprache, Beschreibung, Beschreibung_de, Tabelle, Culture}
            rowtblSpracheRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSpracheRow)
            Return rowtblSpracheRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSpracheDataTable = CType(MyBase.Clone,tblSpracheDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSpracheDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSpracheID = MyBase.Columns("tblSpracheID")
            Me.columnSprache = MyBase.Columns("Sprache")
            Me.columnBeschreibung = MyBase.Columns("Beschreibung")
            Me.columnBeschreibung_de = MyBase.Columns("Beschreibung_de")
            Me.columnTabelle = MyBase.Columns("Tabelle")
            Me.columnCulture = MyBase.Columns("Culture")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSpracheID = New Global.System.Data.DataColumn("tblSpracheID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSpracheID)
            Me.columnSprache = New Global.System.Data.DataColumn("Sprache", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSprache)
            Me.columnBeschreibung = New Global.System.Data.DataColumn("Beschreibung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeschreibung)
            Me.columnBeschreibung_de = New Global.System.Data.DataColumn("Beschreibung_de", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeschreibung_de)
            Me.columnTabelle = New Global.System.Data.DataColumn("Tabelle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTabelle)
            Me.columnCulture = New Global.System.Data.DataColumn("Culture", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCulture)
        End Sub
        
        Public Function NewtblSpracheRow() As tblSpracheRow
            Return CType(Me.NewRow,tblSpracheRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSpracheRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSpracheRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblSpracheRowChangedEvent) Is Nothing) Then
                RaiseEvent tblSpracheRowChanged(Me, New tblSpracheRowChangeEvent(CType(e.Row,tblSpracheRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblSpracheRowChangingEvent) Is Nothing) Then
                RaiseEvent tblSpracheRowChanging(Me, New tblSpracheRowChangeEvent(CType(e.Row,tblSpracheRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblSpracheRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblSpracheRowDeleted(Me, New tblSpracheRowChangeEvent(CType(e.Row,tblSpracheRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblSpracheRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblSpracheRowDeleting(Me, New tblSpracheRowChangeEvent(CType(e.Row,tblSpracheRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblSpracheRow(ByVal row As tblSpracheRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTranslations = New dsTranslations()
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
            attribute2.FixedValue = "tblSpracheDataTable"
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
    Partial Public Class tblAdjustingSystemsTranslationDataTable
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblAdjustingSystemsTranslation"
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
        
        Public ReadOnly Property tblAdjustingSystemsTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblAdjustingSystemsTranslationID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property deColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnde
            End Get
        End Property
        
        Public ReadOnly Property enColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnen
            End Get
        End Property
        
        Public ReadOnly Property frColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfr
            End Get
        End Property
        
        Public ReadOnly Property koColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnko
            End Get
        End Property
        
        Public ReadOnly Property itColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnit
            End Get
        End Property
        
        Public ReadOnly Property fiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfi
            End Get
        End Property
        
        Public ReadOnly Property zhtwColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzhtw
            End Get
        End Property
        
        Public ReadOnly Property daColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnda
            End Get
        End Property
        
        Public ReadOnly Property ruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnru
            End Get
        End Property
        
        Public ReadOnly Property slColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsl
            End Get
        End Property
        
        Public ReadOnly Property esColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnes
            End Get
        End Property
        
        Public ReadOnly Property heColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhe
            End Get
        End Property
        
        Public ReadOnly Property noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnno
            End Get
        End Property
        
        Public ReadOnly Property ptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpt
            End Get
        End Property
        
        Public ReadOnly Property trColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntr
            End Get
        End Property
        
        Public ReadOnly Property huColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhu
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblSpezifikationTranslationDataTable
        
        Private columntblSpezifikationTranslationID As Global.System.Data.DataColumn
        
        Private columnde As Global.System.Data.DataColumn
        
        Private columnen As Global.System.Data.DataColumn
        
        Private columnfr As Global.System.Data.DataColumn
        
        Private columnko As Global.System.Data.DataColumn
        
        Private columnit As Global.System.Data.DataColumn
        
        Private columnfi As Global.System.Data.DataColumn
        
        Private columnzhtw As Global.System.Data.DataColumn
        
        Private columnda As Global.System.Data.DataColumn
        
        Private columnru As Global.System.Data.DataColumn
        
        Private columnsl As Global.System.Data.DataColumn
        
        Private columnes As Global.System.Data.DataColumn
        
        Private columnhe As Global.System.Data.DataColumn
        
        Private columnno As Global.System.Data.DataColumn
        
        Private columnpt As Global.System.Data.DataColumn
        
        Private columntr As Global.System.Data.DataColumn
        
        Private columnhu As Global.System.Data.DataColumn
        
        Private columnpl As Global.System.Data.DataColumn
        
        Private columnnl As Global.System.Data.DataColumn
        
        Private columncs As Global.System.Data.DataColumn
        
        Private columnsv As Global.System.Data.DataColumn
        
        Private columnth As Global.System.Data.DataColumn
        
        Private columnja As Global.System.Data.DataColumn
        
        Private columnar As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblSpezifikationTranslation"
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
        
        Public ReadOnly Property tblSpezifikationTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSpezifikationTranslationID
            End Get
        End Property
        
        Public ReadOnly Property deColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnde
            End Get
        End Property
        
        Public ReadOnly Property enColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnen
            End Get
        End Property
        
        Public ReadOnly Property frColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfr
            End Get
        End Property
        
        Public ReadOnly Property koColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnko
            End Get
        End Property
        
        Public ReadOnly Property itColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnit
            End Get
        End Property
        
        Public ReadOnly Property fiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfi
            End Get
        End Property
        
        Public ReadOnly Property zhtwColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzhtw
            End Get
        End Property
        
        Public ReadOnly Property daColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnda
            End Get
        End Property
        
        Public ReadOnly Property ruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnru
            End Get
        End Property
        
        Public ReadOnly Property slColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsl
            End Get
        End Property
        
        Public ReadOnly Property esColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnes
            End Get
        End Property
        
        Public ReadOnly Property heColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhe
            End Get
        End Property
        
        Public ReadOnly Property noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnno
            End Get
        End Property
        
        Public ReadOnly Property ptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpt
            End Get
        End Property
        
        Public ReadOnly Property trColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntr
            End Get
        End Property
        
        Public ReadOnly Property huColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhu
            End Get
        End Property
        
        Public ReadOnly Property plColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpl
            End Get
        End Property
        
        Public ReadOnly Property nlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnl
            End Get
        End Property
        
        Public ReadOnly Property csColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncs
            End Get
        End Property
        
        Public ReadOnly Property svColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsv
            End Get
        End Property
        
        Public ReadOnly Property thColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnth
            End Get
        End Property
        
        Public ReadOnly Property jaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnja
            End Get
        End Property
        
        Public ReadOnly Property arColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnar
            End Get
        End Property
        
        Public ReadOnly Property CreatedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedBy
            End Get
        End Property
        
        Public ReadOnly Property CreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated
            End Get
        End Property
        
        Public ReadOnly Property ModifiedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedBy
            End Get
        End Property
        
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblSpezifikationTranslationRow
            Get
                Return CType(Me.Rows(index),tblSpezifikationTranslationRow)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class STSAllocationDataTable
        Inherits Global.System.Data.TypedTableBase(Of STSAllocationRow)
        
        Private columntblSTSAllocationID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnFK_tblDocumentTranslationID As Global.System.Data.DataColumn
        
        Private columnFK_tblCommentTranslationID As Global.System.Data.DataColumn
        
        Private columnFK_tblDocument2TranslationID As Global.System.Data.DataColumn
        
        Private columnFK_tblDescription3TranslationID As Global.System.Data.DataColumn
        
        Private columnSTS1 As Global.System.Data.DataColumn
        
        Private columnSTS2 As Global.System.Data.DataColumn
        
        Private columnSTS3 As Global.System.Data.DataColumn
        
        Private columnSTS4 As Global.System.Data.DataColumn
        
        Private columnSTS5 As Global.System.Data.DataColumn
        
        Private columnSTS6 As Global.System.Data.DataColumn
        
        Private columnSTS7 As Global.System.Data.DataColumn
        
        Private columnSTS8 As Global.System.Data.DataColumn
        
        Private columnSTS9 As Global.System.Data.DataColumn
        
        Private columnSTS10 As Global.System.Data.DataColumn
        
        Private columnSTS11 As Global.System.Data.DataColumn
        
        Private columnSTS12 As Global.System.Data.DataColumn
        
        Private columnSTS13 As Global.System.Data.DataColumn
        
        Private columnSTS14 As Global.System.Data.DataColumn
        
        Private columnSTS15 As Global.System.Data.DataColumn
        
        Private columnSTS16 As Global.System.Data.DataColumn
        
        Private columnSTS17 As Global.System.Data.DataColumn
        
        Private columnSTS18 As Global.System.Data.DataColumn
        
        Private columnSTS19 As Global.System.Data.DataColumn
        
        Private columnSTS20 As Global.System.Data.DataColumn
        
        Private columnDocument As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        Private columnDocument2 As Global.System.Data.DataColumn
        
        Private columnDescription3 As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "STSAllocation"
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
        
        Public ReadOnly Property tblSTSAllocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSTSAllocationID
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property FK_tblDocumentTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK_tblDocumentTranslationID
            End Get
        End Property
        
        Public ReadOnly Property FK_tblCommentTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK_tblCommentTranslationID
            End Get
        End Property
        
        Public ReadOnly Property FK_tblDocument2TranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK_tblDocument2TranslationID
            End Get
        End Property
        
        Public ReadOnly Property FK_tblDescription3TranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK_tblDescription3TranslationID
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
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As STSAllocationRow
            Get
                Return CType(Me.Rows(index),STSAllocationRow)
            End Get
        End Property
        
        Public Event STSAllocationRowChanging As STSAllocationRowChangeEventHandler
        
        Public Event STSAllocationRowChanged As STSAllocationRowChangeEventHandler
        
        Public Event STSAllocationRowDeleting As STSAllocationRowChangeEventHandler
        
        Public Event STSAllocationRowDeleted As STSAllocationRowChangeEventHandler
        
        Public Overloads Sub AddSTSAllocationRow(ByVal row As STSAllocationRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddSTSAllocationRow(ByVal tblSTSAllocationID As Integer, ByVal Description As String, ByVal FK_tblDocumentTranslationID As Integer, ByVal FK_tblCommentTranslationID As Integer, ByVal FK_tblDocument2TranslationID As Integer, ByVal FK_tblDescription3TranslationID As Integer, ByVal STS1 As String, ByVal STS2 As String, ByVal STS3 As String, ByVal STS4 As String, ByVal STS5 As String, ByVal STS6 As String, ByVal STS7 As String, ByVal STS8 As String, ByVal STS9 As String, ByVal STS10 As String, ByVal STS11 As String, ByVal STS12 As String, ByVal STS13 As String, ByVal STS14 As String, ByVal STS15 As String, ByVal STS16 As String, ByVal STS17 As String, ByVal STS18 As String, ByVal STS19 As String, ByVal STS20 As String, ByVal Document As String, ByVal Comment As String, ByVal Document2 As String, ByVal Description3 As String) As STSAllocationRow
            Dim rowSTSAllocationRow As STSAllocationRow = CType(Me.NewRow,STSAllocationRow)
            Dim columnValuesArray() As Object = New Object() {tblSTSAllocationID, Description, FK_tblDocumentTranslationID, FK_tblCommentTranslationID, FK_tblDocument2TranslationID, FK_tblDescription3TranslationID, STS1, STS2, STS3, STS4, STS5, STS6, STS7, STS8, STS9, STS10, STS11, STS12, STS13, STS14, STS15, STS16, STS17, STS18, STS19, STS20, Document, Comment, Document2, Description3}
            rowSTSAllocationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSTSAllocationRow)
            Return rowSTSAllocationRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STSAllocationDataTable = CType(MyBase.Clone,STSAllocationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STSAllocationDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSTSAllocationID = MyBase.Columns("tblSTSAllocationID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnFK_tblDocumentTranslationID = MyBase.Columns("FK_tblDocumentTranslationID")
            Me.columnFK_tblCommentTranslationID = MyBase.Columns("FK_tblCommentTranslationID")
            Me.columnFK_tblDocument2TranslationID = MyBase.Columns("FK_tblDocument2TranslationID")
            Me.columnFK_tblDescription3TranslationID = MyBase.Columns("FK_tblDescription3TranslationID")
            Me.columnSTS1 = MyBase.Columns("STS1")
            Me.columnSTS2 = MyBase.Columns("STS2")
            Me.columnSTS3 = MyBase.Columns("STS3")
            Me.columnSTS4 = MyBase.Columns("STS4")
            Me.columnSTS5 = MyBase.Columns("STS5")
            Me.columnSTS6 = MyBase.Columns("STS6")
            Me.columnSTS7 = MyBase.Columns("STS7")
            Me.columnSTS8 = MyBase.Columns("STS8")
            Me.columnSTS9 = MyBase.Columns("STS9")
            Me.columnSTS10 = MyBase.Columns("STS10")
            Me.columnSTS11 = MyBase.Columns("STS11")
            Me.columnSTS12 = MyBase.Columns("STS12")
            Me.columnSTS13 = MyBase.Columns("STS13")
            Me.columnSTS14 = MyBase.Columns("STS14")
            Me.columnSTS15 = MyBase.Columns("STS15")
            Me.columnSTS16 = MyBase.Columns("STS16")
            Me.columnSTS17 = MyBase.Columns("STS17")
            Me.columnSTS18 = MyBase.Columns("STS18")
            Me.columnSTS19 = MyBase.Columns("STS19")
            Me.columnSTS20 = MyBase.Columns("STS20")
            Me.columnDocument = MyBase.Columns("Document")
            Me.columnComment = MyBase.Columns("Comment")
            Me.columnDocument2 = MyBase.Columns("Document2")
            Me.columnDescription3 = MyBase.Columns("Description3")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSTSAllocationID = New Global.System.Data.DataColumn("tblSTSAllocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSTSAllocationID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnFK_tblDocumentTranslationID = New Global.System.Data.DataColumn("FK_tblDocumentTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFK_tblDocumentTranslationID)
            Me.columnFK_tblCommentTranslationID = New Global.System.Data.DataColumn("FK_tblCommentTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFK_tblCommentTranslationID)
            Me.columnFK_tblDocument2TranslationID = New Global.System.Data.DataColumn("FK_tblDocument2TranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFK_tblDocument2TranslationID)
            Me.columnFK_tblDescription3TranslationID = New Global.System.Data.DataColumn("FK_tblDescription3TranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFK_tblDescription3TranslationID)
            Me.columnSTS1 = New Global.System.Data.DataColumn("STS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1)
            Me.columnSTS2 = New Global.System.Data.DataColumn("STS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2)
            Me.columnSTS3 = New Global.System.Data.DataColumn("STS3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3)
            Me.columnSTS4 = New Global.System.Data.DataColumn("STS4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4)
            Me.columnSTS5 = New Global.System.Data.DataColumn("STS5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5)
            Me.columnSTS6 = New Global.System.Data.DataColumn("STS6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6)
            Me.columnSTS7 = New Global.System.Data.DataColumn("STS7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7)
            Me.columnSTS8 = New Global.System.Data.DataColumn("STS8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8)
            Me.columnSTS9 = New Global.System.Data.DataColumn("STS9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9)
            Me.columnSTS10 = New Global.System.Data.DataColumn("STS10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10)
            Me.columnSTS11 = New Global.System.Data.DataColumn("STS11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11)
            Me.columnSTS12 = New Global.System.Data.DataColumn("STS12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12)
            Me.columnSTS13 = New Global.System.Data.DataColumn("STS13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13)
            Me.columnSTS14 = New Global.System.Data.DataColumn("STS14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14)
            Me.columnSTS15 = New Global.System.Data.DataColumn("STS15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15)
            Me.columnSTS16 = New Global.System.Data.DataColumn("STS16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16)
            Me.columnSTS17 = New Global.System.Data.DataColumn("STS17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17)
            Me.columnSTS18 = New Global.System.Data.DataColumn("STS18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18)
            Me.columnSTS19 = New Global.System.Data.DataColumn("STS19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19)
            Me.columnSTS20 = New Global.System.Data.DataColumn("STS20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20)
            Me.columnDocument = New Global.System.Data.DataColumn("Document", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument)
            Me.columnComment = New Global.System.Data.DataColumn("Comment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComment)
            Me.columnDocument2 = New Global.System.Data.DataColumn("Document2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument2)
            Me.columnDescription3 = New Global.System.Data.DataColumn("Description3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription3)
        End Sub
        
        Public Function NewSTSAllocationRow() As STSAllocationRow
            Return CType(Me.NewRow,STSAllocationRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STSAllocationRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STSAllocationRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.STSAllocationRowChangedEvent) Is Nothing) Then
                RaiseEvent STSAllocationRowChanged(Me, New STSAllocationRowChangeEvent(CType(e.Row,STSAllocationRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.STSAllocationRowChangingEvent) Is Nothing) Then
                RaiseEvent STSAllocationRowChanging(Me, New STSAllocationRowChangeEvent(CType(e.Row,STSAllocationRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.STSAllocationRowDeletedEvent) Is Nothing) Then
                RaiseEvent STSAllocationRowDeleted(Me, New STSAllocationRowChangeEvent(CType(e.Row,STSAllocationRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.STSAllocationRowDeletingEvent) Is Nothing) Then
                RaiseEvent STSAllocationRowDeleting(Me, New STSAllocationRowChangeEvent(CType(e.Row,STSAllocationRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveSTSAllocationRow(ByVal row As STSAllocationRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTranslations = New dsTranslations()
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
            attribute2.FixedValue = "STSAllocationDataTable"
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
    Partial Public Class tblCatalogGUITranslationRow
        
        Public Property fi() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.fiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fi' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.fiColumn) = value
            End Set
        End Property
        
        Public Property zhtw() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.zhtwColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zhtw' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.zhtwColumn) = value
            End Set
        End Property
        
        Public Property da() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.daColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'da' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.daColumn) = value
            End Set
        End Property
        
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ru' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.ruColumn) = value
            End Set
        End Property
        
        Public Property sl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.slColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sl' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.slColumn) = value
            End Set
        End Property
        
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'es' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.esColumn) = value
            End Set
        End Property
        
        Public Property he() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.heColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'he' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.heColumn) = value
            End Set
        End Property
        
        Public Property no() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'no' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.noColumn) = value
            End Set
        End Property
        
        Public Property pt() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.ptColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pt' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.ptColumn) = value
            End Set
        End Property
        
        Public Property tr() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.trColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tr' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.trColumn) = value
            End Set
        End Property
        
        Public Property hu() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.huColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hu' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.huColumn) = value
            End Set
        End Property
        
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pl' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.plColumn) = value
            End Set
        End Property
        
        Public Property nl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.nlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nl' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.nlColumn) = value
            End Set
        End Property
        
        Public Property cs() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.csColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cs' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.csColumn) = value
            End Set
        End Property
        
        Public Property sv() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.svColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sv' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.svColumn) = value
            End Set
        End Property
        
        Public Property th() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.thColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'th' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.thColumn) = value
            End Set
        End Property
        
        Public Property ja() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.jaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ja' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.jaColumn) = value
            End Set
        End Property
        
        Public Property ar() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.arColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ar' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.arColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.CreatedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.ModifiedColumn) = value
            End Set
        End Property
        
        Public Function IstblCatalogGUITranslationIDNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.tblCatalogGUITranslationIDColumn)
        End Function
        
        Public Sub SettblCatalogGUITranslationIDNull()
            Me(Me.tabletblCatalogGUITranslation.tblCatalogGUITranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tabletblCatalogGUITranslation.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tabletblCatalogGUITranslation.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsdeNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.deColumn)
        End Function
        
        Public Sub SetdeNull()
            Me(Me.tabletblCatalogGUITranslation.deColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsenNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.enColumn)
        End Function
        
        Public Sub SetenNull()
            Me(Me.tabletblCatalogGUITranslation.enColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.frColumn)
        End Function
        
        Public Sub SetfrNull()
            Me(Me.tabletblCatalogGUITranslation.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IskoNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.koColumn)
        End Function
        
        Public Sub SetkoNull()
            Me(Me.tabletblCatalogGUITranslation.koColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsitNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.itColumn)
        End Function
        
        Public Sub SetitNull()
            Me(Me.tabletblCatalogGUITranslation.itColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsfiNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.fiColumn)
        End Function
        
        Public Sub SetfiNull()
            Me(Me.tabletblCatalogGUITranslation.fiColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IszhtwNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.zhtwColumn)
        End Function
        
        Public Sub SetzhtwNull()
            Me(Me.tabletblCatalogGUITranslation.zhtwColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsdaNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.daColumn)
        End Function
        
        Public Sub SetdaNull()
            Me(Me.tabletblCatalogGUITranslation.daColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.ruColumn)
        End Function
        
        Public Sub SetruNull()
            Me(Me.tabletblCatalogGUITranslation.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsslNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.slColumn)
        End Function
        
        Public Sub SetslNull()
            Me(Me.tabletblCatalogGUITranslation.slColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.esColumn)
        End Function
        
        Public Sub SetesNull()
            Me(Me.tabletblCatalogGUITranslation.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsheNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.heColumn)
        End Function
        
        Public Sub SetheNull()
            Me(Me.tabletblCatalogGUITranslation.heColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnoNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.noColumn)
        End Function
        
        Public Sub SetnoNull()
            Me(Me.tabletblCatalogGUITranslation.noColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsptNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.ptColumn)
        End Function
        
        Public Sub SetptNull()
            Me(Me.tabletblCatalogGUITranslation.ptColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstrNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.trColumn)
        End Function
        
        Public Sub SettrNull()
            Me(Me.tabletblCatalogGUITranslation.trColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IshuNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.huColumn)
        End Function
        
        Public Sub SethuNull()
            Me(Me.tabletblCatalogGUITranslation.huColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.plColumn)
        End Function
        
        Public Sub SetplNull()
            Me(Me.tabletblCatalogGUITranslation.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnlNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.nlColumn)
        End Function
        
        Public Sub SetnlNull()
            Me(Me.tabletblCatalogGUITranslation.nlColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IscsNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.csColumn)
        End Function
        
        Public Sub SetcsNull()
            Me(Me.tabletblCatalogGUITranslation.csColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IssvNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.svColumn)
        End Function
        
        Public Sub SetsvNull()
            Me(Me.tabletblCatalogGUITranslation.svColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsthNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.thColumn)
        End Function
        
        Public Sub SetthNull()
            Me(Me.tabletblCatalogGUITranslation.thColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsjaNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.jaColumn)
        End Function
        
        Public Sub SetjaNull()
            Me(Me.tabletblCatalogGUITranslation.jaColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsarNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.arColumn)
        End Function
        
        Public Sub SetarNull()
            Me(Me.tabletblCatalogGUITranslation.arColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tabletblCatalogGUITranslation.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tabletblCatalogGUITranslation.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tabletblCatalogGUITranslation.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tabletblCatalogGUITranslation.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tabletblCatalogGUITranslation.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblSpracheRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSprache As tblSpracheDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSprache = CType(Me.Table,tblSpracheDataTable)
        End Sub
        
        Public Property tblSpracheID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSprache.tblSpracheIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSpracheID' in table 'tblSprache' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSprache.tblSpracheIDColumn) = value
            End Set
        End Property
        
        Public Property Sprache() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSprache.SpracheColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sprache' in table 'tblSprache' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSprache.SpracheColumn) = value
            End Set
        End Property
        
        Public Property Beschreibung() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSprache.BeschreibungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Beschreibung' in table 'tblSprache' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSprache.BeschreibungColumn) = value
            End Set
        End Property
        
        Public Property Beschreibung_de() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSprache.Beschreibung_deColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Beschreibung_de' in table 'tblSprache' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSprache.Beschreibung_deColumn) = value
            End Set
        End Property
        
        Public Property Tabelle() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSprache.TabelleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tabelle' in table 'tblSprache' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSprache.TabelleColumn) = value
            End Set
        End Property
        
        Public Property Culture() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSprache.CultureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Culture' in table 'tblSprache' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSprache.CultureColumn) = value
            End Set
        End Property
        
        Public Function IstblSpracheIDNull() As Boolean
            Return Me.IsNull(Me.tabletblSprache.tblSpracheIDColumn)
        End Function
        
        Public Sub SettblSpracheIDNull()
            Me(Me.tabletblSprache.tblSpracheIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpracheNull() As Boolean
            Return Me.IsNull(Me.tabletblSprache.SpracheColumn)
        End Function
        
        Public Sub SetSpracheNull()
            Me(Me.tabletblSprache.SpracheColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBeschreibungNull() As Boolean
            Return Me.IsNull(Me.tabletblSprache.BeschreibungColumn)
        End Function
        
        Public Sub SetBeschreibungNull()
            Me(Me.tabletblSprache.BeschreibungColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBeschreibung_deNull() As Boolean
            Return Me.IsNull(Me.tabletblSprache.Beschreibung_deColumn)
        End Function
        
        Public Sub SetBeschreibung_deNull()
            Me(Me.tabletblSprache.Beschreibung_deColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTabelleNull() As Boolean
            Return Me.IsNull(Me.tabletblSprache.TabelleColumn)
        End Function
        
        Public Sub SetTabelleNull()
            Me(Me.tabletblSprache.TabelleColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCultureNull() As Boolean
            Return Me.IsNull(Me.tabletblSprache.CultureColumn)
        End Function
        
        Public Sub SetCultureNull()
            Me(Me.tabletblSprache.CultureColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblAdjustingSystemsTranslationRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblAdjustingSystemsTranslation As tblAdjustingSystemsTranslationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblAdjustingSystemsTranslation = CType(Me.Table,tblAdjustingSystemsTranslationDataTable)
        End Sub
        
        Public Property tblAdjustingSystemsTranslationID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.tblAdjustingSystemsTranslationIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblAdjustingSystemsTranslationID' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.tblAdjustingSystemsTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.NameColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property de() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.deColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'de' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.deColumn) = value
            End Set
        End Property
        
        Public Property en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'en' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.enColumn) = value
            End Set
        End Property
        
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fr' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.frColumn) = value
            End Set
        End Property
        
        Public Property ko() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.koColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ko' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.koColumn) = value
            End Set
        End Property
        
        Public Property it() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.itColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'it' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.itColumn) = value
            End Set
        End Property
        
        Public Property fi() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.fiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fi' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.fiColumn) = value
            End Set
        End Property
        
        Public Property zhtw() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.zhtwColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zhtw' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.zhtwColumn) = value
            End Set
        End Property
        
        Public Property da() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.daColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'da' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.daColumn) = value
            End Set
        End Property
        
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ru' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.ruColumn) = value
            End Set
        End Property
        
        Public Property sl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.slColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sl' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.slColumn) = value
            End Set
        End Property
        
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'es' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.esColumn) = value
            End Set
        End Property
        
        Public Property he() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.heColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'he' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.heColumn) = value
            End Set
        End Property
        
        Public Property no() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'no' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.noColumn) = value
            End Set
        End Property
        
        Public Property pt() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.ptColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pt' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.ptColumn) = value
            End Set
        End Property
        
        Public Property tr() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.trColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tr' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.trColumn) = value
            End Set
        End Property
        
        Public Property hu() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.huColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hu' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.huColumn) = value
            End Set
        End Property
        
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pl' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.plColumn) = value
            End Set
        End Property
        
        Public Property nl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.nlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nl' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.nlColumn) = value
            End Set
        End Property
        
        Public Property cs() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.csColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cs' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.csColumn) = value
            End Set
        End Property
        
        Public Property sv() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.svColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sv' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.svColumn) = value
            End Set
        End Property
        
        Public Property th() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.thColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'th' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.thColumn) = value
            End Set
        End Property
        
        Public Property ja() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.jaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ja' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.jaColumn) = value
            End Set
        End Property
        
        Public Property ar() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.arColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ar' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.arColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.CreatedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblAdjustingSystemsTranslation.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'tblAdjustingSystemsTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAdjustingSystemsTranslation.ModifiedColumn) = value
            End Set
        End Property
        
        Public Function IstblAdjustingSystemsTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.tblAdjustingSystemsTranslationIDColumn)
        End Function
        
        Public Sub SettblAdjustingSystemsTranslationIDNull()
            Me(Me.tabletblAdjustingSystemsTranslation.tblAdjustingSystemsTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tabletblAdjustingSystemsTranslation.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tabletblAdjustingSystemsTranslation.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsdeNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.deColumn)
        End Function
        
        Public Sub SetdeNull()
            Me(Me.tabletblAdjustingSystemsTranslation.deColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsenNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.enColumn)
        End Function
        
        Public Sub SetenNull()
            Me(Me.tabletblAdjustingSystemsTranslation.enColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.frColumn)
        End Function
        
        Public Sub SetfrNull()
            Me(Me.tabletblAdjustingSystemsTranslation.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IskoNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.koColumn)
        End Function
        
        Public Sub SetkoNull()
            Me(Me.tabletblAdjustingSystemsTranslation.koColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsitNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.itColumn)
        End Function
        
        Public Sub SetitNull()
            Me(Me.tabletblAdjustingSystemsTranslation.itColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsfiNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.fiColumn)
        End Function
        
        Public Sub SetfiNull()
            Me(Me.tabletblAdjustingSystemsTranslation.fiColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IszhtwNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.zhtwColumn)
        End Function
        
        Public Sub SetzhtwNull()
            Me(Me.tabletblAdjustingSystemsTranslation.zhtwColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsdaNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.daColumn)
        End Function
        
        Public Sub SetdaNull()
            Me(Me.tabletblAdjustingSystemsTranslation.daColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.ruColumn)
        End Function
        
        Public Sub SetruNull()
            Me(Me.tabletblAdjustingSystemsTranslation.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsslNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.slColumn)
        End Function
        
        Public Sub SetslNull()
            Me(Me.tabletblAdjustingSystemsTranslation.slColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.esColumn)
        End Function
        
        Public Sub SetesNull()
            Me(Me.tabletblAdjustingSystemsTranslation.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsheNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.heColumn)
        End Function
        
        Public Sub SetheNull()
            Me(Me.tabletblAdjustingSystemsTranslation.heColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnoNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.noColumn)
        End Function
        
        Public Sub SetnoNull()
            Me(Me.tabletblAdjustingSystemsTranslation.noColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsptNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.ptColumn)
        End Function
        
        Public Sub SetptNull()
            Me(Me.tabletblAdjustingSystemsTranslation.ptColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstrNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.trColumn)
        End Function
        
        Public Sub SettrNull()
            Me(Me.tabletblAdjustingSystemsTranslation.trColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IshuNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.huColumn)
        End Function
        
        Public Sub SethuNull()
            Me(Me.tabletblAdjustingSystemsTranslation.huColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.plColumn)
        End Function
        
        Public Sub SetplNull()
            Me(Me.tabletblAdjustingSystemsTranslation.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnlNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.nlColumn)
        End Function
        
        Public Sub SetnlNull()
            Me(Me.tabletblAdjustingSystemsTranslation.nlColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IscsNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.csColumn)
        End Function
        
        Public Sub SetcsNull()
            Me(Me.tabletblAdjustingSystemsTranslation.csColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IssvNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.svColumn)
        End Function
        
        Public Sub SetsvNull()
            Me(Me.tabletblAdjustingSystemsTranslation.svColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsthNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.thColumn)
        End Function
        
        Public Sub SetthNull()
            Me(Me.tabletblAdjustingSystemsTranslation.thColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsjaNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.jaColumn)
        End Function
        
        Public Sub SetjaNull()
            Me(Me.tabletblAdjustingSystemsTranslation.jaColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsarNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.arColumn)
        End Function
        
        Public Sub SetarNull()
            Me(Me.tabletblAdjustingSystemsTranslation.arColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tabletblAdjustingSystemsTranslation.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tabletblAdjustingSystemsTranslation.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tabletblAdjustingSystemsTranslation.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tabletblAdjustingSystemsTranslation.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tabletblAdjustingSystemsTranslation.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblSpezifikationTranslationRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSpezifikationTranslation As tblSpezifikationTranslationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSpezifikationTranslation = CType(Me.Table,tblSpezifikationTranslationDataTable)
        End Sub
        
        Public Property tblSpezifikationTranslationID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.tblSpezifikationTranslationIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSpezifikationTranslationID' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.tblSpezifikationTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property de() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.deColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'de' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.deColumn) = value
            End Set
        End Property
        
        Public Property en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'en' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.enColumn) = value
            End Set
        End Property
        
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fr' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.frColumn) = value
            End Set
        End Property
        
        Public Property ko() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.koColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ko' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.koColumn) = value
            End Set
        End Property
        
        Public Property it() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.itColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'it' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.itColumn) = value
            End Set
        End Property
        
        Public Property fi() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.fiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fi' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.fiColumn) = value
            End Set
        End Property
        
        Public Property zhtw() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.zhtwColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zhtw' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.zhtwColumn) = value
            End Set
        End Property
        
        Public Property da() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.daColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'da' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.daColumn) = value
            End Set
        End Property
        
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ru' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.ruColumn) = value
            End Set
        End Property
        
        Public Property sl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.slColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sl' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.slColumn) = value
            End Set
        End Property
        
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'es' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.esColumn) = value
            End Set
        End Property
        
        Public Property he() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.heColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'he' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.heColumn) = value
            End Set
        End Property
        
        Public Property no() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'no' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.noColumn) = value
            End Set
        End Property
        
        Public Property pt() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.ptColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pt' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.ptColumn) = value
            End Set
        End Property
        
        Public Property tr() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.trColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tr' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.trColumn) = value
            End Set
        End Property
        
        Public Property hu() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.huColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hu' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.huColumn) = value
            End Set
        End Property
        
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pl' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.plColumn) = value
            End Set
        End Property
        
        Public Property nl() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.nlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nl' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.nlColumn) = value
            End Set
        End Property
        
        Public Property cs() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.csColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cs' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.csColumn) = value
            End Set
        End Property
        
        Public Property sv() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.svColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sv' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.svColumn) = value
            End Set
        End Property
        
        Public Property th() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.thColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'th' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.thColumn) = value
            End Set
        End Property
        
        Public Property ja() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.jaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ja' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.jaColumn) = value
            End Set
        End Property
        
        Public Property ar() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.arColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ar' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.arColumn) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.CreatedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblSpezifikationTranslation.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'tblSpezifikationTranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSpezifikationTranslation.ModifiedColumn) = value
            End Set
        End Property
        
        Public Function IstblSpezifikationTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.tblSpezifikationTranslationIDColumn)
        End Function
        
        Public Sub SettblSpezifikationTranslationIDNull()
            Me(Me.tabletblSpezifikationTranslation.tblSpezifikationTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsdeNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.deColumn)
        End Function
        
        Public Sub SetdeNull()
            Me(Me.tabletblSpezifikationTranslation.deColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsenNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.enColumn)
        End Function
        
        Public Sub SetenNull()
            Me(Me.tabletblSpezifikationTranslation.enColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.frColumn)
        End Function
        
        Public Sub SetfrNull()
            Me(Me.tabletblSpezifikationTranslation.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IskoNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.koColumn)
        End Function
        
        Public Sub SetkoNull()
            Me(Me.tabletblSpezifikationTranslation.koColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsitNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.itColumn)
        End Function
        
        Public Sub SetitNull()
            Me(Me.tabletblSpezifikationTranslation.itColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsfiNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.fiColumn)
        End Function
        
        Public Sub SetfiNull()
            Me(Me.tabletblSpezifikationTranslation.fiColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IszhtwNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.zhtwColumn)
        End Function
        
        Public Sub SetzhtwNull()
            Me(Me.tabletblSpezifikationTranslation.zhtwColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsdaNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.daColumn)
        End Function
        
        Public Sub SetdaNull()
            Me(Me.tabletblSpezifikationTranslation.daColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.ruColumn)
        End Function
        
        Public Sub SetruNull()
            Me(Me.tabletblSpezifikationTranslation.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsslNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.slColumn)
        End Function
        
        Public Sub SetslNull()
            Me(Me.tabletblSpezifikationTranslation.slColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.esColumn)
        End Function
        
        Public Sub SetesNull()
            Me(Me.tabletblSpezifikationTranslation.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsheNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.heColumn)
        End Function
        
        Public Sub SetheNull()
            Me(Me.tabletblSpezifikationTranslation.heColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnoNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.noColumn)
        End Function
        
        Public Sub SetnoNull()
            Me(Me.tabletblSpezifikationTranslation.noColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsptNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.ptColumn)
        End Function
        
        Public Sub SetptNull()
            Me(Me.tabletblSpezifikationTranslation.ptColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstrNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.trColumn)
        End Function
        
        Public Sub SettrNull()
            Me(Me.tabletblSpezifikationTranslation.trColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IshuNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.huColumn)
        End Function
        
        Public Sub SethuNull()
            Me(Me.tabletblSpezifikationTranslation.huColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.plColumn)
        End Function
        
        Public Sub SetplNull()
            Me(Me.tabletblSpezifikationTranslation.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnlNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.nlColumn)
        End Function
        
        Public Sub SetnlNull()
            Me(Me.tabletblSpezifikationTranslation.nlColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IscsNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.csColumn)
        End Function
        
        Public Sub SetcsNull()
            Me(Me.tabletblSpezifikationTranslation.csColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IssvNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.svColumn)
        End Function
        
        Public Sub SetsvNull()
            Me(Me.tabletblSpezifikationTranslation.svColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsthNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.thColumn)
        End Function
        
        Public Sub SetthNull()
            Me(Me.tabletblSpezifikationTranslation.thColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsjaNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.jaColumn)
        End Function
        
        Public Sub SetjaNull()
            Me(Me.tabletblSpezifikationTranslation.jaColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsarNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.arColumn)
        End Function
        
        Public Sub SetarNull()
            Me(Me.tabletblSpezifikationTranslation.arColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tabletblSpezifikationTranslation.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tabletblSpezifikationTranslation.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tabletblSpezifikationTranslation.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tabletblSpezifikationTranslation.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tabletblSpezifikationTranslation.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class STSAllocationRow
        Inherits Global.System.Data.DataRow
        
        Private tableSTSAllocation As STSAllocationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTSAllocation = CType(Me.Table,STSAllocationDataTable)
        End Sub
        
        Public Property tblSTSAllocationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.tblSTSAllocationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSTSAllocationID' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.tblSTSAllocationIDColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property FK_tblDocumentTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.FK_tblDocumentTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FK_tblDocumentTranslationID' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.FK_tblDocumentTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property FK_tblCommentTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.FK_tblCommentTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FK_tblCommentTranslationID' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.FK_tblCommentTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property FK_tblDocument2TranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.FK_tblDocument2TranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FK_tblDocument2TranslationID' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.FK_tblDocument2TranslationIDColumn) = value
            End Set
        End Property
        
        Public Property FK_tblDescription3TranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.FK_tblDescription3TranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FK_tblDescription3TranslationID' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.FK_tblDescription3TranslationIDColumn) = value
            End Set
        End Property
        
        Public Property STS1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS1Column) = value
            End Set
        End Property
        
        Public Property STS2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS2Column) = value
            End Set
        End Property
        
        Public Property STS3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS3Column) = value
            End Set
        End Property
        
        Public Property STS4() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS4Column) = value
            End Set
        End Property
        
        Public Property STS5() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS5Column) = value
            End Set
        End Property
        
        Public Property STS6() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS6Column) = value
            End Set
        End Property
        
        Public Property STS7() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS7Column) = value
            End Set
        End Property
        
        Public Property STS8() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS8Column) = value
            End Set
        End Property
        
        Public Property STS9() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS9Column) = value
            End Set
        End Property
        
        Public Property STS10() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS10Column) = value
            End Set
        End Property
        
        Public Property STS11() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS11Column) = value
            End Set
        End Property
        
        Public Property STS12() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS12Column) = value
            End Set
        End Property
        
        Public Property STS13() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS13Column) = value
            End Set
        End Property
        
        Public Property STS14() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS14Column) = value
            End Set
        End Property
        
        Public Property STS15() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS15Column) = value
            End Set
        End Property
        
        Public Property STS16() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS16Column) = value
            End Set
        End Property
        
        Public Property STS17() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS17Column) = value
            End Set
        End Property
        
        Public Property STS18() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS18Column) = value
            End Set
        End Property
        
        Public Property STS19() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS19Column) = value
            End Set
        End Property
        
        Public Property STS20() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.STS20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.STS20Column) = value
            End Set
        End Property
        
        Public Property Document() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.DocumentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Document' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.DocumentColumn) = value
            End Set
        End Property
        
        Public Property Comment() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.CommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comment' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.CommentColumn) = value
            End Set
        End Property
        
        Public Property Document2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.Document2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Document2' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.Document2Column) = value
            End Set
        End Property
        
        Public Property Description3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTSAllocation.Description3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description3' in table 'STSAllocation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTSAllocation.Description3Column) = value
            End Set
        End Property
        
        Public Function IstblSTSAllocationIDNull() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.tblSTSAllocationIDColumn)
        End Function
        
        Public Sub SettblSTSAllocationIDNull()
            Me(Me.tableSTSAllocation.tblSTSAllocationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tableSTSAllocation.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFK_tblDocumentTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.FK_tblDocumentTranslationIDColumn)
        End Function
        
        Public Sub SetFK_tblDocumentTranslationIDNull()
            Me(Me.tableSTSAllocation.FK_tblDocumentTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFK_tblCommentTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.FK_tblCommentTranslationIDColumn)
        End Function
        
        Public Sub SetFK_tblCommentTranslationIDNull()
            Me(Me.tableSTSAllocation.FK_tblCommentTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFK_tblDocument2TranslationIDNull() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.FK_tblDocument2TranslationIDColumn)
        End Function
        
        Public Sub SetFK_tblDocument2TranslationIDNull()
            Me(Me.tableSTSAllocation.FK_tblDocument2TranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFK_tblDescription3TranslationIDNull() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.FK_tblDescription3TranslationIDColumn)
        End Function
        
        Public Sub SetFK_tblDescription3TranslationIDNull()
            Me(Me.tableSTSAllocation.FK_tblDescription3TranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS1Column)
        End Function
        
        Public Sub SetSTS1Null()
            Me(Me.tableSTSAllocation.STS1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS2Column)
        End Function
        
        Public Sub SetSTS2Null()
            Me(Me.tableSTSAllocation.STS2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS3Column)
        End Function
        
        Public Sub SetSTS3Null()
            Me(Me.tableSTSAllocation.STS3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS4Column)
        End Function
        
        Public Sub SetSTS4Null()
            Me(Me.tableSTSAllocation.STS4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS5Column)
        End Function
        
        Public Sub SetSTS5Null()
            Me(Me.tableSTSAllocation.STS5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS6Column)
        End Function
        
        Public Sub SetSTS6Null()
            Me(Me.tableSTSAllocation.STS6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS7Column)
        End Function
        
        Public Sub SetSTS7Null()
            Me(Me.tableSTSAllocation.STS7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS8Column)
        End Function
        
        Public Sub SetSTS8Null()
            Me(Me.tableSTSAllocation.STS8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS9Column)
        End Function
        
        Public Sub SetSTS9Null()
            Me(Me.tableSTSAllocation.STS9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS10Column)
        End Function
        
        Public Sub SetSTS10Null()
            Me(Me.tableSTSAllocation.STS10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS11Column)
        End Function
        
        Public Sub SetSTS11Null()
            Me(Me.tableSTSAllocation.STS11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS12Column)
        End Function
        
        Public Sub SetSTS12Null()
            Me(Me.tableSTSAllocation.STS12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS13Column)
        End Function
        
        Public Sub SetSTS13Null()
            Me(Me.tableSTSAllocation.STS13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS14Column)
        End Function
        
        Public Sub SetSTS14Null()
            Me(Me.tableSTSAllocation.STS14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS15Column)
        End Function
        
        Public Sub SetSTS15Null()
            Me(Me.tableSTSAllocation.STS15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS16Column)
        End Function
        
        Public Sub SetSTS16Null()
            Me(Me.tableSTSAllocation.STS16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS17Column)
        End Function
        
        Public Sub SetSTS17Null()
            Me(Me.tableSTSAllocation.STS17Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS18Column)
        End Function
        
        Public Sub SetSTS18Null()
            Me(Me.tableSTSAllocation.STS18Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS19Column)
        End Function
        
        Public Sub SetSTS19Null()
            Me(Me.tableSTSAllocation.STS19Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.STS20Column)
        End Function
        
        Public Sub SetSTS20Null()
            Me(Me.tableSTSAllocation.STS20Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocumentNull() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.DocumentColumn)
        End Function
        
        Public Sub SetDocumentNull()
            Me(Me.tableSTSAllocation.DocumentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentNull() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.CommentColumn)
        End Function
        
        Public Sub SetCommentNull()
            Me(Me.tableSTSAllocation.CommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocument2Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.Document2Column)
        End Function
        
        Public Sub SetDocument2Null()
            Me(Me.tableSTSAllocation.Document2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescription3Null() As Boolean
            Return Me.IsNull(Me.tableSTSAllocation.Description3Column)
        End Function
        
        Public Sub SetDescription3Null()
            Me(Me.tableSTSAllocation.Description3Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblCatalogGUITranslationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblCatalogGUITranslationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblCatalogGUITranslationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblCatalogGUITranslationRow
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
    Public Class tblSpracheRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblSpracheRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblSpracheRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblSpracheRow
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
    Public Class tblAdjustingSystemsTranslationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblAdjustingSystemsTranslationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblAdjustingSystemsTranslationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblAdjustingSystemsTranslationRow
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
    Public Class tblSpezifikationTranslationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblSpezifikationTranslationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblSpezifikationTranslationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblSpezifikationTranslationRow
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
    Public Class STSAllocationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As STSAllocationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As STSAllocationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As STSAllocationRow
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
