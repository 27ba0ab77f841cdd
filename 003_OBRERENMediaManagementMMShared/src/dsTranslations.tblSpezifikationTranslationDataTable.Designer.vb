Option Strict Off
Option Explicit On

Partial Public Class dsTranslations
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblSpezifikationTranslationDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSpezifikationTranslationRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblSpezifikationTranslationRowChanging As tblSpezifikationTranslationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblSpezifikationTranslationRowChanged As tblSpezifikationTranslationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblSpezifikationTranslationRowDeleting As tblSpezifikationTranslationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event tblSpezifikationTranslationRowDeleted As tblSpezifikationTranslationRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddtblSpezifikationTranslationRow(ByVal row As tblSpezifikationTranslationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddtblSpezifikationTranslationRow( _
                    ByVal tblSpezifikationTranslationID As String,  _
                    ByVal de As String,  _
                    ByVal en As String,  _
                    ByVal fr As String,  _
                    ByVal ko As String,  _
                    ByVal it As String,  _
                    ByVal fi As String,  _
                    ByVal zhtw As String,  _
                    ByVal da As String,  _
                    ByVal ru As String,  _
                    ByVal sl As String,  _
                    ByVal es As String,  _
                    ByVal he As String,  _
                    ByVal no As String,  _
                    ByVal pt As String,  _
                    ByVal tr As String,  _
                    ByVal hu As String,  _
                    ByVal pl As String,  _
                    ByVal nl As String,  _
                    ByVal cs As String,  _
                    ByVal sv As String,  _
                    ByVal th As String,  _
                    ByVal ja As String,  _
                    ByVal ar As String,  _
                    ByVal CreatedBy As String,  _
                    ByVal Created As Date,  _
                    ByVal ModifiedBy As String,  _
                    ByVal Modified As Date) As tblSpezifikationTranslationRow
            Dim rowtblSpezifikationTranslationRow As tblSpezifikationTranslationRow = CType(Me.NewRow,tblSpezifikationTranslationRow)
            Dim columnValuesArray() As Object = New Object() {tblSpezifikationTranslationID, de, en, fr, ko, it, fi, zhtw, da, ru, sl, es, he, no, pt, tr, hu, pl, nl, cs, sv, th, ja, ar, CreatedBy, Created, ModifiedBy, Modified}
            rowtblSpezifikationTranslationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSpezifikationTranslationRow)
            Return rowtblSpezifikationTranslationRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSpezifikationTranslationDataTable = CType(MyBase.Clone,tblSpezifikationTranslationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSpezifikationTranslationDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columntblSpezifikationTranslationID = MyBase.Columns("tblSpezifikationTranslationID")
            Me.columnde = MyBase.Columns("de")
            Me.columnen = MyBase.Columns("en")
            Me.columnfr = MyBase.Columns("fr")
            Me.columnko = MyBase.Columns("ko")
            Me.columnit = MyBase.Columns("it")
            Me.columnfi = MyBase.Columns("fi")
            Me.columnzhtw = MyBase.Columns("zhtw")
            Me.columnda = MyBase.Columns("da")
            Me.columnru = MyBase.Columns("ru")
            Me.columnsl = MyBase.Columns("sl")
            Me.columnes = MyBase.Columns("es")
            Me.columnhe = MyBase.Columns("he")
            Me.columnno = MyBase.Columns("no")
            Me.columnpt = MyBase.Columns("pt")
            Me.columntr = MyBase.Columns("tr")
            Me.columnhu = MyBase.Columns("hu")
            Me.columnpl = MyBase.Columns("pl")
            Me.columnnl = MyBase.Columns("nl")
            Me.columncs = MyBase.Columns("cs")
            Me.columnsv = MyBase.Columns("sv")
            Me.columnth = MyBase.Columns("th")
            Me.columnja = MyBase.Columns("ja")
            Me.columnar = MyBase.Columns("ar")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
            Me.columnModified = MyBase.Columns("Modified")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columntblSpezifikationTranslationID = New Global.System.Data.DataColumn("tblSpezifikationTranslationID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblSpezifikationTranslationID)
            Me.columnde = New Global.System.Data.DataColumn("de", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnde)
            Me.columnen = New Global.System.Data.DataColumn("en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnen)
            Me.columnfr = New Global.System.Data.DataColumn("fr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfr)
            Me.columnko = New Global.System.Data.DataColumn("ko", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnko)
            Me.columnit = New Global.System.Data.DataColumn("it", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnit)
            Me.columnfi = New Global.System.Data.DataColumn("fi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfi)
            Me.columnzhtw = New Global.System.Data.DataColumn("zhtw", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzhtw)
            Me.columnda = New Global.System.Data.DataColumn("da", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnda)
            Me.columnru = New Global.System.Data.DataColumn("ru", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnru)
            Me.columnsl = New Global.System.Data.DataColumn("sl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsl)
            Me.columnes = New Global.System.Data.DataColumn("es", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnes)
            Me.columnhe = New Global.System.Data.DataColumn("he", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhe)
            Me.columnno = New Global.System.Data.DataColumn("no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnno)
            Me.columnpt = New Global.System.Data.DataColumn("pt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpt)
            Me.columntr = New Global.System.Data.DataColumn("tr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntr)
            Me.columnhu = New Global.System.Data.DataColumn("hu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhu)
            Me.columnpl = New Global.System.Data.DataColumn("pl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpl)
            Me.columnnl = New Global.System.Data.DataColumn("nl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnl)
            Me.columncs = New Global.System.Data.DataColumn("cs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncs)
            Me.columnsv = New Global.System.Data.DataColumn("sv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsv)
            Me.columnth = New Global.System.Data.DataColumn("th", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth)
            Me.columnja = New Global.System.Data.DataColumn("ja", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnja)
            Me.columnar = New Global.System.Data.DataColumn("ar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnar)
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModifiedBy = New Global.System.Data.DataColumn("ModifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedBy)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnfr.MaxLength = 500
            Me.columnko.MaxLength = 500
            Me.columnit.MaxLength = 500
            Me.columnfi.MaxLength = 500
            Me.columnzhtw.MaxLength = 500
            Me.columnda.MaxLength = 500
            Me.columnru.MaxLength = 500
            Me.columnsl.MaxLength = 500
            Me.columnes.MaxLength = 500
            Me.columnhe.MaxLength = 500
            Me.columnno.MaxLength = 500
            Me.columnpt.MaxLength = 500
            Me.columntr.MaxLength = 500
            Me.columnhu.MaxLength = 500
            Me.columnpl.MaxLength = 500
            Me.columnnl.MaxLength = 500
            Me.columncs.MaxLength = 500
            Me.columnsv.MaxLength = 500
            Me.columnth.MaxLength = 500
            Me.columnja.MaxLength = 500
            Me.columnar.MaxLength = 500
            Me.columnCreatedBy.MaxLength = 50
            Me.columnModifiedBy.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewtblSpezifikationTranslationRow() As tblSpezifikationTranslationRow
            Return CType(Me.NewRow,tblSpezifikationTranslationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSpezifikationTranslationRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSpezifikationTranslationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblSpezifikationTranslationRowChangedEvent) Is Nothing) Then
                RaiseEvent tblSpezifikationTranslationRowChanged(Me, New tblSpezifikationTranslationRowChangeEvent(CType(e.Row,tblSpezifikationTranslationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblSpezifikationTranslationRowChangingEvent) Is Nothing) Then
                RaiseEvent tblSpezifikationTranslationRowChanging(Me, New tblSpezifikationTranslationRowChangeEvent(CType(e.Row,tblSpezifikationTranslationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblSpezifikationTranslationRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblSpezifikationTranslationRowDeleted(Me, New tblSpezifikationTranslationRowChangeEvent(CType(e.Row,tblSpezifikationTranslationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblSpezifikationTranslationRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblSpezifikationTranslationRowDeleting(Me, New tblSpezifikationTranslationRowChangeEvent(CType(e.Row,tblSpezifikationTranslationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemovetblSpezifikationTranslationRow(ByVal row As tblSpezifikationTranslationRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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
            attribute2.FixedValue = "tblSpezifikationTranslationDataTable"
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
        Inherits Global.System.Data.DataRow
        
        Private tabletblCatalogGUITranslation As tblCatalogGUITranslationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblCatalogGUITranslation = CType(Me.Table,tblCatalogGUITranslationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property tblCatalogGUITranslationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.tblCatalogGUITranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblCatalogGUITranslationID' in table 'tblCatalogGUITranslation' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.tblCatalogGUITranslationIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblCatalogGUITranslation' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property de() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.deColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'de' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.deColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'en' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fr' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ko() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.koColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ko' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.koColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property it() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCatalogGUITranslation.itColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'it' in table 'tblCatalogGUITranslation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCatalogGUITranslation.itColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
