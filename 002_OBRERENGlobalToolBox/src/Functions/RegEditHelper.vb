Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace Functions
''' <summary>
''' Klasse zur Regedit-Verwaltung
''' </summary>
''' <remarks></remarks>
Public Class RegEditHelper
    ''' <summary>
    ''' Wird ausgelöst, wenn ein Fehler aufgetreten ist
    ''' </summary>
    ''' <param name="ErrorArgs">Argumente mit denen Ausgelösten Fehler spezifiziert werden können</param>
    ''' <remarks></remarks>
    Public Shared Event ErrorOccurred(ErrorArgs As ErrorArgs)

    ''' <summary>
    ''' Deaktiviert die im WIN 8-10 neue Funktion "ConnectedStandBy"
    ''' Fahrlässig für Server-Betriebenen Einsatz-genutzt 
    ''' </summary>
    ''' <returns>Boolen, True wenn erfolgreich</returns>
    ''' <remarks></remarks>
    Public Shared Function DisableConnectedStandBy() As Boolean
        Dim tmpReturn As Boolean = False

        Try
            ' The value is read without write access first, so write access is only requested when
            ' a change is needed. A missing value reads as Nothing, and CShort turns it into 0.
            Using tmpReadKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Control\Power", False)
            If CShort(tmpReadKey.GetValue("CsEnabled")) <> 0 Then
                ' Opening HKLM for writing needs administrator rights; without them this throws,
                ' the Catch runs, and the result is False.
                Using tmpWriteKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Control\Power", True)
                    tmpWriteKey.SetValue("CsEnabled", 0)
                End Using
            Else
                ' Exit Function returns False here, so "already disabled" cannot be told apart
                ' from an error by the return value alone.
                Exit Function
            End If
            End Using
        Catch ex As Exception
            ' A missing Power key makes OpenSubKey return Nothing, and the following call then
            ' throws into this Catch.
            Dim tmpArgs As New ErrorArgs(ex)
            tmpArgs.ClassName = "RegEditHelper"
            tmpArgs.FunctionName = "DisableConnectedStandBy"
            RaiseEvent ErrorOccurred(tmpArgs)
            Exit Function
        End Try
        tmpReturn = True
        Return tmpReturn
    End Function

End Class
End Namespace
