Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.Global.ToolBox.Functions

' SerialPortHelper finds a serial device by name and its hardware id through WMI's Win32_PnPEntity query.
' stubs/Wmi answers it from sysfs. Serial ports differ from machine to machine (none in many containers), so the
' stand-in reads (WMI_SYSFS) a sysfs tree laid out here as the kernel lays out a USB barcode scanner at ttyACM0.
Public Class ToolBoxSerialPortTests

    <Fact>
    Public Sub SerialDeviceIsFoundByNameAndHardwareId()
        Dim sys = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim usb = Path.Combine(sys, "devices", "pci0000:00", "usb1", "1-2")
        Directory.CreateDirectory(Path.Combine(usb, "1-2:1.0"))
        Directory.CreateDirectory(Path.Combine(sys, "class", "tty", "ttyACM0"))
        For Each entry In {"product=Barcodescanner", "idVendor=0c2e", "idProduct=0b61", "bcdDevice=0100"}
            File.WriteAllText(Path.Combine(usb, entry.Split("="c)(0)), entry.Split("="c)(1) & vbLf)
        Next
        Diagnostics.Process.Start("ln", "-s " & Path.Combine(usb, "1-2:1.0") & " " & Path.Combine(sys, "class", "tty", "ttyACM0", "device")).WaitForExit()

        Dim errors As New List(Of ErrorArgs)
        Dim handler As SerialPortHelper.ErrorOccurredEventHandler = Sub(e) errors.Add(e)
        AddHandler SerialPortHelper.ErrorOccurred, handler
        Environment.SetEnvironmentVariable("WMI_SYSFS", sys)
        Try
            ' A pattern without a match moves on to the next one.
            Assert.Equal("/dev/ttyACM0", SerialPortHelper.SearchSerialPort(New List(Of String) From {"USB Serial Device%", "Barcodescanner%"}))
            Assert.Equal("USB\VID_0C2E&PID_0B61&REV_0100", SerialPortHelper.SearchHardwareID("%(/dev/ttyACM0)"))
            Assert.Empty(errors)

            Assert.Null(SerialPortHelper.SearchSerialPort(New List(Of String) From {"Waage%"}))
            Assert.StartsWith("Es wurde kein Gerät gefunden.", errors.Single().FriendlyErrorText)
        Finally
            Environment.SetEnvironmentVariable("WMI_SYSFS", Nothing)
            RemoveHandler SerialPortHelper.ErrorOccurred, handler
            Directory.Delete(sys, True)
        End Try
    End Sub

End Class
