''' <summary>
''' A workplace account as IArbeitsplatzKontoService returns it: its name and the production orders booked on it.
''' </summary>
Public Class ArbeitsplatzKonto
    Public Property Name As String
    Public Property FertigungsAufträge As New List(Of Dorveren.ArbeitsplatzKonto.FertigungsAuftrag)
End Class
