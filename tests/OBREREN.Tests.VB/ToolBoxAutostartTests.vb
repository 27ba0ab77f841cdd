Imports OBREREN.Global.ToolBox.Functions

' AutostartShortCutHelper.CreateShortcut writes LinkName.lnk into the Startup folder through WSH
' (stubs/IWshRuntimeLibrary writes the shortcut as a .desktop-style text file). Mono gives "" for the Startup folder,
' so the link lands at the file-system root; the test removes it.
Public Class ToolBoxAutostartTests

    <Fact>
    Public Sub ShortcutIsWrittenToTheStartupFolder()
        Dim name = "OBREREN-Test-" & Guid.NewGuid().ToString("N")
        Dim link = Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\" & name & ".lnk"
        Dim target = Path.Combine(Path.GetTempPath(), "Werkzeugverwaltung.exe")
        Try
            ' Without the autostart flag nothing is written.
            Assert.True(AutostartShortCutHelper.CreateShortcut(target, name))
            Assert.False(File.Exists(link))

            Assert.True(AutostartShortCutHelper.CreateShortcut(target, name, True))
            Dim text = File.ReadAllText(link)
            Assert.Contains("Exec=""" & target & """ /i /s", text)
            Assert.Contains("X-WindowStyle=7", text)
        Finally
            File.Delete(link)
        End Try
    End Sub

End Class
