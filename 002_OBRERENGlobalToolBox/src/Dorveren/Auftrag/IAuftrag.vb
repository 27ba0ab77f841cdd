' IAuftrag adds a Boolean Load by number and read-only number and customer fields to IAuftragBase,
' which exposes position rows as a typed dsAuftrag table.
Namespace Dorveren.Auftrag
Public Interface IAuftrag
    Inherits IAuftragBase


    Function Load(AuftragNr As String) As Boolean

    ReadOnly Property Auftragsnummer() As String
    ReadOnly Property Kundennummer() As String
    ReadOnly Property Kundenbezeichnung() As String

End Interface

Public Interface IAuftragBase

    ReadOnly Property Positionen() As dsAuftrag.AuftragDataTable


End Interface


End Namespace
