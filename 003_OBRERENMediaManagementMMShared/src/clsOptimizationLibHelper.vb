' Normalizes a lookup key with five shared pattern objects. The first pattern removes its matches,
' the next four replace theirs with ue, ae, oe and ss in that order, and the result is lowercased.
' Callers can compare the returned keys directly.
Imports System.Drawing
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports OBREREN.Global.Enums
Imports OBREREN.MediaManagement.Params.ParamsShared

Public Class clsOptimizationLibHelper

   
#Region "Module Level Declarations"

    ''' <summary>
    ''' The pattern objects are created once per type and shared by every call to PrepareKey.
    ''' </summary>
    Private Shared Replace1 As New OBRERENWeb.optimizations.VendorPattern1
    Private Shared Replace2 As New OBRERENWeb.optimizations.VendorPattern2
    Private Shared Replace3 As New OBRERENWeb.optimizations.VendorPattern3
    Private Shared Replace4 As New OBRERENWeb.optimizations.VendorPattern4
    Private Shared Replace5 As New OBRERENWeb.optimizations.VendorPattern5



#End Region

#Region "Methods"

    Public Shared Function PrepareKey(Key As String) As String

        Dim m As String

        ' The removal pass runs first, so the four substitutions below never see the content it
        ' strips.
        m = Replace1.Replace(Key, "")

        m = Replace2.Replace(m, "ue")
        m = Replace3.Replace(m, "ae")
        m = Replace4.Replace(m, "oe")
        m = Replace5.Replace(m, "ss")

        ' Lowercasing comes last, so it also applies to the inserted ue, ae, oe and ss.
        Return m.ToLower

    End Function


#End Region
End Class
