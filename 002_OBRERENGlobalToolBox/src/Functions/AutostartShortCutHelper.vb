' Writes a Windows shortcut to SourcePath into the current user's Startup folder, but only when
' AutostartShurtcut is True, and gives it the running executable's first icon.
Namespace Functions
Public Class AutostartShortCutHelper
    Public Shared Function CreateShortcut(ByVal SourcePath As String, LinkName As String, Optional ByVal AutostartShurtcut As Boolean = False) As Boolean
        Dim result As Boolean = False

        Dim shell As New IWshRuntimeLibrary.WshShell
        If AutostartShurtcut = True Then
            With CType(shell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\" & LinkName & ".lnk"), IWshRuntimeLibrary.IWshShortcut)
                .TargetPath = SourcePath
                .Arguments = "/i /s"
                .WindowStyle = 7
                .IconLocation = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe,0"
                .Save()
            End With
        End If

        ' True is returned whether or not a shortcut was written, and errors from Save propagate
        ' to the caller.
        result = True
        Return result
    End Function

End Class
End Namespace
