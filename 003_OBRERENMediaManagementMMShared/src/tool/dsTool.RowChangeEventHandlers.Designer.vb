Option Strict Off
Namespace tool
Partial Public Class dsTool
    Inherits Global.System.Data.DataSet

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
    Public Delegate Sub MachineListRowChangeEventHandler(ByVal sender As Object, ByVal e As MachineListRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
    Public Delegate Sub Result_Dorveren_KatalogRowChangeEventHandler(ByVal sender As Object, ByVal e As Result_Dorveren_KatalogRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
    Public Delegate Sub tblDocumentRowChangeEventHandler(ByVal sender As Object, ByVal e As tblDocumentRowChangeEvent)

End Class
End Namespace
