Option Strict Off
Option Explicit On


Namespace ToolCatalog
Partial Public Class dsPropertyCatalog
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PCStep4STSDataTable
        Inherits Global.System.Data.TypedTableBase(Of PCStep4STSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function AddPCStep4STSRow(ByVal tblPCStep4STSID As Integer, ByVal fk_tblPCToolSubCategoryID As Integer, ByVal Name As String, ByVal Name1 As String, ByVal Name2 As String, ByVal Name3 As String, ByVal Name4 As String, ByVal Picture() As Byte, ByVal Created As Date, ByVal Modified As Date, ByVal CreatedBy As String, ByVal CreatedHost As String, ByVal ModifiedBy As String, ByVal ModifiedHost As String, ByVal STS1 As String, ByVal STS1Text As String, ByVal STS2 As String, ByVal STS2Text As String, ByVal STS3 As String, ByVal STS3Text As String, ByVal STS4 As String, ByVal STS4Text As String, ByVal STS5 As String, ByVal STS5Text As String, ByVal STS6 As String, ByVal STS6Text As String, ByVal STS7 As String, ByVal STS7Text As String, ByVal STS8 As String, ByVal STS8Text As String, ByVal STS9 As String, ByVal STS9Text As String, ByVal STS10 As String, ByVal STS10Text As String, ByVal STS11 As String, ByVal STS11Text As String, ByVal STS12 As String, ByVal STS12Text As String, ByVal STS13 As String, ByVal STS13Text As String, ByVal STS14 As String, ByVal STS14Text As String, ByVal STS15 As String, ByVal STS15Text As String, ByVal STS16 As String, ByVal STS16Text As String, ByVal STS17 As String, ByVal STS17Text As String, ByVal STS18 As String, ByVal STS18Text As String, ByVal STS19 As String, ByVal STS19Text As String, ByVal STS20 As String, ByVal STS20Text As String, ByVal fk_tblDimensioningID As Integer) As PCStep4STSRow
            Dim rowPCStep4STSRow As PCStep4STSRow = CType(Me.NewRow,PCStep4STSRow)
            Dim columnValuesArray() As Object = New Object() {tblPCStep4STSID, fk_tblPCToolSubCategoryID, Name, Name1, Name2, Name3, Name4, Picture, Created, Modified, CreatedBy, CreatedHost, ModifiedBy, ModifiedHost, STS1, STS1Text, STS2, STS2Text, STS3, STS3Text, STS4, STS4Text, STS5, STS5Text, STS6, STS6Text, STS7, STS7Text, STS8, STS8Text, STS9, STS9Text, STS10, STS10Text, STS11, STS11Text, STS12, STS12Text, STS13, STS13Text, STS14, STS14Text, STS15, STS15Text, STS16, STS16Text, STS17, STS17Text, STS18, STS18Text, STS19, STS19Text, STS20, STS20Text, fk_tblDimensioningID}
            rowPCStep4STSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPCStep4STSRow)
            Return rowPCStep4STSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PCStep4STSDataTable = CType(MyBase.Clone,PCStep4STSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PCStep4STSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columntblPCStep4STSID = MyBase.Columns("tblPCStep4STSID")
            Me.columnfk_tblPCToolSubCategoryID = MyBase.Columns("fk_tblPCToolSubCategoryID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnName1 = MyBase.Columns("Name1")
            Me.columnName2 = MyBase.Columns("Name2")
            Me.columnName3 = MyBase.Columns("Name3")
            Me.columnName4 = MyBase.Columns("Name4")
            Me.columnPicture = MyBase.Columns("Picture")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnCreatedBy = MyBase.Columns("CreatedBy")
            Me.columnCreatedHost = MyBase.Columns("CreatedHost")
            Me.columnModifiedBy = MyBase.Columns("ModifiedBy")
            Me.columnModifiedHost = MyBase.Columns("ModifiedHost")
            Me.columnSTS1 = MyBase.Columns("STS1")
            Me.columnSTS1Text = MyBase.Columns("STS1Text")
            Me.columnSTS2 = MyBase.Columns("STS2")
            Me.columnSTS2Text = MyBase.Columns("STS2Text")
            Me.columnSTS3 = MyBase.Columns("STS3")
            Me.columnSTS3Text = MyBase.Columns("STS3Text")
            Me.columnSTS4 = MyBase.Columns("STS4")
            Me.columnSTS4Text = MyBase.Columns("STS4Text")
            Me.columnSTS5 = MyBase.Columns("STS5")
            Me.columnSTS5Text = MyBase.Columns("STS5Text")
            Me.columnSTS6 = MyBase.Columns("STS6")
            Me.columnSTS6Text = MyBase.Columns("STS6Text")
            Me.columnSTS7 = MyBase.Columns("STS7")
            Me.columnSTS7Text = MyBase.Columns("STS7Text")
            Me.columnSTS8 = MyBase.Columns("STS8")
            Me.columnSTS8Text = MyBase.Columns("STS8Text")
            Me.columnSTS9 = MyBase.Columns("STS9")
            Me.columnSTS9Text = MyBase.Columns("STS9Text")
            Me.columnSTS10 = MyBase.Columns("STS10")
            Me.columnSTS10Text = MyBase.Columns("STS10Text")
            Me.columnSTS11 = MyBase.Columns("STS11")
            Me.columnSTS11Text = MyBase.Columns("STS11Text")
            Me.columnSTS12 = MyBase.Columns("STS12")
            Me.columnSTS12Text = MyBase.Columns("STS12Text")
            Me.columnSTS13 = MyBase.Columns("STS13")
            Me.columnSTS13Text = MyBase.Columns("STS13Text")
            Me.columnSTS14 = MyBase.Columns("STS14")
            Me.columnSTS14Text = MyBase.Columns("STS14Text")
            Me.columnSTS15 = MyBase.Columns("STS15")
            Me.columnSTS15Text = MyBase.Columns("STS15Text")
            Me.columnSTS16 = MyBase.Columns("STS16")
            Me.columnSTS16Text = MyBase.Columns("STS16Text")
            Me.columnSTS17 = MyBase.Columns("STS17")
            Me.columnSTS17Text = MyBase.Columns("STS17Text")
            Me.columnSTS18 = MyBase.Columns("STS18")
            Me.columnSTS18Text = MyBase.Columns("STS18Text")
            Me.columnSTS19 = MyBase.Columns("STS19")
            Me.columnSTS19Text = MyBase.Columns("STS19Text")
            Me.columnSTS20 = MyBase.Columns("STS20")
            Me.columnSTS20Text = MyBase.Columns("STS20Text")
            Me.columnfk_tblDimensioningID = MyBase.Columns("fk_tblDimensioningID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columntblPCStep4STSID = New Global.System.Data.DataColumn("tblPCStep4STSID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntblPCStep4STSID)
            Me.columnfk_tblPCToolSubCategoryID = New Global.System.Data.DataColumn("fk_tblPCToolSubCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblPCToolSubCategoryID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnName1 = New Global.System.Data.DataColumn("Name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName1)
            Me.columnName2 = New Global.System.Data.DataColumn("Name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName2)
            Me.columnName3 = New Global.System.Data.DataColumn("Name3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName3)
            Me.columnName4 = New Global.System.Data.DataColumn("Name4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName4)
            Me.columnPicture = New Global.System.Data.DataColumn("Picture", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnCreatedBy = New Global.System.Data.DataColumn("CreatedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedBy)
            Me.columnCreatedHost = New Global.System.Data.DataColumn("CreatedHost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedHost)
            Me.columnModifiedBy = New Global.System.Data.DataColumn("ModifiedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedBy)
            Me.columnModifiedHost = New Global.System.Data.DataColumn("ModifiedHost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedHost)
            Me.columnSTS1 = New Global.System.Data.DataColumn("STS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1)
            Me.columnSTS1Text = New Global.System.Data.DataColumn("STS1Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS1Text)
            Me.columnSTS2 = New Global.System.Data.DataColumn("STS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2)
            Me.columnSTS2Text = New Global.System.Data.DataColumn("STS2Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS2Text)
            Me.columnSTS3 = New Global.System.Data.DataColumn("STS3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3)
            Me.columnSTS3Text = New Global.System.Data.DataColumn("STS3Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS3Text)
            Me.columnSTS4 = New Global.System.Data.DataColumn("STS4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4)
            Me.columnSTS4Text = New Global.System.Data.DataColumn("STS4Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS4Text)
            Me.columnSTS5 = New Global.System.Data.DataColumn("STS5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5)
            Me.columnSTS5Text = New Global.System.Data.DataColumn("STS5Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS5Text)
            Me.columnSTS6 = New Global.System.Data.DataColumn("STS6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6)
            Me.columnSTS6Text = New Global.System.Data.DataColumn("STS6Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS6Text)
            Me.columnSTS7 = New Global.System.Data.DataColumn("STS7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7)
            Me.columnSTS7Text = New Global.System.Data.DataColumn("STS7Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS7Text)
            Me.columnSTS8 = New Global.System.Data.DataColumn("STS8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8)
            Me.columnSTS8Text = New Global.System.Data.DataColumn("STS8Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS8Text)
            Me.columnSTS9 = New Global.System.Data.DataColumn("STS9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9)
            Me.columnSTS9Text = New Global.System.Data.DataColumn("STS9Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS9Text)
            Me.columnSTS10 = New Global.System.Data.DataColumn("STS10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10)
            Me.columnSTS10Text = New Global.System.Data.DataColumn("STS10Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS10Text)
            Me.columnSTS11 = New Global.System.Data.DataColumn("STS11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11)
            Me.columnSTS11Text = New Global.System.Data.DataColumn("STS11Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS11Text)
            Me.columnSTS12 = New Global.System.Data.DataColumn("STS12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12)
            Me.columnSTS12Text = New Global.System.Data.DataColumn("STS12Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS12Text)
            Me.columnSTS13 = New Global.System.Data.DataColumn("STS13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13)
            Me.columnSTS13Text = New Global.System.Data.DataColumn("STS13Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS13Text)
            Me.columnSTS14 = New Global.System.Data.DataColumn("STS14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14)
            Me.columnSTS14Text = New Global.System.Data.DataColumn("STS14Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS14Text)
            Me.columnSTS15 = New Global.System.Data.DataColumn("STS15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15)
            Me.columnSTS15Text = New Global.System.Data.DataColumn("STS15Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS15Text)
            Me.columnSTS16 = New Global.System.Data.DataColumn("STS16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16)
            Me.columnSTS16Text = New Global.System.Data.DataColumn("STS16Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS16Text)
            Me.columnSTS17 = New Global.System.Data.DataColumn("STS17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17)
            Me.columnSTS17Text = New Global.System.Data.DataColumn("STS17Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS17Text)
            Me.columnSTS18 = New Global.System.Data.DataColumn("STS18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18)
            Me.columnSTS18Text = New Global.System.Data.DataColumn("STS18Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS18Text)
            Me.columnSTS19 = New Global.System.Data.DataColumn("STS19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19)
            Me.columnSTS19Text = New Global.System.Data.DataColumn("STS19Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS19Text)
            Me.columnSTS20 = New Global.System.Data.DataColumn("STS20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20)
            Me.columnSTS20Text = New Global.System.Data.DataColumn("STS20Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTS20Text)
            Me.columnfk_tblDimensioningID = New Global.System.Data.DataColumn("fk_tblDimensioningID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfk_tblDimensioningID)
            Me.columnName.DefaultValue = CType("",String)
            Me.columnName1.DefaultValue = CType("",String)
            Me.columnName2.DefaultValue = CType("",String)
            Me.columnName3.DefaultValue = CType("",String)
            Me.columnName4.DefaultValue = CType("",String)
            Me.columnSTS1.DefaultValue = CType("",String)
            Me.columnSTS1Text.DefaultValue = CType("",String)
            Me.columnSTS2.DefaultValue = CType("",String)
            Me.columnSTS2Text.DefaultValue = CType("",String)
            Me.columnSTS3.DefaultValue = CType("",String)
            Me.columnSTS3Text.DefaultValue = CType("",String)
            Me.columnSTS4.DefaultValue = CType("",String)
            Me.columnSTS4Text.DefaultValue = CType("",String)
            Me.columnSTS5.DefaultValue = CType("",String)
            Me.columnSTS5Text.DefaultValue = CType("",String)
            Me.columnSTS6.DefaultValue = CType("",String)
            Me.columnSTS6Text.DefaultValue = CType("",String)
            Me.columnSTS7.DefaultValue = CType("",String)
            Me.columnSTS7Text.DefaultValue = CType("",String)
            Me.columnSTS8.DefaultValue = CType("",String)
            Me.columnSTS8Text.DefaultValue = CType("",String)
            Me.columnSTS9.DefaultValue = CType("",String)
            Me.columnSTS9Text.DefaultValue = CType("",String)
            Me.columnSTS10.DefaultValue = CType("",String)
            Me.columnSTS10Text.DefaultValue = CType("",String)
            Me.columnSTS11.DefaultValue = CType("",String)
            Me.columnSTS11Text.DefaultValue = CType("",String)
            Me.columnSTS12.DefaultValue = CType("",String)
            Me.columnSTS12Text.DefaultValue = CType("",String)
            Me.columnSTS13.DefaultValue = CType("",String)
            Me.columnSTS13Text.DefaultValue = CType("",String)
            Me.columnSTS14.DefaultValue = CType("",String)
            Me.columnSTS14Text.DefaultValue = CType("",String)
            Me.columnSTS15.DefaultValue = CType("",String)
            Me.columnSTS15Text.DefaultValue = CType("",String)
            Me.columnSTS16.DefaultValue = CType("",String)
            Me.columnSTS16Text.DefaultValue = CType("",String)
            Me.columnSTS17.DefaultValue = CType("",String)
            Me.columnSTS17Text.DefaultValue = CType("",String)
            Me.columnSTS18.DefaultValue = CType("",String)
            Me.columnSTS18Text.DefaultValue = CType("",String)
            Me.columnSTS19.DefaultValue = CType("",String)
            Me.columnSTS19Text.DefaultValue = CType("",String)
            Me.columnSTS20.DefaultValue = CType("",String)
            Me.columnSTS20Text.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewPCStep4STSRow() As PCStep4STSRow
            Return CType(Me.NewRow,PCStep4STSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PCStep4STSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PCStep4STSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PCStep4STSRowChangedEvent) Is Nothing) Then
                RaiseEvent PCStep4STSRowChanged(Me, New PCStep4STSRowChangeEvent(CType(e.Row,PCStep4STSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PCStep4STSRowChangingEvent) Is Nothing) Then
                RaiseEvent PCStep4STSRowChanging(Me, New PCStep4STSRowChangeEvent(CType(e.Row,PCStep4STSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PCStep4STSRowDeletedEvent) Is Nothing) Then
                RaiseEvent PCStep4STSRowDeleted(Me, New PCStep4STSRowChangeEvent(CType(e.Row,PCStep4STSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PCStep4STSRowDeletingEvent) Is Nothing) Then
                RaiseEvent PCStep4STSRowDeleting(Me, New PCStep4STSRowChangeEvent(CType(e.Row,PCStep4STSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemovePCStep4STSRow(ByVal row As PCStep4STSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPropertyCatalog = New dsPropertyCatalog()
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
            attribute2.FixedValue = "PCStep4STSDataTable"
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
    Partial Public Class PCMainCategoryRow
        Inherits Global.System.Data.DataRow
        
        Private tablePCMainCategory As PCMainCategoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePCMainCategory = CType(Me.Table,PCMainCategoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property tblPCMainCategoryID As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCMainCategory.tblPCMainCategoryIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tblPCMainCategoryID' in table 'PCMainCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCMainCategory.tblPCMainCategoryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Name As String
            Get
                Try 
                    Return CType(Me(Me.tablePCMainCategory.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'PCMainCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCMainCategory.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property fk_tblKategorieTranslationID As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCMainCategory.fk_tblKategorieTranslationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fk_tblKategorieTranslationID' in table 'PCMainCategory' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCMainCategory.fk_tblKategorieTranslationIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Created As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCMainCategory.CreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created' in table 'PCMainCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCMainCategory.CreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Modified As Date
            Get
                Try 
                    Return CType(Me(Me.tablePCMainCategory.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modified' in table 'PCMainCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCMainCategory.ModifiedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SchemaType As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePCMainCategory.SchemaTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SchemaType' in table 'PCMainCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePCMainCategory.SchemaTypeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
