Option Strict Off
Option Explicit On

Namespace tool
Partial Public Class dsTool
    Inherits Global.System.Data.DataSet

    Partial Public Class Result_Dorveren_KatalogRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS7TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS7TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS7TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS8_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS8_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8_Katalog' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS8_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS8_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS8_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS8_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS8TEXT_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS8TEXT_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS8TEXT_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS8TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS8TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull" &
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS8TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS9_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS9_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9_Katalog' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS9_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS9_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS9_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS9_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS9TEXT_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS9TEXT_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DBN" &
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS9TEXT_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS9TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS9TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS9TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS10_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS10_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10_Katalog' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS10_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS10_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS10_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS10_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS10TEXT_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS10TEXT_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS10TEXT_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS10TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS10TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull" &
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS10TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS11_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS11_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11_Katalog' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS11_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS11_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS11_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS11_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS11TEXT_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS11TEXT_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS11TEXT_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS11TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS11TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS11TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS12_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS12_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12_Katalog' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS12_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS12_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS12_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS12_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS12TEXT_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS12TEXT_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS12TEXT_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS12TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS12TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS12TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS13_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS13_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13_Katalog' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS13_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS13_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS13_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS13_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS13TEXT_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS13TEXT_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS13TEXT_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS13TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS13TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS13TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS14_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS14_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14_Katalog' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS14_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS14_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS14_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS14_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS14TEXT_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS14TEXT_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS14TEXT_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS14TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS14TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS14TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS15_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS15_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15_Katalog' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS15_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS15_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS15_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS15_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS15TEXT_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS15TEXT_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15TEXT_Katalog' in table 'Result_Dorveren_Katalog' is DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS15TEXT_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS15TEXT_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS15TEXT_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15TEXT_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS15TEXT_DORVERENColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS16_Katalog() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS16_KatalogColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16_Katalog' in table 'Result_Dorveren_Katalog' is DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS16_KatalogColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>
        Public Property STS16_DORVEREN() As String
            Get
                Try
                    Return CType(Me(Me.tableResult_Dorveren_Katalog.STS16_DORVERENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16_DORVEREN' in table 'Result_Dorveren_Katalog' is DBNull.",
                            e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Dorveren_Katalog.STS16_DORVERENColumn) = value
            End Set
        End Property

    End Class

End Class
End Namespace
