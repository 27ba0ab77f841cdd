Option Strict Off
Option Explicit On

Namespace Dorveren.Artikel
Partial Public Class dsArtikel
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblArtikelRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS11_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS11_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS11_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS11_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS11_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS11_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS11_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS12() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS12_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS12_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS12_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS12_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS12_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS12_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS12_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS13() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS13_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS13_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS13_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS13_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS13_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS13_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS13_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS14() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS14_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS14_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS14_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS14_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS14_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS14_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS14_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS15() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS15_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS15_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS15_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS15_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS15_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS15_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS15_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS16() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS16_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS16_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS16_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS16_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS16_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS16_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS16_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS17() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS17_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS17_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS17_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS17_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS17_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS17_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS17_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS18() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS18_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS18_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS18_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS18_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS18_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS18_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS18_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS19() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS19_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS19_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS19_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS19_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS19_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS19_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS19_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS20() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS20_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS20_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20_TEXT' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS20_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property STS20_TEXT_en() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.STS20_TEXT_enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STS20_TEXT_en' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.STS20_TEXT_enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Gewicht() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.GewichtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gewicht' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.GewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Satzart() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.SatzartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Satzart' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.SatzartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StandardPreis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.StandardPreisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StandardPreis' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.StandardPreisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SETFLAG() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.SETFLAGColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SETFLAG' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.SETFLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StandardRabatt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.StandardRabattColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StandardRabatt' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.StandardRabattColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CREATEDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.CREATEDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDATE' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.CREATEDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MODIFYDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.MODIFYDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDATE' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.MODIFYDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CREATEUSER() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.CREATEUSERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSER' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.CREATEUSERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MODIFYUSER() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblArtikel.MODIFYUSERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSER' in table 'tblArtikel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblArtikel.MODIFYUSERColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
