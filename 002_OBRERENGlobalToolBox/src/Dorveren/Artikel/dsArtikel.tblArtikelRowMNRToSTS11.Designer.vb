Namespace Dorveren.Artikel
Partial Public Class dsArtikel
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblArtikelDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblArtikelRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsArtikel = New dsArtikel()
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
            attribute2.FixedValue = "tblArtikelDataTable"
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
    Partial Public Class tblArtikelRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblArtikel As tblArtikelDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblArtikel = CType(Me.Table,tblArtikelDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MNR As String
            Get
                Return CType(Me(Me.tabletblArtikel.MNRColumn),String)
            End Get
            Set
                Me(Me.tabletblArtikel.MNRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property KTXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.KTXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.KTXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STSGroup As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STSGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STSGroup' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STSGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS1_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS1_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS1_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS1_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS2_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS2_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS2_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS2_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS3_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS3_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS3_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS3_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS4_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS4_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS4_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS4_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS5_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS5_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS5_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS5_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS6_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS6_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS6_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS6_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS7_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS7_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS7_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS7_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS8 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS8_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS8_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS8_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS8_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS8_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS8_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS9 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS9_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS9_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS9_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS9_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS9_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS9_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS10 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS10_TEXT As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS10_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS10_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS10_TEXT_en As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS10_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS10_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS11 As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS11Column) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
