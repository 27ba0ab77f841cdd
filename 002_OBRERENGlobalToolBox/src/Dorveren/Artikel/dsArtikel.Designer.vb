Option Strict Off
Option Explicit On

Namespace Dorveren.Artikel
Partial Public Class dsArtikel
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblArtikelDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblArtikelRow)
        
        Private columnMNR As Global.System.Data.DataColumn
        
        Private columnKTXT As Global.System.Data.DataColumn
        
        Private columnSTSGroup As Global.System.Data.DataColumn
        
        Private columnSTS1 As Global.System.Data.DataColumn
        
        Private columnSTS1_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS1_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS2 As Global.System.Data.DataColumn
        
        Private columnSTS2_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS2_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS3 As Global.System.Data.DataColumn
        
        Private columnSTS3_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS3_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS4 As Global.System.Data.DataColumn
        
        Private columnSTS4_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS4_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS5 As Global.System.Data.DataColumn
        
        Private columnSTS5_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS5_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS6 As Global.System.Data.DataColumn
        
        Private columnSTS6_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS6_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS7 As Global.System.Data.DataColumn
        
        Private columnSTS7_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS7_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS8 As Global.System.Data.DataColumn
        
        Private columnSTS8_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS8_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS9 As Global.System.Data.DataColumn
        
        Private columnSTS9_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS9_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS10 As Global.System.Data.DataColumn
        
        Private columnSTS10_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS10_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS11 As Global.System.Data.DataColumn
        
        Private columnSTS11_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS11_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS12 As Global.System.Data.DataColumn
        
        Private columnSTS12_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS12_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS13 As Global.System.Data.DataColumn
        
        Private columnSTS13_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS13_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS14 As Global.System.Data.DataColumn
        
        Private columnSTS14_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS14_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS15 As Global.System.Data.DataColumn
        
        Private columnSTS15_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS15_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS16 As Global.System.Data.DataColumn
        
        Private columnSTS16_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS16_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS17 As Global.System.Data.DataColumn
        
        Private columnSTS17_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS17_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS18 As Global.System.Data.DataColumn
        
        Private columnSTS18_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS18_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS19 As Global.System.Data.DataColumn
        
        Private columnSTS19_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS19_TEXT_en As Global.System.Data.DataColumn
        
        Private columnSTS20 As Global.System.Data.DataColumn
        
        Private columnSTS20_TEXT As Global.System.Data.DataColumn
        
        Private columnSTS20_TEXT_en As Global.System.Data.DataColumn
        
        Private columnGewicht As Global.System.Data.DataColumn
        
        Private columnSatzart As Global.System.Data.DataColumn
        
        Private columnStandardPreis As Global.System.Data.DataColumn
        
        Private columnSETFLAG As Global.System.Data.DataColumn
        
        Private columnStandardRabatt As Global.System.Data.DataColumn
        
        Private columnCREATEDATE As Global.System.Data.DataColumn
        
        Private columnMODIFYDATE As Global.System.Data.DataColumn
        
        Private columnCREATEUSER As Global.System.Data.DataColumn
        
        Private columnMODIFYUSER As Global.System.Data.DataColumn
        
        Private columnSAINT As Global.System.Data.DataColumn
        
        Private columnSAEXT As Global.System.Data.DataColumn
        
        Private columnLAGER As Global.System.Data.DataColumn
        
        Private columnME As Global.System.Data.DataColumn
        
        Private columnSACHBEARBEITER As Global.System.Data.DataColumn
        
        Private columnAUSLAUFTEIL As Global.System.Data.DataColumn
        
        Private columnAUSLAUFTERMIN As Global.System.Data.DataColumn
        
        Private columnWEIGHT As Global.System.Data.DataColumn
        
        Private columnWEIGHTUNIT As Global.System.Data.DataColumn
        
        Private columnWEIGHTBASE As Global.System.Data.DataColumn
        
        Private columnPLMCHANGE As Global.System.Data.DataColumn
        
        Private columnMAKEORBUYKNZ As Global.System.Data.DataColumn
        
        Private columnUSDESIGNSTATUS As Global.System.Data.DataColumn
        
        Private columnUSREVISION As Global.System.Data.DataColumn
        
        Private columnUSVERSION As Global.System.Data.DataColumn
        
        Private columnSPRACHKNZ As Global.System.Data.DataColumn
        
        Private columnQISRNR As Global.System.Data.DataColumn
        
        Private columnEXTMNR As Global.System.Data.DataColumn
        
        Private columnITEMTEXT As Global.System.Data.DataColumn
        
        Private columnINTERNALTEXT As Global.System.Data.DataColumn
        
        Private columnEinkaufsteil As Global.System.Data.DataColumn
        
        Private columnEigenfertigung As Global.System.Data.DataColumn
        
        Private columnVerkaufsartikel As Global.System.Data.DataColumn
        
        Private columnSetArtikel As Global.System.Data.DataColumn
        
        Private columnPLMID As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreatedHost As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnModifiedBy As Global.System.Data.DataColumn
        
        Private columnModifiedHost As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddtblArtikelRow( _
                    ByVal MNR As String,  _
                    ByVal KTXT As String,  _
                    ByVal STSGroup As String,  _
                    ByVal STS1 As String,  _
                    ByVal STS1_TEXT As String,  _
                    ByVal STS1_TEXT_en As String,  _
                    ByVal STS2 As String,  _
                    ByVal STS2_TEXT As String,  _
                    ByVal STS2_TEXT_en As String,  _
                    ByVal STS3 As String,  _
                    ByVal STS3_TEXT As String,  _
                    ByVal STS3_TEXT_en As String,  _
                    ByVal STS4 As String,  _
                    ByVal STS4_TEXT As String,  _
                    ByVal STS4_TEXT_en As String,  _
                    ByVal STS5 As String,  _
                    ByVal STS5_TEXT As String,  _
                    ByVal STS5_TEXT_en As String,  _
                    ByVal STS6 As String,  _
                    ByVal STS6_TEXT As String,  _
                    ByVal STS6_TEXT_en As String,  _
                    ByVal STS7 As String,  _
                    ByVal STS7_TEXT As String,  _
                    ByVal STS7_TEXT_en As String,  _
                    ByVal STS8 As String,  _
                    ByVal STS8_TEXT As String,  _
                    ByVal STS8_TEXT_en As String,  _
                    ByVal STS9 As String,  _
                    ByVal STS9_TEXT As String,  _
                    ByVal STS9_TEXT_en As String,  _
                    ByVal STS10 As String,  _
                    ByVal STS10_TEXT As String,  _
                    ByVal STS10_TEXT_en As String,  _
                    ByVal STS11 As String,  _
                    ByVal STS11_TEXT As String,  _
                    ByVal STS11_TEXT_en As String,  _
                    ByVal STS12 As String,  _
                    ByVal STS12_TEXT As String,  _
                    ByVal STS12_TEXT_en As String,  _
                    ByVal STS13 As String,  _
                    ByVal STS13_TEXT As String,  _
                    ByVal STS13_TEXT_en As String,  _
                    ByVal STS14 As String,  _
                    ByVal STS14_TEXT As String,  _
                    ByVal STS14_TEXT_en As String,  _
                    ByVal STS15 As String,  _
                    ByVal STS15_TEXT As String,  _
                    ByVal STS15_TEXT_en As String,  _
                    ByVal STS16 As String,  _
                    ByVal STS16_TEXT As String,  _
                    ByVal STS16_TEXT_en As String,  _
                    ByVal STS17 As String,  _
                    ByVal STS17_TEXT As String,  _
                    ByVal STS17_TEXT_en As String,  _
                    ByVal STS18 As String,  _
                    ByVal STS18_TEXT As String,  _
                    ByVal STS18_TEXT_en As String,  _
                    ByVal STS19 As String,  _
                    ByVal STS19_TEXT As String,  _
                    ByVal STS19_TEXT_en As String,  _
                    ByVal STS20 As String,  _
                    ByVal STS20_TEXT As String,  _
                    ByVal STS20_TEXT_en As String,  _
                    ByVal Gewicht As Decimal,  _
                    ByVal Satzart As String,  _
                    ByVal StandardPreis As Decimal,  _
                    ByVal SETFLAG As Short,  _
                    ByVal StandardRabatt As Decimal,  _
                    ByVal CREATEDATE As Date,  _
                    ByVal MODIFYDATE As Date,  _
                    ByVal CREATEUSER As String,  _
                    ByVal MODIFYUSER As String,  _
                    ByVal SAINT As String,  _
                    ByVal SAEXT As String,  _
                    ByVal LAGER As String,  _
                    ByVal _ME As String,  _
                    ByVal SACHBEARBEITER As String,  _
                    ByVal AUSLAUFTEIL As Short,  _
                    ByVal AUSLAUFTERMIN As Date,  _
                    ByVal WEIGHT As Decimal,  _
                    ByVal WEIGHTUNIT As String,  _
                    ByVal WEIGHTBASE As Integer,  _
                    ByVal PLMCHANGE As Short,  _
                    ByVal MAKEORBUYKNZ As Integer,  _
                    ByVal USDESIGNSTATUS As String,  _
                    ByVal USREVISION As String,  _
                    ByVal USVERSION As String,  _
                    ByVal SPRACHKNZ As String,  _
                    ByVal QISRNR As Integer,  _
                    ByVal EXTMNR As String,  _
                    ByVal ITEMTEXT As String,  _
                    ByVal INTERNALTEXT As String,  _
                    ByVal Einkaufsteil As Boolean,  _
                    ByVal Eigenfertigung As Boolean,  _
                    ByVal Verkaufsartikel As Boolean,  _
                    ByVal SetArtikel As Boolean,  _
                    ByVal PLMID As Integer,  _
                    ByVal CreatedBy As String,  _
                    ByVal CreatedHost As String,  _
                    ByVal Created As Date,  _
                    ByVal ModifiedBy As String,  _
                    ByVal ModifiedHost As String,  _
                    ByVal Modified As Date) As tblArtikelRow
            Dim rowtblArtikelRow As tblArtikelRow = CType(Me.NewRow,tblArtikelRow)
            Dim columnValuesArray() As Object = New Object() {MNR, KTXT, STSGroup, STS1, STS1_TEXT, STS1_TEXT_en, STS2, STS2_TEXT, STS2_TEXT_en, STS3, STS3_TEXT, STS3_TEXT_en, STS4, STS4_TEXT, STS4_TEXT_en, STS5, STS5_TEXT, STS5_TEXT_en, STS6, STS6_TEXT, STS6_TEXT_en, STS7, STS7_TEXT, STS7_TEXT_en, STS8, STS8_TEXT, STS8_TEXT_en, STS9, STS9_TEXT, STS9_TEXT_en, STS10, STS10_TEXT, STS10_TEXT_en, STS11, STS11_TEXT, STS11_TEXT_en, STS12, STS12_TEXT, STS12_TEXT_en, STS13, STS13_TEXT, STS13_TEXT_en, STS14, STS14_TEXT, STS14_TEXT_en, STS15, STS15_TEXT, STS15_TEXT_en, STS16, STS16_TEXT, STS16_TEXT_en, STS17, STS17_TEXT, STS17_TEXT_en, STS18, STS18_TEXT, STS18_TEXT_en, STS19, STS19_TEXT, STS19_TEXT_en, STS20, STS20_TEXT, STS20_TEXT_en, Gewicht, Satzart, StandardPreis, SETFLAG, StandardRabatt, CREATEDATE, MODIFYDATE, CREATEUSER, MODIFYUSER, SAINT, SAEXT, LAGER, _ME, SACHBEARBEITER, AUSLAUFTEIL, AUSLAUFTERMIN, WEIGHT, WEIGHTUNIT, WEIGHTBASE, PLMCHANGE, MAKEORBUYKNZ, USDESIGNSTATUS, USREVISION, USVERSION, SPRACHKNZ, QISRNR, EXTMNR, ITEMTEXT, INTERNALTEXT, Einkaufsteil, Eigenfertigung, Verkaufsartikel, SetArtikel, PLMID, CreatedBy, CreatedHost, Created, ModifiedBy, ModifiedHost, Modified}
            rowtblArtikelRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblArtikelRow)
            Return rowtblArtikelRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByMNR(ByVal MNR As String) As tblArtikelRow
            Return CType(Me.Rows.Find(New Object() {MNR}),tblArtikelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblArtikelDataTable = CType(MyBase.Clone,tblArtikelDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblArtikelDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMNR = MyBase.Columns("MNR")
            Me.columnKTXT = MyBase.Columns("KTXT")
            Me.columnSTSGroup = MyBase.Columns("STSGroup")
            Me.columnSTS1 = MyBase.Columns("STS1")
            Me.columnSTS1_TEXT = MyBase.Columns("STS1_TEXT")
            Me.columnSTS1_TEXT_en = MyBase.Columns("STS1_TEXT_en")
            Me.columnSTS2 = MyBase.Columns("STS2")
            Me.columnSTS2_TEXT = MyBase.Columns("STS2_TEXT")
            Me.columnSTS2_TEXT_en = MyBase.Columns("STS2_TEXT_en")
            Me.columnSTS3 = MyBase.Columns("STS3")
            Me.columnSTS3_TEXT = MyBase.Columns("STS3_TEXT")
            Me.columnSTS3_TEXT_en = MyBase.Columns("STS3_TEXT_en")
            Me.columnSTS4 = MyBase.Columns("STS4")
            Me.columnSTS4_TEXT = MyBase.Columns("STS4_TEXT")
            Me.columnSTS4_TEXT_en = MyBase.Columns("STS4_TEXT_en")
            Me.columnSTS5 = MyBase.Columns("STS5")
            Me.columnSTS5_TEXT = MyBase.Columns("STS5_TEXT")
            Me.columnSTS5_TEXT_en = MyBase.Columns("STS5_TEXT_en")
            Me.columnSTS6 = MyBase.Columns("STS6")
            Me.columnSTS6_TEXT = MyBase.Columns("STS6_TEXT")
            Me.columnSTS6_TEXT_en = MyBase.Columns("STS6_TEXT_en")
            Me.columnSTS7 = MyBase.Columns("STS7")
            Me.columnSTS7_TEXT = MyBase.Columns("STS7_TEXT")
            Me.columnSTS7_TEXT_en = MyBase.Columns("STS7_TEXT_en")
            Me.columnSTS8 = MyBase.Columns("STS8")
            Me.columnSTS8_TEXT = MyBase.Columns("STS8_TEXT")
            Me.columnSTS8_TEXT_en = MyBase.Columns("STS8_TEXT_en")
            Me.columnSTS9 = MyBase.Columns("STS9")
            Me.columnSTS9_TEXT = MyBase.Columns("STS9_TEXT")
            Me.columnSTS9_TEXT_en = MyBase.Columns("STS9_TEXT_en")
            Me.columnSTS10 = MyBase.Columns("STS10")
            Me.columnSTS10_TEXT = MyBase.Columns("STS10_TEXT")
            Me.columnSTS10_TEXT_en = MyBase.Columns("STS10_TEXT_en")
            Me.columnSTS11 = MyBase.Columns("STS11")
            Me.columnSTS11_TEXT = MyBase.Columns("STS11_TEXT")
            Me.columnSTS11_TEXT_en = MyBase.Columns("STS11_TEXT_en")
            Me.columnSTS12 = MyBase.Columns("STS12")
            Me.columnSTS12_TEXT = MyBase.Columns("STS12_TEXT")
            Me.columnSTS12_TEXT_en = MyBase.Columns("STS12_TEXT_en")
            Me.columnSTS13 = MyBase.Columns("STS13")
            Me.columnSTS13_TEXT = MyBase.Columns("STS13_TEXT")
            Me.columnSTS13_TEXT_en = MyBase.Columns("STS13_TEXT_en")
            Me.columnSTS14 = MyBase.Columns("STS14")
            Me.columnSTS14_TEXT = MyBase.Columns("STS14_TEXT")
            Me.columnSTS14_TEXT_en = MyBase.Columns("STS14_TEXT_en")
            Me.columnSTS15 = MyBase.Columns("STS15")
            Me.columnSTS15_TEXT = MyBase.Columns("STS15_TEXT")
            Me.columnSTS15_TEXT_en = MyBase.Columns("STS15_TEXT_en")
            Me.columnSTS16 = MyBase.Columns("STS16")
            Me.columnSTS16_TEXT = MyBase.Columns("STS16_TEXT")
            Me.columnSTS16_TEXT_en = MyBase.Columns("STS16_TEXT_en")
            Me.columnSTS17 = MyBase.Columns("STS17")
            Me.columnSTS17_TEXT = MyBase.Columns("STS17_TEXT")
            Me.columnSTS17_TEXT_en = MyBase.Columns("STS17_TEXT_en")
            Me.columnSTS18 = MyBase.Columns("STS18")
            Me.columnSTS18_TEXT = MyBase.Columns("STS18_TEXT")
            Me.columnSTS18_TEXT_en = MyBase.Columns("STS18_TEXT_en")
            Me.columnSTS19 = MyBase.Columns("STS19")
            Me.columnSTS19_TEXT = MyBase.Columns("STS19_TEXT")
            Me.columnSTS19_TEXT_en = MyBase.Columns("STS19_TEXT_en")
            Me.columnSTS20 = MyBase.Columns("STS20")
            Me.columnSTS20_TEXT = MyBase.Columns("STS20_TEXT")
            Me.columnSTS20_TEXT_en = MyBase.Columns("STS20_TEXT_en")
            Me.columnGewicht = MyBase.Columns("Gewicht")
            Me.columnSatzart = MyBase.Columns("Satzart")
            Me.columnStandardPreis = MyBase.Columns("StandardPreis")
            Me.columnSETFLAG = MyBase.Columns("SETFLAG")
            Me.columnStandardRabatt = MyBase.Columns("StandardRabatt")
            Me.columnCREATEDATE = MyBase.Columns("CREATEDATE")
            Me.columnMODIFYDATE = MyBase.Columns("MODIFYDATE")
            Me.columnCREATEUSER = MyBase.Columns("CREATEUSER")
            Me.columnMODIFYUSER = MyBase.Columns("MODIFYUSER")
            Me.columnSAINT = MyBase.Columns("SAINT")
            Me.columnSAEXT = MyBase.Columns("SAEXT")
            Me.columnLAGER = MyBase.Columns("LAGER")
            Me.columnME = MyBase.Columns("ME")
            Me.columnSACHBEARBEITER = MyBase.Columns("SACHBEARBEITER")
            Me.columnAUSLAUFTEIL = MyBase.Columns("AUSLAUFTEIL")
            Me.columnAUSLAUFTERMIN = MyBase.Columns("AUSLAUFTERMIN")
            Me.columnWEIGHT = MyBase.Columns("WEIGHT")
            Me.columnWEIGHTUNIT = MyBase.Columns("WEIGHTUNIT")
            Me.columnWEIGHTBASE = MyBase.Columns("WEIGHTBASE")
            Me.columnPLMCHANGE = MyBase.Columns("PLMCHANGE")
            Me.columnMAKEORBUYKNZ = MyBase.Columns("MAKEORBUYKNZ")
            Me.columnUSDESIGNSTATUS = MyBase.Columns("USDESIGNSTATUS")
            Me.columnUSREVISION = MyBase.Columns("USREVISION")
            Me.columnUSVERSION = MyBase.Columns("USVERSION")
            Me.columnSPRACHKNZ = MyBase.Columns("SPRACHKNZ")
            Me.columnQISRNR = MyBase.Columns("QISRNR")
            Me.columnEXTMNR = MyBase.Columns("EXTMNR")
            Me.columnITEMTEXT = MyBase.Columns("ITEMTEXT")
            Me.columnINTERNALTEXT = MyBase.Columns("INTERNALTEXT")
            Me.columnEinkaufsteil = MyBase.Columns("Einkaufsteil")
            Me.columnEigenfertigung = MyBase.Columns("Eigenfertigung")
            Me.columnVerkaufsartikel = MyBase.Columns("Verkaufsartikel")
            Me.columnSetArtikel = MyBase.Columns("SetArtikel")
            Me.columnPLMID = MyBase.Columns("PLMID")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreatedHost = MyBase.Columns("CreatedHost")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
            Me.columnModifiedHost = MyBase.Columns("ModifiedHost")
            Me.columnModified = MyBase.Columns("Modified")
        End Sub
        
    End Class
    
End Class
End Namespace
