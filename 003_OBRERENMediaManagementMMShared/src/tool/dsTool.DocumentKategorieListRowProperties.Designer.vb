Option Strict Off
Option Explicit On

Namespace tool
Partial Public Class dsTool
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DocumentKategorieListRow
        Inherits Global.System.Data.DataRow
        
        Private tableDocumentKategorieList As DocumentKategorieListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STSGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STSGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STSGroup' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STSGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS1Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS1TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS1Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS1TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS2Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS2TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS2Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS2TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS3Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS3TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS3Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS3TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS4Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS4TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS4Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS4TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS5Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS5TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS5Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS5TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS6Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS6TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS6Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS6TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS7Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS7TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS7Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS7TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS8() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS8Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS8TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS8Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS8TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS9() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS9Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS9TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS9Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS9TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS10() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS10Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS10TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS10Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS10TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS11() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS11Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS11TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS11TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS12() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS12Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS12TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS12TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS13() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS13Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS13TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS13TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS14() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS14Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS14TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS14TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS15() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS15Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS15TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS15TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS16() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS16Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.STS16TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16Text' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.STS16TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Description3() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.Description3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description3' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.Description3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PNGDrawing() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.PNGDrawingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PNGDrawing' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.PNGDrawingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Document2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.Document2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Document2' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.Document2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dimension() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.DimensionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dimension' in table 'DocumentKategorieList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.DimensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FK_tblDimensioningID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDocumentKategorieList.FK_tblDimensioningIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FK_tblDimensioningID' in table 'DocumentKategorieList' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocumentKategorieList.FK_tblDimensioningIDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
