Option Strict Off
Option Explicit On

Partial Public Class dsZuordnungenMaschinen
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblGroupSTSAllocationDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblGroupSTSAllocationRow)
        
        Private columntblGroupSTSAllocationID As Global.System.Data.DataColumn
        
        Private columnfk_tblGroupID As Global.System.Data.DataColumn
        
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
        
        Private columnfk_tblKategorieID As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblGroupSTSAllocationRowChanged As tblGroupSTSAllocationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblGroupSTSAllocationRowDeleted As tblGroupSTSAllocationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblGroupSTSAllocationRowDeleting As tblGroupSTSAllocationRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddtblGroupSTSAllocationRow(ByVal row As tblGroupSTSAllocationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddtblGroupSTSAllocationRow(ByVal tblGroupSTSAllocationID As Integer, ByVal fk_tblGroupID As Integer, ByVal Description As String, ByVal STS1 As String, ByVal STS2 As String, ByVal STS3 As String, ByVal STS4 As String, ByVal STS5 As String, ByVal STS6 As String, ByVal STS7 As String, ByVal STS8 As String, ByVal STS9 As String, ByVal STS10 As String, ByVal STS11 As String, ByVal STS12 As String, ByVal STS13 As String, ByVal STS14 As String, ByVal STS15 As String, ByVal STS16 As String, ByVal STS17 As String, ByVal STS18 As String, ByVal STS19 As String, ByVal STS20 As String, ByVal fk_tblKategorieID As Integer) As tblGroupSTSAllocationRow
            Dim row1 As tblGroupSTSAllocationRow = CType(Me.NewRow,tblGroupSTSAllocationRow)
            Dim columnValuesArray() As Object = New Object() {tblGroupSTSAllocationID, fk_tblGroupID, Description, STS1, STS2, STS3, STS4, STS5, STS6, STS7, STS8, STS9, STS10, STS11, STS12, STS13, STS14, STS15, STS16, STS17, STS18, STS19, STS20, fk_tblKategorieID}
            row1.ItemArray = columnValuesArray
            Me.Rows.Add(row1)
            Return row1
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblGroupSTSAllocationDataTable = CType(MyBase.Clone,tblGroupSTSAllocationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblGroupSTSAllocationDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columntblGroupSTSAllocationID = MyBase.Columns("tblGroupSTSAllocationID")
            Me.columnfk_tblGroupID = MyBase.Columns("fk_tblGroupID")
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
            Me.columnfk_tblKategorieID = MyBase.Columns("fk_tblKategorieID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columntblGroupSTSAllocationID = New Global.System.Data.DataColumn("tblGroupSTSAllocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblGroupSTSAllocationID)
            Me.columnfk_tblGroupID = New Global.System.Data.DataColumn("fk_tblGroupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblGroupID)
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
            Me.columnfk_tblKategorieID = New Global.System.Data.DataColumn("fk_tblKategorieID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblKategorieID)
            Me.columntblGroupSTSAllocationID.AutoIncrement = true
            Me.columntblGroupSTSAllocationID.AutoIncrementSeed = -1
            Me.columntblGroupSTSAllocationID.AutoIncrementStep = -1
            Me.columntblGroupSTSAllocationID.AllowDBNull = false
            Me.columntblGroupSTSAllocationID.ReadOnly = true
            Me.columnfk_tblGroupID.AllowDBNull = false
            Me.columnDescription.MaxLength = 100
            Me.columnSTS1.MaxLength = 20
            Me.columnSTS2.MaxLength = 20
            Me.columnSTS3.MaxLength = 20
            Me.columnSTS4.MaxLength = 20
            Me.columnSTS5.MaxLength = 20
            Me.columnSTS6.MaxLength = 20
            Me.columnSTS7.MaxLength = 20
            Me.columnSTS8.MaxLength = 20
            Me.columnSTS9.MaxLength = 20
            Me.columnSTS10.MaxLength = 20
            Me.columnSTS11.MaxLength = 20
            Me.columnSTS12.MaxLength = 20
            Me.columnSTS13.MaxLength = 20
            Me.columnSTS14.MaxLength = 20
            Me.columnSTS15.MaxLength = 20
            Me.columnSTS16.MaxLength = 20
            Me.columnSTS17.MaxLength = 20
            Me.columnSTS18.MaxLength = 20
            Me.columnSTS19.MaxLength = 20
            Me.columnSTS20.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewtblGroupSTSAllocationRow() As tblGroupSTSAllocationRow
            Return CType(Me.NewRow,tblGroupSTSAllocationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblGroupSTSAllocationRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblGroupSTSAllocationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblGroupSTSAllocationRowChangedEvent) Is Nothing) Then
                RaiseEvent tblGroupSTSAllocationRowChanged(Me, New tblGroupSTSAllocationRowChangeEvent(CType(e.Row,tblGroupSTSAllocationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblGroupSTSAllocationRowChangingEvent) Is Nothing) Then
                RaiseEvent tblGroupSTSAllocationRowChanging(Me, New tblGroupSTSAllocationRowChangeEvent(CType(e.Row,tblGroupSTSAllocationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblGroupSTSAllocationRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblGroupSTSAllocationRowDeleted(Me, New tblGroupSTSAllocationRowChangeEvent(CType(e.Row,tblGroupSTSAllocationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblGroupSTSAllocationRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblGroupSTSAllocationRowDeleting(Me, New tblGroupSTSAllocationRowChangeEvent(CType(e.Row,tblGroupSTSAllocationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemovetblGroupSTSAllocationRow(ByVal row As tblGroupSTSAllocationRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsZuordnungenMaschinen = New dsZuordnungenMaschinen()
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
            attribute2.FixedValue = "tblGroupSTSAllocationDataTable"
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
    Partial Public Class GroupSTSAllocationListDataTable
        Inherits Global.System.Data.TypedTableBase(Of GroupSTSAllocationListRow)
        
        Private columntblGroupSTSAllocationID As Global.System.Data.DataColumn
        
        Private columnfk_tblGroupID As Global.System.Data.DataColumn
        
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
        
        Private columnTyp As Global.System.Data.DataColumn
        
        Private columnKategorie As Global.System.Data.DataColumn
        
        Private columnfk_tblKategorieID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "GroupSTSAllocationList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property tblGroupSTSAllocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntblGroupSTSAllocationID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property fk_tblGroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfk_tblGroupID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property STS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property STS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property STS3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property STS4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property STS5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property STS6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property STS7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property STS8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTS8
            End Get
        End Property
        
    End Class
    
End Class
