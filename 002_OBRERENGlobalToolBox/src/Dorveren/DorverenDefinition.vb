' Collects the enumerations for companies, employee and article searches, article load filters and
' communication kinds as types nested in one class that has no other members.
Imports OBREREN.[Global].Enums.Definitions.Attributes

Namespace Dorveren
    Public Class DorverenDefinition

#Region "Enumerations"
        Public Enum Company
            OBREREN = 1
            OBTAVEX = 2
        End Enum

        ''' <summary>
        ''' Unlike the other enums here, no values are given, so Personalnummer is 0, ChipCode 1 and
        ''' Department 2.
        ''' </summary>
        Public Enum Employee_Search

            Personalnummer
            ChipCode
            Department

        End Enum

        Public Enum Artikel_Search

            SearchForMNR = 1
            SearchForKTXT = 2

        End Enum

        Public Enum Artikel_LoadFilter

            UnFiltered = 1
            SETFLAG_90 = 90

        End Enum

        ''' <summary>
        ''' Backed by Short rather than Integer, and every member carries a German display label in
        ''' an EnumDescription attribute.
        ''' </summary>
        Public Enum KomArt As Short
            <EnumDescription("Telefonnummer")> TelNr = 1
            <EnumDescription("Faxnummer")> Fax = 2
            <EnumDescription("Mobilnummer")> Mobil = 3
            <EnumDescription("E-Mail-Adresse")> Email = 4
            <EnumDescription("Web Adresse")> WebAdresse = 5
            <EnumDescription("Telefonnummer 2")> TelNr2 = 6
            <EnumDescription("Telefonnummer 3")> TelNr3 = 7
            <EnumDescription("FTP Adresse")> FTPAdresse = 8
            <EnumDescription("Telex Adresse")> Telex = 9
            <EnumDescription("Mobilnummer 2")> Mobil2 = 10
            <EnumDescription("Mobilnummer 3")> Mobil3 = 11
        End Enum

#End Region

    End Class

End Namespace
