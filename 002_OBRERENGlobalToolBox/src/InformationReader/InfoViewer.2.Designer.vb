Namespace InformationReader
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Class InfoViewer
        Inherits System.Windows.Forms.Form

        'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Wird vom Windows Form-Designer benötigt.
        Private components As System.ComponentModel.IContainer

        'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
        'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
        'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            Me.rtbInfo = New System.Windows.Forms.RichTextBox()
            Me.SuspendLayout()
            '
            'rtbInfo
            '
            Me.rtbInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.rtbInfo.Dock = System.Windows.Forms.DockStyle.Fill
            Me.rtbInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.rtbInfo.Location = New System.Drawing.Point(10, 10)
            Me.rtbInfo.Name = "rtbInfo"
            Me.rtbInfo.Size = New System.Drawing.Size(614, 348)
            Me.rtbInfo.TabIndex = 0
            Me.rtbInfo.Text = ""
            '
            'InfoViewer
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(634, 368)
            Me.Controls.Add(Me.rtbInfo)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "InfoViewer"
            Me.Padding = New System.Windows.Forms.Padding(10)
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Info Viewer"
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents rtbInfo As System.Windows.Forms.RichTextBox
    End Class
End Namespace
