''' <summary>
''' Picks manufacturer, type and specification of a new machine. OK only when all three are chosen.
''' </summary>
Public Class dlgMachineAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All three boxes are DropDownList, so only listed entries can be chosen; each box's
    ''' SelectedValue is the ID column named as ValueMember in the Load handler.
    ''' </summary>
    Private WithEvents cbHersteller As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Left = 110, .Top = 12, .Width = 260}
    Private WithEvents cbTyp As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Left = 110, .Top = 42, .Width = 260}
    Private WithEvents cbSpezifikation As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Left = 110, .Top = 72, .Width = 260}
    Private WithEvents btnOK As New Button With {.Text = "OK", .Left = 214, .Top = 110, .Width = 75}
    ''' <summary>
    ''' Setting DialogResult on the button closes the modal dialog with Cancel without a click
    ''' handler. btnOK has no DialogResult, so its handler decides whether the dialog closes.
    ''' </summary>
    Private btnCancel As New Button With {.Text = "Abbrechen", .Left = 295, .Top = 110, .Width = 75, .DialogResult = DialogResult.Cancel}

    Public ReadOnly Property tblHerstellerID As Integer
        Get
            ' Returns -1 while nothing is selected, such as before Load binds the list or when the
            ' list is empty. btnOK_Click reads any negative ID as "not chosen". CInt expects the
            ' ValueMember column to hold whole numbers.
            Return If(cbHersteller.SelectedValue Is Nothing, -1, CInt(cbHersteller.SelectedValue))
        End Get
    End Property

    Public ReadOnly Property tblTypID As Integer
        Get
            Return If(cbTyp.SelectedValue Is Nothing, -1, CInt(cbTyp.SelectedValue))
        End Get
    End Property

    Public ReadOnly Property tblSpezifikationID As Integer
        Get
            Return If(cbSpezifikation.SelectedValue Is Nothing, -1, CInt(cbSpezifikation.SelectedValue))
        End Get
    End Property

    Public Sub New()
        Text = "Maschine hinzufügen"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(384, 146)
        Controls.AddRange(New Control() {New Label With {.Text = "Hersteller", .Left = 12, .Top = 15, .AutoSize = True}, cbHersteller,
                                         New Label With {.Text = "Typ", .Left = 12, .Top = 45, .AutoSize = True}, cbTyp,
                                         New Label With {.Text = "Spezifikation", .Left = 12, .Top = 75, .AutoSize = True}, cbSpezifikation,
                                         btnOK, btnCancel})
        ' Enter goes through btnOK_Click as well, so the check that all three are chosen also
        ' holds for the keyboard.
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    ''' <summary>
    ''' The lists are read when the form loads, not in the constructor, so building the dialog runs
    ''' no query before it is shown.
    ''' </summary>
    Private Sub dlgMachineAdd_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim vendors As New clsVendorList
        vendors.Load()
        ' DisplayMember and ValueMember are set before DataSource, so the box binds to the named
        ' columns at once. Binding moves to the first row, so a non-empty list starts with its
        ' first entry selected.
        cbHersteller.DisplayMember = "Hersteller"
        cbHersteller.ValueMember = "tblHerstellerID"
        cbHersteller.DataSource = vendors.VendorList
        Dim types As New clsTypList
        types.Load()
        cbTyp.DisplayMember = "Typ"
        cbTyp.ValueMember = "tblTypID"
        cbTyp.DataSource = types.TypList
        Dim specs As New clsSpecificationList
        specs.Load()
        cbSpezifikation.DisplayMember = "Spezifikation"
        cbSpezifikation.ValueMember = "tblSpezifikationID"
        cbSpezifikation.DataSource = specs.SpezifikationList
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Returning without setting DialogResult leaves the dialog open. A single unchosen box at
        ' -1 is enough to block OK.
        If tblHerstellerID < 0 OrElse tblTypID < 0 OrElse tblSpezifikationID < 0 Then Exit Sub
        DialogResult = DialogResult.OK
    End Sub
End Class
