Imports Microsoft.Win32
Imports OBREREN.Global.ToolBox.Functions

' RegEditHelper.DisableConnectedStandBy sets HKLM\...\Power\CsEnabled to 0 (Mono keeps the registry in files;
' the test writes the key first, as Windows 8-10 has it).
Public Class ToolBoxRegistryTests

    Private Const PowerKey As String = "System\CurrentControlSet\Control\Power"

    <Fact>
    Public Sub ConnectedStandbyIsSwitchedOff()
        Using key = Registry.LocalMachine.CreateSubKey(PowerKey)
            key.SetValue("CsEnabled", 1)
        End Using

        Assert.True(RegEditHelper.DisableConnectedStandBy())
        Using key = Registry.LocalMachine.OpenSubKey(PowerKey)
            Assert.Equal(0, CInt(key.GetValue("CsEnabled")))
        End Using
        ' Already off: nothing to do, and the result is False.
        Assert.False(RegEditHelper.DisableConnectedStandBy())
    End Sub

End Class
