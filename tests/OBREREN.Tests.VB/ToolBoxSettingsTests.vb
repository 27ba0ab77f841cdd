Imports OBREREN.Global.ToolBox.Settings

' T11: application settings kept by AppSettingsWrapperBase (part 002) in its settings file: stored by one
' wrapper, loaded again and validated by a new one.
Public Class ToolBoxSettingsTests

    Private Class TestSettings
        Inherits SettingsContainerBase
        Implements ISettingsContainer

        Private _vVersion As New Version(0, 0)
        Public ReadOnly Property SQL As New SettingsSQL

        Public Function CheckDBVersion() As Boolean Implements ISettingsContainer.CheckDBVersion
            If _vVersion < New Version(1, 0) Then
                SQL.AuthTyp = SettingsDefinition.SqlAuthType.Trusted
                _vVersion = New Version(1, 0)
            End If
            Return True
        End Function

        Public Function ValidateSettings() As Boolean Implements ISettingsContainer.ValidateSettings
            Return SQL.Server <> "" AndAlso SQL.Database <> ""
        End Function
    End Class

    Private Class TestWrapper
        Inherits AppSettingsWrapperBase

        Public Sub New(container As ISettingsContainer)
            MyBase.New("OBREREN.Tests", container, True)
        End Sub
    End Class

    <Fact>
    Public Sub SettingsAreStoredAndLoadedAgainByANewWrapper()
        Dim dataDir = IO.Path.Combine(IO.Path.GetTempPath(), "obreren-settings-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dataDir)
        AppDomain.CurrentDomain.SetData("DataDirectory", dataDir)
        Try
            Dim first As New TestSettings
            first.SQL.Server = "127.0.0.1"
            first.SQL.Database = "MMKatalog"
            first.ClearTemp = True
            ' An override of the built string is not stored.
            first.SQL.ConnectionString = "override"

            Dim wrapper1 As New TestWrapper(first)
            IO.File.WriteAllText(IO.Path.Combine(wrapper1.ProgTempDirectory, "old.tmp"), "x")
            wrapper1.Load()

            Assert.Same(first, wrapper1.SettingsObject)
            Assert.True(IO.File.Exists(wrapper1.SettingsDB))
            ' ClearTemp empties the temp folder on Load.
            Assert.Empty(IO.Directory.GetFileSystemEntries(wrapper1.ProgTempDirectory))

            Dim defaults As New TestSettings
            Dim wrapper2 As New TestWrapper(defaults)
            wrapper2.Load()

            Dim loaded = Assert.IsType(Of TestSettings)(wrapper2.SettingsObject)
            Assert.NotSame(defaults, loaded)
            Assert.Equal("127.0.0.1", loaded.SQL.Server)
            Assert.Equal(SettingsDefinition.SqlAuthType.Trusted, loaded.SQL.AuthTyp)
            Assert.True(loaded.ClearTemp)
            Assert.Equal("Server=127.0.0.1;Database=MMKatalog;Trusted_Connection=True;MultipleActiveResultSets=true;", loaded.SQL.ConnectionString)
            ' Save removed the stored copy before storing the current one.
            Assert.Equal(1, wrapper2.GetSettingsObjectCount(loaded))
        Finally
            AppDomain.CurrentDomain.SetData("DataDirectory", Nothing)
            IO.Directory.Delete(dataDir, True)
        End Try
    End Sub

End Class
