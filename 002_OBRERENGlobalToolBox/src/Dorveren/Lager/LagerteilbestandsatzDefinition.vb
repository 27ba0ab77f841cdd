' Defines the Auftragstyp enum, stored as Short, with codes 3 and 101; LagerteilbestandsatzBase
' casts the PUTOR_ORDERTYPE column into it.
Option Strict On
Imports OBREREN.Global.Enums.Definitions.Attributes

Namespace Dorveren.Lager
    Public Class LagerteilbestandsatzDefinition
#Region "Enumerationen"
        Public Enum Auftragstyp As Short
            <EnumDescriptionAttribute("Fertigungsauftrag")>
            Fertigungsauftrag = 3
            <EnumDescriptionAttribute("ServiceauftragReparatur")>
            ServiceauftragReparatur = 101
        End Enum
#End Region

    End Class
End Namespace
