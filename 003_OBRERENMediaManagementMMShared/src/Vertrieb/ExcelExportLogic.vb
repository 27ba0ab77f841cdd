Imports ClosedXML.Excel

Namespace Vertrieb
    ''' <summary>
    ''' Writes the positions of an ERP quote to an Excel file: one sheet "Positionen", a header row
    ''' with the column names, then one row per position in the order of the quote.
    ''' </summary>
    Public Class ExcelExportLogic

        ''' <summary>
        ''' Returns False when the quote has no positions; ERP failures are thrown by the loader.
        ''' An existing file of that name is overwritten.
        ''' </summary>
        Public Shared Function ExportPositionListAsExcelSheet(ByVal ODBCConnectionString As String, ByVal FileName As String, ByVal Angebotsnummer As String) As Boolean
            ' Angebot (not AngebotBase) drops the ERP's header row (the customer), so only positions are listed.
            Dim oAngebot As New OBREREN.Global.ToolBox.Dorveren.Angebot.Angebot(ODBCConnectionString)
            If Not oAngebot.Load(Angebotsnummer) Then
                Return False
            End If
            Using wb As New XLWorkbook()
                wb.Worksheets.Add(oAngebot.Positionen, "Positionen")
                wb.SaveAs(FileName)
            End Using
            Return True
        End Function

    End Class
End Namespace
