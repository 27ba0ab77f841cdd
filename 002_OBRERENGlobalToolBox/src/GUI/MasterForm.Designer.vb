Namespace GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MasterForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msMenu = New System.Windows.Forms.MenuStrip
        Me.tsmiDatei = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiBeenden = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.BackColor = System.Drawing.Color.WhiteSmoke
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDatei, Me.tsmiHelp})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(1364, 24)
        Me.msMenu.TabIndex = 4
        Me.msMenu.Text = "MenuStrip1"
        '
        'tsmiDatei
        '
        Me.tsmiDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBeenden})
        Me.tsmiDatei.Name = "tsmiDatei"
        Me.tsmiDatei.Size = New System.Drawing.Size(46, 20)
        Me.tsmiDatei.Text = "Datei"
        '
        'tsmiBeenden
        '
        Me.tsmiBeenden.Name = "tsmiBeenden"
        Me.tsmiBeenden.Size = New System.Drawing.Size(120, 22)
        Me.tsmiBeenden.Text = "Beenden"
        '
        'tsmiHelp
        '
        Me.tsmiHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsmiHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiInfo})
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.Size = New System.Drawing.Size(24, 20)
        Me.tsmiHelp.Text = "?"
        '
        'tsmiInfo
        '
        Me.tsmiInfo.Name = "tsmiInfo"
        Me.tsmiInfo.Size = New System.Drawing.Size(152, 22)
        Me.tsmiInfo.Text = "Info"
        '
        'MasterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1364, 751)
        Me.Controls.Add(Me.msMenu)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Name = "MasterForm"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsmiDatei As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiBeenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiInfo As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
