Imports System.Runtime.InteropServices
Imports OBREREN.Global.ToolBox.Functions

' JavaHelper.JavaEXEFinder finds java.exe under "C:\Program Files\Java". On Linux that path names a folder in the
' current directory, where the test lays out a Java installation. Mono's MONO_IOMAP=all maps the backslashes when it
' lists a folder but not when it checks that the folder exists, so the folder stands under its Windows name too.
Public Class ToolBoxJavaTests

    <DllImport("libc", SetLastError:=True)>
    Private Shared Function mkdir(path As String, mode As UInteger) As Integer
    End Function

    <DllImport("libc", SetLastError:=True)>
    Private Shared Function rmdir(path As String) As Integer
    End Function

    <Fact>
    Public Sub JavaExeIsFoundInTheJavaFolder()
        Dim cwd = Directory.GetCurrentDirectory()
        Dim bin = Directory.CreateDirectory(Path.Combine(cwd, "C:\Program Files\Java", "jre1.8.0_401", "bin"))
        File.WriteAllBytes(Path.Combine(bin.FullName, "java.exe"), New Byte() {})
        mkdir(Path.Combine(cwd, "C:\Program Files\Java"), &O755)
        Try
            Dim found = JavaHelper.JavaEXEFinder()
            Assert.True(found.Exists)
            Assert.EndsWith("/jre1.8.0_401/bin/java.exe", found.FullName)
        Finally
            If Directory.Exists(Path.Combine(cwd, "C:")) Then Directory.Delete(Path.Combine(cwd, "C:"), True)
            rmdir(Path.Combine(cwd, "C:\Program Files\Java"))
            If Directory.Exists(Path.Combine(cwd, "C:\Program Files\Java")) Then Directory.Delete(Path.Combine(cwd, "C:\Program Files\Java"), True)
        End Try
    End Sub

End Class
