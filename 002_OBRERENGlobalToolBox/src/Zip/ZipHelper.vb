Imports System.IO.Compression
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace Global.OBREREN.Global.Zip.Functions
    ''' <summary>
    ''' Zip archives in memory (the OBREREN.Global.Zip library of the family).
    ''' </summary>
    Public Class ZipHelper
        Public Shared Event ErrorOccurred(ErrorArgs As ErrorArgs)

        ''' <summary>
        ''' Rewrites the zip so that entry i is named NewEntryNames(i), keeping the entry's extension;
        ''' entries beyond the list keep their names. Returns Nothing on an error.
        ''' </summary>
        Public Shared Function ChangeZipEntryNames(Zip As IO.MemoryStream, NewEntryNames As List(Of String)) As IO.MemoryStream
            Try
                Dim result As New IO.MemoryStream
                Zip.Position = 0
                Using source As New ZipArchive(Zip, ZipArchiveMode.Read, True)
                    Using target As New ZipArchive(result, ZipArchiveMode.Create, True)
                        Dim i As Integer = 0
                        For Each entry As ZipArchiveEntry In source.Entries
                            Dim name As String = entry.FullName
                            If i < NewEntryNames.Count Then name = NewEntryNames(i) & IO.Path.GetExtension(entry.Name)
                            Using src As IO.Stream = entry.Open, dst As IO.Stream = target.CreateEntry(name).Open
                                src.CopyTo(dst)
                            End Using
                            i += 1
                        Next
                    End Using
                End Using
                result.Position = 0
                Return result
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("ZipHelper", "ChangeZipEntryNames", ex))
                Return Nothing
            End Try
        End Function
    End Class
End Namespace
