Imports System.Windows.Forms
Imports OBREREN.Global.ToolBox.Settings
Imports OBREREN.MediaManagement.Params.ParamsShared

' The setup dialog of the Params add-in's settings (006's clsAppSettingsWrapper.ShowSetupDialog: frmSetup,
' a property grid under Xvfb) and the printer list of PrinterSelectionConverter (CUPS printer "PDF" from stubs/Cups).
<Collection("WinForms")>
Public Class ToolBoxSetupTests

    ''' <summary>
    ''' Follows a path of labels: for each label it searches breadth-first below the current item,
    ''' and the first match becomes the start for the next label, e.g. NativSettingsObject, then
    ''' KatalogSQLSettings, then Server.
    ''' </summary>
    Private Shared Function FindItem(item As GridItem, ParamArray labels As String()) As GridItem
        For Each label In labels
            Dim found As GridItem = Nothing
            Dim pending As New Queue(Of GridItem)(item.GridItems.Cast(Of GridItem)())
            While found Is Nothing AndAlso pending.Count > 0
                Dim candidate = pending.Dequeue()
                ' A non-matching item queues its children, so shallower items are checked before
                ' deeper ones and the nearest match wins.
                If candidate.Label = label Then found = candidate Else candidate.GridItems.Cast(Of GridItem)().ToList().ForEach(AddressOf pending.Enqueue)
            End While
            If found Is Nothing Then Throw New Xunit.Sdk.XunitException("no grid item " & label)
            item = found
        Next
        Return item
    End Function

    ''' <summary>
    ''' Climbs from the selected item to the root first, so the label path always starts at the top
    ''' whatever item the grid has selected.
    ''' </summary>
    Private Shared Sub SetThroughGrid(grid As PropertyGrid, value As Object, ParamArray labels As String())
        Dim root = grid.SelectedGridItem
        While root.Parent IsNot Nothing
            root = root.Parent
        End While
        Dim item = FindItem(root, labels)
        ' The value is set through the property descriptor on the parent's value, the object that
        ' owns the property, and Refresh makes the grid show it.
        item.PropertyDescriptor.SetValue(item.Parent.Value, value)
        grid.Refresh()
    End Sub

    <Fact>
    Public Sub SetupDialogShowsTheSettingsAndOkSavesTheChanges()
        Dim progname = "OBREREN.Tests.Setup." & Guid.NewGuid().ToString("N")
        ' A unique program name gives this run its own settings folder under ApplicationData,
        ' which Finally deletes.
        Dim wrapper As New clsAppSettingsWrapper(progname, New clsMyAppSettings)
        Try
            ' Load runs before the dialog opens, so the grid shows loaded settings.
            wrapper.Load()
            Dim folderShown As Object = Nothing
            Assert.True(ModalDialogs.CloseWhenShown(Of frmSetup)(AddressOf wrapper.ShowSetupDialog,
                Sub(dlg)
                    Dim grid = CType(dlg.Controls.Find("pgSettings", True).Single(), PropertyGrid)
                    Dim root = grid.SelectedGridItem
                    While root.Parent IsNot Nothing
                        root = root.Parent
                    End While
                    ' The "Einstellungen" value is captured inside the callback and compared with
                    ' ProgSettingsDirectory after the dialog has closed.
                    folderShown = FindItem(root, "Einstellungen").Value
                    SetThroughGrid(grid, "127.0.0.1,14330", "NativSettingsObject", "KatalogSQLSettings", "Server")
                    SetThroughGrid(grid, "mmtest", "NativSettingsObject", "KatalogSQLSettings", "User")
                    CType(dlg.Controls.Find("btnOK", True).Single(), Button).PerformClick()
                End Sub))
            Assert.Equal(wrapper.ProgSettingsDirectory, folderShown)

            ' Stored by OK: a new wrapper loads them.
            Dim again As New clsAppSettingsWrapper(progname, New clsMyAppSettings)
            ' A new wrapper with a fresh container reads back only what OK stored.
            again.Load()
            Assert.Equal("127.0.0.1,14330", again.NativSettingsObject.KatalogSQLSettings.Server)
            Assert.Equal("mmtest", again.NativSettingsObject.KatalogSQLSettings.User)
        Finally
            Directory.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), progname), True)
        End Try
    End Sub

    <Fact>
    Public Sub PrinterSelectionOffersTheInstalledPrinters()
        Dim converter As New PrinterSelectionConverter

        ' Exclusive values mean the grid offers only the listed printers and accepts no free text.
        Assert.True(converter.GetStandardValuesExclusive())
        Assert.Contains("PDF", converter.GetStandardValues().Cast(Of String)())
    End Sub

End Class
