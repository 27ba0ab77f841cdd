' Turns a table of tool rows into a list of serializable tool entries keyed by the MNR column,
' each built from its document ID with the theme and language code. Only that list is serialized,
' as MachineCompatibility; the step-3 record and the source table are kept but not emitted.
Imports System.Runtime.Serialization
Imports System.Data.SqlClient
Imports OBREREN.MediaManagement.MMShared.tool.clsDefinition

Namespace ToolCatalogS3
<DataContract(Name:="Category5", Namespace:="")>
Public Class clsStep4MainBaseWS
    Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    Private _Step3 As clsStep3MainBase
    Private _Step4Tools As DataTable

    <DataMember(Name:="MachineCompatibility")>
    Private _Tools As New ToolList(Of String, clsToolWS)

    Sub New()

    End Sub
    Sub New(Step3 As clsStep3MainBase, Step4Tools As DataTable, ThemeName As String, LanguageCode As String)
        _Step3 = Step3
        _Step4Tools = Step4Tools

        For Each dr As DataRow In _Step4Tools.Rows
            _Tools.Add(dr.Item("MNR"), New clsToolWS(dr.Item("tblDocumentID"), ThemeName, LanguageCode))
        Next

    End Sub

    ''' <summary>
    ''' Adds to the existing list without clearing it first, so calling this after the parameterised
    ''' constructor appends a second set of entries.
    ''' </summary>
    Sub Load(Step3 As clsStep3MainBase, Step4Tools As DataTable, ThemeName As String, LanguageCode As String)
        _Step3 = Step3
        _Step4Tools = Step4Tools
        For Each dr As DataRow In _Step4Tools.Rows
            _Tools.Add(dr.Item("MNR"), New clsToolWS(dr.Item("tblDocumentID"), ThemeName, LanguageCode))
        Next
    End Sub
End Class

End Namespace
