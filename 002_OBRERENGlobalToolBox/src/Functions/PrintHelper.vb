Imports System.Drawing.Printing

Namespace Functions
''' <summary>
''' Klase zur Verarbeitung von Dokumenten-Ausdruck
''' </summary>
''' <remarks></remarks>
Public Class PrintHelper
    Private Shared _Path As String = ""

    ''' <summary>
    ''' Sendet ein Dokument direkt zum Standart Dokumenten Drucker
    ''' </summary>
    ''' <param name="Path">Pfad des zu druckenden Dokuments</param>
    ''' <returns>True wenn erfolreich gedruckt</returns>
    ''' <remarks>Druck-Funktion unterstütz DOC PDF BMP JPG GIF PNG u.W.</remarks>
    Public Shared Function PrintDocument(Path As String) As Boolean
        Dim tmpReturn As Boolean = False

        ' Only PDF and DOC/DOCX go through the shell "print" verb, which needs an application
        ' registered for printing that type. Every other extension is treated as an image.
        If Path.ToLower.EndsWith(".pdf") Or Path.ToLower.EndsWith(".doc") Or Path.ToLower.EndsWith(".docx") Then
            Dim TmpDatei As IO.FileInfo = New IO.FileInfo(Path)

            ' A missing file prints nothing, and the function returns False.
            If TmpDatei.Exists Then

                Using PrintProcess As New Process
                    With PrintProcess.StartInfo
                        .FileName = TmpDatei.FullName
                        .Verb = "print"
                        .WindowStyle = ProcessWindowStyle.Hidden
                    End With
                    PrintProcess.Start()
                    Threading.Thread.Sleep(6000) 'Wir warten damit Das Dokument nicht vorzeitig abgebrochen wird
                    ' Disposing the Process object does not end the started program.
                    PrintProcess.Dispose()
                End Using

            Else
                Return False
            End If
            TmpDatei = Nothing
        Else 'Bilder usw mit VB
            ' The page handler reads the path from this shared field, so it always holds the path
            ' of the latest call.
            _Path = Path
            Using printDoc As New PrintDocument
                AddHandler printDoc.PrintPage, AddressOf OnPrintPageEvent
                printDoc.Print()
            End Using
        End If
        tmpReturn = True

        Return tmpReturn
    End Function

    ''' <summary>
    ''' Handels-Funktion für Image-Druck 
    ''' </summary>
    ''' <param name="sender">sender-objekt</param>
    ''' <param name="e">argument-objekt</param>
    ''' <remarks></remarks>
    Private Shared Sub OnPrintPageEvent(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Files that are not images fail here, during printing. The image is drawn once at the
        ' top-left corner in its own size on the default printer; HasMorePages is never set, so
        ' exactly one page is printed and larger images are cut off at the page edge.
        Using Bild As Drawing.Image = Drawing.Image.FromFile(_Path)
            Dim Gr As Drawing.Graphics = e.Graphics
            Gr.DrawImage(Bild, 0, 0)
        End Using
    End Sub
End Class
End Namespace
