Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsLormenia"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsLormenia
    Inherits Global.System.Data.DataSet
    
    Private tabletblLormeniaPartners As tblLormeniaPartnersDataTable
    
    Private tabletblLormeniaPLZ As tblLormeniaPLZDataTable
    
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
            If (Not (ds.Tables("tblLormeniaPartners")) Is Nothing) Then
                MyBase.Tables.Add(New tblLormeniaPartnersDataTable(ds.Tables("tblLormeniaPartners")))
            End If
            If (Not (ds.Tables("tblLormeniaPLZ")) Is Nothing) Then
                MyBase.Tables.Add(New tblLormeniaPLZDataTable(ds.Tables("tblLormeniaPLZ")))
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
    Public ReadOnly Property tblLormeniaPartners() As tblLormeniaPartnersDataTable
        Get
            Return Me.tabletblLormeniaPartners
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblLormeniaPLZ() As tblLormeniaPLZDataTable
        Get
            Return Me.tabletblLormeniaPLZ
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
        Dim cln As dsLormenia = CType(MyBase.Clone,dsLormenia)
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
            If (Not (ds.Tables("tblLormeniaPartners")) Is Nothing) Then
                MyBase.Tables.Add(New tblLormeniaPartnersDataTable(ds.Tables("tblLormeniaPartners")))
            End If
            If (Not (ds.Tables("tblLormeniaPLZ")) Is Nothing) Then
                MyBase.Tables.Add(New tblLormeniaPLZDataTable(ds.Tables("tblLormeniaPLZ")))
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
        Me.tabletblLormeniaPartners = CType(MyBase.Tables("tblLormeniaPartners"),tblLormeniaPartnersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblLormeniaPartners) Is Nothing) Then
                Me.tabletblLormeniaPartners.InitVars
            End If
        End If
        Me.tabletblLormeniaPLZ = CType(MyBase.Tables("tblLormeniaPLZ"),tblLormeniaPLZDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblLormeniaPLZ) Is Nothing) Then
                Me.tabletblLormeniaPLZ.InitVars
            End If
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsLormenia"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsLormenia.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblLormeniaPartners = New tblLormeniaPartnersDataTable()
        MyBase.Tables.Add(Me.tabletblLormeniaPartners)
        Me.tabletblLormeniaPLZ = New tblLormeniaPLZDataTable()
        MyBase.Tables.Add(Me.tabletblLormeniaPLZ)
    End Sub
    
    Private Function ShouldSerializetblLormeniaPartners() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializetblLormeniaPLZ() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsLormenia = New dsLormenia()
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
    
    Public Delegate Sub tblLormeniaPartnersRowChangeEventHandler(ByVal sender As Object, ByVal e As tblLormeniaPartnersRowChangeEvent)
    
    Public Delegate Sub tblLormeniaPLZRowChangeEventHandler(ByVal sender As Object, ByVal e As tblLormeniaPLZRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblLormeniaPartnersDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblLormeniaPartnersRow)
        
        Private columntblLormeniaPartnersID As Global.System.Data.DataColumn
        
        Private columnBeschreibung As Global.System.Data.DataColumn
        
        Private columnEMail As Global.System.Data.DataColumn
        
        Private columnEMail2 As Global.System.Data.DataColumn
        
        Private columnAdresse As Global.System.Data.DataColumn
        
        Private columnKommunikation As Global.System.Data.DataColumn
        
        Private columnCode As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblLormeniaPartners"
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
        
        Public ReadOnly Property tblLormeniaPartnersIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblLormeniaPartnersID
            End Get
        End Property
        
        Public ReadOnly Property BeschreibungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBeschreibung
            End Get
        End Property
        
        Public ReadOnly Property EMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMail
            End Get
        End Property
        
        Public ReadOnly Property EMail2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMail2
            End Get
        End Property
        
        Public ReadOnly Property AdresseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdresse
            End Get
        End Property
        
        Public ReadOnly Property KommunikationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKommunikation
            End Get
        End Property
        
        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblLormeniaPartnersRow
            Get
                Return CType(Me.Rows(index),tblLormeniaPartnersRow)
            End Get
        End Property
        
        Public Event tblLormeniaPartnersRowChanging As tblLormeniaPartnersRowChangeEventHandler
        
        Public Event tblLormeniaPartnersRowChanged As tblLormeniaPartnersRowChangeEventHandler
        
        Public Event tblLormeniaPartnersRowDeleting As tblLormeniaPartnersRowChangeEventHandler
        
        Public Event tblLormeniaPartnersRowDeleted As tblLormeniaPartnersRowChangeEventHandler
        
        Public Overloads Sub AddtblLormeniaPartnersRow(ByVal row As tblLormeniaPartnersRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblLormeniaPartnersRow(ByVal tblLormeniaPartnersID As Integer, ByVal Beschreibung As String, ByVal EMail As String, ByVal EMail2 As String, ByVal Adresse As String, ByVal Kommunikation As String, ByVal Code As String) As tblLormeniaPartnersRow
            Dim rowtblLormeniaPartnersRow As tblLormeniaPartnersRow = CType(Me.NewRow,tblLormeniaPartnersRow)
            Dim columnValuesArray() As Object = New Object() {tblLormeniaPartnersID, Beschreibung, EMail, EMail2, Adresse, Kommunikation, Code}
            rowtblLormeniaPartnersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblLormeniaPartnersRow)
            Return rowtblLormeniaPartnersRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblLormeniaPartnersDataTable = CType(MyBase.Clone,tblLormeniaPartnersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblLormeniaPartnersDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblLormeniaPartnersID = MyBase.Columns("tblLormeniaPartnersID")
            Me.columnBeschreibung = MyBase.Columns("Beschreibung")
            Me.columnEMail = MyBase.Columns("EMail")
            Me.columnEMail2 = MyBase.Columns("EMail2")
            Me.columnAdresse = MyBase.Columns("Adresse")
            Me.columnKommunikation = MyBase.Columns("Kommunikation")
            Me.columnCode = MyBase.Columns("Code")
        End Sub
        
        Private Sub InitClass()
            Me.columntblLormeniaPartnersID = New Global.System.Data.DataColumn("tblLormeniaPartnersID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblLormeniaPartnersID)
            Me.columnBeschreibung = New Global.System.Data.DataColumn("Beschreibung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeschreibung)
            Me.columnEMail = New Global.System.Data.DataColumn("EMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMail)
            Me.columnEMail2 = New Global.System.Data.DataColumn("EMail2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMail2)
            Me.columnAdresse = New Global.System.Data.DataColumn("Adresse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdresse)
            Me.columnKommunikation = New Global.System.Data.DataColumn("Kommunikation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKommunikation)
            Me.columnCode = New Global.System.Data.DataColumn("Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode)
        End Sub
        
        Public Function NewtblLormeniaPartnersRow() As tblLormeniaPartnersRow
            Return CType(Me.NewRow,tblLormeniaPartnersRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblLormeniaPartnersRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblLormeniaPartnersRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblLormeniaPartnersRowChangedEvent) Is Nothing) Then
                RaiseEvent tblLormeniaPartnersRowChanged(Me, New tblLormeniaPartnersRowChangeEvent(CType(e.Row,tblLormeniaPartnersRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblLormeniaPartnersRowChangingEvent) Is Nothing) Then
                RaiseEvent tblLormeniaPartnersRowChanging(Me, New tblLormeniaPartnersRowChangeEvent(CType(e.Row,tblLormeniaPartnersRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblLormeniaPartnersRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblLormeniaPartnersRowDeleted(Me, New tblLormeniaPartnersRowChangeEvent(CType(e.Row,tblLormeniaPartnersRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblLormeniaPartnersRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblLormeniaPartnersRowDeleting(Me, New tblLormeniaPartnersRowChangeEvent(CType(e.Row,tblLormeniaPartnersRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblLormeniaPartnersRow(ByVal row As tblLormeniaPartnersRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsLormenia = New dsLormenia()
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
            attribute2.FixedValue = "tblLormeniaPartnersDataTable"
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
    Partial Public Class tblLormeniaPLZDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblLormeniaPLZRow)
        
        Private columntblLormeniaPLZID As Global.System.Data.DataColumn
        
        Private columnfk_tblLormeniaPartnersID As Global.System.Data.DataColumn
        
        Private columnLand As Global.System.Data.DataColumn
        
        Private columnPLZA As Global.System.Data.DataColumn
        
        Private columnPLZE As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblLormeniaPLZ"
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
        
        Public ReadOnly Property tblLormeniaPLZIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblLormeniaPLZID
            End Get
        End Property
        
        Public ReadOnly Property fk_tblLormeniaPartnersIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblLormeniaPartnersID
            End Get
        End Property
        
        Public ReadOnly Property LandColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLand
            End Get
        End Property
        
        Public ReadOnly Property PLZAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLZA
            End Get
        End Property
        
        Public ReadOnly Property PLZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLZE
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblLormeniaPLZRow
            Get
                Return CType(Me.Rows(index),tblLormeniaPLZRow)
            End Get
        End Property
        
        Public Event tblLormeniaPLZRowChanging As tblLormeniaPLZRowChangeEventHandler
        
        Public Event tblLormeniaPLZRowChanged As tblLormeniaPLZRowChangeEventHandler
        
        Public Event tblLormeniaPLZRowDeleting As tblLormeniaPLZRowChangeEventHandler
        
        Public Event tblLormeniaPLZRowDeleted As tblLormeniaPLZRowChangeEventHandler
        
        Public Overloads Sub AddtblLormeniaPLZRow(ByVal row As tblLormeniaPLZRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblLormeniaPLZRow(ByVal tblLormeniaPLZID As Integer, ByVal fk_tblLormeniaPartnersID As Integer, ByVal Land As String, ByVal PLZA As String, ByVal PLZE As String) As tblLormeniaPLZRow
            Dim rowtblLormeniaPLZRow As tblLormeniaPLZRow = CType(Me.NewRow,tblLormeniaPLZRow)
            Dim columnValuesArray() As Object = New Object() {tblLormeniaPLZID, fk_tblLormeniaPartnersID, Land, PLZA, PLZE}
            rowtblLormeniaPLZRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblLormeniaPLZRow)
            Return rowtblLormeniaPLZRow
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblLormeniaPLZDataTable = CType(MyBase.Clone,tblLormeniaPLZDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblLormeniaPLZDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columntblLormeniaPLZID = MyBase.Columns("tblLormeniaPLZID")
            Me.columnfk_tblLormeniaPartnersID = MyBase.Columns("fk_tblLormeniaPartnersID")
            Me.columnLand = MyBase.Columns("Land")
            Me.columnPLZA = MyBase.Columns("PLZA")
            Me.columnPLZE = MyBase.Columns("PLZE")
        End Sub
        
        Private Sub InitClass()
            Me.columntblLormeniaPLZID = New Global.System.Data.DataColumn("tblLormeniaPLZID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblLormeniaPLZID)
            Me.columnfk_tblLormeniaPartnersID = New Global.System.Data.DataColumn("fk_tblLormeniaPartnersID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblLormeniaPartnersID)
            Me.columnLand = New Global.System.Data.DataColumn("Land", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLand)
            Me.columnPLZA = New Global.System.Data.DataColumn("PLZA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLZA)
            Me.columnPLZE = New Global.System.Data.DataColumn("PLZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLZE)
        End Sub
        
        Public Function NewtblLormeniaPLZRow() As tblLormeniaPLZRow
            Return CType(Me.NewRow,tblLormeniaPLZRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblLormeniaPLZRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblLormeniaPLZRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblLormeniaPLZRowChangedEvent) Is Nothing) Then
                RaiseEvent tblLormeniaPLZRowChanged(Me, New tblLormeniaPLZRowChangeEvent(CType(e.Row,tblLormeniaPLZRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblLormeniaPLZRowChangingEvent) Is Nothing) Then
                RaiseEvent tblLormeniaPLZRowChanging(Me, New tblLormeniaPLZRowChangeEvent(CType(e.Row,tblLormeniaPLZRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblLormeniaPLZRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblLormeniaPLZRowDeleted(Me, New tblLormeniaPLZRowChangeEvent(CType(e.Row,tblLormeniaPLZRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblLormeniaPLZRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblLormeniaPLZRowDeleting(Me, New tblLormeniaPLZRowChangeEvent(CType(e.Row,tblLormeniaPLZRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblLormeniaPLZRow(ByVal row As tblLormeniaPLZRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsLormenia = New dsLormenia()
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
            attribute2.FixedValue = "tblLormeniaPLZDataTable"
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
    Partial Public Class tblLormeniaPartnersRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblLormeniaPartners As tblLormeniaPartnersDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblLormeniaPartners = CType(Me.Table,tblLormeniaPartnersDataTable)
        End Sub
        
        Public Property tblLormeniaPartnersID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPartners.tblLormeniaPartnersIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblLormeniaPartnersID' in table 'tblLormeniaPartners' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPartners.tblLormeniaPartnersIDColumn) = value
            End Set
        End Property
        
        Public Property Beschreibung() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPartners.BeschreibungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Beschreibung' in table 'tblLormeniaPartners' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPartners.BeschreibungColumn) = value
            End Set
        End Property
        
        Public Property EMail() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPartners.EMailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMail' in table 'tblLormeniaPartners' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPartners.EMailColumn) = value
            End Set
        End Property
        
        Public Property EMail2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPartners.EMail2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMail2' in table 'tblLormeniaPartners' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPartners.EMail2Column) = value
            End Set
        End Property
        
        Public Property Adresse() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPartners.AdresseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Adresse' in table 'tblLormeniaPartners' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPartners.AdresseColumn) = value
            End Set
        End Property
        
        Public Property Kommunikation() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPartners.KommunikationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kommunikation' in table 'tblLormeniaPartners' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPartners.KommunikationColumn) = value
            End Set
        End Property
        
        Public Property Code() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPartners.CodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code' in table 'tblLormeniaPartners' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPartners.CodeColumn) = value
            End Set
        End Property
        
        Public Function IstblLormeniaPartnersIDNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPartners.tblLormeniaPartnersIDColumn)
        End Function
        
        Public Sub SettblLormeniaPartnersIDNull()
            Me(Me.tabletblLormeniaPartners.tblLormeniaPartnersIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBeschreibungNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPartners.BeschreibungColumn)
        End Function
        
        Public Sub SetBeschreibungNull()
            Me(Me.tabletblLormeniaPartners.BeschreibungColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEMailNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPartners.EMailColumn)
        End Function
        
        Public Sub SetEMailNull()
            Me(Me.tabletblLormeniaPartners.EMailColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEMail2Null() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPartners.EMail2Column)
        End Function
        
        Public Sub SetEMail2Null()
            Me(Me.tabletblLormeniaPartners.EMail2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAdresseNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPartners.AdresseColumn)
        End Function
        
        Public Sub SetAdresseNull()
            Me(Me.tabletblLormeniaPartners.AdresseColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKommunikationNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPartners.KommunikationColumn)
        End Function
        
        Public Sub SetKommunikationNull()
            Me(Me.tabletblLormeniaPartners.KommunikationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCodeNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPartners.CodeColumn)
        End Function
        
        Public Sub SetCodeNull()
            Me(Me.tabletblLormeniaPartners.CodeColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblLormeniaPLZRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblLormeniaPLZ As tblLormeniaPLZDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblLormeniaPLZ = CType(Me.Table,tblLormeniaPLZDataTable)
        End Sub
        
        Public Property tblLormeniaPLZID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPLZ.tblLormeniaPLZIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblLormeniaPLZID' in table 'tblLormeniaPLZ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPLZ.tblLormeniaPLZIDColumn) = value
            End Set
        End Property
        
        Public Property fk_tblLormeniaPartnersID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPLZ.fk_tblLormeniaPartnersIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblLormeniaPartnersID' in table 'tblLormeniaPLZ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPLZ.fk_tblLormeniaPartnersIDColumn) = value
            End Set
        End Property
        
        Public Property Land() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPLZ.LandColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Land' in table 'tblLormeniaPLZ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPLZ.LandColumn) = value
            End Set
        End Property
        
        Public Property PLZA() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPLZ.PLZAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PLZA' in table 'tblLormeniaPLZ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPLZ.PLZAColumn) = value
            End Set
        End Property
        
        Public Property PLZE() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLormeniaPLZ.PLZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PLZE' in table 'tblLormeniaPLZ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLormeniaPLZ.PLZEColumn) = value
            End Set
        End Property
        
        Public Function IstblLormeniaPLZIDNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPLZ.tblLormeniaPLZIDColumn)
        End Function
        
        Public Sub SettblLormeniaPLZIDNull()
            Me(Me.tabletblLormeniaPLZ.tblLormeniaPLZIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isfk_tblLormeniaPartnersIDNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPLZ.fk_tblLormeniaPartnersIDColumn)
        End Function
        
        Public Sub Setfk_tblLormeniaPartnersIDNull()
            Me(Me.tabletblLormeniaPLZ.fk_tblLormeniaPartnersIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLandNull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPLZ.LandColumn)
        End Function
        
        Public Sub SetLandNull()
            Me(Me.tabletblLormeniaPLZ.LandColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPLZANull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPLZ.PLZAColumn)
        End Function
        
        Public Sub SetPLZANull()
            Me(Me.tabletblLormeniaPLZ.PLZAColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPLZENull() As Boolean
            Return Me.IsNull(Me.tabletblLormeniaPLZ.PLZEColumn)
        End Function
        
        Public Sub SetPLZENull()
            Me(Me.tabletblLormeniaPLZ.PLZEColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class tblLormeniaPartnersRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblLormeniaPartnersRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblLormeniaPartnersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblLormeniaPartnersRow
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
    Public Class tblLormeniaPLZRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblLormeniaPLZRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblLormeniaPLZRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblLormeniaPLZRow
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
