Partial Public Class frmToolSelection
   Inherits System.Windows.Forms.Form

   'Form overrides dispose to clean up the component list.
   Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
       If disposing Then
           If Not (components Is Nothing) Then
               components.Dispose()
           End If
       End If
       MyBase.Dispose(disposing)
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   Friend WithEvents lvKTXT As System.Windows.Forms.ListView
   Friend WithEvents KTXT As System.Windows.Forms.ColumnHeader
   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
       Me.lvKTXT = New System.Windows.Forms.ListView
       Me.KTXT = New System.Windows.Forms.ColumnHeader
       Me.SuspendLayout()
       '
       'lvKTXT
       '
       Me.lvKTXT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
       Me.lvKTXT.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.KTXT})
       Me.lvKTXT.FullRowSelect = True
       Me.lvKTXT.GridLines = True
       Me.lvKTXT.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
       Me.lvKTXT.Location = New System.Drawing.Point(13, 13)
       Me.lvKTXT.Name = "lvKTXT"
       Me.lvKTXT.Size = New System.Drawing.Size(231, 202)
       Me.lvKTXT.Sorting = System.Windows.Forms.SortOrder.Ascending
       Me.lvKTXT.TabIndex = 0
       Me.lvKTXT.UseCompatibleStateImageBehavior = False
       Me.lvKTXT.View = System.Windows.Forms.View.Details
       '
       'KTXT
       '
       Me.KTXT.Width = 205
       '
       'frmToolSelection
       '
       Me.ClientSize = New System.Drawing.Size(256, 227)
       Me.Controls.Add(Me.lvKTXT)
       Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
       Me.MaximizeBox = False
       Me.MinimizeBox = False
       Me.Name = "frmToolSelection"
       Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
       Me.ResumeLayout(False)

   End Sub

End Class
