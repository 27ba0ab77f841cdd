' Defines the statistic record types as a numbered enumeration nested in StatistikDefinitionen.
' Each member name is a short code, and its EnumDescriptionAttribute from the imported attributes
' namespace gives the readable German label. The containing class has no state or logic of its
' own, so the enum is reached as StatistikDefinitionen.StatistikSatzarten.
Imports OBREREN.[Global].Enums.Definitions.Attributes

Namespace Dorveren.Statistik
''' <summary>
''' Works only as a container that qualifies the enum name. It declares no fields, so an instance
''' carries no data.
''' </summary>
Public Class StatistikDefinitionen

#Region "Subs & Functions"


#End Region

#Region "Enums"

    ''' <summary>
    ''' There are 63 members. Only the first is numbered explicitly, and each later member is one
    ''' higher than the one above it. For example, AAM is 2, ABAGR1 is 3 and the last member,
    ''' WALW2R, is 63. No member has the value 0, so a variable of this type left at its default
    ''' holds no named member. Inserting a member anywhere but at the end shifts the number of every
    ''' member after it.
    ''' </summary>
    Public Enum StatistikSatzarten
        ''' <summary>
        ''' Setting AA to 1 fixes the starting point for the implicit numbering of all members
        ''' below.
        ''' </summary>
        <EnumDescriptionAttribute("Absatz Artikel")>
            AA = 1
        <EnumDescriptionAttribute("Absatz Artikel pro Monat")>
            AAM
        <EnumDescriptionAttribute("Absatz nach Artikelgruppe 1")>
            ABAGR1
        <EnumDescriptionAttribute("Absatz Artikel nach Kunde")>
            ABAK
        <EnumDescriptionAttribute("Absatz Artikel nach Vertriebsbereich")>
            ABAV
        <EnumDescriptionAttribute("Absatz Kunde nach Artikel")>
            ABKA
        <EnumDescriptionAttribute("Absatz Kunde nach Branche")>
            ABKGR1
        <EnumDescriptionAttribute("Absatz Kunde nach Region")>
            ABKR
        <EnumDescriptionAttribute("Absatz Kunde nach Vertriebsbereich")>
            ABKV
        <EnumDescriptionAttribute("A-Eingang nach Artikel")>
            AEA
        <EnumDescriptionAttribute("A-Eingang nach Artikelgruppe 1")>
            AEAGR1
        <EnumDescriptionAttribute("A-Eingang Artikel nach Kunde")>
            AEAK
        <EnumDescriptionAttribute("A-Eingang Artikel n. Stammdatenschlüssel")>
            AEAST
        <EnumDescriptionAttribute("A-Eingang Artikel nach Vertriebsbereich")>
            AEAVB
        <EnumDescriptionAttribute("Auftragseingang gesamt")>
            AEGESAMT
        <EnumDescriptionAttribute("A-Eingang nach Kunde")>
            AEK
        <EnumDescriptionAttribute("A-Eingang Kunde nach Artikel")>
            AEKA
        ''' <summary>
        ''' The label contains two spaces after "A-Eingang". Any exact text comparison against this
        ''' description must include both spaces.
        ''' </summary>
        <EnumDescriptionAttribute("A-Eingang  Kunde und Artikelgruppe 1")>
            AEKAGR1
        <EnumDescriptionAttribute("A-Eingang Kunde nach Branche")>
            AEKGR1
        <EnumDescriptionAttribute("A-Eingang Kunde nach Region")>
            AEKR
        <EnumDescriptionAttribute("A-Eingang Kunde nach Vertriebsbereich")>
            AEKVB
        <EnumDescriptionAttribute("A-Eingang nach Vertreter")>
            AEV
        <EnumDescriptionAttribute("Bestellmenge nach Artikel")>
            BA
        <EnumDescriptionAttribute("Bestellmenge nach Artikelgruppe 1")>
            BAGR1
        <EnumDescriptionAttribute("Bestellmenge nach Artikelgruppe 2")>
            BAGR2
        <EnumDescriptionAttribute("Bestellmenge nach Artikel und Lieferant")>
            BAL
        <EnumDescriptionAttribute("Bestellmenge nach Lieferant und Artikel")>
            BLA
        <EnumDescriptionAttribute("Bestellmenge nach Lieferantenbranche")>
            BLB
        <EnumDescriptionAttribute("Umsatz Einkaufsartikel")>
            EUA
        <EnumDescriptionAttribute("Umsatz Einkaufsartikel nach Lieferant")>
            EUAL
        ''' <summary>
        ''' GALW, GALW2 and GALW2R carry identical labels. Their descriptions cannot tell them
        ''' apart, so mapping this text back to a member matches three values.
        ''' </summary>
        <EnumDescriptionAttribute("Gewicht Artikel je Land u. Warennummer")>
            GALW
        <EnumDescriptionAttribute("Gewicht Artikel je Land u. Warennummer")>
            GALW2
        <EnumDescriptionAttribute("Gewicht Artikel je Land u. Warennummer")>
            GALW2R
        ''' <summary>
        ''' This label is written "Kostenart1" without a space, unlike the labels for cost types 2
        ''' to 6. Text matching across the KFA members cannot assume one pattern.
        ''' </summary>
        <EnumDescriptionAttribute("Kostenart1 FA pro KTR")>
            KFA1KTR
        <EnumDescriptionAttribute("Kostenart 2 FA pro KTR")>
            KFA2KTR
        <EnumDescriptionAttribute("Kostenart 3 FA pro KTR")>
            KFA3KTR
        <EnumDescriptionAttribute("Kostenart 4 FA pro KTR")>
            KFA4KTR
        <EnumDescriptionAttribute("Kostenart 5 FA pro KTR")>
            KFA5KTR
        <EnumDescriptionAttribute("Kostenart 6 FA pro KTR")>
            KFA6KTR
        <EnumDescriptionAttribute("Kosten Fertigungsaufträge pro KTR")>
            KFAKTR
        <EnumDescriptionAttribute("Umsatz Artikel")>
            UA
        <EnumDescriptionAttribute("Umsatz nach Artikelgruppe 1")>
            UAGR1
        <EnumDescriptionAttribute("Umsatz Artikel nach Kunde")>
            UAK
        ''' <summary>
        ''' UALW, UALW2 and UALW2R share one label, just as the GALW and WALW groups do. Only the
        ''' member name or its number distinguishes them.
        ''' </summary>
        <EnumDescriptionAttribute("Umsatz Artikel je Land u. Warennummer")>
            UALW
        <EnumDescriptionAttribute("Umsatz Artikel je Land u. Warennummer")>
            UALW2
        <EnumDescriptionAttribute("Umsatz Artikel je Land u. Warennummer")>
            UALW2R
        <EnumDescriptionAttribute("Umsatz Artikel nach Stammdatenschlüssel")>
            UAST
        <EnumDescriptionAttribute("Umsatz Artikel nach Vertriebsbereich")>
            UAVB
        <EnumDescriptionAttribute("Umsatz Gesamt")>
            UGESAMT
        <EnumDescriptionAttribute("Umsatz Kunde")>
            UK
        <EnumDescriptionAttribute("Umsatz Kunde und Artikel")>
            UKA
        <EnumDescriptionAttribute("Umsatz Kunde nach Artikelgruppe 1")>
            UKAGR1
        <EnumDescriptionAttribute("Umsatz Kunde nach Branche")>
            UKGR1
        <EnumDescriptionAttribute("Umsatz Kunde nach Region")>
            UKR
        <EnumDescriptionAttribute("Umsatz Kostenträger")>
            UKTR
        <EnumDescriptionAttribute("Umsatz Kunde nach Vertriebsbereich")>
            UKVB
        <EnumDescriptionAttribute("Umsatz nach Lieferant")>
            UL
        <EnumDescriptionAttribute("Umsatz nach Lieferant und Artikel")>
            ULA
        <EnumDescriptionAttribute("Umsatz nach Lieferantenbranche")>
            ULB
        <EnumDescriptionAttribute("Verbrauch Artikel")>
            VA
        ''' <summary>
        ''' The WALW group has the same three-way label duplication as the GALW and UALW groups.
        ''' </summary>
        <EnumDescriptionAttribute("Warenwert Artikel je Land u. Warennummer")>
            WALW
        <EnumDescriptionAttribute("Warenwert Artikel je Land u. Warennummer")>
            WALW2
        ''' <summary>
        ''' Being the final member, WALW2R takes the highest value, 63. A member appended after it
        ''' would receive 64 without changing any existing number.
        ''' </summary>
        <EnumDescriptionAttribute("Warenwert Artikel je Land u. Warennummer")>
            WALW2R

    End Enum

#End Region

End Class
End Namespace
