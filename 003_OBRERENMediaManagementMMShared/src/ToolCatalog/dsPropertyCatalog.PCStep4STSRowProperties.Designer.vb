Option Strict Off
Option Explicit On

Namespace ToolCatalog
Partial Public Class dsPropertyCatalog
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PCStep4STSRow
        Inherits Global.System.Data.DataRow
        
        Private tablePCStep4STS As PCStep4STSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.ModifiedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CreatedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.CreatedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedBy' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.CreatedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CreatedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.CreatedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedHost' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.CreatedHostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ModifiedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.ModifiedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedBy' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.ModifiedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ModifiedHost() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.ModifiedHostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifiedHost' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.ModifiedHostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS1TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS1TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS2TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS2TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS3TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS3TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS4TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS4TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS5TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS5TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS6TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS6TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS7TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS7TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS8() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS8Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS8TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS8TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS9() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS9Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS9TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS9TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS10() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS10Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS10TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS10TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS11() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS11Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS11TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS11TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS12() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS12Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS12TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS12TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS13() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS13Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS13TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS13TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS14() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS14Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS14TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS14TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS15() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS15Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS15TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS15TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS16() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS16Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS16TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS16TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS17() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS17Text() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCStep4STS.STS17TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17Text' in table 'PCStep4STS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCStep4STS.STS17TextColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
