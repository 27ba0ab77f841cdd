Option Strict Off
Option Explicit On

Namespace Dorveren.Artikel
Partial Public Class dsArtikel
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblArtikelDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblArtikelRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMNR = New Global.System.Data.DataColumn("MNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR)
            Me.columnKTXT = New Global.System.Data.DataColumn("KTXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT)
            Me.columnSTSGroup = New Global.System.Data.DataColumn("STSGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTSGroup)
            Me.columnSTS1 = New Global.System.Data.DataColumn("STS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1)
            Me.columnSTS1_TEXT = New Global.System.Data.DataColumn("STS1_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1_TEXT)
            Me.columnSTS1_TEXT_en = New Global.System.Data.DataColumn("STS1_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1_TEXT_en)
            Me.columnSTS2 = New Global.System.Data.DataColumn("STS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2)
            Me.columnSTS2_TEXT = New Global.System.Data.DataColumn("STS2_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2_TEXT)
            Me.columnSTS2_TEXT_en = New Global.System.Data.DataColumn("STS2_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2_TEXT_en)
            Me.columnSTS3 = New Global.System.Data.DataColumn("STS3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3)
            Me.columnSTS3_TEXT = New Global.System.Data.DataColumn("STS3_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3_TEXT)
            Me.columnSTS3_TEXT_en = New Global.System.Data.DataColumn("STS3_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3_TEXT_en)
            Me.columnSTS4 = New Global.System.Data.DataColumn("STS4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4)
            Me.columnSTS4_TEXT = New Global.System.Data.DataColumn("STS4_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4_TEXT)
            Me.columnSTS4_TEXT_en = New Global.System.Data.DataColumn("STS4_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4_TEXT_en)
            Me.columnSTS5 = New Global.System.Data.DataColumn("STS5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5)
            Me.columnSTS5_TEXT = New Global.System.Data.DataColumn("STS5_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5_TEXT)
            Me.columnSTS5_TEXT_en = New Global.System.Data.DataColumn("STS5_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5_TEXT_en)
            Me.columnSTS6 = New Global.System.Data.DataColumn("STS6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6)
            Me.columnSTS6_TEXT = New Global.System.Data.DataColumn("STS6_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6_TEXT)
            Me.columnSTS6_TEXT_en = New Global.System.Data.DataColumn("STS6_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6_TEXT_en)
            Me.columnSTS7 = New Global.System.Data.DataColumn("STS7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7)
            Me.columnSTS7_TEXT = New Global.System.Data.DataColumn("STS7_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7_TEXT)
            Me.columnSTS7_TEXT_en = New Global.System.Data.DataColumn("STS7_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7_TEXT_en)
            Me.columnSTS8 = New Global.System.Data.DataColumn("STS8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8)
            Me.columnSTS8_TEXT = New Global.System.Data.DataColumn("STS8_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8_TEXT)
            Me.columnSTS8_TEXT_en = New Global.System.Data.DataColumn("STS8_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8_TEXT_en)
            Me.columnSTS9 = New Global.System.Data.DataColumn("STS9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9)
            Me.columnSTS9_TEXT = New Global.System.Data.DataColumn("STS9_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9_TEXT)
            Me.columnSTS9_TEXT_en = New Global.System.Data.DataColumn("STS9_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9_TEXT_en)
            Me.columnSTS10 = New Global.System.Data.DataColumn("STS10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10)
            Me.columnSTS10_TEXT = New Global.System.Data.DataColumn("STS10_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10_TEXT)
            Me.columnSTS10_TEXT_en = New Global.System.Data.DataColumn("STS10_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10_TEXT_en)
            Me.columnSTS11 = New Global.System.Data.DataColumn("STS11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11)
            Me.columnSTS11_TEXT = New Global.System.Data.DataColumn("STS11_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11_TEXT)
            Me.columnSTS11_TEXT_en = New Global.System.Data.DataColumn("STS11_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11_TEXT_en)
            Me.columnSTS12 = New Global.System.Data.DataColumn("STS12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12)
            Me.columnSTS12_TEXT = New Global.System.Data.DataColumn("STS12_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12_TEXT)
            Me.columnSTS12_TEXT_en = New Global.System.Data.DataColumn("STS12_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12_TEXT_en)
            Me.columnSTS13 = New Global.System.Data.DataColumn("STS13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13)
            Me.columnSTS13_TEXT = New Global.System.Data.DataColumn("STS13_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13_TEXT)
            Me.columnSTS13_TEXT_en = New Global.System.Data.DataColumn("STS13_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13_TEXT_en)
            Me.columnSTS14 = New Global.System.Data.DataColumn("STS14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14)
            Me.columnSTS14_TEXT = New Global.System.Data.DataColumn("STS14_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14_TEXT)
            Me.columnSTS14_TEXT_en = New Global.System.Data.DataColumn("STS14_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14_TEXT_en)
            Me.columnSTS15 = New Global.System.Data.DataColumn("STS15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15)
            Me.columnSTS15_TEXT = New Global.System.Data.DataColumn("STS15_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15_TEXT)
            Me.columnSTS15_TEXT_en = New Global.System.Data.DataColumn("STS15_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15_TEXT_en)
            Me.columnSTS16 = New Global.System.Data.DataColumn("STS16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16)
            Me.columnSTS16_TEXT = New Global.System.Data.DataColumn("STS16_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16_TEXT)
            Me.columnSTS16_TEXT_en = New Global.System.Data.DataColumn("STS16_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16_TEXT_en)
            Me.columnSTS17 = New Global.System.Data.DataColumn("STS17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17)
            Me.columnSTS17_TEXT = New Global.System.Data.DataColumn("STS17_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17_TEXT)
            Me.columnSTS17_TEXT_en = New Global.System.Data.DataColumn("STS17_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17_TEXT_en)
            Me.columnSTS18 = New Global.System.Data.DataColumn("STS18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18)
            Me.columnSTS18_TEXT = New Global.System.Data.DataColumn("STS18_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18_TEXT)
            Me.columnSTS18_TEXT_en = New Global.System.Data.DataColumn("STS18_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18_TEXT_en)
            Me.columnSTS19 = New Global.System.Data.DataColumn("STS19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19)
            Me.columnSTS19_TEXT = New Global.System.Data.DataColumn("STS19_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19_TEXT)
            Me.columnSTS19_TEXT_en = New Global.System.Data.DataColumn("STS19_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19_TEXT_en)
            Me.columnSTS20 = New Global.System.Data.DataColumn("STS20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20)
            Me.columnSTS20_TEXT = New Global.System.Data.DataColumn("STS20_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20_TEXT)
            Me.columnSTS20_TEXT_en = New Global.System.Data.DataColumn("STS20_TEXT_en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20_TEXT_en)
            Me.columnGewicht = New Global.System.Data.DataColumn("Gewicht", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewicht)
            Me.columnSatzart = New Global.System.Data.DataColumn("Satzart", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSatzart)
            Me.columnStandardPreis = New Global.System.Data.DataColumn("StandardPreis", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardPreis)
            Me.columnSETFLAG = New Global.System.Data.DataColumn("SETFLAG", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSETFLAG)
            Me.columnStandardRabatt = New Global.System.Data.DataColumn("StandardRabatt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardRabatt)
            Me.columnCREATEDATE = New Global.System.Data.DataColumn("CREATEDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDATE)
            Me.columnMODIFYDATE = New Global.System.Data.DataColumn("MODIFYDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDATE)
            Me.columnCREATEUSER = New Global.System.Data.DataColumn("CREATEUSER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSER)
            Me.columnMODIFYUSER = New Global.System.Data.DataColumn("MODIFYUSER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSER)
            Me.columnSAINT = New Global.System.Data.DataColumn("SAINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAINT)
            Me.columnSAEXT = New Global.System.Data.DataColumn("SAEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAEXT)
            Me.columnLAGER = New Global.System.Data.DataColumn("LAGER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLAGER)
            Me.columnME = New Global.System.Data.DataColumn("ME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnME.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "MEColumn")
            Me.columnME.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnME")
            Me.columnME.ExtendedProperties.Add("Generator_UserColumnName", "ME")
            MyBase.Columns.Add(Me.columnME)
            Me.columnSACHBEARBEITER = New Global.System.Data.DataColumn("SACHBEARBEITER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSACHBEARBEITER)
            Me.columnAUSLAUFTEIL = New Global.System.Data.DataColumn("AUSLAUFTEIL", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUSLAUFTEIL)
            Me.columnAUSLAUFTERMIN = New Global.System.Data.DataColumn("AUSLAUFTERMIN", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUSLAUFTERMIN)
            Me.columnWEIGHT = New Global.System.Data.DataColumn("WEIGHT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWEIGHT)
            Me.columnWEIGHTUNIT = New Global.System.Data.DataColumn("WEIGHTUNIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWEIGHTUNIT)
            Me.columnWEIGHTBASE = New Global.System.Data.DataColumn("WEIGHTBASE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWEIGHTBASE)
            Me.columnPLMCHANGE = New Global.System.Data.DataColumn("PLMCHANGE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLMCHANGE)
            Me.columnMAKEORBUYKNZ = New Global.System.Data.DataColumn("MAKEORBUYKNZ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAKEORBUYKNZ)
            Me.columnUSDESIGNSTATUS = New Global.System.Data.DataColumn("USDESIGNSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSDESIGNSTATUS)
            Me.columnUSREVISION = New Global.System.Data.DataColumn("USREVISION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSREVISION)
            Me.columnUSVERSION = New Global.System.Data.DataColumn("USVERSION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSVERSION)
            Me.columnSPRACHKNZ = New Global.System.Data.DataColumn("SPRACHKNZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPRACHKNZ)
            Me.columnQISRNR = New Global.System.Data.DataColumn("QISRNR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQISRNR)
            Me.columnEXTMNR = New Global.System.Data.DataColumn("EXTMNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEXTMNR)
            Me.columnITEMTEXT = New Global.System.Data.DataColumn("ITEMTEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMTEXT)
            Me.columnINTERNALTEXT = New Global.System.Data.DataColumn("INTERNALTEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINTERNALTEXT)
            Me.columnEinkaufsteil = New Global.System.Data.DataColumn("Einkaufsteil", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinkaufsteil)
            Me.columnEigenfertigung = New Global.System.Data.DataColumn("Eigenfertigung", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEigenfertigung)
            Me.columnVerkaufsartikel = New Global.System.Data.DataColumn("Verkaufsartikel", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerkaufsartikel)
            Me.columnSetArtikel = New Global.System.Data.DataColumn("SetArtikel", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSetArtikel)
            Me.columnPLMID = New Global.System.Data.DataColumn("PLMID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLMID)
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
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnMNR}, true))
            Me.columnMNR.AllowDBNull = false
            Me.columnMNR.Unique = true
            Me.columnMNR.MaxLength = 50
            Me.columnKTXT.MaxLength = 300
            Me.columnSTSGroup.MaxLength = 50
            Me.columnSTS1.MaxLength = 50
            Me.columnSTS1_TEXT.MaxLength = 2147483647
            Me.columnSTS1_TEXT_en.MaxLength = 2147483647
            Me.columnSTS2.MaxLength = 50
            Me.columnSTS2_TEXT.MaxLength = 2147483647
            Me.columnSTS2_TEXT_en.MaxLength = 2147483647
            Me.columnSTS3.MaxLength = 50
            Me.columnSTS3_TEXT.MaxLength = 2147483647
            Me.columnSTS3_TEXT_en.MaxLength = 2147483647
            Me.columnSTS4.MaxLength = 50
            Me.columnSTS4_TEXT.MaxLength = 2147483647
            Me.columnSTS4_TEXT_en.MaxLength = 2147483647
            Me.columnSTS5.MaxLength = 50
            Me.columnSTS5_TEXT.MaxLength = 2147483647
            Me.columnSTS5_TEXT_en.MaxLength = 2147483647
            Me.columnSTS6.MaxLength = 50
            Me.columnSTS6_TEXT.MaxLength = 2147483647
            Me.columnSTS6_TEXT_en.MaxLength = 2147483647
            Me.columnSTS7.MaxLength = 50
            Me.columnSTS7_TEXT.MaxLength = 2147483647
            Me.columnSTS7_TEXT_en.MaxLength = 2147483647
            Me.columnSTS8.MaxLength = 50
            Me.columnSTS8_TEXT.MaxLength = 2147483647
            Me.columnSTS8_TEXT_en.MaxLength = 2147483647
            Me.columnSTS9.MaxLength = 50
            Me.columnSTS9_TEXT.MaxLength = 2147483647
            Me.columnSTS9_TEXT_en.MaxLength = 2147483647
            Me.columnSTS10.MaxLength = 50
            Me.columnSTS10_TEXT.MaxLength = 2147483647
            Me.columnSTS10_TEXT_en.MaxLength = 2147483647
            Me.columnSTS11.MaxLength = 50
            Me.columnSTS11_TEXT.MaxLength = 2147483647
            Me.columnSTS11_TEXT_en.MaxLength = 2147483647
            Me.columnSTS12.MaxLength = 50
            Me.columnSTS12_TEXT.MaxLength = 2147483647
            Me.columnSTS12_TEXT_en.MaxLength = 2147483647
            Me.columnSTS13.MaxLength = 50
            Me.columnSTS13_TEXT.MaxLength = 2147483647
            Me.columnSTS13_TEXT_en.MaxLength = 2147483647
            Me.columnSTS14.MaxLength = 50
            Me.columnSTS14_TEXT.MaxLength = 2147483647
            Me.columnSTS14_TEXT_en.MaxLength = 2147483647
            Me.columnSTS15.MaxLength = 50
            Me.columnSTS15_TEXT.MaxLength = 2147483647
            Me.columnSTS15_TEXT_en.MaxLength = 2147483647
            Me.columnSTS16.MaxLength = 50
            Me.columnSTS16_TEXT.MaxLength = 2147483647
            Me.columnSTS16_TEXT_en.MaxLength = 2147483647
            Me.columnSTS17.MaxLength = 50
            Me.columnSTS17_TEXT.MaxLength = 2147483647
            Me.columnSTS17_TEXT_en.MaxLength = 2147483647
            Me.columnSTS18.MaxLength = 50
            Me.columnSTS18_TEXT.MaxLength = 2147483647
            Me.columnSTS18_TEXT_en.MaxLength = 2147483647
            Me.columnSTS19.MaxLength = 50
            Me.columnSTS19_TEXT.MaxLength = 2147483647
            Me.columnSTS19_TEXT_en.MaxLength = 2147483647
            Me.columnSTS20.MaxLength = 50
            Me.columnSTS20_TEXT.MaxLength = 2147483647
            Me.columnSTS20_TEXT_en.MaxLength = 2147483647
            Me.columnSatzart.MaxLength = 2147483647
            Me.columnCREATEUSER.MaxLength = 30
            Me.columnMODIFYUSER.MaxLength = 30
            Me.columnSAINT.MaxLength = 5
            Me.columnSAEXT.MaxLength = 5
            Me.columnLAGER.MaxLength = 50
            Me.columnME.MaxLength = 10
            Me.columnSACHBEARBEITER.MaxLength = 50
            Me.columnWEIGHTUNIT.MaxLength = 5
            Me.columnUSDESIGNSTATUS.MaxLength = 20
            Me.columnUSREVISION.MaxLength = 10
            Me.columnUSVERSION.MaxLength = 10
            Me.columnSPRACHKNZ.MaxLength = 5
            Me.columnEXTMNR.MaxLength = 50
            Me.columnITEMTEXT.MaxLength = 4000
            Me.columnINTERNALTEXT.MaxLength = 4000
            Me.columnCreatedBy.MaxLength = 50
            Me.columnCreatedHost.MaxLength = 50
            Me.columnModifiedBy.MaxLength = 50
            Me.columnModifiedHost.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewtblArtikelRow() As tblArtikelRow
            Return CType(Me.NewRow,tblArtikelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblArtikelRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblArtikelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblArtikelRowChangedEvent) Is Nothing) Then
                RaiseEvent tblArtikelRowChanged(Me, New tblArtikelRowChangeEvent(CType(e.Row,tblArtikelRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblArtikelRowChangingEvent) Is Nothing) Then
                RaiseEvent tblArtikelRowChanging(Me, New tblArtikelRowChangeEvent(CType(e.Row,tblArtikelRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblArtikelRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblArtikelRowDeleted(Me, New tblArtikelRowChangeEvent(CType(e.Row,tblArtikelRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblArtikelRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblArtikelRowDeleting(Me, New tblArtikelRowChangeEvent(CType(e.Row,tblArtikelRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemovetblArtikelRow(ByVal row As tblArtikelRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
End Namespace
