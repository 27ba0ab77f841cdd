Public Interface IArbeitsplatzKontoService
    ''' <summary>
    ''' Looks up a workplace account by name over the Dorveren connection passed in.
    ''' </summary>
    Function GetArbeitsplatzKonto(name As String, dorverenConnection As IDorverenConnection) As ArbeitsplatzKonto
End Interface
