' Holds one statistics record as a flat set of public auto-properties with no logic, validation or
' constructor, so each value keeps its language default until a caller assigns it. Numbered series
' are separate properties rather than arrays, so code that fills or reads a series must name each
' member, such as Tage_1 through Tage_31, or reach them by reflection.
Namespace Dorveren.Statistik
Public Class tblStatistik
    ' Index 
    Property IK As Integer
    ''' <summary>
    ''' A Byte() is a reference, so the getter hands out the same array instance and changes made
    ''' through it are seen by this object; until assigned it is Nothing.
    ''' </summary>
    Property SYSF As Byte()
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue, which cannot be told apart from a real value of 1
    ''' January 0001, so readers cannot use it alone to detect an unset date.
    ''' </summary>
    Property CreateDate As Date
    Property ModifyDate As Date
    Property CreateUser As String
    Property ModifyUser As String

    ' Daten
    Property CID As Integer
    ''' <summary>
    ''' The type is an enum, so an unassigned record holds whatever member has the value 0, or a
    ''' bare 0 if that enum defines none.
    ''' </summary>
    Property Satzart As StatistikDefinitionen.StatistikSatzarten
    ''' <summary>
    ''' Ten text fields, numbered 1 to 10, that sit next to the numeric series below.
    ''' </summary>
    Property Datenfelder_1 As String
    Property Datenfelder_2 As String
    Property Datenfelder_3 As String
    Property Datenfelder_4 As String
    Property Datenfelder_5 As String
    Property Datenfelder_6 As String
    Property Datenfelder_7 As String
    Property Datenfelder_8 As String
    Property Datenfelder_9 As String
    Property Datenfelder_10 As String
    Property Datum As Date
    ''' <summary>
    ''' Thirty-one day slots, numbered 1 to 31, with no slot 0.
    ''' </summary>
    Property Tage_1 As Double
    Property Tage_2 As Double
    Property Tage_3 As Double
    Property Tage_4 As Double
    Property Tage_5 As Double
    Property Tage_6 As Double
    Property Tage_7 As Double
    Property Tage_8 As Double
    Property Tage_9 As Double
    Property Tage_10 As Double
    Property Tage_11 As Double
    Property Tage_12 As Double
    Property Tage_13 As Double
    Property Tage_14 As Double
    Property Tage_15 As Double
    Property Tage_16 As Double
    Property Tage_17 As Double
    Property Tage_18 As Double
    Property Tage_19 As Double
    Property Tage_20 As Double
    Property Tage_21 As Double
    Property Tage_22 As Double
    Property Tage_23 As Double
    Property Tage_24 As Double
    Property Tage_25 As Double
    Property Tage_26 As Double
    Property Tage_27 As Double
    Property Tage_28 As Double
    Property Tage_29 As Double
    Property Tage_30 As Double
    Property Tage_31 As Double
    ''' <summary>
    ''' Twenty-four month slots follow, twice as many as the twelve SollMonate slots further down.
    ''' </summary>
    Property Monate_1 As Double
    Property Monate_2 As Double
    Property Monate_3 As Double
    Property Monate_4 As Double
    Property Monate_5 As Double
    Property Monate_6 As Double
    Property Monate_7 As Double
    Property Monate_8 As Double
    Property Monate_9 As Double
    Property Monate_10 As Double
    Property Monate_11 As Double
    Property Monate_12 As Double
    Property Monate_13 As Double
    Property Monate_14 As Double
    Property Monate_15 As Double
    Property Monate_16 As Double
    Property Monate_17 As Double
    Property Monate_18 As Double
    Property Monate_19 As Double
    Property Monate_20 As Double
    Property Monate_21 As Double
    Property Monate_22 As Double
    Property Monate_23 As Double
    Property Monate_24 As Double
    ''' <summary>
    ''' Eight quarter slots and, after them, four half-year slots, each series counting from 1.
    ''' </summary>
    Property Quartale_1 As Double
    Property Quartale_2 As Double
    Property Quartale_3 As Double
    Property Quartale_4 As Double
    Property Quartale_5 As Double
    Property Quartale_6 As Double
    Property Quartale_7 As Double
    Property Quartale_8 As Double
    Property Halbjahre_1 As Double
    Property Halbjahre_2 As Double
    Property Halbjahre_3 As Double
    Property Halbjahre_4 As Double
    ''' <summary>
    ''' VorVorJahr, VorJahr and AktJahr are single values, separate from the seven-slot Jahre series
    ''' that follows.
    ''' </summary>
    Property VorVorJahr As Double
    Property VorJahr As Double
    Property AktJahr As Double
    Property Jahre_1 As Double
    Property Jahre_2 As Double
    Property Jahre_3 As Double
    Property Jahre_4 As Double
    Property Jahre_5 As Double
    Property Jahre_6 As Double
    Property Jahre_7 As Double
    ''' <summary>
    ''' Thirty IndFelder slots and then twenty-two TmpFelder slots, all Double and all starting at
    ''' 0.
    ''' </summary>
    Property IndFelder_1 As Double
    Property IndFelder_2 As Double
    Property IndFelder_3 As Double
    Property IndFelder_4 As Double
    Property IndFelder_5 As Double
    Property IndFelder_6 As Double
    Property IndFelder_7 As Double
    Property IndFelder_8 As Double
    Property IndFelder_9 As Double
    Property IndFelder_10 As Double
    Property IndFelder_11 As Double
    Property IndFelder_12 As Double
    Property IndFelder_13 As Double
    Property IndFelder_14 As Double
    Property IndFelder_15 As Double
    Property IndFelder_16 As Double
    Property IndFelder_17 As Double
    Property IndFelder_18 As Double
    Property IndFelder_19 As Double
    Property IndFelder_20 As Double
    Property IndFelder_21 As Double
    Property IndFelder_22 As Double
    Property IndFelder_23 As Double
    Property IndFelder_24 As Double
    Property IndFelder_25 As Double
    Property IndFelder_26 As Double
    Property IndFelder_27 As Double
    Property IndFelder_28 As Double
    Property IndFelder_29 As Double
    Property IndFelder_30 As Double
    Property TmpFelder_1 As Double
    Property TmpFelder_2 As Double
    Property TmpFelder_3 As Double
    Property TmpFelder_4 As Double
    Property TmpFelder_5 As Double
    Property TmpFelder_6 As Double
    Property TmpFelder_7 As Double
    Property TmpFelder_8 As Double
    Property TmpFelder_9 As Double
    Property TmpFelder_10 As Double
    Property TmpFelder_11 As Double
    Property TmpFelder_12 As Double
    Property TmpFelder_13 As Double
    Property TmpFelder_14 As Double
    Property TmpFelder_15 As Double
    Property TmpFelder_16 As Double
    Property TmpFelder_17 As Double
    Property TmpFelder_18 As Double
    Property TmpFelder_19 As Double
    Property TmpFelder_20 As Double
    Property TmpFelder_21 As Double
    Property TmpFelder_22 As Double
    ''' <summary>
    ''' Jahreszahl and Monatszahl are Double rather than integer types, so they accept fractions
    ''' that an integer type would reject.
    ''' </summary>
    Property AktTag As Double
    Property Jahreszahl As Double
    Property Monatszahl As Double
    Property VorVorMonat As Double
    Property VorMonat As Double
    Property ToAktVorjahr As Double
    Property AktMonat As Double
    Property AktMonatVJ As Double
    ''' <summary>
    ''' The Soll series holds 12 month slots, 4 quarter slots, 2 half-year slots and one SollJahr
    ''' value.
    ''' </summary>
    Property SollMonate_1 As Double
    Property SollMonate_2 As Double
    Property SollMonate_3 As Double
    Property SollMonate_4 As Double
    Property SollMonate_5 As Double
    Property SollMonate_6 As Double
    Property SollMonate_7 As Double
    Property SollMonate_8 As Double
    Property SollMonate_9 As Double
    Property SollMonate_10 As Double
    Property SollMonate_11 As Double
    Property SollMonate_12 As Double
    Property SollQuartale_1 As Double
    Property SollQuartale_2 As Double
    Property SollQuartale_3 As Double
    Property SollQuartale_4 As Double
    Property SollHalbjahre_1 As Double
    Property SollHalbjahre_2 As Double
    Property SollJahr As Double
    ''' <summary>
    ''' RecCount is a Double, so it is not limited to whole numbers the way an integer count would
    ''' be.
    ''' </summary>
    Property RecCount As Double
    ''' <summary>
    ''' The seven series from Durchschnitt to Quadratsumme have three slots each, numbered 1 to 3.
    ''' </summary>
    Property Durchschnitt_1 As Double
    Property Durchschnitt_2 As Double
    Property Durchschnitt_3 As Double
    Property Minimum_1 As Double
    Property Minimum_2 As Double
    Property Minimum_3 As Double
    Property Maximum_1 As Double
    Property Maximum_2 As Double
    Property Maximum_3 As Double
    Property Zaehler_1 As Double
    Property Zaehler_2 As Double
    Property Zaehler_3 As Double
    Property Abweichung_1 As Double
    Property Abweichung_2 As Double
    Property Abweichung_3 As Double
    Property Varianz_1 As Double
    Property Varianz_2 As Double
    Property Varianz_3 As Double
    Property Quadratsumme_1 As Double
    Property Quadratsumme_2 As Double
    Property Quadratsumme_3 As Double
    ''' <summary>
    ''' StandJahr is a Short, so it holds values from -32768 to 32767.
    ''' </summary>
    Property StandJahr As Short
    ''' <summary>
    ''' StandMonat is a Byte, so it accepts 0 to 255 with nothing here limiting it to a month range.
    ''' </summary>
    Property StandMonat As Byte
End Class
End Namespace
