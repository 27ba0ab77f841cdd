Namespace tool
Partial Public Class dsTool
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Result_Dorveren_KatalogDataTable
        Inherits Global.System.Data.TypedTableBase(Of Result_Dorveren_KatalogRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columntblDocumentID = New Global.System.Data.DataColumn("tblDocumentID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblDocumentID)
            Me.columnMNR_Katalog = New Global.System.Data.DataColumn("MNR_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR_Katalog)
            Me.columnMNR_DORVEREN = New Global.System.Data.DataColumn("MNR_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNR_DORVEREN)
            Me.columnKTXT_Katalog = New Global.System.Data.DataColumn("KTXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT_Katalog)
            Me.columnKTXT_DORVEREN = New Global.System.Data.DataColumn("KTXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKTXT_DORVEREN)
            Me.columnSTSGroup_Katalog = New Global.System.Data.DataColumn("STSGroup_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTSGroup_Katalog)
            Me.columnSTSGroup_DORVEREN = New Global.System.Data.DataColumn("STSGroup_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTSGroup_DORVEREN)
            Me.columnSTS1_Katalog = New Global.System.Data.DataColumn("STS1_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1_Katalog)
            Me.columnSTS1_DORVEREN = New Global.System.Data.DataColumn("STS1_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1_DORVEREN)
            Me.columnSTS1TEXT_Katalog = New Global.System.Data.DataColumn("STS1TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1TEXT_Katalog)
            Me.columnSTS1Text_DORVEREN = New Global.System.Data.DataColumn("STS1TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnSTS1Text_DORVEREN.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "STS1Text_DORVEREN")
            Me.columnSTS1Text_DORVEREN.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "STS1Text_DORVERENColumn")
            Me.columnSTS1Text_DORVEREN.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnSTS1Text_DORVEREN")
            Me.columnSTS1Text_DORVEREN.ExtendedProperties.Add("Generator_UserColumnName", "STS1TEXT_DORVEREN")
            MyBase.Columns.Add(Me.columnSTS1Text_DORVEREN)
            Me.columnSTS2_Katalog = New Global.System.Data.DataColumn("STS2_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2_Katalog)
            Me.columnSTS2_DORVEREN = New Global.System.Data.DataColumn("STS2_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2_DORVEREN)
            Me.columnSTS2TEXT_Katalog = New Global.System.Data.DataColumn("STS2TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2TEXT_Katalog)
            Me.columnSTS2TEXT_DORVEREN = New Global.System.Data.DataColumn("STS2TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2TEXT_DORVEREN)
            Me.columnSTS3_Katalog = New Global.System.Data.DataColumn("STS3_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3_Katalog)
            Me.columnSTS3_DORVEREN = New Global.System.Data.DataColumn("STS3_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3_DORVEREN)
            Me.columnSTS3TEXT_Katalog = New Global.System.Data.DataColumn("STS3TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3TEXT_Katalog)
            Me.columnSTS3TEXT_DORVEREN = New Global.System.Data.DataColumn("STS3TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3TEXT_DORVEREN)
            Me.columnSTS4_Katalog = New Global.System.Data.DataColumn("STS4_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4_Katalog)
            Me.columnSTS4_DORVEREN = New Global.System.Data.DataColumn("STS4_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4_DORVEREN)
            Me.columnSTS4TEXT_Katalog = New Global.System.Data.DataColumn("STS4TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4TEXT_Katalog)
            Me.columnSTS4TEXT_DORVEREN = New Global.System.Data.DataColumn("STS4TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4TEXT_DORVEREN)
            Me.columnSTS5_Katalog = New Global.System.Data.DataColumn("STS5_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5_Katalog)
            Me.columnSTS5_DORVEREN = New Global.System.Data.DataColumn("STS5_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5_DORVEREN)
            Me.columnSTS5TEXT_Katalog = New Global.System.Data.DataColumn("STS5TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5TEXT_Katalog)
            Me.columnSTS5TEXT_DORVEREN = New Global.System.Data.DataColumn("STS5TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5TEXT_DORVEREN)
            Me.columnSTS6_Katalog = New Global.System.Data.DataColumn("STS6_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6_Katalog)
            Me.columnSTS6_DORVEREN = New Global.System.Data.DataColumn("STS6_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6_DORVEREN)
            Me.columnSTS6TEXT_Katalog = New Global.System.Data.DataColumn("STS6TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6TEXT_Katalog)
            Me.columnSTS6TEXT_DORVEREN = New Global.System.Data.DataColumn("STS6TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6TEXT_DORVEREN)
            Me.columnSTS7_Katalog = New Global.System.Data.DataColumn("STS7_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7_Katalog)
            Me.columnSTS7_DORVEREN = New Global.System.Data.DataColumn("STS7_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7_DORVEREN)
            Me.columnSTS7TEXT_Katalog = New Global.System.Data.DataColumn("STS7TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7TEXT_Katalog)
            Me.columnSTS7TEXT_DORVEREN = New Global.System.Data.DataColumn("STS7TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7TEXT_DORVEREN)
            Me.columnSTS8_Katalog = New Global.System.Data.DataColumn("STS8_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8_Katalog)
            Me.columnSTS8_DORVEREN = New Global.System.Data.DataColumn("STS8_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8_DORVEREN)
            Me.columnSTS8TEXT_Katalog = New Global.System.Data.DataColumn("STS8TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8TEXT_Katalog)
            Me.columnSTS8TEXT_DORVEREN = New Global.System.Data.DataColumn("STS8TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8TEXT_DORVEREN)
            Me.columnSTS9_Katalog = New Global.System.Data.DataColumn("STS9_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9_Katalog)
            Me.columnSTS9_DORVEREN = New Global.System.Data.DataColumn("STS9_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9_DORVEREN)
            Me.columnSTS9TEXT_Katalog = New Global.System.Data.DataColumn("STS9TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9TEXT_Katalog)
            Me.columnSTS9TEXT_DORVEREN = New Global.System.Data.DataColumn("STS9TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9TEXT_DORVEREN)
            Me.columnSTS10_Katalog = New Global.System.Data.DataColumn("STS10_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10_Katalog)
            Me.columnSTS10_DORVEREN = New Global.System.Data.DataColumn("STS10_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10_DORVEREN)
            Me.columnSTS10TEXT_Katalog = New Global.System.Data.DataColumn("STS10TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10TEXT_Katalog)
            Me.columnSTS10TEXT_DORVEREN = New Global.System.Data.DataColumn("STS10TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10TEXT_DORVEREN)
            Me.columnSTS11_Katalog = New Global.System.Data.DataColumn("STS11_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11_Katalog)
            Me.columnSTS11_DORVEREN = New Global.System.Data.DataColumn("STS11_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11_DORVEREN)
            Me.columnSTS11TEXT_Katalog = New Global.System.Data.DataColumn("STS11TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11TEXT_Katalog)
            Me.columnSTS11TEXT_DORVEREN = New Global.System.Data.DataColumn("STS11TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11TEXT_DORVEREN)
            Me.columnSTS12_Katalog = New Global.System.Data.DataColumn("STS12_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12_Katalog)
            Me.columnSTS12_DORVEREN = New Global.System.Data.DataColumn("STS12_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12_DORVEREN)
            Me.columnSTS12TEXT_Katalog = New Global.System.Data.DataColumn("STS12TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12TEXT_Katalog)
            Me.columnSTS12TEXT_DORVEREN = New Global.System.Data.DataColumn("STS12TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12TEXT_DORVEREN)
            Me.columnSTS13_Katalog = New Global.System.Data.DataColumn("STS13_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13_Katalog)
            Me.columnSTS13_DORVEREN = New Global.System.Data.DataColumn("STS13_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13_DORVEREN)
            Me.columnSTS13TEXT_Katalog = New Global.System.Data.DataColumn("STS13TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13TEXT_Katalog)
            Me.columnSTS13TEXT_DORVEREN = New Global.System.Data.DataColumn("STS13TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13TEXT_DORVEREN)
            Me.columnSTS14_Katalog = New Global.System.Data.DataColumn("STS14_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14_Katalog)
            Me.columnSTS14_DORVEREN = New Global.System.Data.DataColumn("STS14_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14_DORVEREN)
            Me.columnSTS14TEXT_Katalog = New Global.System.Data.DataColumn("STS14TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14TEXT_Katalog)
            Me.columnSTS14TEXT_DORVEREN = New Global.System.Data.DataColumn("STS14TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14TEXT_DORVEREN)
            Me.columnSTS15_Katalog = New Global.System.Data.DataColumn("STS15_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15_Katalog)
            Me.columnSTS15_DORVEREN = New Global.System.Data.DataColumn("STS15_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15_DORVEREN)
            Me.columnSTS15TEXT_Katalog = New Global.System.Data.DataColumn("STS15TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15TEXT_Katalog)
            Me.columnSTS15TEXT_DORVEREN = New Global.System.Data.DataColumn("STS15TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15TEXT_DORVEREN)
            Me.columnSTS16_Katalog = New Global.System.Data.DataColumn("STS16_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16_Katalog)
            Me.columnSTS16_DORVEREN = New Global.System.Data.DataColumn("STS16_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16_DORVEREN)
            Me.columnSTS16TEXT_Katalog = New Global.System.Data.DataColumn("STS16TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16TEXT_Katalog)
            Me.columnSTS16TEXT_DORVEREN = New Global.System.Data.DataColumn("STS16TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16TEXT_DORVEREN)
            Me.columnSTS17_Katalog = New Global.System.Data.DataColumn("STS17_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17_Katalog)
            Me.columnSTS17_DORVEREN = New Global.System.Data.DataColumn("STS17_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17_DORVEREN)
            Me.columnSTS17TEXT_Katalog = New Global.System.Data.DataColumn("STS17TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17TEXT_Katalog)
            Me.columnSTS17TEXT_DORVEREN = New Global.System.Data.DataColumn("STS17TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17TEXT_DORVEREN)
            Me.columnSTS18_Katalog = New Global.System.Data.DataColumn("STS18_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18_Katalog)
            Me.columnSTS18_DORVEREN = New Global.System.Data.DataColumn("STS18_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18_DORVEREN)
            Me.columnSTS18TEXT_Katalog = New Global.System.Data.DataColumn("STS18TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18TEXT_Katalog)
            Me.columnSTS18TEXT_DORVEREN = New Global.System.Data.DataColumn("STS18TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18TEXT_DORVEREN)
            Me.columnSTS19_Katalog = New Global.System.Data.DataColumn("STS19_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19_Katalog)
            Me.columnSTS19_DORVEREN = New Global.System.Data.DataColumn("STS19_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19_DORVEREN)
            Me.columnSTS19TEXT_Katalog = New Global.System.Data.DataColumn("STS19TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19TEXT_Katalog)
            Me.columnSTS19TEXT_DORVEREN = New Global.System.Data.DataColumn("STS19TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19TEXT_DORVEREN)
            Me.columnSTS20_Katalog = New Global.System.Data.DataColumn("STS20_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20_Katalog)
            Me.columnSTS20_DORVEREN = New Global.System.Data.DataColumn("STS20_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20_DORVEREN)
            Me.columnSTS20TEXT_Katalog = New Global.System.Data.DataColumn("STS20TEXT_Katalog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20TEXT_Katalog)
            Me.columnSTS20TEXT_DORVEREN = New Global.System.Data.DataColumn("STS20TEXT_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20TEXT_DORVEREN)
            Me.columnGewicht_Katalog = New Global.System.Data.DataColumn("Gewicht_Katalog", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewicht_Katalog)
            Me.columnGewicht_DORVEREN = New Global.System.Data.DataColumn("Gewicht_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewicht_DORVEREN)
            Me.columnStandardPreis_Katalog = New Global.System.Data.DataColumn("StandardPreis_Katalog", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardPreis_Katalog)
            Me.columnStandardPreis_DORVEREN = New Global.System.Data.DataColumn("StandardPreis_DORVEREN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardPreis_DORVEREN)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewResult_Dorveren_KatalogRow() As Result_Dorveren_KatalogRow
            Return CType(Me.NewRow,Result_Dorveren_KatalogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Result_Dorveren_KatalogRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Result_Dorveren_KatalogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Result_Dorveren_KatalogRowChanged(Me, New Result_Dorveren_KatalogRowChangeEvent(CType(e.Row,Result_Dorveren_KatalogRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Result_Dorveren_KatalogRowChanging(Me, New Result_Dorveren_KatalogRowChangeEvent(CType(e.Row,Result_Dorveren_KatalogRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Result_Dorveren_KatalogRowDeleted(Me, New Result_Dorveren_KatalogRowChangeEvent(CType(e.Row,Result_Dorveren_KatalogRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Result_Dorveren_KatalogRowDeleting(Me, New Result_Dorveren_KatalogRowChangeEvent(CType(e.Row,Result_Dorveren_KatalogRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveResult_Dorveren_KatalogRow(ByVal row As Result_Dorveren_KatalogRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTool = New dsTool()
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
            attribute2.FixedValue = "Result_Dorveren_KatalogDataTable"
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
    Partial Public Class tblDocumentRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblDocument As tblDocumentDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblDocument = CType(Me.Table,tblDocumentDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property tblDocumentID() As Integer
            Get
                Return CType(Me(Me.tabletblDocument.tblDocumentIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblDocument.tblDocumentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Document() As String
            Get
                If Me.IsDocumentNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.DocumentColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.DocumentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Path() As String
            Get
                If Me.IsPathNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.PathColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.PathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Comment() As String
            Get
                If Me.IsCommentNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.CommentColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.CommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Category() As String
            Get
                If Me.IsCategoryNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.CategoryColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Message() As String
            Get
                If Me.IsMessageNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletblDocument.MessageColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletblDocument.MessageColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
