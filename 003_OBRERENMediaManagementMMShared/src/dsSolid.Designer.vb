Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSolid"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsSolid
    Inherits Global.System.Data.DataSet
    
    Private tableSolidList As SolidListDataTable
    
    Private tableSolidHelpPicture As SolidHelpPictureDataTable
    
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
            If (Not (ds.Tables("SolidList")) Is Nothing) Then
                MyBase.Tables.Add(New SolidListDataTable(ds.Tables("SolidList")))
            End If
            If (Not (ds.Tables("SolidHelpPicture")) Is Nothing) Then
                MyBase.Tables.Add(New SolidHelpPictureDataTable(ds.Tables("SolidHelpPicture")))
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
    Public ReadOnly Property SolidList() As SolidListDataTable
        Get
            Return Me.tableSolidList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SolidHelpPicture() As SolidHelpPictureDataTable
        Get
            Return Me.tableSolidHelpPicture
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
        Dim cln As dsSolid = CType(MyBase.Clone,dsSolid)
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
            If (Not (ds.Tables("SolidList")) Is Nothing) Then
                MyBase.Tables.Add(New SolidListDataTable(ds.Tables("SolidList")))
            End If
            If (Not (ds.Tables("SolidHelpPicture")) Is Nothing) Then
                MyBase.Tables.Add(New SolidHelpPictureDataTable(ds.Tables("SolidHelpPicture")))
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
        Me.tableSolidList = CType(MyBase.Tables("SolidList"),SolidListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSolidList) Is Nothing) Then
                Me.tableSolidList.InitVars
            End If
        End If
        Me.tableSolidHelpPicture = CType(MyBase.Tables("SolidHelpPicture"),SolidHelpPictureDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSolidHelpPicture) Is Nothing) Then
                Me.tableSolidHelpPicture.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsSolid"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSolid.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSolidList = New SolidListDataTable()
        MyBase.Tables.Add(Me.tableSolidList)
        Me.tableSolidHelpPicture = New SolidHelpPictureDataTable()
        MyBase.Tables.Add(Me.tableSolidHelpPicture)
    End Sub
    
    Private Function ShouldSerializeSolidList() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSolidHelpPicture() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsSolid = New dsSolid()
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
    
    Public Delegate Sub SolidListRowChangeEventHandler(ByVal sender As Object, ByVal e As SolidListRowChangeEvent)
    
    Public Delegate Sub SolidHelpPictureRowChangeEventHandler(ByVal sender As Object, ByVal e As SolidHelpPictureRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SolidListDataTable
        Inherits Global.System.Data.TypedTableBase(Of SolidListRow)
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Private columnKatalog As Global.System.Data.DataColumn
        
        Private columntblDocumentID As Global.System.Data.DataColumn
        
        Private columnAnimation As Global.System.Data.DataColumn
        
        Private columnStaticAnimation As Global.System.Data.DataColumn
        
        Private columnPict_CAD_A_1 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_A_2 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_S_1 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_S_2 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_G_1 As Global.System.Data.DataColumn
        
        Private columnPict_CAD_G_2 As Global.System.Data.DataColumn
        
        Private columnSAT As Global.System.Data.DataColumn
        
        Private columnSTEP As Global.System.Data.DataColumn
        
        Private columnSTEPDIN4003 As Global.System.Data.DataColumn
        
        Private columnSTL As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "SolidList"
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
        
        Public ReadOnly Property KatalogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKatalog
            End Get
        End Property
        
        Public ReadOnly Property tblDocumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblDocumentID
            End Get
        End Property
        
        Public ReadOnly Property AnimationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnimation
            End Get
        End Property
        
        Public ReadOnly Property StaticAnimationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStaticAnimation
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_A_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_A_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_A_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_A_2
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_S_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_S_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_S_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_S_2
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_G_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_G_1
            End Get
        End Property
        
        Public ReadOnly Property Pict_CAD_G_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPict_CAD_G_2
            End Get
        End Property
        
        Public ReadOnly Property SATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAT
            End Get
        End Property
        
        Public ReadOnly Property STEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTEP
            End Get
        End Property
        
        Public ReadOnly Property STEPDIN4003Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTEPDIN4003
            End Get
        End Property
        
        Public ReadOnly Property STLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTL
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As SolidListRow
            Get
                Return CType(Me.Rows(index),SolidListRow)
            End Get
        End Property
        
        Public Event SolidListRowChanging As SolidListRowChangeEventHandler
        
        Public Event SolidListRowChanged As SolidListRowChangeEventHandler
        
        Public Event SolidListRowDeleting As SolidListRowChangeEventHandler
        
        Public Event SolidListRowDeleted As SolidListRowChangeEventHandler
        
        Public Overloads Sub AddSolidListRow(ByVal row As SolidListRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddSolidListRow(ByVal MNR As String, ByVal KTXT As String, ByVal Katalog As Boolean, ByVal tblDocumentID As Integer, ByVal Animation As String, ByVal StaticAnimation As String, ByVal Pict_CAD_A_1 As String, ByVal Pict_CAD_A_2 As String, ByVal Pict_CAD_S_1 As String, ByVal Pict_CAD_S_2 As String, ByVal Pict_CAD_G_1 As String, ByVal Pict_CAD_G_2 As String, ByVal SAT As String, ByVal _STEP As String, ByVal STEPDIN4003 As String, ByVal STL As String) As SolidListRow
            Dim rowSolidListRow As SolidListRow = CType(Me.NewRow,SolidListRow)
            Dim columnValuesArray() As Object = New Object() {MNR, KTXT, Katalog, tblDocumentID, Animation, StaticAnimation, Pict_CAD_A_1, Pict_CAD_A_2, Pict_CAD_S_1, Pict_CAD_S_2, Pict_CAD_G_1, Pict_CAD_G_2, SAT, _STEP, STEPDIN4003, STL}
            rowSolidListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSolidListRow)
            Return rowSolidListRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SolidListDataTable = CType(MyBase.Clone,SolidListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SolidListDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnKatalog = MyBase.Columns("Katalog")
            Me.columntblDocumentID = MyBase.Columns("tblDocumentID")
            Me.columnAnimation = MyBase.Columns("Animation")
            Me.columnStaticAnimation = MyBase.Columns("StaticAnimation")
            Me.columnPict_CAD_A_1 = MyBase.Columns("Pict_CAD_A_1")
            Me.columnPict_CAD_A_2 = MyBase.Columns("Pict_CAD_A_2")
            Me.columnPict_CAD_S_1 = MyBase.Columns("Pict_CAD_S_1")
            Me.columnPict_CAD_S_2 = MyBase.Columns("Pict_CAD_S_2")
            Me.columnPict_CAD_G_1 = MyBase.Columns("Pict_CAD_G_1")
            Me.columnPict_CAD_G_2 = MyBase.Columns("Pict_CAD_G_2")
            Me.columnSAT = MyBase.Columns("SAT")
            Me.columnSTEP = MyBase.Columns("STEP")
            Me.columnSTEPDIN4003 = MyBase.Columns("STEPDIN4003")
            Me.columnSTL = MyBase.Columns("STL")
        End Sub
        
        Private Sub InitClass()
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnKatalog = New Global.System.Data.DataColumn("Katalog", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKatalog)
            Me.columntblDocumentID = New Global.System.Data.DataColumn("tblDocumentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDocumentID)
            Me.columnAnimation = New Global.System.Data.DataColumn("Animation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnimation)
            Me.columnStaticAnimation = New Global.System.Data.DataColumn("StaticAnimation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStaticAnimation)
            Me.columnPict_CAD_A_1 = New Global.System.Data.DataColumn("Pict_CAD_A_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_A_1)
            Me.columnPict_CAD_A_2 = New Global.System.Data.DataColumn("Pict_CAD_A_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_A_2)
            Me.columnPict_CAD_S_1 = New Global.System.Data.DataColumn("Pict_CAD_S_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_S_1)
            Me.columnPict_CAD_S_2 = New Global.System.Data.DataColumn("Pict_CAD_S_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_S_2)
            Me.columnPict_CAD_G_1 = New Global.System.Data.DataColumn("Pict_CAD_G_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_G_1)
            Me.columnPict_CAD_G_2 = New Global.System.Data.DataColumn("Pict_CAD_G_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPict_CAD_G_2)
            Me.columnSAT = New Global.System.Data.DataColumn("SAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAT)
            Me.columnSTEP = New Global.System.Data.DataColumn("STEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTEP)
            Me.columnSTEPDIN4003 = New Global.System.Data.DataColumn("STEPDIN4003", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTEPDIN4003)
            Me.columnSTL = New Global.System.Data.DataColumn("STL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTL)
        End Sub
        
        Public Function NewSolidListRow() As SolidListRow
            Return CType(Me.NewRow,SolidListRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SolidListRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SolidListRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SolidListRowChangedEvent) Is Nothing) Then
                RaiseEvent SolidListRowChanged(Me, New SolidListRowChangeEvent(CType(e.Row,SolidListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SolidListRowChangingEvent) Is Nothing) Then
                RaiseEvent SolidListRowChanging(Me, New SolidListRowChangeEvent(CType(e.Row,SolidListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SolidListRowDeletedEvent) Is Nothing) Then
                RaiseEvent SolidListRowDeleted(Me, New SolidListRowChangeEvent(CType(e.Row,SolidListRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SolidListRowDeletingEvent) Is Nothing) Then
                RaiseEvent SolidListRowDeleting(Me, New SolidListRowChangeEvent(CType(e.Row,SolidListRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveSolidListRow(ByVal row As SolidListRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSolid = New dsSolid()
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
            attribute2.FixedValue = "SolidListDataTable"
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
    Partial Public Class SolidHelpPictureDataTable
        Inherits Global.System.Data.TypedTableBase(Of SolidHelpPictureRow)
        
        Private columntblSolidHelpPictureID As Global.System.Data.DataColumn
        
        Private columnStep As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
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
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreatedHost As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Private columnModifiedHost As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "SolidHelpPicture"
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
        
        Public ReadOnly Property tblSolidHelpPictureIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblSolidHelpPictureID
            End Get
        End Property
        
        Public ReadOnly Property StepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStep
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
        
        Public ReadOnly Property ModifiedHostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedHost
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As SolidHelpPictureRow
            Get
                Return CType(Me.Rows(index),SolidHelpPictureRow)
            End Get
        End Property
        
        Public Event SolidHelpPictureRowChanging As SolidHelpPictureRowChangeEventHandler
        
        Public Event SolidHelpPictureRowChanged As SolidHelpPictureRowChangeEventHandler
        
        Public Event SolidHelpPictureRowDeleting As SolidHelpPictureRowChangeEventHandler
        
        Public Event SolidHelpPictureRowDeleted As SolidHelpPictureRowChangeEventHandler
        
        Public Overloads Sub AddSolidHelpPictureRow(ByVal row As SolidHelpPictureRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddSolidHelpPictureRow(ByVal tblSolidHelpPictureID As Integer, ByVal _Step As Integer, ByVal Description As String, ByVal STS1 As String, ByVal STS2 As String, ByVal STS3 As String, ByVal STS4 As String, ByVal STS5 As String, ByVal STS6 As String, ByVal STS7 As String, ByVal STS8 As String, ByVal STS9 As String, ByVal STS10 As String, ByVal STS11 As String, ByVal STS12 As String, ByVal STS13 As String, ByVal STS14 As String, ByVal STS15 As String, ByVal STS16 As String, ByVal STS17 As String, ByVal STS18 As String, ByVal STS19 As String, ByVal STS20 As String, ByVal CreatedBy As String, ByVal CreatedHost As String, ByVal Created As Date, ByVal ModifiedBy As String, ByVal ModifiedHost As String, ByVal Modified As Date) As SolidHelpPictureRow
            Dim rowSolidHelpPictureRow As SolidHelpPictureRow = CType(Me.NewRow,SolidHelpPictureRow)
            Dim columnValuesArray() As Object = New Object() {tblSolidHelpPictureID, _Step, Description, STS1, STS2, STS3, STS4, STS5, STS6, STS7, STS8, STS9, STS10, STS11, STS12, STS13, STS14, STS15, STS16, STS17, STS18, STS19, STS20, CreatedBy, CreatedHost, Created, ModifiedBy, ModifiedHost, Modified}
            rowSolidHelpPictureRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSolidHelpPictureRow)
            Return rowSolidHelpPictureRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SolidHelpPictureDataTable = CType(MyBase.Clone,SolidHelpPictureDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SolidHelpPictureDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblSolidHelpPictureID = MyBase.Columns("tblSolidHelpPictureID")
            Me.columnStep = MyBase.Columns("Step")
            Me.columnDescription = MyBase.Columns("Description")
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
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreatedHost = MyBase.Columns("CreatedHost")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
            Me.columnModifiedHost = MyBase.Columns("ModifiedHost")
            Me.columnModified = MyBase.Columns("Modified")
        End Sub
        
        Private Sub InitClass()
            Me.columntblSolidHelpPictureID = New Global.System.Data.DataColumn("tblSolidHelpPictureID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSolidHelpPictureID)
            Me.columnStep = New Global.System.Data.DataColumn("Step", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStep)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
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
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnCreatedHost = New Global.System.Data.DataColumn("CreatedHost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedHost)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModifiedBy = New Global.System.Data.DataColumn("ModifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedBy)
            Me.columnModifiedHost = New Global.System.Data.DataColumn("ModifiedHost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedHost)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
        End Sub
        
        Public Function NewSolidHelpPictureRow() As SolidHelpPictureRow
            Return CType(Me.NewRow,SolidHelpPictureRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SolidHelpPictureRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SolidHelpPictureRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SolidHelpPictureRowChangedEvent) Is Nothing) Then
                RaiseEvent SolidHelpPictureRowChanged(Me, New SolidHelpPictureRowChangeEvent(CType(e.Row,SolidHelpPictureRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SolidHelpPictureRowChangingEvent) Is Nothing) Then
                RaiseEvent SolidHelpPictureRowChanging(Me, New SolidHelpPictureRowChangeEvent(CType(e.Row,SolidHelpPictureRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SolidHelpPictureRowDeletedEvent) Is Nothing) Then
                RaiseEvent SolidHelpPictureRowDeleted(Me, New SolidHelpPictureRowChangeEvent(CType(e.Row,SolidHelpPictureRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SolidHelpPictureRowDeletingEvent) Is Nothing) Then
                RaiseEvent SolidHelpPictureRowDeleting(Me, New SolidHelpPictureRowChangeEvent(CType(e.Row,SolidHelpPictureRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveSolidHelpPictureRow(ByVal row As SolidHelpPictureRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSolid = New dsSolid()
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
            attribute2.FixedValue = "SolidHelpPictureDataTable"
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
    Partial Public Class SolidListRow
        Inherits Global.System.Data.DataRow
        
        Private tableSolidList As SolidListDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSolidList = CType(Me.Table,SolidListDataTable)
        End Sub
        
        Public Property MNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.MNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.MNRColumn) = value
            End Set
        End Property
        
        Public Property KTXT() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.KTXTColumn) = value
            End Set
        End Property
        
        Public Property Katalog() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.KatalogColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Katalog' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.KatalogColumn) = value
            End Set
        End Property
        
        Public Property tblDocumentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.tblDocumentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblDocumentID' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.tblDocumentIDColumn) = value
            End Set
        End Property
        
        Public Property Animation() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.AnimationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Animation' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.AnimationColumn) = value
            End Set
        End Property
        
        Public Property StaticAnimation() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.StaticAnimationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StaticAnimation' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.StaticAnimationColumn) = value
            End Set
        End Property
        
        Public Property Pict_CAD_A_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.Pict_CAD_A_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_A_1' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.Pict_CAD_A_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_A_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.Pict_CAD_A_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_A_2' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.Pict_CAD_A_2Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_S_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.Pict_CAD_S_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_S_1' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.Pict_CAD_S_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_S_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.Pict_CAD_S_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_S_2' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.Pict_CAD_S_2Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_G_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.Pict_CAD_G_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_G_1' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.Pict_CAD_G_1Column) = value
            End Set
        End Property
        
        Public Property Pict_CAD_G_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.Pict_CAD_G_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pict_CAD_G_2' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.Pict_CAD_G_2Column) = value
            End Set
        End Property
        
        Public Property SAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.SATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAT' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.SATColumn) = value
            End Set
        End Property
        
        Public Property _STEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.STEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STEP' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.STEPColumn) = value
            End Set
        End Property
        
        Public Property STEPDIN4003() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.STEPDIN4003Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STEPDIN4003' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.STEPDIN4003Column) = value
            End Set
        End Property
        
        Public Property STL() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidList.STLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STL' in table 'SolidList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidList.STLColumn) = value
            End Set
        End Property
        
        Public Function IsMNRNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.MNRColumn)
        End Function
        
        Public Sub SetMNRNull()
            Me(Me.tableSolidList.MNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKTXTNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.KTXTColumn)
        End Function
        
        Public Sub SetKTXTNull()
            Me(Me.tableSolidList.KTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKatalogNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.KatalogColumn)
        End Function
        
        Public Sub SetKatalogNull()
            Me(Me.tableSolidList.KatalogColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IstblDocumentIDNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.tblDocumentIDColumn)
        End Function
        
        Public Sub SettblDocumentIDNull()
            Me(Me.tableSolidList.tblDocumentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAnimationNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.AnimationColumn)
        End Function
        
        Public Sub SetAnimationNull()
            Me(Me.tableSolidList.AnimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStaticAnimationNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.StaticAnimationColumn)
        End Function
        
        Public Sub SetStaticAnimationNull()
            Me(Me.tableSolidList.StaticAnimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_A_1Null() As Boolean
            Return Me.IsNull(Me.tableSolidList.Pict_CAD_A_1Column)
        End Function
        
        Public Sub SetPict_CAD_A_1Null()
            Me(Me.tableSolidList.Pict_CAD_A_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_A_2Null() As Boolean
            Return Me.IsNull(Me.tableSolidList.Pict_CAD_A_2Column)
        End Function
        
        Public Sub SetPict_CAD_A_2Null()
            Me(Me.tableSolidList.Pict_CAD_A_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_S_1Null() As Boolean
            Return Me.IsNull(Me.tableSolidList.Pict_CAD_S_1Column)
        End Function
        
        Public Sub SetPict_CAD_S_1Null()
            Me(Me.tableSolidList.Pict_CAD_S_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_S_2Null() As Boolean
            Return Me.IsNull(Me.tableSolidList.Pict_CAD_S_2Column)
        End Function
        
        Public Sub SetPict_CAD_S_2Null()
            Me(Me.tableSolidList.Pict_CAD_S_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_G_1Null() As Boolean
            Return Me.IsNull(Me.tableSolidList.Pict_CAD_G_1Column)
        End Function
        
        Public Sub SetPict_CAD_G_1Null()
            Me(Me.tableSolidList.Pict_CAD_G_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPict_CAD_G_2Null() As Boolean
            Return Me.IsNull(Me.tableSolidList.Pict_CAD_G_2Column)
        End Function
        
        Public Sub SetPict_CAD_G_2Null()
            Me(Me.tableSolidList.Pict_CAD_G_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSATNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.SATColumn)
        End Function
        
        Public Sub SetSATNull()
            Me(Me.tableSolidList.SATColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTEPNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.STEPColumn)
        End Function
        
        Public Sub SetSTEPNull()
            Me(Me.tableSolidList.STEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTEPDIN4003Null() As Boolean
            Return Me.IsNull(Me.tableSolidList.STEPDIN4003Column)
        End Function
        
        Public Sub SetSTEPDIN4003Null()
            Me(Me.tableSolidList.STEPDIN4003Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTLNull() As Boolean
            Return Me.IsNull(Me.tableSolidList.STLColumn)
        End Function
        
        Public Sub SetSTLNull()
            Me(Me.tableSolidList.STLColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SolidHelpPictureRow
        Inherits Global.System.Data.DataRow
        
        Private tableSolidHelpPicture As SolidHelpPictureDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSolidHelpPicture = CType(Me.Table,SolidHelpPictureDataTable)
        End Sub
        
        Public Property tblSolidHelpPictureID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.tblSolidHelpPictureIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblSolidHelpPictureID' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.tblSolidHelpPictureIDColumn) = value
            End Set
        End Property
        
        Public Property _Step() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.StepColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Step' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.StepColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property STS1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS1Column) = value
            End Set
        End Property
        
        Public Property STS2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS2Column) = value
            End Set
        End Property
        
        Public Property STS3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS3Column) = value
            End Set
        End Property
        
        Public Property STS4() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS4Column) = value
            End Set
        End Property
        
        Public Property STS5() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS5Column) = value
            End Set
        End Property
        
        Public Property STS6() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS6Column) = value
            End Set
        End Property
        
        Public Property STS7() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS7Column) = value
            End Set
        End Property
        
        Public Property STS8() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS8Column) = value
            End Set
        End Property
        
        Public Property STS9() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS9Column) = value
            End Set
        End Property
        
        Public Property STS10() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS10Column) = value
            End Set
        End Property
        
        Public Property STS11() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS11Column) = value
            End Set
        End Property
        
        Public Property STS12() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS12Column) = value
            End Set
        End Property
        
        Public Property STS13() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS13Column) = value
            End Set
        End Property
        
        Public Property STS14() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS14Column) = value
            End Set
        End Property
        
        Public Property STS15() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS15Column) = value
            End Set
        End Property
        
        Public Property STS16() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS16Column) = value
            End Set
        End Property
        
        Public Property STS17() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS17Column) = value
            End Set
        End Property
        
        Public Property STS18() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS18Column) = value
            End Set
        End Property
        
        Public Property STS19() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS19Column) = value
            End Set
        End Property
        
        Public Property STS20() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.STS20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.STS20Column) = value
            End Set
        End Property
        
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.CreatedByColumn) = value
            End Set
        End Property
        
        Public Property CreatedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.CreatedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedHost' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.CreatedHostColumn) = value
            End Set
        End Property
        
        Public Property Created() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.CreatedColumn) = value
            End Set
        End Property
        
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.ModifiedByColumn) = value
            End Set
        End Property
        
        Public Property ModifiedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.ModifiedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedHost' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.ModifiedHostColumn) = value
            End Set
        End Property
        
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSolidHelpPicture.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'SolidHelpPicture' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSolidHelpPicture.ModifiedColumn) = value
            End Set
        End Property
        
        Public Function IstblSolidHelpPictureIDNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.tblSolidHelpPictureIDColumn)
        End Function
        
        Public Sub SettblSolidHelpPictureIDNull()
            Me(Me.tableSolidHelpPicture.tblSolidHelpPictureIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStepNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.StepColumn)
        End Function
        
        Public Sub SetStepNull()
            Me(Me.tableSolidHelpPicture.StepColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.DescriptionColumn)
        End Function
        
        Public Sub SetDescriptionNull()
            Me(Me.tableSolidHelpPicture.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS1Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS1Column)
        End Function
        
        Public Sub SetSTS1Null()
            Me(Me.tableSolidHelpPicture.STS1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS2Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS2Column)
        End Function
        
        Public Sub SetSTS2Null()
            Me(Me.tableSolidHelpPicture.STS2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS3Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS3Column)
        End Function
        
        Public Sub SetSTS3Null()
            Me(Me.tableSolidHelpPicture.STS3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS4Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS4Column)
        End Function
        
        Public Sub SetSTS4Null()
            Me(Me.tableSolidHelpPicture.STS4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS5Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS5Column)
        End Function
        
        Public Sub SetSTS5Null()
            Me(Me.tableSolidHelpPicture.STS5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS6Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS6Column)
        End Function
        
        Public Sub SetSTS6Null()
            Me(Me.tableSolidHelpPicture.STS6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS7Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS7Column)
        End Function
        
        Public Sub SetSTS7Null()
            Me(Me.tableSolidHelpPicture.STS7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS8Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS8Column)
        End Function
        
        Public Sub SetSTS8Null()
            Me(Me.tableSolidHelpPicture.STS8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS9Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS9Column)
        End Function
        
        Public Sub SetSTS9Null()
            Me(Me.tableSolidHelpPicture.STS9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS10Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS10Column)
        End Function
        
        Public Sub SetSTS10Null()
            Me(Me.tableSolidHelpPicture.STS10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS11Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS11Column)
        End Function
        
        Public Sub SetSTS11Null()
            Me(Me.tableSolidHelpPicture.STS11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS12Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS12Column)
        End Function
        
        Public Sub SetSTS12Null()
            Me(Me.tableSolidHelpPicture.STS12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS13Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS13Column)
        End Function
        
        Public Sub SetSTS13Null()
            Me(Me.tableSolidHelpPicture.STS13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS14Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS14Column)
        End Function
        
        Public Sub SetSTS14Null()
            Me(Me.tableSolidHelpPicture.STS14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS15Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS15Column)
        End Function
        
        Public Sub SetSTS15Null()
            Me(Me.tableSolidHelpPicture.STS15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS16Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS16Column)
        End Function
        
        Public Sub SetSTS16Null()
            Me(Me.tableSolidHelpPicture.STS16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS17Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS17Column)
        End Function
        
        Public Sub SetSTS17Null()
            Me(Me.tableSolidHelpPicture.STS17Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS18Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS18Column)
        End Function
        
        Public Sub SetSTS18Null()
            Me(Me.tableSolidHelpPicture.STS18Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS19Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS19Column)
        End Function
        
        Public Sub SetSTS19Null()
            Me(Me.tableSolidHelpPicture.STS19Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSTS20Null() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.STS20Column)
        End Function
        
        Public Sub SetSTS20Null()
            Me(Me.tableSolidHelpPicture.STS20Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedByNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.CreatedByColumn)
        End Function
        
        Public Sub SetCreatedByNull()
            Me(Me.tableSolidHelpPicture.CreatedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedHostNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.CreatedHostColumn)
        End Function
        
        Public Sub SetCreatedHostNull()
            Me(Me.tableSolidHelpPicture.CreatedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCreatedNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.CreatedColumn)
        End Function
        
        Public Sub SetCreatedNull()
            Me(Me.tableSolidHelpPicture.CreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedByNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.ModifiedByColumn)
        End Function
        
        Public Sub SetModifiedByNull()
            Me(Me.tableSolidHelpPicture.ModifiedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedHostNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.ModifiedHostColumn)
        End Function
        
        Public Sub SetModifiedHostNull()
            Me(Me.tableSolidHelpPicture.ModifiedHostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tableSolidHelpPicture.ModifiedColumn)
        End Function
        
        Public Sub SetModifiedNull()
            Me(Me.tableSolidHelpPicture.ModifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SolidListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SolidListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As SolidListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As SolidListRow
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
    Public Class SolidHelpPictureRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SolidHelpPictureRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As SolidHelpPictureRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As SolidHelpPictureRow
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
