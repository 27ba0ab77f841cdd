' Finds serial devices through WMI and reads barcode text from an open port. SearchSerialPort and
' SearchHardwareID query Win32_PnPEntity with a LIKE pattern built through EscapeWql. They report
' failures by raising the shared ErrorOccurred event instead of throwing, and return Nothing in
' those cases. SerialReadHelper opens a port when it is constructed and reads the bytes each
' DataReceived delivers. It posts them as ASCII text to the context captured at construction,
' where Barcode is set and its own DataReceived event fires.
Imports OBREREN.[Global]
Imports System.Management
Imports System.IO.Ports
Imports OBREREN.[Global].ToolBox.ErrorHandling


Namespace Functions
Public Class SerialPortHelper
#Region "Events"
    ''' <summary>
    ''' This event occurres if a error is thrown
    ''' </summary>
    ''' <param name="ErrorArgs"></param>
    Public Shared Event ErrorOccurred(ByVal ErrorArgs As OBREREN.[Global].ToolBox.ErrorHandling.ErrorArgs)

#End Region

#Region "Shared Functions"
    ''' <summary>
    ''' Doubles backslashes and escapes single quotes so the value stays inside the quoted WQL
    ''' literal. % and _ are left alone, so they still act as LIKE wildcards, and Nothing is passed
    ''' back unchanged.
    ''' </summary>
    Private Shared Function EscapeWql(value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("\", "\\").Replace("'", "\'")
    End Function

    ''' <summary>
    ''' Tries each name pattern in order and stops at the first one that matches exactly one device.
    ''' An empty list, or a list where no pattern matches, raises the not-found error and returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function SearchSerialPort(Name As List(Of String)) As String
        Dim ComPort As String = Nothing
        For Each GeräteName As String In Name
            Dim PortNames As New List(Of String)
            Using searcher As New ManagementObjectSearcher("Select * from Win32_PnPEntity where Name like '" & EscapeWql(GeräteName) & "'")
            Try
                Using queryCollection As ManagementObjectCollection = searcher.Get()
                ' Exactly one match gives the port. More than one match ends the whole search with
                ' an error instead of trying the next name.
                If queryCollection.Count = 1 Then ' nur den ersten gefundenen.

                    Dim mo As ManagementObject = queryCollection.Cast(Of Object)()(0)
                    ' Keeps the text from the first "(" and drops both brackets, so "USB Serial
                    ' Device (COM3)" becomes "(COM3)" and then "COM3". With no "(", IndexOf
                    ' returns -1, Substring throws, and the catch branch reports it.
                    ComPort = mo.Properties("Name").Value.ToString.Substring(mo.Properties("Name").Value.ToString.IndexOf("(")).Replace("(", "").Replace(")", "")
                ElseIf queryCollection.Count = 0 Then
                    Continue For
                Else
                    Dim ErrorArg As New OBREREN.[Global].ToolBox.ErrorHandling.ErrorArgs("SerialPortHelper", "SearchSerialPort()", _
                                                   "Es wurde mehr als ein Gerät gefunden gefunden." & _
                                                   vbNewLine & "Bitte prüfen Sie das System.")
                    RaiseEvent ErrorOccurred(ErrorArg)
                    Return ComPort
                End If
                Return ComPort
                End Using
            Catch ex As Exception
                Dim ErrorArg As New OBREREN.[Global].ToolBox.ErrorHandling.ErrorArgs
                With ErrorArg
                    .ClassName = "SerialPortHelper"
                    .FunctionName = "SearchSerialPort()"
                    .SystemException = ex
                End With
                RaiseEvent ErrorOccurred(ErrorArg)
                Return ComPort
            End Try
            End Using
        Next

        Dim NotFoundArg As New OBREREN.[Global].ToolBox.ErrorHandling.ErrorArgs("SerialPortHelper", "SearchSerialPort()", _
                                       "Es wurde kein Gerät gefunden. Bitte Gerät verbinden und Treiber installieren.")
        RaiseEvent ErrorOccurred(NotFoundArg)
        Return ComPort
    End Function

    ''' <summary>
    ''' Returns the first HardwareID entry of the first entity whose Name matches ComPort. Without %
    ''' wildcards the whole Name must equal ComPort, so "COM3" alone does not match "USB Serial
    ''' Device (COM3)". No match, or an exception, raises ErrorOccurred and returns Nothing.
    ''' </summary>
    Public Shared Function SearchHardwareID(ComPort As String) As String
        Dim HardwardId As String = Nothing

        Dim PnPIDs As New List(Of String)
        Using searcher As New ManagementObjectSearcher("Select * from Win32_PnPEntity where Name like '" & EscapeWql(ComPort) & "'")
        Try
            Using queryCollection As ManagementObjectCollection = searcher.Get()
            If queryCollection.Count > 0 Then ' nur den ersten gefundenen.

                Dim mo As ManagementObject = queryCollection.Cast(Of Object)()(0)
                Dim Strings() As String = CType(mo.Properties("HardwareID").Value, String())
                ' FirstOrDefault gives Nothing for an empty array. If the property is null, the
                ' cast yields Nothing, FirstOrDefault throws, and the catch branch reports it.
                Dim first As String = Strings.FirstOrDefault
                HardwardId = first

            Else
                Dim ErrorArg As New OBREREN.[Global].ToolBox.ErrorHandling.ErrorArgs("SerialPortHelper", "SearchHardwareID()", _
                               "Es wurde kein Gerät gefunden mit dem ComPort " & ComPort & "." & _
                               vbNewLine & "Bitte prüfen Sie das System.")
                RaiseEvent ErrorOccurred(ErrorArg)
            End If
            End Using
        Catch ex As Exception
            Dim ErrorArg As New OBREREN.[Global].ToolBox.ErrorHandling.ErrorArgs
            With ErrorArg
                .ClassName = "SerialPortHelper"
                .FunctionName = "SearchHardwareID()"
                .SystemException = ex
            End With
            RaiseEvent ErrorOccurred(ErrorArg)
        End Try
        End Using

        'WIA\VID_0C27&PID_3BFA&REV_0100  ' Beispiel für die Interne Waage

        Return HardwardId
    End Function

#End Region

#Region "SerialReadHelper"
    Public Class SerialReadHelper
        Implements IDisposable

        Private WithEvents _ComPort As SerialPort
        ''' <summary>
        ''' receive datas from serial port
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property Barcode As String

        ''' <summary>
        ''' Created together with the instance, so it captures the SynchronizationContext of the
        ''' thread that calls New. Build the helper on the UI thread for DataReceived to be raised
        ''' there.
        ''' </summary>
        Private AsyncSerialDataReceived As System.ComponentModel.AsyncOperation = System.ComponentModel.AsyncOperationManager.CreateOperation(Nothing)

        Sub New(ByVal SerialPort As String, ByVal baudRate As Integer, ByVal Parity As Parity, ByVal DataBits As Integer, ByVal StopBits As StopBits)
            _ComPort = New IO.Ports.SerialPort(SerialPort, baudRate, Parity, DataBits, StopBits)
            ' The port opens immediately, and if Open throws, construction fails.
            _ComPort.Open()
        End Sub

        ''' <summary>
        ''' Closes and releases the serial port.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If _ComPort IsNot Nothing Then
                ' Disposing the SerialPort also closes it, which frees the port.
                _ComPort.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' SerialPort raises this on a secondary thread, so nothing here touches Barcode or
        ''' listeners directly.
        ''' </summary>
        Private Sub Received() Handles _ComPort.DataReceived
            ' Only the bytes available now are read, so one scan can arrive in several events.
            ' Each event posts its own bytes; Barcode is set from them when the handler runs.
            Dim count As Integer = _ComPort.BytesToRead
            Dim buffer = New Byte(count - 1) {}
            _ComPort.Read(buffer, 0, count)
            'Throw the event to the main thread. Bytes above 127 become "?".
            AsyncSerialDataReceived.Post(New System.Threading.SendOrPostCallback(AddressOf AsyncPostHandler), System.Text.Encoding.ASCII.GetString(buffer))
        End Sub

        Private Sub AsyncPostHandler(Barcode As Object)
            ' Runs on the captured context. Barcode is replaced, not appended to, so listeners
            ' must read it before the next post arrives.
            Me.Barcode = CStr(Barcode)
            RaiseDataReceivedEvent()
        End Sub

        ''' <summary>
        ''' Carries no arguments, so handlers read Barcode to get the text.
        ''' </summary>
        Public Event DataReceived()

        Private Sub RaiseDataReceivedEvent()
            RaiseEvent DataReceived()
        End Sub

    End Class
#End Region

End Class
End Namespace
