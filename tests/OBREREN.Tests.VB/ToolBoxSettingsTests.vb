Imports OBREREN.Global.ToolBox.Settings
Imports OBREREN.MediaManagement.Params.ParamsShared

' Application settings kept by AppSettingsWrapperBase (part 002) in its settings file, through the Params
' add-in's own wrapper and container (006's clsAppSettingsWrapper, clsMyAppSettings): the first Load gives a new
' container its defaults, validates and stores it; a new wrapper loads what was saved.
Public Class ToolBoxSettingsTests

    <Fact>
    Public Sub SettingsAreStoredAndLoadedAgainByANewWrapper()
        Dim dataDir = IO.Path.Combine(IO.Path.GetTempPath(), "obreren-settings-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dataDir)
        AppDomain.CurrentDomain.SetData("DataDirectory", dataDir)
        Try
            Dim first As New clsMyAppSettings With {.ClearTemp = True}
            Dim wrapper1 As New clsAppSettingsWrapper("OBREREN.Tests", first, True)
            IO.File.WriteAllText(IO.Path.Combine(wrapper1.ProgTempDirectory, "old.tmp"), "x")
            wrapper1.Load()

            Assert.Same(first, wrapper1.NativSettingsObject)
            Assert.Equal("MMKatalog", first.KatalogSQLSettings.Database)
            Assert.Equal(SettingsDefinition.SqlAuthType.IntegratedSecurity, first.KatalogSQLSettings.AuthTyp)
            Assert.True(IO.File.Exists(wrapper1.SettingsDB))
            ' ClearTemp empties the temp folder on Load.
            Assert.Empty(IO.Directory.GetFileSystemEntries(wrapper1.ProgTempDirectory))

            first.KatalogSQLSettings.Server = "127.0.0.1,14330"
            ' An override of the built string is not stored.
            first.KatalogSQLSettings.ConnectionString = "override"
            wrapper1.Save()

            Dim defaults As New clsMyAppSettings
            Dim wrapper2 As New clsAppSettingsWrapper("OBREREN.Tests", defaults, True)
            wrapper2.Load()

            Dim loaded = wrapper2.NativSettingsObject
            Assert.NotSame(defaults, loaded)
            Assert.True(loaded.ClearTemp)
            ' The stored version keeps the saved server from being set back to the default.
            Assert.Equal("Data Source=127.0.0.1,14330;Initial Catalog=MMKatalog;Integrated Security=True;MultipleActiveResultSets=true;", loaded.KatalogSQLSettings.ConnectionString)
            ' Save removed the stored copy before storing the current one.
            Assert.Equal(1, wrapper2.GetSettingsObjectCount(loaded))
        Finally
            AppDomain.CurrentDomain.SetData("DataDirectory", Nothing)
            IO.Directory.Delete(dataDir, True)
        End Try
    End Sub

End Class
