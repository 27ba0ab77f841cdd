Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSpezifikationTypHersteller"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsSpezifikationTypHersteller
    Inherits Global.System.Data.DataSet
    
    Private tableHerstellerTypSpezifikation As HerstellerTypSpezifikationDataTable
    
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
            If (Not (ds.Tables("HerstellerTypSpezifikation")) Is Nothing) Then
                MyBase.Tables.Add(New HerstellerTypSpezifikationDataTable(ds.Tables("HerstellerTypSpezifikation")))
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
    Public ReadOnly Property HerstellerTypSpezifikation() As HerstellerTypSpezifikationDataTable
        Get
            Return Me.tableHerstellerTypSpezifikation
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
        Dim cln As dsSpezifikationTypHersteller = CType(MyBase.Clone,dsSpezifikationTypHersteller)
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
            If (Not (ds.Tables("HerstellerTypSpezifikation")) Is Nothing) Then
                MyBase.Tables.Add(New HerstellerTypSpezifikationDataTable(ds.Tables("HerstellerTypSpezifikation")))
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
        Me.tableHerstellerTypSpezifikation = CType(MyBase.Tables("HerstellerTypSpezifikation"),HerstellerTypSpezifikationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHerstellerTypSpezifikation) Is Nothing) Then
                Me.tableHerstellerTypSpezifikation.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsSpezifikationTypHersteller"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSpezifikationTypHersteller.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableHerstellerTypSpezifikation = New HerstellerTypSpezifikationDataTable()
        MyBase.Tables.Add(Me.tableHerstellerTypSpezifikation)
    End Sub
    
    Private Function ShouldSerializeHerstellerTypSpezifikation() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsSpezifikationTypHersteller = New dsSpezifikationTypHersteller()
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
    
    Public Delegate Sub HerstellerTypSpezifikationRowChangeEventHandler(ByVal sender As Object, ByVal e As HerstellerTypSpezifikationRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class HerstellerTypSpezifikationDataTable
        Inherits Global.System.Data.TypedTableBase(Of HerstellerTypSpezifikationRow)
        
        Private columntblSpezifikationID As Global.System.Data.DataColumn
        
        Private columnSpezifikationName As Global.System.Data.DataColumn
        
        Private columnKeyName As Global.System.Data.DataColumn
        
        Private columnPictureCAD As Global.System.Data.DataColumn
        
        Private columntblSpezifikationTypHerstellerID As Global.System.Data.DataColumn
        
        Private columnSpezifikation As Global.System.Data.DataColumn
        
        Private columnFK_tblSpezifikationTranslationID As Global.System.Data.DataColumn
        
        Private columnDCount As Global.System.Data.DataColumn
        
        Private columnSCount As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "HerstellerTypSpezifikation"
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
        
        Public ReadOnly Property tblSpezifikationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSpezifikationID
            End Get
        End Property
        
        Public ReadOnly Property SpezifikationNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpezifikationName
            End Get
        End Property
        
        Public ReadOnly Property KeyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeyName
            End Get
        End Property
        
        Public ReadOnly Property PictureCADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPictureCAD
            End Get
        End Property
        
        Public ReadOnly Property tblSpezifikationTypHerstellerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSpezifikationTypHerstellerID
            End Get
        End Property
        
        Public ReadOnly Property SpezifikationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpezifikation
            End Get
        End Property
        
        Public ReadOnly Property FK_tblSpezifikationTranslationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK_tblSpezifikationTranslationID
            End Get
        End Property
        
        Public ReadOnly Property DCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCount
            End Get
        End Property
        
        Public ReadOnly Property SCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCount
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As HerstellerTypSpezifikationRow
            Get
                Return CType(Me.Rows(index),HerstellerTypSpezifikationRow)
            End Get
        End Property
        
        Public Event HerstellerTypSpezifikationRowChanging As HerstellerTypSpezifikationRowChangeEventHandler
        
        Public Event HerstellerTypSpezifikationRowChanged As HerstellerTypSpezifikationRowChangeEventHandler
        
        Public Event HerstellerTypSpezifikationRowDeleting As HerstellerTypSpezifikationRowChangeEventHandler
        
        Public Event HerstellerTypSpezifikationRowDeleted As HerstellerTypSpezifikationRowChangeEventHandler
        
        Public Overloads Sub AddHerstellerTypSpezifikationRow(ByVal row As HerstellerTypSpezifikationRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddHerstellerTypSpezifikationRow(ByVal tblSpezifikationID As Integer, ByVal SpezifikationName As String, ByVal KeyName As String, ByVal PictureCAD() As Byte, ByVal tblSpezifikationTypHerstellerID As Integer, ByVal Spezifikation As Integer, ByVal FK_tblSpezifikationTranslationID As Integer, ByVal DCount As Integer, ByVal SCount As Integer) As HerstellerTypSpezifikationRow
            Dim rowHerstellerTypSpezifikationRow As HerstellerTypSpezifikationRow = CType(Me.NewRow,HerstellerTypSpezifikationRow)
            Dim columnValuesArray() As Object = New Object() {tblSpezifikationID, SpezifikationName, KeyName, PictureCAD, tblSpezifikationTypHerstellerID, Spezifikation, FK_tblSpezifikationTranslationID, DCount, SCount}
            rowHerstellerTypSpezifikationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHerstellerTypSpezifikationRow)
            Return rowHerstellerTypSpezifikationRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HerstellerTypSpezifikationDataTable = CType(MyBase.Clone,HerstellerTypSpezifikationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HerstellerTypSpezifikationDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSpezifikationID = MyBase.Columns("tblSpezifikationID")
            Me.columnSpezifikationName = MyBase.Columns("SpezifikationName")
            Me.columnKeyName = MyBase.Columns("KeyName")
            Me.columnPictureCAD = MyBase.Columns("PictureCAD")
            Me.columntblSpezifikationTypHerstellerID = MyBase.Columns("tblSpezifikationTypHerstellerID")
            Me.columnSpezifikation = MyBase.Columns("Spezifikation")
            Me.columnFK_tblSpezifikationTranslationID = MyBase.Columns("FK_tblSpezifikationTranslationID")
            Me.columnDCount = MyBase.Columns("DCount")
            Me.columnSCount = MyBase.Columns("SCount")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSpezifikationID = New Global.System.Data.DataColumn("tblSpezifikationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSpezifikationID)
            Me.columnSpezifikationName = New Global.System.Data.DataColumn("SpezifikationName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpezifikationName)
            Me.columnKeyName = New Global.System.Data.DataColumn("KeyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeyName)
            Me.columnPictureCAD = New Global.System.Data.DataColumn("PictureCAD", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPictureCAD)
            Me.columntblSpezifikationTypHerstellerID = New Global.System.Data.DataColumn("tblSpezifikationTypHerstellerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSpezifikationTypHerstellerID)
            Me.columnSpezifikation = New Global.System.Data.DataColumn("Spezifikation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpezifikation)
            Me.columnFK_tblSpezifikationTranslationID = New Global.System.Data.DataColumn("FK_tblSpezifikationTranslationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFK_tblSpezifikationTranslationID)
            Me.columnDCount = New Global.System.Data.DataColumn("DCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCount)
            Me.columnSCount = New Global.System.Data.DataColumn("SCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCount)
        End Sub
        
        Public Function NewHerstellerTypSpezifikationRow() As HerstellerTypSpezifikationRow
            Return CType(Me.NewRow,HerstellerTypSpezifikationRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HerstellerTypSpezifikationRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HerstellerTypSpezifikationRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.HerstellerTypSpezifikationRowChangedEvent) Is Nothing) Then
                RaiseEvent HerstellerTypSpezifikationRowChanged(Me, New HerstellerTypSpezifikationRowChangeEvent(CType(e.Row,HerstellerTypSpezifikationRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.HerstellerTypSpezifikationRowChangingEvent) Is Nothing) Then
                RaiseEvent HerstellerTypSpezifikationRowChanging(Me, New HerstellerTypSpezifikationRowChangeEvent(CType(e.Row,HerstellerTypSpezifikationRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.HerstellerTypSpezifikationRowDeletedEvent) Is Nothing) Then
                RaiseEvent HerstellerTypSpezifikationRowDeleted(Me, New HerstellerTypSpezifikationRowChangeEvent(CType(e.Row,HerstellerTypSpezifikationRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.HerstellerTypSpezifikationRowDeletingEvent) Is Nothing) Then
                RaiseEvent HerstellerTypSpezifikationRowDeleting(Me, New HerstellerTypSpezifikationRowChangeEvent(CType(e.Row,HerstellerTypSpezifikationRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveHerstellerTypSpezifikationRow(ByVal row As HerstellerTypSpezifikationRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSpezifikationTypHersteller = New dsSpezifikationTypHersteller()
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
            attribute2.FixedValue = "HerstellerTypSpezifikationDataTable"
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
    Partial Public Class HerstellerTypSpezifikationRow
        Inherits Global.System.Data.DataRow
        
        Private tableHerstellerTypSpezifikation As HerstellerTypSpezifikationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHerstellerTypSpezifikation = CType(Me.Table,HerstellerTypSpezifikationDataTable)
        End Sub
        
        Public Property tblSpezifikationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.tblSpezifikationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSpezifikationID' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.tblSpezifikationIDColumn) = value
            End Set
        End Property
        
        Public Property SpezifikationName() As String
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.SpezifikationNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpezifikationName' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.SpezifikationNameColumn) = value
            End Set
        End Property
        
        Public Property KeyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.KeyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KeyName' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.KeyNameColumn) = value
            End Set
        End Property
        
        Public Property PictureCAD() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.PictureCADColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PictureCAD' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.PictureCADColumn) = value
            End Set
        End Property
        
        Public Property tblSpezifikationTypHerstellerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.tblSpezifikationTypHerstellerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSpezifikationTypHerstellerID' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.tblSpezifikationTypHerstellerIDColumn) = value
            End Set
        End Property
        
        Public Property Spezifikation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.SpezifikationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spezifikation' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.SpezifikationColumn) = value
            End Set
        End Property
        
        Public Property FK_tblSpezifikationTranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.FK_tblSpezifikationTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FK_tblSpezifikationTranslationID' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.FK_tblSpezifikationTranslationIDColumn) = value
            End Set
        End Property
        
        Public Property DCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.DCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCount' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.DCountColumn) = value
            End Set
        End Property
        
        Public Property SCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHerstellerTypSpezifikation.SCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SCount' in table 'HerstellerTypSpezifikation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHerstellerTypSpezifikation.SCountColumn) = value
            End Set
        End Property
        
        Public Function IstblSpezifikationIDNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.tblSpezifikationIDColumn)
        End Function
        
        Public Sub SettblSpezifikationIDNull()
            Me(Me.tableHerstellerTypSpezifikation.tblSpezifikationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpezifikationNameNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.SpezifikationNameColumn)
        End Function
        
        Public Sub SetSpezifikationNameNull()
            Me(Me.tableHerstellerTypSpezifikation.SpezifikationNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKeyNameNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.KeyNameColumn)
        End Function
        
        Public Sub SetKeyNameNull()
            Me(Me.tableHerstellerTypSpezifikation.KeyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPictureCADNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.PictureCADColumn)
        End Function
        
        Public Sub SetPictureCADNull()
            Me(Me.tableHerstellerTypSpezifikation.PictureCADColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblSpezifikationTypHerstellerIDNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.tblSpezifikationTypHerstellerIDColumn)
        End Function
        
        Public Sub SettblSpezifikationTypHerstellerIDNull()
            Me(Me.tableHerstellerTypSpezifikation.tblSpezifikationTypHerstellerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpezifikationNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.SpezifikationColumn)
        End Function
        
        Public Sub SetSpezifikationNull()
            Me(Me.tableHerstellerTypSpezifikation.SpezifikationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFK_tblSpezifikationTranslationIDNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.FK_tblSpezifikationTranslationIDColumn)
        End Function
        
        Public Sub SetFK_tblSpezifikationTranslationIDNull()
            Me(Me.tableHerstellerTypSpezifikation.FK_tblSpezifikationTranslationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDCountNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.DCountColumn)
        End Function
        
        Public Sub SetDCountNull()
            Me(Me.tableHerstellerTypSpezifikation.DCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSCountNull() As Boolean
            Return Me.IsNull(Me.tableHerstellerTypSpezifikation.SCountColumn)
        End Function
        
        Public Sub SetSCountNull()
            Me(Me.tableHerstellerTypSpezifikation.SCountColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class HerstellerTypSpezifikationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As HerstellerTypSpezifikationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As HerstellerTypSpezifikationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As HerstellerTypSpezifikationRow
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
