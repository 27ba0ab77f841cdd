' Shows a list of tool descriptions and reports which ones the user picked. The caller fills Tools
' before the form loads. Load copies each description into the list view, and pressing Enter
' stores the selected texts in ReturnValue and closes the form. The caller then reads ReturnValue,
' whose flags tell whether nothing, one item or several were chosen.
Imports System.Windows.Forms
Imports OBREREN.Global.Toolbox
Imports OBREREN.MediaManagement.CommonTB
Imports OBREREN.Global.ToolBox.ToolBox

Partial Public Class frmToolSelection

   Public Sub New()
       MyBase.New()

       'This call is required by the Windows Form Designer.
       InitializeComponent()

       'Add any initialization after the InitializeComponent() call

   End Sub

   ''' <summary>
   ''' Only the values are displayed and the keys are never read, so descriptions appear in the
   ''' SortedList's key order.
   ''' </summary>
   Private _col As New SortedList(Of String, String)
   Private _ReturnValue As New WildcardSearchReturnValue()

   Public ReadOnly Property ReturnValue() As WildcardSearchReturnValue
       Get
           Return _ReturnValue
       End Get
   End Property

   ''' <summary>
   ''' Read once in Load, so it must be set before the form is shown.
   ''' </summary>
   Public WriteOnly Property Tools() As SortedList(Of String, String)
       Set(ByVal value As SortedList(Of String, String))
           _col = value
       End Set
   End Property

   Private Sub frmToolSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
       Me._ReturnValue.NoSelection = False
       Me._ReturnValue.AlternateSearch = SearchCompassDORVERENReturnValue.None

       For Each sDesc As String In _col.Values
           lvKTXT.Items.Add(sDesc)
       Next
   End Sub

   Private Sub lvKTXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvKTXT.KeyDown
       Dim Auswahl As New List(Of String)
       Dim enu As System.Collections.IEnumerator
       Dim itm As ListViewItem
       Me._ReturnValue.NoSelection = False
       Me._ReturnValue.AlternateSearch = SearchCompassDORVERENReturnValue.None

       If e.KeyCode = Keys.Enter Then
           With lvKTXT
               ' An empty selection leaves KTXT unchanged and sets only NoSelection.
               If .SelectedItems.Count = 0 Then
                   Me._ReturnValue.NoSelection = True
               ElseIf .SelectedItems.Count = 1 Then
                   Me._ReturnValue.MultipleResults = False
                   Auswahl.Add(lvKTXT.SelectedItems(0).Text)
                   Me._ReturnValue.KTXT = Auswahl
               ' For example, two selected rows yield a two-item KTXT with MultipleResults True.
               ElseIf .SelectedItems.Count > 1 Then
                   Me._ReturnValue.MultipleResults = True
                   enu = lvKTXT.SelectedItems.GetEnumerator
                   While enu.MoveNext
                       itm = CType(enu.Current, ListViewItem)
                       Auswahl.Add(itm.Text)
                   End While
                   Me._ReturnValue.KTXT = Auswahl
               End If
           End With
           Me.Close()
       End If
   End Sub
End Class
