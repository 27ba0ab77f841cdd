''' <summary>
''' Displays a log text under a header in a form, keeping both in fields set through write-only
''' properties and copying them into the text box and label on load.
''' </summary>
Public Class frmCommonLog
    Private strLogText As String = ""
    Private strHeader As String = ""

    Public WriteOnly Property LogText As String
        Set(ByVal value As String)
            strLogText = value
        End Set
    End Property

    Public WriteOnly Property Header As String
        Set(ByVal value As String)
            strHeader = value
        End Set
    End Property

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Load runs once, so set LogText and Header before the form is first shown; later assignments
    ''' change only the fields.
    ''' </summary>
    Private Sub frmCommonLog_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.txtLogText.Text = strLogText
        Me.lblHeader.Text = strHeader
    End Sub
End Class
