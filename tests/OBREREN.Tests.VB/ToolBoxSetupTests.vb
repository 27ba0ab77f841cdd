Imports System.ComponentModel
Imports System.Windows.Forms
Imports OBREREN.Global.ToolBox.Settings

' T11 (rest): the setup dialog that AppSettingsWrapperBase.Load opens for settings that do not validate
' (frmSetup, a property grid under Xvfb), the printer list of PrinterSelectionConverter (CUPS printer "PDF"
' from stubs/Cups) and the cached connection string of SettingsSQL.
<Collection("WinForms")>
Public Class ToolBoxSetupTests

    Public Class SetupSettings
        Inherits SettingsContainerBase
        Implements ISettingsContainer

        Public ReadOnly Property SQL As New SettingsSQL

        <DisplayName("Drucker")>
        <TypeConverter(GetType(PrinterSelectionConverter))>
        Public Property Printer As String = ""

        Public Function CheckDBVersion() As Boolean Implements ISettingsContainer.CheckDBVersion
            Return True
        End Function

        Public Function ValidateSettings() As Boolean Implements ISettingsContainer.ValidateSettings
            Return SQL.Server <> "" AndAlso SQL.Database <> ""
        End Function
    End Class

    ' Shaped like 003's clsAppSettingsWrapper: the container is shown in the grid through this property.
    Private Class SetupWrapper
        Inherits AppSettingsWrapperBase

        Public ReadOnly Property NativSettingsObject As SetupSettings
            Get
                Return DirectCast(SettingsObject, SetupSettings)
            End Get
        End Property

        Public Sub New(progname As String, container As ISettingsContainer)
            MyBase.New(progname, container)
        End Sub
    End Class

    Private Shared Function FindItem(item As GridItem, ParamArray labels As String()) As GridItem
        For Each label In labels
            Dim found As GridItem = Nothing
            Dim pending As New Queue(Of GridItem)(item.GridItems.Cast(Of GridItem)())
            While found Is Nothing AndAlso pending.Count > 0
                Dim candidate = pending.Dequeue()
                If candidate.Label = label Then found = candidate Else candidate.GridItems.Cast(Of GridItem)().ToList().ForEach(AddressOf pending.Enqueue)
            End While
            If found Is Nothing Then Throw New Xunit.Sdk.XunitException("no grid item " & label)
            item = found
        Next
        Return item
    End Function

    Private Shared Sub SetThroughGrid(grid As PropertyGrid, value As Object, ParamArray labels As String())
        Dim root = grid.SelectedGridItem
        While root.Parent IsNot Nothing
            root = root.Parent
        End While
        Dim item = FindItem(root, labels)
        item.PropertyDescriptor.SetValue(item.Parent.Value, value)
        grid.Refresh()
    End Sub

    <Fact>
    Public Sub InvalidSettingsOpenTheSetupDialogAndOkSavesTheChanges()
        Dim progname = "OBREREN.Tests.Setup." & Guid.NewGuid().ToString("N")
        Dim wrapper As New SetupWrapper(progname, New SetupSettings)
        Try
            Dim folderShown As Object = Nothing
            Assert.True(ModalDialogs.CloseWhenShown(Of frmSetup)(AddressOf wrapper.Load,
                Sub(dlg)
                    Dim grid = CType(dlg.Controls.Find("pgSettings", True).Single(), PropertyGrid)
                    Dim root = grid.SelectedGridItem
                    While root.Parent IsNot Nothing
                        root = root.Parent
                    End While
                    folderShown = FindItem(root, "Einstellungen").Value
                    SetThroughGrid(grid, "127.0.0.1", "NativSettingsObject", "SQL", "Server")
                    SetThroughGrid(grid, "DORVEREN", "NativSettingsObject", "SQL", "Database")
                    CType(dlg.Controls.Find("btnOK", True).Single(), Button).PerformClick()
                End Sub))
            Assert.Equal(wrapper.ProgSettingsDirectory, folderShown)

            ' Stored by OK: a new wrapper loads valid settings and opens no dialog.
            Dim again As New SetupWrapper(progname, New SetupSettings)
            Assert.False(ModalDialogs.CloseWhenShown(Of frmSetup)(AddressOf again.Load, Sub(dlg)
                                                                                         End Sub))
            Assert.Equal("127.0.0.1", again.NativSettingsObject.SQL.Server)
            Assert.Equal("DORVEREN", again.NativSettingsObject.SQL.Database)
        Finally
            Directory.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), progname), True)
        End Try
    End Sub

    <Fact>
    Public Sub PrinterPropertyOffersTheInstalledPrinters()
        Dim converter = TypeDescriptor.GetProperties(GetType(SetupSettings))("Printer").Converter

        Assert.IsType(Of PrinterSelectionConverter)(converter)
        Assert.True(converter.GetStandardValuesExclusive())
        Assert.Contains("PDF", converter.GetStandardValues().Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SqlConnectionStringIsBuiltOnceUntilReset()
        Dim sql As New SettingsSQL With {.Server = "127.0.0.1,14330", .Database = "DORVEREN", .User = "u", .Password = "p"}
        ' No AuthTyp chosen: nothing is built.
        Assert.Equal("", sql.ConnectionString)

        sql.AuthTyp = SettingsDefinition.SqlAuthType.SQL
        Assert.Equal("Data Source=127.0.0.1,14330;Initial Catalog=DORVEREN;User ID=u;Password=p;MultipleActiveResultSets=true;", sql.ConnectionString)
        sql.Database = "MMKatalog"
        Assert.Contains("Initial Catalog=DORVEREN;", sql.ConnectionString)
        sql.ConnectionString = ""
        Assert.Contains("Initial Catalog=MMKatalog;", sql.ConnectionString)
    End Sub

End Class
