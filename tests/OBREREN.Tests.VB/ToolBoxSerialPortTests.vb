Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.Global.ToolBox.Functions

' T4: SerialPortHelper finds a serial device by name and its hardware id through WMI's Win32_PnPEntity query.
' stubs/Wmi answers it from sysfs, where this machine's UART is the PnP device PNP0501 at /dev/ttyS0.
Public Class ToolBoxSerialPortTests

    <Fact>
    Public Sub SerialDeviceIsFoundByNameAndHardwareId()
        Dim errors As New List(Of ErrorArgs)
        Dim handler As SerialPortHelper.ErrorOccurredEventHandler = Sub(e) errors.Add(e)
        AddHandler SerialPortHelper.ErrorOccurred, handler
        Try
            ' A pattern without a match moves on to the next one.
            Assert.Equal("/dev/ttyS0", SerialPortHelper.SearchSerialPort(New List(Of String) From {"USB Serial Device%", "%(/dev/ttyS0)"}))
            Assert.Equal("ACPI\PNP0501", SerialPortHelper.SearchHardwareID("%(/dev/ttyS0)"))
            Assert.Empty(errors)

            Assert.Null(SerialPortHelper.SearchSerialPort(New List(Of String) From {"Barcodescanner%"}))
            Assert.StartsWith("Es wurde kein Gerät gefunden.", errors.Single().FriendlyErrorText)
        Finally
            RemoveHandler SerialPortHelper.ErrorOccurred, handler
        End Try
    End Sub

End Class
