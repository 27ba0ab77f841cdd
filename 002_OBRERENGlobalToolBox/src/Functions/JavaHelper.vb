Imports System.IO
Namespace Functions
''' <summary>
''' JavaHelper Klasse zum Java installationen suchen
''' </summary>
''' <remarks></remarks>
Public Class JavaHelper
    ''' <summary>
    ''' Durchsucht die System nach einer Java-Installation 
    ''' und zurückerhalten der FileInfo, falls keine Java Installation
    ''' vorhanden Nothing (NULL)
    ''' </summary>
    ''' <returns>FileInfo</returns>
    ''' <remarks></remarks>
    Public Shared Function JavaEXEFinder() As FileInfo
        Dim tmpJavaExeFiles As FileInfo
        Dim actFileFound As FileInfo = Nothing

        Dim PathX86 As DirectoryInfo = New DirectoryInfo("C:\Program Files (x86)\Java") 'Pfad C:\Programm Files (x86)\Java\...\bin\Java.exe
        Dim PathX64 As DirectoryInfo = New DirectoryInfo("C:\Program Files\Java") 'Pfad C:\Program Files\Java\...\bin\java.exe

        tmpJavaExeFiles = Nothing

        If PathX86.Exists Then
            ' The x86 folder is searched first, and its result is handed on to the 64-bit search.
            ' The newest version across both folders wins; on equal versions the x86 copy stays,
            ' because the comparison is strictly greater.
            actFileFound = SearchJavaExeRecursive(PathX86, actFileFound)
        End If

        If PathX64.Exists Then
            actFileFound = SearchJavaExeRecursive(PathX64, actFileFound)
        End If
        tmpJavaExeFiles = actFileFound
        Return tmpJavaExeFiles
    End Function

    ''' <summary>
    ''' Rekursive Suche nach Java.exe
    ''' </summary>
    ''' <param name="dirInfo">DirectoryInfo in dem Danach gesucht werden soll</param>
    ''' <param name="actFileFound">aktuell gefundenes FileInfo-Objekt</param>
    ''' <returns>FileInfo der Java.exe wenn nur EINE Installation gefunden, Das neuste wenn mehr als eine Installation gefunden</returns>
    ''' <remarks>Sollten mehrere Java-Installationen vorhanden sein, wird dier die Immer die neste Java.exe zurückerhalten</remarks>
    Private Shared Function SearchJavaExeRecursive(ByVal dirInfo As DirectoryInfo, ByVal actFileFound As FileInfo) As FileInfo
        Dim tmpFileInfo As FileInfo = actFileFound
        Dim tmpJavaExeFile As FileInfo = Nothing
        Dim tmpFiles As FileInfo() = Nothing

        Dim tmpReturn As FileInfo = Nothing

        tmpFiles = dirInfo.GetFiles("java.exe")
        ' A folder that contains java.exe ends the descent, so its subfolders are not searched.
        If tmpFiles.Length = 1 Then
            If tmpFileInfo Is Nothing Then
                tmpFileInfo = tmpFiles(0)
            Else
                If New System.Version(FileVersionInfo.GetVersionInfo(tmpFiles(0).FullName).FileVersion) > New System.Version(FileVersionInfo.GetVersionInfo(tmpFileInfo.FullName).FileVersion) Then
                    tmpFileInfo = tmpFiles(0)
                End If
            End If
        Else
            For Each subDir As DirectoryInfo In dirInfo.GetDirectories
                tmpFileInfo = SearchJavaExeRecursive(subDir, tmpFileInfo)
            Next
        End If

        tmpReturn = tmpFileInfo
        Return tmpReturn
    End Function
End Class
End Namespace
