' Defines the Geschlecht enum, stored as Short, with display texts attached through
' EnumDescriptionAttribute; 0 means undefined, 1 male and 2 female.
Imports OBREREN.Global.Enums.Definitions.Attributes

Namespace Dorveren.Kommunikation
    Public Class KommunikationDefinition
#Region "Enumerationen"
        Public Enum Geschlecht As Short
            <EnumDescriptionAttribute("Nicht definiert")>
            None = 0
            <EnumDescriptionAttribute("Männlich")>
            Male = 1
            <EnumDescriptionAttribute("Weiblich")>
            Female = 2
        End Enum
#End Region
    End Class
End Namespace
