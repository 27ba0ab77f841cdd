Option Strict Off
Option Explicit On

Namespace tool
Partial Public Class dsTool
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DocumentKategorieListRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IstblKategorieIDNull() As Boolean
            Return Me.IsNull(Me.tableDocumentKategorieList.tblKategorieIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SettblKategorieIDNull()
            Me(Me.tableDocumentKategorieList.tblKategorieIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Result_Dorveren_KatalogRow
        Inherits Global.System.Data.DataRow
        
        Private tableResult_Dorveren_Katalog As Result_Dorveren_KatalogDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableResult_Dorveren_Katalog = CType(Me.Table,Result_Dorveren_KatalogDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property tblDocumentID() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.tblDocumentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblDocumentID' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.tblDocumentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MNR_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.MNR_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.MNR_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MNR_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.MNR_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNR_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.MNR_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property KTXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.KTXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT_Katalog' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.KTXT_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property KTXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.KTXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KTXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.KTXT_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STSGroup_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STSGroup_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STSGroup_Katalog' in table 'Result_Dorveren_Katalog' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STSGroup_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STSGroup_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STSGroup_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STSGroup_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STSGroup_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS1_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1_Katalog' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS1_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS1_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS1_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS1TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS1TEXT_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1Text_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS1Text_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS1Text_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS2_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2_Katalog' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS2_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS2_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS2_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS2TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS2TEXT_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS2TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS2TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS3_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3_Katalog' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS3_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS3_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS3_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS3TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS3TEXT_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS3TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS3TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS4_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4_Katalog' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS4_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS4_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS4_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS4TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS4TEXT_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS4TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS4TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS5_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5_Katalog' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS5_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS5_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS5_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS5TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS5TEXT_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS5TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS5TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS6_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6_Katalog' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS6_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS6_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS6_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS6TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS6TEXT_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6TEXT_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS6TEXT_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS6TEXT_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS7_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7_Katalog' in table 'Result_Dorveren_Katalog' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS7_KatalogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7_DORVEREN() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS7_DORVERENColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS7_DORVERENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7TEXT_Katalog() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS7TEXT_KatalogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS7TEXT_KatalogColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
