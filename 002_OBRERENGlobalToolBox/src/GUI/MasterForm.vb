Imports OBREREN.[Global].ToolBox
Imports System.Deployment.Application

Namespace GUI
Public Class MasterForm

    ''' <summary>
    ''' Stays Nothing with the parameterless constructor; then only the assembly version is shown.
    ''' </summary>
    Private _Deploy As ApplicationDeployment

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(Deploy As ApplicationDeployment)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Deploy = Deploy
    End Sub

    Private Sub tsmiBeenden_Click(sender As System.Object, e As System.EventArgs) Handles tsmiBeenden.Click
        Me.Close()
    End Sub

    Private Sub tsmiInfo_Click(sender As System.Object, e As System.EventArgs) Handles tsmiInfo.Click
        Dim InformationReader As New OBREREN.[Global].ToolBox.InformationReader.InformationReader
        InformationReader.ShowAssemblyInfo()
    End Sub

    ''' <summary>
    ''' Appends to the current title, so a derived form must set Text before Load.
    ''' </summary>
    Private Sub MasterForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If IsNothing(_Deploy) = True Then
            Me.Text = Me.Text & "      Assembly Vers.: " & My.Application.Info.Version.ToString
        Else : Me.Text = Me.Text & "      Dep.Vers.: " & _Deploy.CurrentVersion.ToString & "  Assembly Vers.: " & My.Application.Info.Version.ToString
        End If
    End Sub
End Class
End Namespace
