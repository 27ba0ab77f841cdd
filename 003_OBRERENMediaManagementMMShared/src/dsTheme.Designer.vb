Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTheme"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsTheme
    Inherits Global.System.Data.DataSet
    
    Private tabletblTheme As tblThemeDataTable
    
    Private tableThemeTitleGfx As ThemeTitleGfxDataTable
    
    Private tableThemeCartTitleGfx As ThemeCartTitleGfxDataTable
    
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
            If (Not (ds.Tables("tblTheme")) Is Nothing) Then
                MyBase.Tables.Add(New tblThemeDataTable(ds.Tables("tblTheme")))
            End If
            If (Not (ds.Tables("ThemeTitleGfx")) Is Nothing) Then
                MyBase.Tables.Add(New ThemeTitleGfxDataTable(ds.Tables("ThemeTitleGfx")))
            End If
            If (Not (ds.Tables("ThemeCartTitleGfx")) Is Nothing) Then
                MyBase.Tables.Add(New ThemeCartTitleGfxDataTable(ds.Tables("ThemeCartTitleGfx")))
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
    Public ReadOnly Property tblTheme() As tblThemeDataTable
        Get
            Return Me.tabletblTheme
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ThemeTitleGfx() As ThemeTitleGfxDataTable
        Get
            Return Me.tableThemeTitleGfx
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ThemeCartTitleGfx() As ThemeCartTitleGfxDataTable
        Get
            Return Me.tableThemeCartTitleGfx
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
        Dim cln As dsTheme = CType(MyBase.Clone,dsTheme)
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
            If (Not (ds.Tables("tblTheme")) Is Nothing) Then
                MyBase.Tables.Add(New tblThemeDataTable(ds.Tables("tblTheme")))
            End If
            If (Not (ds.Tables("ThemeTitleGfx")) Is Nothing) Then
                MyBase.Tables.Add(New ThemeTitleGfxDataTable(ds.Tables("ThemeTitleGfx")))
            End If
            If (Not (ds.Tables("ThemeCartTitleGfx")) Is Nothing) Then
                MyBase.Tables.Add(New ThemeCartTitleGfxDataTable(ds.Tables("ThemeCartTitleGfx")))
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
        Me.tabletblTheme = CType(MyBase.Tables("tblTheme"),tblThemeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblTheme) Is Nothing) Then
                Me.tabletblTheme.InitVars
            End If
        End If
        Me.tableThemeTitleGfx = CType(MyBase.Tables("ThemeTitleGfx"),ThemeTitleGfxDataTable)
        If (initTable = true) Then
            If (Not (Me.tableThemeTitleGfx) Is Nothing) Then
                Me.tableThemeTitleGfx.InitVars
            End If
        End If
        Me.tableThemeCartTitleGfx = CType(MyBase.Tables("ThemeCartTitleGfx"),ThemeCartTitleGfxDataTable)
        If (initTable = true) Then
            If (Not (Me.tableThemeCartTitleGfx) Is Nothing) Then
                Me.tableThemeCartTitleGfx.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsTheme"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsTheme.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblTheme = New tblThemeDataTable()
        MyBase.Tables.Add(Me.tabletblTheme)
        Me.tableThemeTitleGfx = New ThemeTitleGfxDataTable()
        MyBase.Tables.Add(Me.tableThemeTitleGfx)
        Me.tableThemeCartTitleGfx = New ThemeCartTitleGfxDataTable()
        MyBase.Tables.Add(Me.tableThemeCartTitleGfx)
    End Sub
    
    Private Function ShouldSerializetblTheme() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeThemeTitleGfx() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeThemeCartTitleGfx() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsTheme = New dsTheme()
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
    
    Public Delegate Sub tblThemeRowChangeEventHandler(ByVal sender As Object, ByVal e As tblThemeRowChangeEvent)
    
    Public Delegate Sub ThemeTitleGfxRowChangeEventHandler(ByVal sender As Object, ByVal e As ThemeTitleGfxRowChangeEvent)
    
    Public Delegate Sub ThemeCartTitleGfxRowChangeEventHandler(ByVal sender As Object, ByVal e As ThemeCartTitleGfxRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblThemeDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblThemeRow)
        
        Private columntblThemeID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnOverwriteThemeForFile As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblTheme"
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
        
        Public ReadOnly Property tblThemeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblThemeID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property OverwriteThemeForFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverwriteThemeForFile
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblThemeRow
            Get
                Return CType(Me.Rows(index),tblThemeRow)
            End Get
        End Property
        
        Public Event tblThemeRowChanging As tblThemeRowChangeEventHandler
        
        Public Event tblThemeRowChanged As tblThemeRowChangeEventHandler
        
        Public Event tblThemeRowDeleting As tblThemeRowChangeEventHandler
        
        Public Event tblThemeRowDeleted As tblThemeRowChangeEventHandler
        
        Public Overloads Sub AddtblThemeRow(ByVal row As tblThemeRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblThemeRow(ByVal tblThemeID As Integer, ByVal Name As String, ByVal OverwriteThemeForFile As Integer) As tblThemeRow
            Dim rowtblThemeRow As tblThemeRow = CType(Me.NewRow,tblThemeRow)
            Dim columnValuesArray() As Object = New Object() {tblThemeID, Name, OverwriteThemeForFile}
            rowtblThemeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblThemeRow)
            Return rowtblThemeRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblThemeDataTable = CType(MyBase.Clone,tblThemeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblThemeDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblThemeID = MyBase.Columns("tblThemeID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnOverwriteThemeForFile = MyBase.Columns("OverwriteThemeForFile")
        End Sub
        
        Private Sub InitClass()
            Me.columntblThemeID = New Global.System.Data.DataColumn("tblThemeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblThemeID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnOverwriteThemeForFile = New Global.System.Data.DataColumn("OverwriteThemeForFile", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverwriteThemeForFile)
        End Sub
        
        Public Function NewtblThemeRow() As tblThemeRow
            Return CType(Me.NewRow,tblThemeRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblThemeRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblThemeRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblThemeRowChangedEvent) Is Nothing) Then
                RaiseEvent tblThemeRowChanged(Me, New tblThemeRowChangeEvent(CType(e.Row,tblThemeRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblThemeRowChangingEvent) Is Nothing) Then
                RaiseEvent tblThemeRowChanging(Me, New tblThemeRowChangeEvent(CType(e.Row,tblThemeRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblThemeRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblThemeRowDeleted(Me, New tblThemeRowChangeEvent(CType(e.Row,tblThemeRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblThemeRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblThemeRowDeleting(Me, New tblThemeRowChangeEvent(CType(e.Row,tblThemeRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblThemeRow(ByVal row As tblThemeRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTheme = New dsTheme()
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
            attribute2.FixedValue = "tblThemeDataTable"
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
    Partial Public Class ThemeTitleGfxDataTable
        Inherits Global.System.Data.TypedTableBase(Of ThemeTitleGfxRow)
        
        Private columntblThemeTitleGfxID As Global.System.Data.DataColumn
        
        Private columnPicture As Global.System.Data.DataColumn
        
        Private columnTheme As Global.System.Data.DataColumn
        
        Private columnSpezifikation As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "ThemeTitleGfx"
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
        
        Public ReadOnly Property tblThemeTitleGfxIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblThemeTitleGfxID
            End Get
        End Property
        
        Public ReadOnly Property PictureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture
            End Get
        End Property
        
        Public ReadOnly Property ThemeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTheme
            End Get
        End Property
        
        Public ReadOnly Property SpezifikationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpezifikation
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As ThemeTitleGfxRow
            Get
                Return CType(Me.Rows(index),ThemeTitleGfxRow)
            End Get
        End Property
        
        Public Event ThemeTitleGfxRowChanging As ThemeTitleGfxRowChangeEventHandler
        
        Public Event ThemeTitleGfxRowChanged As ThemeTitleGfxRowChangeEventHandler
        
        Public Event ThemeTitleGfxRowDeleting As ThemeTitleGfxRowChangeEventHandler
        
        Public Event ThemeTitleGfxRowDeleted As ThemeTitleGfxRowChangeEventHandler
        
        Public Overloads Sub AddThemeTitleGfxRow(ByVal row As ThemeTitleGfxRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddThemeTitleGfxRow(ByVal tblThemeTitleGfxID As Integer, ByVal Picture() As Byte, ByVal Theme As String, ByVal Spezifikation As String) As ThemeTitleGfxRow
            Dim rowThemeTitleGfxRow As ThemeTitleGfxRow = CType(Me.NewRow,ThemeTitleGfxRow)
            Dim columnValuesArray() As Object = New Object() {tblThemeTitleGfxID, Picture, Theme, Spezifikation}
            rowThemeTitleGfxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowThemeTitleGfxRow)
            Return rowThemeTitleGfxRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ThemeTitleGfxDataTable = CType(MyBase.Clone,ThemeTitleGfxDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ThemeTitleGfxDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblThemeTitleGfxID = MyBase.Columns("tblThemeTitleGfxID")
            Me.columnPicture = MyBase.Columns("Picture")
            Me.columnTheme = MyBase.Columns("Theme")
            Me.columnSpezifikation = MyBase.Columns("Spezifikation")
        End Sub
        
        Private Sub InitClass()
            Me.columntblThemeTitleGfxID = New Global.System.Data.DataColumn("tblThemeTitleGfxID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblThemeTitleGfxID)
            Me.columnPicture = New Global.System.Data.DataColumn("Picture", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture)
            Me.columnTheme = New Global.System.Data.DataColumn("Theme", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTheme)
            Me.columnSpezifikation = New Global.System.Data.DataColumn("Spezifikation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpezifikation)
        End Sub
        
        Public Function NewThemeTitleGfxRow() As ThemeTitleGfxRow
            Return CType(Me.NewRow,ThemeTitleGfxRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ThemeTitleGfxRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ThemeTitleGfxRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ThemeTitleGfxRowChangedEvent) Is Nothing) Then
                RaiseEvent ThemeTitleGfxRowChanged(Me, New ThemeTitleGfxRowChangeEvent(CType(e.Row,ThemeTitleGfxRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ThemeTitleGfxRowChangingEvent) Is Nothing) Then
                RaiseEvent ThemeTitleGfxRowChanging(Me, New ThemeTitleGfxRowChangeEvent(CType(e.Row,ThemeTitleGfxRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ThemeTitleGfxRowDeletedEvent) Is Nothing) Then
                RaiseEvent ThemeTitleGfxRowDeleted(Me, New ThemeTitleGfxRowChangeEvent(CType(e.Row,ThemeTitleGfxRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ThemeTitleGfxRowDeletingEvent) Is Nothing) Then
                RaiseEvent ThemeTitleGfxRowDeleting(Me, New ThemeTitleGfxRowChangeEvent(CType(e.Row,ThemeTitleGfxRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveThemeTitleGfxRow(ByVal row As ThemeTitleGfxRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTheme = New dsTheme()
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
            attribute2.FixedValue = "ThemeTitleGfxDataTable"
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
    Partial Public Class ThemeCartTitleGfxDataTable
        Inherits Global.System.Data.TypedTableBase(Of ThemeCartTitleGfxRow)
        
        Private columntblThemeCartTitleGfxID As Global.System.Data.DataColumn
        
        Private columnPicture As Global.System.Data.DataColumn
        
        Private columnTheme As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "ThemeCartTitleGfx"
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
        
        Public ReadOnly Property tblThemeCartTitleGfxIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblThemeCartTitleGfxID
            End Get
        End Property
        
        Public ReadOnly Property PictureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture
            End Get
        End Property
        
        Public ReadOnly Property ThemeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTheme
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As ThemeCartTitleGfxRow
            Get
                Return CType(Me.Rows(index),ThemeCartTitleGfxRow)
            End Get
        End Property
        
        Public Event ThemeCartTitleGfxRowChanging As ThemeCartTitleGfxRowChangeEventHandler
        
        Public Event ThemeCartTitleGfxRowChanged As ThemeCartTitleGfxRowChangeEventHandler
        
        Public Event ThemeCartTitleGfxRowDeleting As ThemeCartTitleGfxRowChangeEventHandler
        
        Public Event ThemeCartTitleGfxRowDeleted As ThemeCartTitleGfxRowChangeEventHandler
        
        Public Overloads Sub AddThemeCartTitleGfxRow(ByVal row As ThemeCartTitleGfxRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddThemeCartTitleGfxRow(ByVal tblThemeCartTitleGfxID As Integer, ByVal Picture() As Byte, ByVal Theme As String) As ThemeCartTitleGfxRow
            Dim rowThemeCartTitleGfxRow As ThemeCartTitleGfxRow = CType(Me.NewRow,ThemeCartTitleGfxRow)
            Dim columnValuesArray() As Object = New Object() {tblThemeCartTitleGfxID, Picture, Theme}
            rowThemeCartTitleGfxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowThemeCartTitleGfxRow)
            Return rowThemeCartTitleGfxRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ThemeCartTitleGfxDataTable = CType(MyBase.Clone,ThemeCartTitleGfxDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ThemeCartTitleGfxDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblThemeCartTitleGfxID = MyBase.Columns("tblThemeCartTitleGfxID")
            Me.columnPicture = MyBase.Columns("Picture")
            Me.columnTheme = MyBase.Columns("Theme")
        End Sub
        
        Private Sub InitClass()
            Me.columntblThemeCartTitleGfxID = New Global.System.Data.DataColumn("tblThemeCartTitleGfxID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblThemeCartTitleGfxID)
            Me.columnPicture = New Global.System.Data.DataColumn("Picture", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture)
            Me.columnTheme = New Global.System.Data.DataColumn("Theme", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTheme)
        End Sub
        
        Public Function NewThemeCartTitleGfxRow() As ThemeCartTitleGfxRow
            Return CType(Me.NewRow,ThemeCartTitleGfxRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ThemeCartTitleGfxRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ThemeCartTitleGfxRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ThemeCartTitleGfxRowChangedEvent) Is Nothing) Then
                RaiseEvent ThemeCartTitleGfxRowChanged(Me, New ThemeCartTitleGfxRowChangeEvent(CType(e.Row,ThemeCartTitleGfxRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ThemeCartTitleGfxRowChangingEvent) Is Nothing) Then
                RaiseEvent ThemeCartTitleGfxRowChanging(Me, New ThemeCartTitleGfxRowChangeEvent(CType(e.Row,ThemeCartTitleGfxRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ThemeCartTitleGfxRowDeletedEvent) Is Nothing) Then
                RaiseEvent ThemeCartTitleGfxRowDeleted(Me, New ThemeCartTitleGfxRowChangeEvent(CType(e.Row,ThemeCartTitleGfxRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ThemeCartTitleGfxRowDeletingEvent) Is Nothing) Then
                RaiseEvent ThemeCartTitleGfxRowDeleting(Me, New ThemeCartTitleGfxRowChangeEvent(CType(e.Row,ThemeCartTitleGfxRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveThemeCartTitleGfxRow(ByVal row As ThemeCartTitleGfxRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTheme = New dsTheme()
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
            attribute2.FixedValue = "ThemeCartTitleGfxDataTable"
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
    Partial Public Class tblThemeRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblTheme As tblThemeDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblTheme = CType(Me.Table,tblThemeDataTable)
        End Sub
        
        Public Property tblThemeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblTheme.tblThemeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblThemeID' in table 'tblTheme' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTheme.tblThemeIDColumn) = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTheme.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblTheme' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTheme.NameColumn) = value
            End Set
        End Property
        
        Public Property OverwriteThemeForFile() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblTheme.OverwriteThemeForFileColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverwriteThemeForFile' in table 'tblTheme' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTheme.OverwriteThemeForFileColumn) = value
            End Set
        End Property
        
        Public Function IstblThemeIDNull() As Boolean
            Return Me.IsNull(Me.tabletblTheme.tblThemeIDColumn)
        End Function
        
        Public Sub SettblThemeIDNull()
            Me(Me.tabletblTheme.tblThemeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblTheme.NameColumn)
        End Function
        
        Public Sub SetNameNull()
            Me(Me.tabletblTheme.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsOverwriteThemeForFileNull() As Boolean
            Return Me.IsNull(Me.tabletblTheme.OverwriteThemeForFileColumn)
        End Function
        
        Public Sub SetOverwriteThemeForFileNull()
            Me(Me.tabletblTheme.OverwriteThemeForFileColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ThemeTitleGfxRow
        Inherits Global.System.Data.DataRow
        
        Private tableThemeTitleGfx As ThemeTitleGfxDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableThemeTitleGfx = CType(Me.Table,ThemeTitleGfxDataTable)
        End Sub
        
        Public Property tblThemeTitleGfxID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableThemeTitleGfx.tblThemeTitleGfxIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblThemeTitleGfxID' in table 'ThemeTitleGfx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThemeTitleGfx.tblThemeTitleGfxIDColumn) = value
            End Set
        End Property
        
        Public Property Picture() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableThemeTitleGfx.PictureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture' in table 'ThemeTitleGfx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThemeTitleGfx.PictureColumn) = value
            End Set
        End Property
        
        Public Property Theme() As String
            Get
                Try 
                    Return CType(Me(Me.tableThemeTitleGfx.ThemeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Theme' in table 'ThemeTitleGfx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThemeTitleGfx.ThemeColumn) = value
            End Set
        End Property
        
        Public Property Spezifikation() As String
            Get
                Try 
                    Return CType(Me(Me.tableThemeTitleGfx.SpezifikationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spezifikation' in table 'ThemeTitleGfx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThemeTitleGfx.SpezifikationColumn) = value
            End Set
        End Property
        
        Public Function IstblThemeTitleGfxIDNull() As Boolean
            Return Me.IsNull(Me.tableThemeTitleGfx.tblThemeTitleGfxIDColumn)
        End Function
        
        Public Sub SettblThemeTitleGfxIDNull()
            Me(Me.tableThemeTitleGfx.tblThemeTitleGfxIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPictureNull() As Boolean
            Return Me.IsNull(Me.tableThemeTitleGfx.PictureColumn)
        End Function
        
        Public Sub SetPictureNull()
            Me(Me.tableThemeTitleGfx.PictureColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsThemeNull() As Boolean
            Return Me.IsNull(Me.tableThemeTitleGfx.ThemeColumn)
        End Function
        
        Public Sub SetThemeNull()
            Me(Me.tableThemeTitleGfx.ThemeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpezifikationNull() As Boolean
            Return Me.IsNull(Me.tableThemeTitleGfx.SpezifikationColumn)
        End Function
        
        Public Sub SetSpezifikationNull()
            Me(Me.tableThemeTitleGfx.SpezifikationColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ThemeCartTitleGfxRow
        Inherits Global.System.Data.DataRow
        
        Private tableThemeCartTitleGfx As ThemeCartTitleGfxDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableThemeCartTitleGfx = CType(Me.Table,ThemeCartTitleGfxDataTable)
        End Sub
        
        Public Property tblThemeCartTitleGfxID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableThemeCartTitleGfx.tblThemeCartTitleGfxIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblThemeCartTitleGfxID' in table 'ThemeCartTitleGfx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThemeCartTitleGfx.tblThemeCartTitleGfxIDColumn) = value
            End Set
        End Property
        
        Public Property Picture() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableThemeCartTitleGfx.PictureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Picture' in table 'ThemeCartTitleGfx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThemeCartTitleGfx.PictureColumn) = value
            End Set
        End Property
        
        Public Property Theme() As String
            Get
                Try 
                    Return CType(Me(Me.tableThemeCartTitleGfx.ThemeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Theme' in table 'ThemeCartTitleGfx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThemeCartTitleGfx.ThemeColumn) = value
            End Set
        End Property
        
        Public Function IstblThemeCartTitleGfxIDNull() As Boolean
            Return Me.IsNull(Me.tableThemeCartTitleGfx.tblThemeCartTitleGfxIDColumn)
        End Function
        
        Public Sub SettblThemeCartTitleGfxIDNull()
            Me(Me.tableThemeCartTitleGfx.tblThemeCartTitleGfxIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPictureNull() As Boolean
            Return Me.IsNull(Me.tableThemeCartTitleGfx.PictureColumn)
        End Function
        
        Public Sub SetPictureNull()
            Me(Me.tableThemeCartTitleGfx.PictureColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsThemeNull() As Boolean
            Return Me.IsNull(Me.tableThemeCartTitleGfx.ThemeColumn)
        End Function
        
        Public Sub SetThemeNull()
            Me(Me.tableThemeCartTitleGfx.ThemeColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblThemeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblThemeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblThemeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblThemeRow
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
    Public Class ThemeTitleGfxRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ThemeTitleGfxRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As ThemeTitleGfxRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As ThemeTitleGfxRow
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
    Public Class ThemeCartTitleGfxRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ThemeCartTitleGfxRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As ThemeCartTitleGfxRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As ThemeCartTitleGfxRow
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
