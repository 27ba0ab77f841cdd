Option Strict Off
Option Explicit On

Namespace tool.files
Partial Public Class dsFiles
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblToolFileBufferDocIDDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblToolFileBufferDocIDRow)
        
        Private columntblDocumentID As Global.System.Data.DataColumn
        
        Private columntblToolFileBufferID As Global.System.Data.DataColumn
        
        Private columnFile As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnExtension As Global.System.Data.DataColumn
        
        Private columnHash As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreatedHost As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Private columnModifiedHost As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnDocTyp As Global.System.Data.DataColumn
        
        Private columnFileClass As Global.System.Data.DataColumn
        
        Private columnFileSubClass As Global.System.Data.DataColumn
        
        Private columnfk_tblThemeID As Global.System.Data.DataColumn
        
        Private columnRevPflicht As Global.System.Data.DataColumn
        
        Private columnrguid As Global.System.Data.DataColumn
        
        Private columnGZipCompressed As Global.System.Data.DataColumn
        
        Private columnCAD_Version As Global.System.Data.DataColumn
        
        Private columnCAD_Revision As Global.System.Data.DataColumn
        
        Private columnMNR As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblToolFileBufferDocIDRowDeleted As tblToolFileBufferDocIDRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddtblToolFileBufferDocIDRow(ByVal row As tblToolFileBufferDocIDRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddtblToolFileBufferDocIDRow( _
                    ByVal tblDocumentID As String,  _
                    ByVal File() As Byte,  _
                    ByVal Name As String,  _
                    ByVal Extension As String,  _
                    ByVal Hash As String,  _
                    ByVal Description As String,  _
                    ByVal CreatedBy As String,  _
                    ByVal CreatedHost As String,  _
                    ByVal Created As Date,  _
                    ByVal ModifiedBy As String,  _
                    ByVal ModifiedHost As String,  _
                    ByVal Modified As Date,  _
                    ByVal DocTyp As Short,  _
                    ByVal FileClass As Short,  _
                    ByVal FileSubClass As Short,  _
                    ByVal fk_tblThemeID As Integer,  _
                    ByVal RevPflicht As Boolean,  _
                    ByVal rguid As System.Guid,  _
                    ByVal GZipCompressed As Boolean,  _
                    ByVal CAD_Version As String,  _
                    ByVal CAD_Revision As String,  _
                    ByVal MNR As String) As tblToolFileBufferDocIDRow
            Dim rowtblToolFileBufferDocIDRow As tblToolFileBufferDocIDRow = CType(Me.NewRow,tblToolFileBufferDocIDRow)
            Dim columnValuesArray() As Object = New Object() {tblDocumentID, Nothing, File, Name, Extension, Hash, Description, CreatedBy, CreatedHost, Created, ModifiedBy, ModifiedHost, Modified, DocTyp, FileClass, FileSubClass, fk_tblThemeID, RevPflicht, rguid, GZipCompressed, CAD_Version, CAD_Revision, MNR}
            rowtblToolFileBufferDocIDRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblToolFileBufferDocIDRow)
            Return rowtblToolFileBufferDocIDRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblToolFileBufferDocIDDataTable = CType(MyBase.Clone,tblToolFileBufferDocIDDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblToolFileBufferDocIDDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columntblDocumentID = MyBase.Columns("tblDocumentID")
            Me.columntblToolFileBufferID = MyBase.Columns("tblToolFileBufferID")
            Me.columnFile = MyBase.Columns("File")
            Me.columnName = MyBase.Columns("Name")
            Me.columnExtension = MyBase.Columns("Extension")
            Me.columnHash = MyBase.Columns("Hash")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreatedHost = MyBase.Columns("CreatedHost")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
            Me.columnModifiedHost = MyBase.Columns("ModifiedHost")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnDocTyp = MyBase.Columns("DocTyp")
            Me.columnFileClass = MyBase.Columns("FileClass")
            Me.columnFileSubClass = MyBase.Columns("FileSubClass")
            Me.columnfk_tblThemeID = MyBase.Columns("fk_tblThemeID")
            Me.columnRevPflicht = MyBase.Columns("RevPflicht")
            Me.columnrguid = MyBase.Columns("rguid")
            Me.columnGZipCompressed = MyBase.Columns("GZipCompressed")
            Me.columnCAD_Version = MyBase.Columns("CAD_Version")
            Me.columnCAD_Revision = MyBase.Columns("CAD_Revision")
            Me.columnMNR = MyBase.Columns("MNR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columntblDocumentID = New Global.System.Data.DataColumn("tblDocumentID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDocumentID)
            Me.columntblToolFileBufferID = New Global.System.Data.DataColumn("tblToolFileBufferID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblToolFileBufferID)
            Me.columnFile = New Global.System.Data.DataColumn("File", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnExtension = New Global.System.Data.DataColumn("Extension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtension)
            Me.columnHash = New Global.System.Data.DataColumn("Hash", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHash)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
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
            Me.columnDocTyp = New Global.System.Data.DataColumn("DocTyp", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocTyp)
            Me.columnFileClass = New Global.System.Data.DataColumn("FileClass", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileClass)
            Me.columnFileSubClass = New Global.System.Data.DataColumn("FileSubClass", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileSubClass)
            Me.columnfk_tblThemeID = New Global.System.Data.DataColumn("fk_tblThemeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblThemeID)
            Me.columnRevPflicht = New Global.System.Data.DataColumn("RevPflicht", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevPflicht)
            Me.columnrguid = New Global.System.Data.DataColumn("rguid", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrguid)
            Me.columnGZipCompressed = New Global.System.Data.DataColumn("GZipCompressed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGZipCompressed)
            Me.columnCAD_Version = New Global.System.Data.DataColumn("CAD_Version", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAD_Version)
            Me.columnCAD_Revision = New Global.System.Data.DataColumn("CAD_Revision", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAD_Revision)
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columntblToolFileBufferID.AutoIncrement = true
            Me.columntblToolFileBufferID.AutoIncrementSeed = -1
            Me.columntblToolFileBufferID.AutoIncrementStep = -1
            Me.columntblToolFileBufferID.AllowDBNull = false
            Me.columntblToolFileBufferID.ReadOnly = true
            Me.columnName.AllowDBNull = false
            Me.columnName.MaxLength = 100
            Me.columnExtension.AllowDBNull = false
            Me.columnExtension.MaxLength = 50
            Me.columnHash.AllowDBNull = false
            Me.columnHash.MaxLength = 64
            Me.columnDescription.MaxLength = 250
            Me.columnCreatedBy.MaxLength = 50
            Me.columnCreatedHost.MaxLength = 50
            Me.columnModifiedBy.MaxLength = 50
            Me.columnModifiedHost.MaxLength = 50
            Me.columnrguid.AllowDBNull = false
            Me.columnGZipCompressed.AllowDBNull = false
            Me.columnCAD_Version.MaxLength = 6
            Me.columnCAD_Revision.MaxLength = 6
            Me.columnMNR.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewtblToolFileBufferDocIDRow() As tblToolFileBufferDocIDRow
            Return CType(Me.NewRow,tblToolFileBufferDocIDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblToolFileBufferDocIDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblToolFileBufferDocIDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblToolFileBufferDocIDRowChangedEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferDocIDRowChanged(Me, New tblToolFileBufferDocIDRowChangeEvent(CType(e.Row,tblToolFileBufferDocIDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblToolFileBufferDocIDRowChangingEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferDocIDRowChanging(Me, New tblToolFileBufferDocIDRowChangeEvent(CType(e.Row,tblToolFileBufferDocIDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblToolFileBufferDocIDRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferDocIDRowDeleted(Me, New tblToolFileBufferDocIDRowChangeEvent(CType(e.Row,tblToolFileBufferDocIDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblToolFileBufferDocIDRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblToolFileBufferDocIDRowDeleting(Me, New tblToolFileBufferDocIDRowChangeEvent(CType(e.Row,tblToolFileBufferDocIDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemovetblToolFileBufferDocIDRow(ByVal row As tblToolFileBufferDocIDRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFiles = New dsFiles()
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
            attribute2.FixedValue = "tblToolFileBufferDocIDDataTable"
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
    Partial Public Class tblToolFileBufferMNRDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblToolFileBufferMNRRow)
        
        Private columnMNR As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblToolFileBufferMNR"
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
        Public ReadOnly Property MNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblToolFileBufferMNRRow
            Get
                Return CType(Me.Rows(index),tblToolFileBufferMNRRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblToolFileBufferMNRRowChanging As tblToolFileBufferMNRRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblToolFileBufferMNRRowChanged As tblToolFileBufferMNRRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblToolFileBufferMNRRowDeleting As tblToolFileBufferMNRRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblToolFileBufferMNRRowDeleted As tblToolFileBufferMNRRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddtblToolFileBufferMNRRow(ByVal row As tblToolFileBufferMNRRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddtblToolFileBufferMNRRow(ByVal MNR As String) As tblToolFileBufferMNRRow
            Dim rowtblToolFileBufferMNRRow As tblToolFileBufferMNRRow = CType(Me.NewRow,tblToolFileBufferMNRRow)
            Dim columnValuesArray() As Object = New Object() {MNR}
            rowtblToolFileBufferMNRRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblToolFileBufferMNRRow)
            Return rowtblToolFileBufferMNRRow
        End Function
        
    End Class
    
End Class
End Namespace
