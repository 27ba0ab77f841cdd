' Defines the integer code tables for orders as nested enums. Each member pairs a fixed value with
' a display text held in an EnumDescription attribute. MainType and SubType declare the same
' twelve members with the same values 0 to 11. ZustandE, ZustandLS, ZustandAB and ZustandRG reuse
' numbers that AuftragsZustand also names, so casting through Integer between them lands on a
' member with a different name and text. ServiceFehlerCodes builds its values as a hundreds block
' plus an offset from 0 to 17 that repeats in the same order in every block. There are no methods,
' no shared state and no required order of calls.
Imports System.ComponentModel
Imports OBREREN.Global.Enums.Definitions.Attributes

Namespace Dorveren.Auftrag
''' <summary>
''' AuftragDefinition declares no fields, constructors or methods and acts only as an enclosing
''' scope, so callers write AuftragDefinition.MainType, AuftragDefinition.Satzarten and so on.
''' Because it is a class and not a Module, the qualifier is needed unless the class itself is
''' imported. New AuftragDefinition() compiles but yields an object with nothing in it. Every enum
''' here has the default Integer underlying type, so any value read from storage as an Integer
''' converts with CType or DirectCast without loss.
''' </summary>
Public Class AuftragDefinition

    ''' <summary>
    ''' MainType runs without gaps from 0 to 11, so Enum.IsDefined rejects any integer outside that
    ''' range. Its members and values match SubType exactly, so CType(CInt(MainType.Geplant),
    ''' SubType) gives SubType.Geplant, because both are 6. From 1 to 10, each odd value carries the
    ''' partial ("Teil" or "Teilweise") form and the next even value the full form, so the order of
    ''' the values follows the order of the stages.
    ''' </summary>
    Public Enum MainType
        ''' <summary>
        ''' Erfasst is 0, so a MainType field or variable that is never assigned reads as Erfasst. A
        ''' missing assignment is therefore indistinguishable from a real Erfasst status.
        ''' </summary>
        <EnumDescription("Erfasst")> Erfasst = 0
        <EnumDescription("Teilkostenvoranschlag")> Teilkostenvoranschlag = 1
        <EnumDescription("Kostenvoranschlag")> Kostenvoranschlag = 2
        ''' <summary>
        ''' TeilweiseFreigegeben = 3 sits one below Freigegeben = 4. The same partial-then-full
        ''' pairing holds at 5/6, 7/8 and 9/10, so comparisons such as value &lt; 4 pick out every
        ''' stage before full release.
        ''' </summary>
        <EnumDescription("Teilweise Freigegeben")> TeilweiseFreigegeben = 3
        <EnumDescription("Freigegeben")> Freigegeben = 4
        <EnumDescription("Teilweise Geplant")> TeilweiseGeplant = 5
        <EnumDescription("Geplant")> Geplant = 6
        <EnumDescription("Teilweise In Bearbeitung")> TeilweiseInBearbeitung = 7
        <EnumDescription("InBearbeitung")> InBearbeitung = 8
        <EnumDescription("Teilweise Fertig Gemeldet")> TeilweiseFertigGemeldet = 9
        <EnumDescription("Fertig Gemeldet")> FertigGemeldet = 10
        ''' <summary>
        ''' Abgelehnt is the highest value, 11, above FertigGemeldet = 10. A range test such as
        ''' status &gt;= MainType.Freigegeben therefore admits Abgelehnt as well as the release and
        ''' completion stages. A test that must exclude it has to name it explicitly.
        ''' </summary>
        <EnumDescription("Abgelehnt")> Abgelehnt = 11
    End Enum

    ''' <summary>
    ''' AuftragsZustand has no member with value 0, so an unassigned field of this type holds 0.
    ''' That value has no name: ToString returns "0" and Enum.IsDefined returns False. The values
    ''' fall into separate bands: 1 to 38, 40 to 93, 110 to 251, the single value 1973, and 10001 to
    ''' 10105. Numbers inside a band that no member declares, such as 19 or 46, still convert to the
    ''' enum type without error but are not defined members.
    ''' </summary>
    Public Enum AuftragsZustand
        ''' <summary>
        ''' Spätestens = 1 is the lowest defined value. No member here equals the language default
        ''' of 0.
        ''' </summary>
        <EnumDescription("Spätestens")> Spätestens = 1
        <EnumDescription("Frühestens")> Frühestens = 2
        <EnumDescription("Terminiert")> Terminiert = 3
        <EnumDescription("Freigegeben")> Freigegeben = 4
        <EnumDescription("Gemeldet")> Gemeldet = 5
        <EnumDescription("Rüsten")> Rüsten = 6
        ''' <summary>
        ''' Storniert keeps the plain name at 9. The later members with the same text (Storniert139,
        ''' Storniert149, Storniert159, Storniert169) repeat their own value as a suffix in both
        ''' name and description. That keeps every identifier unique, since Visual Basic does not
        ''' allow two members of one enum to share a name.
        ''' </summary>
        <EnumDescription("Storniert")> Storniert = 9
        <EnumDescription("Grobgeplant 1")> Grobgeplant1 = 10
        <EnumDescription("Grobgeplant 2")> Grobgeplant2 = 11
        <EnumDescription("Menge fixiert")> MengeFixiert = 12
        <EnumDescription("Los")> Los = 13
        <EnumDescription("Manuell erzeugt")> ManuellErzeugt = 14
        <EnumDescription("Systemerzeugt")> Systemerzeugt = 15
        <EnumDescription("Planungsphase")> Planungsphase = 16
        <EnumDescription("Prognose")> Prognose = 17
        <EnumDescription("Lagerbedarf")> Lagerbedarf = 18
        ''' <summary>
        ''' The values jump from Lagerbedarf = 18 to IstProduktion = 20, so 19 is left undefined.
        ''' The Ist entries then run 20 to 22, followed by Teilstorniert to Kapazität at 23 to 26.
        ''' </summary>
        <EnumDescription("Ist-Produktion")> IstProduktion = 20
        <EnumDescription("Ist-Rüsten")> IstRüsten = 21
        <EnumDescription("Ist-Nacharbeit")> IstNacharbeit = 22
        <EnumDescription("Teilstorniert")> Teilstorniert = 23
        <EnumDescription("Eingegangen")> Eingegangen = 24
        <EnumDescription("Unbearbeitet")> Unbearbeitet = 25
        <EnumDescription("Kapazität")> Kapazität = 26
        ''' <summary>
        ''' Dienstgang = 30 starts the 30 to 38 band, where the Abruf entries 31 to 36 share the
        ''' "Abruf/" prefix in their descriptions. A text sorted by description groups them
        ''' together, while a numeric sort keeps them in value order.
        ''' </summary>
        <EnumDescription("Dienstgang")> Dienstgang = 30
        <EnumDescription("Abruf/Tagesbedarf")> AbrufTagesbedarf = 31
        <EnumDescription("Abruf/Rückstand")> AbrufRückstand = 32
        <EnumDescription("Abruf/Sofortbedarf")> AbrufSofortbedarf = 33
        <EnumDescription("Abruf/Wochenbedarf")> AbrufWochenbedarf = 34
        <EnumDescription("Abruf/Monatsbedarf")> AbrufMonatsbedarf = 35
        <EnumDescription("Abruf/Restbedarf")> AbrufRestbedarf = 36
        <EnumDescription("Lieferavis")> Lieferavis = 37
        <EnumDescription("Eing. (über Rng)")> EingÜberRng = 38
        ''' <summary>
        ''' Frei = 40 keeps the bare name. The FreiNN members that follow carry their value in the
        ''' name, for example Frei41 = 41. Some numbers in this stretch are not declared at all (46,
        ''' 50, 58 and 59), so converting one of those integers gives an undefined value, not a Frei
        ''' member.
        ''' </summary>
        <EnumDescription("Frei")> Frei = 40
        <EnumDescription("Frei41")> Frei41 = 41
        <EnumDescription("Frei42")> Frei42 = 42
        <EnumDescription("Frei43")> Frei43 = 43
        <EnumDescription("Frei44")> Frei44 = 44
        <EnumDescription("Frei45")> Frei45 = 45
        <EnumDescription("Frei47")> Frei47 = 47
        <EnumDescription("Frei48")> Frei48 = 48
        <EnumDescription("Frei49")> Frei49 = 49
        <EnumDescription("Frei51")> Frei51 = 51
        <EnumDescription("Frei52")> Frei52 = 52
        <EnumDescription("Frei53")> Frei53 = 53
        <EnumDescription("Frei54")> Frei54 = 54
        <EnumDescription("Frei55")> Frei55 = 55
        <EnumDescription("Frei56")> Frei56 = 56
        <EnumDescription("Frei57")> Frei57 = 57
        <EnumDescription("Frei60")> Frei60 = 60
        <EnumDescription("Frei61")> Frei61 = 61
        <EnumDescription("Frei62")> Frei62 = 62
        <EnumDescription("Frei63")> Frei63 = 63
        <EnumDescription("Frei64")> Frei64 = 64
        <EnumDescription("Frei65")> Frei65 = 65
        <EnumDescription("Frei66")> Frei66 = 66
        <EnumDescription("Frei67")> Frei67 = 67
        <EnumDescription("Frei68")> Frei68 = 68
        <EnumDescription("Frei69")> Frei69 = 69
        <EnumDescription("Frei70")> Frei70 = 70
        <EnumDescription("Frei71")> Frei71 = 71
        ''' <summary>
        ''' Inventurauftrag to Gesperrt occupy 72 to 76 without gaps. Qualität = 74 sits in the
        ''' middle of this run, and the same description text also appears in Satzarten as Q = 80, a
        ''' different enum with a different value.
        ''' </summary>
        <EnumDescription("Inventurauftrag")> Inventurauftrag = 72
        <EnumDescription("Inventurwerte")> Inventurwerte = 73
        <EnumDescription("Qualität")> Qualität = 74
        <EnumDescription("Verfügbar")> Verfügbar = 75
        <EnumDescription("Gesperrt")> Gesperrt = 76
        <EnumDescription("Frei80")> Frei80 = 80
        <EnumDescription("Angebot")> Angebot = 81
        <EnumDescription("Kundenauftrag")> Kundenauftrag = 82
        ''' <summary>
        ''' Terminiert83 reuses the text of Terminiert = 3 and takes its own value, 83, as a suffix.
        ''' Angebot113, Kundenauftrag190 and similar members below follow the same pattern.
        ''' </summary>
        <EnumDescription("Terminiert83")> Terminiert83 = 83
        <EnumDescription("Lieferschein")> Lieferschein = 84
        <EnumDescription("Entnahme")> Entnahme = 85
        <EnumDescription("Teilentnahme")> Teilentnahme = 86
        <EnumDescription("Rückgabe")> Rückgabe = 87
        <EnumDescription("Ungepl. Entn.")> UngeplEntn = 88
        <EnumDescription("Rechnung")> Rechnung = 92
        <EnumDescription("Frei93")> Frei93 = 93
        ''' <summary>
        ''' DefaultValue = 110 is an ordinary member and not the language default of the enum. A
        ''' freshly declared AuftragsZustand variable holds 0, not 110, unless it is explicitly set
        ''' to DefaultValue.
        ''' </summary>
        <EnumDescription("Default")> DefaultValue = 110
        <EnumDescription("Anfrage")> Anfrage = 111
        <EnumDescription("Anfr. gedruckt")> AnfrGedruckt = 112
        <EnumDescription("Angebot113")> Angebot113 = 113
        <EnumDescription("Teilangebot")> Teilangebot = 114
        <EnumDescription("Best. erzeugt")> BestErzeugt = 115
        <EnumDescription("PROJECT-erzeugt")> PROJECTerzeugt = 116
        <EnumDescription("Teilw. gedruckt")> TeilwGedruckt = 117
        <EnumDescription("Anfr. abgeschl.")> AnfrAbgeschl = 119
        <EnumDescription("Rahmenvertrag")> Rahmenvertrag = 120
        <EnumDescription("Lieferplan")> Lieferplan = 121
        <EnumDescription("Geplante Best.")> GeplanteBest = 122
        <EnumDescription("Manuell erzeugt123")> ManuellErzeugt123 = 123
        ''' <summary>
        ''' Frei124 = 124 is followed directly by Frei130 = 130, leaving 125 to 129 undefined. The
        ''' band then continues without gaps from Angelegt = 132 to Abgeschlossen = 137.
        ''' </summary>
        <EnumDescription("Frei124")> Frei124 = 124
        <EnumDescription("Frei130")> Frei130 = 130
        <EnumDescription("Frei131")> Frei131 = 131
        <EnumDescription("Angelegt")> Angelegt = 132
        <EnumDescription("Gedruckt")> Gedruckt = 133
        <EnumDescription("Bestätigt")> Bestätigt = 134
        <EnumDescription("Gemahnt")> Gemahnt = 135
        <EnumDescription("Frei136")> Frei136 = 136
        <EnumDescription("Abgeschlossen")> Abgeschlossen = 137
        <EnumDescription("Geändert")> Geändert = 138
        <EnumDescription("Storniert139")> Storniert139 = 139
        <EnumDescription("Nicht zugeg.")> NichtZugeg = 140
        <EnumDescription("Zugang QS")> ZugangQS = 141
        <EnumDescription("Teilzugang QS")> TeilzugangQS = 142
        <EnumDescription("Umb. Fremdl.")> UmbFremdl = 144
        <EnumDescription("Frei145")> Frei145 = 145
        <EnumDescription("Ungepl. Zug. QS")> UngeplZugQS = 146
        <EnumDescription("Frei147")> Frei147 = 147
        <EnumDescription("Rückgeliefert")> Rückgeliefert = 148
        <EnumDescription("Storniert149")> Storniert149 = 149
        <EnumDescription("Nicht zugeg.150")> NichtZugeg150 = 150
        <EnumDescription("Zugang")> Zugang = 151
        <EnumDescription("Teilzugang")> Teilzugang = 152
        <EnumDescription("Entnahme153")> Entnahme153 = 153
        <EnumDescription("Teilentnahme154")> Teilentnahme154 = 154
        <EnumDescription("Zugestellt")> Zugestellt = 155
        <EnumDescription("Ungepl. Zugang")> UngeplZugang = 156
        <EnumDescription("Teilzugestellt")> Teilzugestellt = 157
        <EnumDescription("Rückgeliefert158")> Rückgeliefert158 = 158
        <EnumDescription("Storniert159")> Storniert159 = 159
        ''' <summary>
        ''' NichtGeprüft, Geprüft and Teilgeprüft take 160 to 162. Frei163 to Frei166 fill 163 to
        ''' 166 before Teilabgeschl = 167 resumes the named statuses.
        ''' </summary>
        <EnumDescription("Nicht geprüft")> NichtGeprüft = 160
        <EnumDescription("Geprüft")> Geprüft = 161
        <EnumDescription("Teilgeprüft")> Teilgeprüft = 162
        <EnumDescription("Frei163")> Frei163 = 163
        <EnumDescription("Frei164")> Frei164 = 164
        <EnumDescription("Frei165")> Frei165 = 165
        <EnumDescription("Frei166")> Frei166 = 166
        <EnumDescription("Teilabgeschl.")> Teilabgeschl = 167
        <EnumDescription("Abgeschlossen168")> Abgeschlossen168 = 168
        <EnumDescription("Storniert169")> Storniert169 = 169
        <EnumDescription("Angebot180")> Angebot180 = 180
        <EnumDescription("Ang. kalkuliert")> AngKalkuliert = 181
        <EnumDescription("Ang. gedruckt")> AngGedruckt = 182
        <EnumDescription("Ang. ersetzt")> AngErsetzt = 185
        <EnumDescription("Ang. abgelehnt")> AngAbgelehnt = 188
        ''' <summary>
        ''' Auftrag = 189 is followed by 190 to 193. ZustandAB reuses exactly those four numbers, so
        ''' CType(191, AuftragsZustand) and CType(191, ZustandAB) give AuftrGedruckt and
        ''' AuftragGedruckt respectively: two names for one stored integer.
        ''' </summary>
        <EnumDescription("Auftrag")> Auftrag = 189
        <EnumDescription("Kundenauftrag190")> Kundenauftrag190 = 190
        <EnumDescription("Auftr. gedruckt")> AuftrGedruckt = 191
        <EnumDescription("Auftr. storn.")> AuftrStorn = 192
        <EnumDescription("Teilauftr. gedr.")> TeilauftrGedr = 193
        <EnumDescription("Abruf erfüllt")> AbrufErfüllt = 194
        <EnumDescription("Warten a.Rückl.")> WartenARückl = 195
        <EnumDescription("Wart.Teilrückl.")> WartTeilrückl = 196
        <EnumDescription("Rückgeliefert197")> Rückgeliefert197 = 197
        <EnumDescription("Teilw. rückgel.")> TeilwRückgel = 198
        <EnumDescription("Auftr. termin.")> AuftrTermin = 200
        <EnumDescription("Frei201")> Frei201 = 201
        ''' <summary>
        ''' Lieferschein210 to LSStorniert cover 210 to 213 and LSVorbereitet to Entfällt cover 217
        ''' to 219. ZustandLS draws its four values (210, 211, 212 and 219) from these, so a
        ''' ZustandLS value cast to AuftragsZustand lands on one of these members.
        ''' </summary>
        <EnumDescription("Lieferschein210")> Lieferschein210 = 210
        <EnumDescription("LS gedruckt")> LSGedruckt = 211
        <EnumDescription("Teil-LS gedr.")> TeilLSGedr = 212
        <EnumDescription("LS storniert")> LSStorniert = 213
        <EnumDescription("LS vorbereitet")> LSVorbereitet = 217
        <EnumDescription("Teil-LS vorber.")> TeilLSVorber = 218
        <EnumDescription("Entfällt")> Entfällt = 219
        ''' <summary>
        ''' Entnahme220 to Entfällt229 span 220 to 229 with gaps at 227 and 228. ZustandE reuses
        ''' 220, 221, 224 and 229 from this range, plus 251 from Teilbearbeitet further down.
        ''' </summary>
        <EnumDescription("Entnahme220")> Entnahme220 = 220
        <EnumDescription("Teilentnahme221")> Teilentnahme221 = 221
        <EnumDescription("Rückgabe222")> Rückgabe222 = 222
        <EnumDescription("Ungepl. Entn.223")> UngeplEntn223 = 223
        <EnumDescription("Nicht entn.")> NichtEntn = 224
        <EnumDescription("Ausgelief. SDG")> AusgeliefSDG = 225
        <EnumDescription("Teilausgel. SDG")> TeilausgelSDG = 226
        <EnumDescription("Entfällt229")> Entfällt229 = 229
        ''' <summary>
        ''' Rechnung230 to ManAbgeschl246 form a block from 230 to 246 without gaps. ZustandRG takes
        ''' 230, 231, 232, 236 and 239 from it, so for example ZustandRG.AbgeschlossenKeinAB = 236
        ''' has the same number as AuftragsZustand.Vorauskasse.
        ''' </summary>
        <EnumDescription("Rechnung230")> Rechnung230 = 230
        <EnumDescription("Rng gedruckt")> RngGedruckt = 231
        <EnumDescription("TeilRng gedr.")> TeilRngGedr = 232
        <EnumDescription("Rng bezahlt")> RngBezahlt = 233
        <EnumDescription("Rng storniert")> RngStorniert = 234
        <EnumDescription("GU gedruckt")> GUGedruckt = 235
        <EnumDescription("Vorauskasse")> Vorauskasse = 236
        <EnumDescription("Teilvorauskasse")> Teilvorauskasse = 237
        <EnumDescription("GU storniert")> GUStorniert = 238
        <EnumDescription("Man. abgeschl.")> ManAbgeschl = 239
        <EnumDescription("Eingangs-GU")> EingangsGU = 240
        <EnumDescription("Teil-GU-Eingang")> TeilGUEingang = 241
        <EnumDescription("Interne Rng")> InterneRng = 242
        <EnumDescription("Interne TeilRng")> InterneTeilRng = 243
        <EnumDescription("GU offen")> GUOffen = 244
        <EnumDescription("GU storniert245")> GUStorniert245 = 245
        <EnumDescription("Man. abgeschl.246")> ManAbgeschl246 = 246
        ''' <summary>
        ''' Bearbeitet = 250 and Teilbearbeitet = 251 close the 110 to 251 band. 251 is also the
        ''' value of ZustandE.TeilabgeschlossenKeinAB.
        ''' </summary>
        <EnumDescription("Bearbeitet")> Bearbeitet = 250
        <EnumDescription("Teilbearbeitet")> Teilbearbeitet = 251
        ''' <summary>
        ''' Serviceauftrag = 1973 stands alone between 251 and 10001. No other member lies in that
        ''' stretch, so a range test over 252 to 10000 matches only this one defined value.
        ''' </summary>
        <EnumDescription("Serviceauftrag")> Serviceauftrag = 1973
        ''' <summary>
        ''' The highest band starts here at 10001. Its values are not contiguous: after Rüsten10013
        ''' the next member is Bereitgestellt = 10018, and Freigegeben10020 is followed by Anwesend
        ''' = 10040.
        ''' </summary>
        <EnumDescription("Abgeschlossen10001")> Abgeschlossen10001 = 10001
        <EnumDescription("Abtransportiert")> Abtransportiert = 10002
        <EnumDescription("Fertig")> Fertig = 10003
        <EnumDescription("In Arbeit")> InArbeit = 10004
        <EnumDescription("Unterbrochen")> Unterbrochen = 10005
        <EnumDescription("Gestört (Alarm)")> GestörtAlarm = 10006
        <EnumDescription("Aktive Störung")> AktiveStörung = 10007
        <EnumDescription("Störgründe")> Störgründe = 10008
        <EnumDescription("Ungeplant")> Ungeplant = 10009
        <EnumDescription("Fortschritt")> Fortschritt = 10010
        <EnumDescription("Stillstand")> Stillstand = 10011
        <EnumDescription("Kein Stillstand")> KeinStillstand = 10012
        <EnumDescription("Rüsten10013")> Rüsten10013 = 10013
        <EnumDescription("Bereitgestellt")> Bereitgestellt = 10018
        <EnumDescription("Bereitstellung")> Bereitstellung = 10019
        <EnumDescription("Freigegeben10020")> Freigegeben10020 = 10020
        ''' <summary>
        ''' Anwesend to Urlaub occupy 10040 to 10049. The run skips 10050 and then continues with
        ''' the Entnommen, Zugegangen and Verwendet groups, each using the pattern xx1, xx3, xx4
        ''' within its tens (10051, 10053, 10054, and so on).
        ''' </summary>
        <EnumDescription("Anwesend")> Anwesend = 10040
        <EnumDescription("Abwesend")> Abwesend = 10041
        <EnumDescription("Dienstgang10042")> Dienstgang10042 = 10042
        <EnumDescription("In Pause")> InPause = 10043
        <EnumDescription("Überstd erlaubt")> ÜberstdErlaubt = 10044
        <EnumDescription("Überstd laufen")> ÜberstdLaufen = 10045
        <EnumDescription("Überstd fertig")> ÜberstdFertig = 10046
        <EnumDescription("Aktive Zuordn.")> AktiveZuordn = 10047
        <EnumDescription("Inaktive Zuordn.")> InaktiveZuordn = 10048
        <EnumDescription("Urlaub")> Urlaub = 10049
        <EnumDescription("Entnommen")> Entnommen = 10051
        <EnumDescription("Entnommen10053")> Entnommen10053 = 10053
        <EnumDescription("Teilentnommen")> Teilentnommen = 10054
        <EnumDescription("Zugegangen")> Zugegangen = 10061
        <EnumDescription("Zugegangen10063")> Zugegangen10063 = 10063
        <EnumDescription("Teilzugegangen")> Teilzugegangen = 10064
        <EnumDescription("Zugegangen QS")> ZugegangenQS = 10071
        <EnumDescription("Teilzugegangen10072")> Teilzugegangen10072 = 10072
        <EnumDescription("Zugegangen QS10073")> ZugegangenQS10073 = 10073
        <EnumDescription("Teilzugeg. QS")> TeilzugegQS = 10074
        <EnumDescription("Verwendet")> Verwendet = 10081
        <EnumDescription("Verwendet10083")> Verwendet10083 = 10083
        <EnumDescription("Teilverwendet")> Teilverwendet = 10084
        ''' <summary>
        ''' Hauptlager to FBZSummensatz take 10100 to 10105 without gaps. FBZSummensatz = 10105 is
        ''' the largest value in the enum, well within Integer range.
        ''' </summary>
        <EnumDescription("Hauptlager")> Hauptlager = 10100
        <EnumDescription("Kundenkonsi")> Kundenkonsi = 10101
        <EnumDescription("LieferantKonsi")> LieferantKonsi = 10102
        <EnumDescription("Außenlager")> Außenlager = 10103
        <EnumDescription("Transitlager")> Transitlager = 10104
        <EnumDescription("FBZ-Summensatz")> FBZSummensatz = 10105


    End Enum

    ''' <summary>
    ''' Satzarten pairs short member names with a longer description. The values are sparse between
    ''' 0 and 233 and are not sorted by meaning. Two pairs of members share a description text: A
    ''' and AG share "Arbeitsgang", and S and SW share "Summe Abruf". Any lookup that starts from
    ''' the text therefore cannot pick a unique member for those. Only the numeric value identifies
    ''' a member unambiguously.
    ''' </summary>
    Public Enum Satzarten
        ''' <summary>
        ''' None = 0 is also the value an unassigned Satzarten field holds, so an unset field reads
        ''' as None.
        ''' </summary>
        <EnumDescription("Keine Satzart")> None = 0
        ''' <summary>
        ''' Visual Basic identifiers are case-insensitive, so the lowercase v here (and fm and fb
        ''' below) blocks any other member spelled with the same letters in a different case. For
        ''' example, adding "V" or "FM" would fail to compile.
        ''' </summary>
        <EnumDescription("Bestand")> v = 5
        <EnumDescription("Wartungsvertrag")> WV = 9
        <EnumDescription("Header")> H = 10
        <EnumDescription("Wertschöpfung")> D = 11
        <EnumDescription("Kuppelproduktheader")> HK = 15
        <EnumDescription("Rest-/Abfallstoff")> R = 16
        <EnumDescription("Zwischenproduktheader")> HZ = 17
        <EnumDescription("Arbeitskapazität")> K = 20
        <EnumDescription("Lücke")> L = 22
        ''' <summary>
        ''' P = 30 sits between L = 22 and A = 60, leaving 31 to 59 without members.
        ''' </summary>
        <EnumDescription("Personalkapazit�t")> P = 30
        ''' <summary>
        ''' A = 60 carries the description "Arbeitsgang". AG = 165 carries the same text, so two
        ''' different stored numbers display identically.
        ''' </summary>
        <EnumDescription("Arbeitsgang")> A = 60
        <EnumDescription("Fremdbezug")> F = 65
        <EnumDescription("Alternativer Arbeitsgang")> Ax = 66
        <EnumDescription("Werkzeug")> W = 70
        <EnumDescription("Werkzeugzugang")> WZ = 75
        <EnumDescription("Alternatives Werkzeug")> Wx = 76
        <EnumDescription("Qualität")> Q = 80
        <EnumDescription("Zu reparierendes Material")> ZRM = 89
        <EnumDescription("Material")> M = 90
        ''' <summary>
        ''' fm = 91 lies between M = 90 and Mx = 95, and ZRM = 89 lies just before M. The
        ''' material-related entries in this part of the enum therefore span 89 to 97 with gaps at
        ''' 92 to 94.
        ''' </summary>
        <EnumDescription("Fremdmaterial")> fm = 91
        <EnumDescription("Alternatives Material")> Mx = 95
        <EnumDescription("Materialinhaltstoffe")> MI = 96
        <EnumDescription("Zwischenprodukt")> MZ = 97
        <EnumDescription("Servicematerial")> SM = 101
        <EnumDescription("Text")> X = 110
        <EnumDescription("Fremdfertigung")> fb = 115
        <EnumDescription("Baugruppe")> B = 120
        <EnumDescription("Ersatzposition")> E = 125
        <EnumDescription("Synchronisationspunkt")> SY = 130
        <EnumDescription("Transport")> T = 140
        <EnumDescription("NC-Programme")> C = 150
        <EnumDescription("Teil")> TE = 160
        <EnumDescription("Arbeitsgang")> AG = 165
        <EnumDescription("Arbeitsplatz")> AP = 166
        ''' <summary>
        ''' GP = 170, GPK = 171 and GPL = 172 are three consecutive values. The pricing entries PR
        ''' to BA follow at 190 to 198 without gaps.
        ''' </summary>
        <EnumDescription("Geschäftspartner")> GP = 170
        <EnumDescription("Kunde")> GPK = 171
        <EnumDescription("Lieferant")> GPL = 172
        <EnumDescription("Sonstige")> So = 180
        <EnumDescription("Preise")> PR = 190
        <EnumDescription("Umsatzsteuer")> MW = 191
        <EnumDescription("Rabatt 1")> RA = 192
        <EnumDescription("Mengenrabatte")> MR = 193
        <EnumDescription("Wertrabatte")> WR = 194
        <EnumDescription("Skonto")> SK = 195
        <EnumDescription("Vertreterprovision")> VP = 196
        <EnumDescription("Preise für sonstige Ressourcen")> SP = 197
        <EnumDescription("Rabatt 2")> BA = 198
        ''' <summary>
        ''' O = 210 starts a band that runs without gaps to PM = 222. ZE = 233 stands apart after a
        ''' jump of eleven.
        ''' </summary>
        <EnumDescription("Belegkopf")> O = 210
        <EnumDescription("Zahlungsplan")> ZP = 211
        <EnumDescription("Untergeordnete Position")> UP = 212
        <EnumDescription("Setartikel")> SH = 213
        <EnumDescription("Dienstleistung")> DL = 214
        <EnumDescription("Zusatzaufwendung")> Z = 215
        <EnumDescription("Gutschrift")> GU = 216
        ''' <summary>
        ''' S = 217 and SW = 218 both carry "Summe Abruf", so only their numbers tell them apart in
        ''' stored data or in a list built from descriptions.
        ''' </summary>
        <EnumDescription("Summe Abruf")> S = 217
        <EnumDescription("Summe Abruf")> SW = 218
        <EnumDescription("Zwischensumme")> ZS = 219
        <EnumDescription("Korrektur")> KO = 220
        <EnumDescription("Zurückgeliefertes Material")> RLM = 221
        <EnumDescription("Packmittel")> PM = 222
        <EnumDescription("Ende Zwischensumme")> ZE = 233
    End Enum
    ''' <summary>
    ''' ZustandE holds five values taken from AuftragsZustand numbers: 220, 221, 224, 229 and 251.
    ''' Because NONE is 224 and not 0, an unassigned ZustandE field holds 0, which is neither NONE
    ''' nor any other defined member. Code that needs NONE must assign it explicitly.
    ''' </summary>
    Public Enum ZustandE
        <EnumDescription("Abgeschlossen")> Abgeschlossen = 220
        <EnumDescription("Teilabgeschlossen AB Abgeschlossen")> TeilabgeschlossenABAbgeschlossen = 221
        ''' <summary>
        ''' NONE = 224 uses the same number as AuftragsZustand.NichtEntn.
        ''' </summary>
        <EnumDescription("NONE")> NONE = 224
        <EnumDescription("Rechnung ohne Entnahme")> RechnungOhneEntnahme = 229
        <EnumDescription("Teilabgeschlossen kein AB")> TeilabgeschlossenKeinAB = 251
    End Enum
    ''' <summary>
    ''' The members are declared in the order 212, 211, 210, 219, but Enum.GetValues returns them
    ''' sorted by value: NONE (210), Abgeschlossen (211), Teilabgeschlossen (212), then
    ''' RechnungOhneLS (219). A list built from GetValues therefore does not follow the declaration
    ''' order.
    ''' </summary>
    Public Enum ZustandLS
        <EnumDescription("Teilabgeschlossen")> Teilabgeschlossen = 212
        <EnumDescription("Abgeschlossen")> Abgeschlossen = 211
        <EnumDescription("NONE")> NONE = 210
        ''' <summary>
        ''' RechnungOhneLS = 219 matches the number of AuftragsZustand.Entfällt. It is the only
        ''' ZustandLS value outside 210 to 212.
        ''' </summary>
        <EnumDescription("Rechnung ohne LS")> RechnungOhneLS = 219
    End Enum

    ''' <summary>
    ''' ZustandAB uses 190 to 193, the same numbers as AuftragsZustand's Kundenauftrag190 to
    ''' TeilauftrGedr. The NONE member is 190 and not 0, so a field that is never set reads as the
    ''' undefined value 0.
    ''' </summary>
    Public Enum ZustandAB
        <EnumDescription("NONE")> NONE = 190
        <EnumDescription("Auftrag gedruckt")> AuftragGedruckt = 191
        ''' <summary>
        ''' Abgeschlossen = 192 has the same number that AuftragsZustand gives to AuftrStorn. A
        ''' value stored as 192 therefore reads as a different member depending on which enum the
        ''' code casts it to.
        ''' </summary>
        <EnumDescription("Abgeschlossen")> Abgeschlossen = 192
        <EnumDescription("Teilabgeschlossen")> Teilabgeschlossen = 193
    End Enum
    ''' <summary>
    ''' ZustandRG is declared out of numeric order. Enum.GetValues yields None (230),
    ''' Teilabgeschlossen (232)… wait, it yields None (230), AbgeschlossenRngGedruckt (231),
    ''' Teilabgeschlossen (232), AbgeschlossenKeinAB (236) and AbgeschlossenManuelAbgeschlossen
    ''' (239). Three of its five members share the "Abgeschlossen" prefix in the name.
    ''' </summary>
    Public Enum ZustandRG
        <EnumDescription("Abgeschlossen (Rng gedruckt)")> AbgeschlossenRngGedruckt = 231
        <EnumDescription("Abgeschlossen (Manuel Abgeschlossen)")> AbgeschlossenManuelAbgeschlossen = 239
        ''' <summary>
        ''' None = 230, not 0, so ZustandRG's default value is likewise an undefined member.
        ''' </summary>
        <EnumDescription("None")> None = 230
        <EnumDescription("Teilabgeschlossen")> Teilabgeschlossen = 232
        <EnumDescription("Abgeschlossen (Kein AB)")> AbgeschlossenKeinAB = 236
    End Enum

    ''' <summary>
    ''' SOType keeps None = 0 as its default. The remaining values are sparse: 1 to 4, then 7, 20,
    ''' 30, 31, 35, 50, 98 and 99. Integers such as 5 or 6 convert to the type without error but are
    ''' not defined members.
    ''' </summary>
    Public Enum SOType
        <EnumDescription("None")> None = 0
        <EnumDescription("Externer Serviceauftrag")> ExternerServiceauftrag = 1
        <EnumDescription("Interner Serviceauftrag")> InternerServiceauftrag = 2
        <EnumDescription("Serviceauftrag mit Ersatzteilversand")> ServiceauftragMitErsatzteilversand = 3
        <EnumDescription("Ersatzteilverkauf")> Ersatzteilverkauf = 4
        <EnumDescription("Serviceauftrag vom Typ Reparatur")> ServiceauftragVomTypReparatur = 7
        <EnumDescription("Lösungsvorlage")> Lösungsvorlage = 20
        <EnumDescription("Sammelauftrag")> Sammelauftrag = 30
        <EnumDescription("Wartungseinsatz")> Wartungseinsatz = 31
        <EnumDescription("Entstörauftrag")> Entstörauftrag = 35
        <EnumDescription("Gutachtennacharbeiten")> Gutachtennacharbeiten = 50
        <EnumDescription("Präventivmaßnahme")> Präventivmaßnahme = 98
        <EnumDescription("Kalibrierung")> Kalibrierung = 99
    End Enum

    ''' <summary>
    ''' With no explicit values, A gets 0 and B gets 1, so an unassigned field reads as A. Inserting
    ''' a member before A or B, or reordering them, changes these numbers and makes any stored
    ''' integer map to a different member.
    ''' </summary>
    Public Enum RücklieferungsTyp
        <EnumDescription("Garantiefall")> A
        <EnumDescription("Servicefall")> B
    End Enum

    ''' <summary>
    ''' The members take implicit values in declaration order: NichtDefiniert 0, Unbekannt 1,
    ''' Erfolgreich 2 and NichtErfolgreich 3. Uninitialised fields therefore read as NichtDefiniert,
    ''' and any reordering changes the stored meaning.
    ''' </summary>
    Public Enum ReparaturErgebnis
        <EnumDescription("Nicht definiert")> NichtDefiniert
        <EnumDescription("Unbekannt")> Unbekannt
        <EnumDescription("Erfolgreich")> Erfolgreich
        <EnumDescription("Nicht erfolgreich")> NichtErfolgreich
    End Enum

    ''' <summary>
    ''' ServiceFehlerCodes packs two facts into one number. The hundreds give the error category (20
    ''' blocks, 100 to 2000), and the last two digits give a suffix from 0 to 17. The suffixes
    ''' appear in the same order in every block: 1 FERTIGUNG, 6 QS, 15 LAGER, 16 Kunde, 17 IN
    ''' ARBEIT, and so on. The category base is value \ 100 * 100 and the suffix is value Mod 100.
    ''' </summary>
    Public Enum ServiceFehlerCodes
        ''' <summary>
        ''' NoneNone = 0 lies outside every block and is the value of an unassigned field. Its
        ''' hundreds part is 0, so a block test using value \ 100 yields 0 for it.
        ''' </summary>
        <EnumDescription("None None")> NoneNone = 0

        ''' <summary>
        ''' The block base carries the category text followed by a trailing space. Each suffixed
        ''' description is that text plus the suffix word, for example "Falsches Bauteil " + "QS"
        ''' gives the description of FalschesBauteilQS = 106. Comparing base descriptions without
        ''' trimming must keep the space.
        ''' </summary>
        <EnumDescription("Falsches Bauteil ")> FalschesBauteil = 100
        <EnumDescription("Falsches Bauteil FERTIGUNG")> FalschesBauteilFERTIGUNG = 101
        <EnumDescription("Falsches Bauteil KONSTRUKTION")> FalschesBauteilKONSTRUKTION = 102
        <EnumDescription("Falsches Bauteil MONTAGE-AGW")> FalschesBauteilMONTAGEAGW = 103
        <EnumDescription("Falsches Bauteil MONTAGE-SERVICE")> FalschesBauteilMONTAGESERVICE = 104
        <EnumDescription("Falsches Bauteil MONTAGE-STATISCH")> FalschesBauteilMONTAGESTATISCH = 105
        <EnumDescription("Falsches Bauteil QS")> FalschesBauteilQS = 106
        <EnumDescription("Falsches Bauteil EINKAUF")> FalschesBauteilEINKAUF = 107
        <EnumDescription("Falsches Bauteil VERSAND")> FalschesBauteilVERSAND = 108
        <EnumDescription("Falsches Bauteil VERTRIEB")> FalschesBauteilVERTRIEB = 109
        <EnumDescription("Falsches Bauteil AV / DISPOSITION")> FalschesBauteilAVDISPOSITION = 110
        <EnumDescription("Falsches Bauteil WARENEINGANG")> FalschesBauteilWARENEINGANG = 111
        <EnumDescription("Falsches Bauteil SERVICE-KAUFMÄNNISCH")> FalschesBauteilSERVICEKAUFMÄNNISCH = 112
        <EnumDescription("Falsches Bauteil FERTIGUNG-Command")> FalschesBauteilFERTIGUNGCommand = 113
        <EnumDescription("Falsches Bauteil BRÜNIEREREI")> FalschesBauteilBRÜNIEREREI = 114
        <EnumDescription("Falsches Bauteil LAGER")> FalschesBauteilLAGER = 115
        <EnumDescription("Falsches Bauteil Kunde")> FalschesBauteilKunde = 116
        ''' <summary>
        ''' Offset 17 is the last one used in each block, so 18 to 99 (here 118 to 199) are
        ''' undefined and convert to unnamed values.
        ''' </summary>
        <EnumDescription("Falsches Bauteil IN ARBEIT")> FalschesBauteilINARBEIT = 117

        <EnumDescription("Arbeitsgang vergessen ")> ArbeitsgangVergessen = 200
        <EnumDescription("Arbeitsgang vergessen FERTIGUNG")> ArbeitsgangVergessenFERTIGUNG = 201
        <EnumDescription("Arbeitsgang vergessen KONSTRUKTION")> ArbeitsgangVergessenKONSTRUKTION = 202
        <EnumDescription("Arbeitsgang vergessen MONTAGE-AGW")> ArbeitsgangVergessenMONTAGEAGW = 203
        <EnumDescription("Arbeitsgang vergessen MONTAGE-SERVICE")> ArbeitsgangVergessenMONTAGESERVICE = 204
        <EnumDescription("Arbeitsgang vergessen MONTAGE-STATISCH")> ArbeitsgangVergessenMONTAGESTATISCH = 205
        <EnumDescription("Arbeitsgang vergessen QS")> ArbeitsgangVergessenQS = 206
        <EnumDescription("Arbeitsgang vergessen EINKAUF")> ArbeitsgangVergessenEINKAUF = 207
        <EnumDescription("Arbeitsgang vergessen VERSAND")> ArbeitsgangVergessenVERSAND = 208
        <EnumDescription("Arbeitsgang vergessen VERTRIEB")> ArbeitsgangVergessenVERTRIEB = 209
        <EnumDescription("Arbeitsgang vergessen AV / DISPOSITION")> ArbeitsgangVergessenAVDISPOSITION = 210
        <EnumDescription("Arbeitsgang vergessen WARENEINGANG")> ArbeitsgangVergessenWARENEINGANG = 211
        <EnumDescription("Arbeitsgang vergessen SERVICE-KAUFMÄNNISCH")> ArbeitsgangVergessenSERVICEKAUFMÄNNISCH = 212
        <EnumDescription("Arbeitsgang vergessen FERTIGUNG-Command")> ArbeitsgangVergessenFERTIGUNGCommand = 213
        <EnumDescription("Arbeitsgang vergessen BRÜNIEREREI")> ArbeitsgangVergessenBRÜNIEREREI = 214
        <EnumDescription("Arbeitsgang vergessen LAGER")> ArbeitsgangVergessenLAGER = 215
        <EnumDescription("Arbeitsgang vergessen Kunde")> ArbeitsgangVergessenKunde = 216
        <EnumDescription("Arbeitsgang vergessen IN ARBEIT")> ArbeitsgangVergessenINARBEIT = 217

        ''' <summary>
        ''' Fertigungstoleranzen has its own block at 300, and its variants at 500, 600 and 700
        ''' carry "/ VX4", "/ V5" and "/ VX3" in their descriptions. Only the block number separates
        ''' them: 305 \ 100 = 3 and 505 \ 100 = 5, even though both end in MONTAGE-STATISCH.
        ''' </summary>
        <EnumDescription("Fertigungstoleranzen ")> Fertigungstoleranzen = 300
        <EnumDescription("Fertigungstoleranzen FERTIGUNG")> FertigungstoleranzenFERTIGUNG = 301
        <EnumDescription("Fertigungstoleranzen KONSTRUKTION")> FertigungstoleranzenKONSTRUKTION = 302
        <EnumDescription("Fertigungstoleranzen MONTAGE-AGW")> FertigungstoleranzenMONTAGEAGW = 303
        <EnumDescription("Fertigungstoleranzen MONTAGE-SERVICE")> FertigungstoleranzenMONTAGESERVICE = 304
        <EnumDescription("Fertigungstoleranzen MONTAGE-STATISCH")> FertigungstoleranzenMONTAGESTATISCH = 305
        <EnumDescription("Fertigungstoleranzen QS")> FertigungstoleranzenQS = 306
        <EnumDescription("Fertigungstoleranzen EINKAUF")> FertigungstoleranzenEINKAUF = 307
        <EnumDescription("Fertigungstoleranzen VERSAND")> FertigungstoleranzenVERSAND = 308
        <EnumDescription("Fertigungstoleranzen VERTRIEB")> FertigungstoleranzenVERTRIEB = 309
        <EnumDescription("Fertigungstoleranzen AV / DISPOSITION")> FertigungstoleranzenAVDISPOSITION = 310
        <EnumDescription("Fertigungstoleranzen WARENEINGANG")> FertigungstoleranzenWARENEINGANG = 311
        <EnumDescription("Fertigungstoleranzen SERVICE-KAUFMÄNNISCH")> FertigungstoleranzenSERVICEKAUFMÄNNISCH = 312
        <EnumDescription("Fertigungstoleranzen FERTIGUNG-Command")> FertigungstoleranzenFERTIGUNGCommand = 313
        <EnumDescription("Fertigungstoleranzen BRÜNIEREREI")> FertigungstoleranzenBRÜNIEREREI = 314
        <EnumDescription("Fertigungstoleranzen LAGER")> FertigungstoleranzenLAGER = 315
        <EnumDescription("Fertigungstoleranzen Kunde")> FertigungstoleranzenKunde = 316
        <EnumDescription("Fertigungstoleranzen IN ARBEIT")> FertigungstoleranzenINARBEIT = 317

        <EnumDescription("Härtefehler ")> Härtefehler = 400
        <EnumDescription("Härtefehler FERTIGUNG")> HärtefehlerFERTIGUNG = 401
        <EnumDescription("Härtefehler KONSTRUKTION")> HärtefehlerKONSTRUKTION = 402
        <EnumDescription("Härtefehler MONTAGE-AGW")> HärtefehlerMONTAGEAGW = 403
        <EnumDescription("Härtefehler MONTAGE-SERVICE")> HärtefehlerMONTAGESERVICE = 404
        <EnumDescription("Härtefehler MONTAGE-STATISCH")> HärtefehlerMONTAGESTATISCH = 405
        <EnumDescription("Härtefehler QS")> HärtefehlerQS = 406
        <EnumDescription("Härtefehler EINKAUF")> HärtefehlerEINKAUF = 407
        <EnumDescription("Härtefehler VERSAND")> HärtefehlerVERSAND = 408
        <EnumDescription("Härtefehler VERTRIEB")> HärtefehlerVERTRIEB = 409
        <EnumDescription("Härtefehler AV / DISPOSITION")> HärtefehlerAVDISPOSITION = 410
        <EnumDescription("Härtefehler WARENEINGANG")> HärtefehlerWARENEINGANG = 411
        <EnumDescription("Härtefehler SERVICE-KAUFMÄNNISCH")> HärtefehlerSERVICEKAUFMÄNNISCH = 412
        <EnumDescription("Härtefehler FERTIGUNG-Command")> HärtefehlerFERTIGUNGCommand = 413
        <EnumDescription("Härtefehler BRÜNIEREREI")> HärtefehlerBRÜNIEREREI = 414
        <EnumDescription("Härtefehler LAGER")> HärtefehlerLAGER = 415
        <EnumDescription("Härtefehler Kunde")> HärtefehlerKunde = 416
        <EnumDescription("Härtefehler IN ARBEIT")> HärtefehlerINARBEIT = 417

        ''' <summary>
        ''' The 500 block repeats the 300 block's text with "/ VX4" inserted. A search for
        ''' descriptions starting with "Fertigungstoleranzen" therefore matches four blocks (300,
        ''' 500, 600 and 700), not one.
        ''' </summary>
        <EnumDescription("Fertigungstoleranzen / VX4 ")> FertigungstoleranzenVX4 = 500
        <EnumDescription("Fertigungstoleranzen / VX4 FERTIGUNG")> FertigungstoleranzenVX4FERTIGUNG = 501
        <EnumDescription("Fertigungstoleranzen / VX4 KONSTRUKTION")> FertigungstoleranzenVX4KONSTRUKTION = 502
        <EnumDescription("Fertigungstoleranzen / VX4 MONTAGE-AGW")> FertigungstoleranzenVX4MONTAGEAGW = 503
        <EnumDescription("Fertigungstoleranzen / VX4 MONTAGE-SERVICE")> FertigungstoleranzenVX4MONTAGESERVICE = 504
        <EnumDescription("Fertigungstoleranzen / VX4 MONTAGE-STATISCH")> FertigungstoleranzenVX4MONTAGESTATISCH = 505
        <EnumDescription("Fertigungstoleranzen / VX4 QS")> FertigungstoleranzenVX4QS = 506
        <EnumDescription("Fertigungstoleranzen / VX4 EINKAUF")> FertigungstoleranzenVX4EINKAUF = 507
        <EnumDescription("Fertigungstoleranzen / VX4 VERSAND")> FertigungstoleranzenVX4VERSAND = 508
        <EnumDescription("Fertigungstoleranzen / VX4 VERTRIEB")> FertigungstoleranzenVX4VERTRIEB = 509
        <EnumDescription("Fertigungstoleranzen / VX4 AV / DISPOSITION")> FertigungstoleranzenVX4AVDISPOSITION = 510
        <EnumDescription("Fertigungstoleranzen / VX4 WARENEINGANG")> FertigungstoleranzenVX4WARENEINGANG = 511
        <EnumDescription("Fertigungstoleranzen / VX4 SERVICE-KAUFMÄNNISCH")> FertigungstoleranzenVX4SERVICEKAUFMÄNNISCH = 512
        <EnumDescription("Fertigungstoleranzen / VX4 FERTIGUNG-Command")> FertigungstoleranzenVX4FERTIGUNGCommand = 513
        <EnumDescription("Fertigungstoleranzen / VX4 BRÜNIEREREI")> FertigungstoleranzenVX4BRÜNIEREREI = 514
        <EnumDescription("Fertigungstoleranzen / VX4 LAGER")> FertigungstoleranzenVX4LAGER = 515
        <EnumDescription("Fertigungstoleranzen / VX4 Kunde")> FertigungstoleranzenVX4Kunde = 516
        <EnumDescription("Fertigungstoleranzen / VX4 IN ARBEIT")> FertigungstoleranzenVX4INARBEIT = 517

        <EnumDescription("Fertigungstoleranzen / V5 ")> FertigungstoleranzenV5 = 600
        <EnumDescription("Fertigungstoleranzen / V5 FERTIGUNG")> FertigungstoleranzenV5FERTIGUNG = 601
        <EnumDescription("Fertigungstoleranzen / V5 KONSTRUKTION")> FertigungstoleranzenV5KONSTRUKTION = 602
        <EnumDescription("Fertigungstoleranzen / V5 MONTAGE-AGW")> FertigungstoleranzenV5MONTAGEAGW = 603
        <EnumDescription("Fertigungstoleranzen / V5 MONTAGE-SERVICE")> FertigungstoleranzenV5MONTAGESERVICE = 604
        <EnumDescription("Fertigungstoleranzen / V5 MONTAGE-STATISCH")> FertigungstoleranzenV5MONTAGESTATISCH = 605
        <EnumDescription("Fertigungstoleranzen / V5 QS")> FertigungstoleranzenV5QS = 606
        <EnumDescription("Fertigungstoleranzen / V5 EINKAUF")> FertigungstoleranzenV5EINKAUF = 607
        <EnumDescription("Fertigungstoleranzen / V5 VERSAND")> FertigungstoleranzenV5VERSAND = 608
        <EnumDescription("Fertigungstoleranzen / V5 VERTRIEB")> FertigungstoleranzenV5VERTRIEB = 609
        <EnumDescription("Fertigungstoleranzen / V5 AV / DISPOSITION")> FertigungstoleranzenV5AVDISPOSITION = 610
        <EnumDescription("Fertigungstoleranzen / V5 WARENEINGANG")> FertigungstoleranzenV5WARENEINGANG = 611
        <EnumDescription("Fertigungstoleranzen / V5 SERVICE-KAUFMÄNNISCH")> FertigungstoleranzenV5SERVICEKAUFMÄNNISCH = 612
        <EnumDescription("Fertigungstoleranzen / V5 FERTIGUNG-Command")> FertigungstoleranzenV5FERTIGUNGCommand = 613
        <EnumDescription("Fertigungstoleranzen / V5 BRÜNIEREREI")> FertigungstoleranzenV5BRÜNIEREREI = 614
        <EnumDescription("Fertigungstoleranzen / V5 LAGER")> FertigungstoleranzenV5LAGER = 615
        <EnumDescription("Fertigungstoleranzen / V5 Kunde")> FertigungstoleranzenV5Kunde = 616
        <EnumDescription("Fertigungstoleranzen / V5 IN ARBEIT")> FertigungstoleranzenV5INARBEIT = 617

        <EnumDescription("Fertigungstoleranzen / VX3 ")> FertigungstoleranzenVX3 = 700
        <EnumDescription("Fertigungstoleranzen / VX3 FERTIGUNG")> FertigungstoleranzenVX3FERTIGUNG = 701
        <EnumDescription("Fertigungstoleranzen / VX3 KONSTRUKTION")> FertigungstoleranzenVX3KONSTRUKTION = 702
        <EnumDescription("Fertigungstoleranzen / VX3 MONTAGE-AGW")> FertigungstoleranzenVX3MONTAGEAGW = 703
        <EnumDescription("Fertigungstoleranzen / VX3 MONTAGE-SERVICE")> FertigungstoleranzenVX3MONTAGESERVICE = 704
        <EnumDescription("Fertigungstoleranzen / VX3 MONTAGE-STATISCH")> FertigungstoleranzenVX3MONTAGESTATISCH = 705
        <EnumDescription("Fertigungstoleranzen / VX3 QS")> FertigungstoleranzenVX3QS = 706
        <EnumDescription("Fertigungstoleranzen / VX3 EINKAUF")> FertigungstoleranzenVX3EINKAUF = 707
        <EnumDescription("Fertigungstoleranzen / VX3 VERSAND")> FertigungstoleranzenVX3VERSAND = 708
        <EnumDescription("Fertigungstoleranzen / VX3 VERTRIEB")> FertigungstoleranzenVX3VERTRIEB = 709
        <EnumDescription("Fertigungstoleranzen / VX3 AV / DISPOSITION")> FertigungstoleranzenVX3AVDISPOSITION = 710
        <EnumDescription("Fertigungstoleranzen / VX3 WARENEINGANG")> FertigungstoleranzenVX3WARENEINGANG = 711
        <EnumDescription("Fertigungstoleranzen / VX3 SERVICE-KAUFMÄNNISCH")> FertigungstoleranzenVX3SERVICEKAUFMÄNNISCH = 712
        <EnumDescription("Fertigungstoleranzen / VX3 FERTIGUNG-Command")> FertigungstoleranzenVX3FERTIGUNGCommand = 713
        <EnumDescription("Fertigungstoleranzen / VX3 BRÜNIEREREI")> FertigungstoleranzenVX3BRÜNIEREREI = 714
        <EnumDescription("Fertigungstoleranzen / VX3 LAGER")> FertigungstoleranzenVX3LAGER = 715
        <EnumDescription("Fertigungstoleranzen / VX3 Kunde")> FertigungstoleranzenVX3Kunde = 716
        <EnumDescription("Fertigungstoleranzen / VX3 IN ARBEIT")> FertigungstoleranzenVX3INARBEIT = 717

        <EnumDescription("Materialfehler ")> Materialfehler = 800
        <EnumDescription("Materialfehler FERTIGUNG")> MaterialfehlerFERTIGUNG = 801
        <EnumDescription("Materialfehler KONSTRUKTION")> MaterialfehlerKONSTRUKTION = 802
        <EnumDescription("Materialfehler MONTAGE-AGW")> MaterialfehlerMONTAGEAGW = 803
        <EnumDescription("Materialfehler MONTAGE-SERVICE")> MaterialfehlerMONTAGESERVICE = 804
        <EnumDescription("Materialfehler MONTAGE-STATISCH")> MaterialfehlerMONTAGESTATISCH = 805
        <EnumDescription("Materialfehler QS")> MaterialfehlerQS = 806
        <EnumDescription("Materialfehler EINKAUF")> MaterialfehlerEINKAUF = 807
        <EnumDescription("Materialfehler VERSAND")> MaterialfehlerVERSAND = 808
        <EnumDescription("Materialfehler VERTRIEB")> MaterialfehlerVERTRIEB = 809
        <EnumDescription("Materialfehler AV / DISPOSITION")> MaterialfehlerAVDISPOSITION = 810
        <EnumDescription("Materialfehler WARENEINGANG")> MaterialfehlerWARENEINGANG = 811
        <EnumDescription("Materialfehler SERVICE-KAUFMÄNNISCH")> MaterialfehlerSERVICEKAUFMÄNNISCH = 812
        <EnumDescription("Materialfehler FERTIGUNG-Command")> MaterialfehlerFERTIGUNGCommand = 813
        <EnumDescription("Materialfehler BRÜNIEREREI")> MaterialfehlerBRÜNIEREREI = 814
        <EnumDescription("Materialfehler LAGER")> MaterialfehlerLAGER = 815
        <EnumDescription("Materialfehler Kunde")> MaterialfehlerKunde = 816
        <EnumDescription("Materialfehler IN ARBEIT")> MaterialfehlerINARBEIT = 817

        <EnumDescription("Konstruktion bereits geändert ")> KonstruktionBereitsGeändert = 900
        <EnumDescription("Konstruktion bereits geändert FERTIGUNG")> KonstruktionBereitsGeändertFERTIGUNG = 901
        <EnumDescription("Konstruktion bereits geändert KONSTRUKTION")> KonstruktionBereitsGeändertKONSTRUKTION = 902
        <EnumDescription("Konstruktion bereits geändert MONTAGE-AGW")> KonstruktionBereitsGeändertMONTAGEAGW = 903
        <EnumDescription("Konstruktion bereits geändert MONTAGE-SERVICE")> KonstruktionBereitsGeändertMONTAGESERVICE = 904
        <EnumDescription("Konstruktion bereits geändert MONTAGE-STATISCH")> KonstruktionBereitsGeändertMONTAGESTATISCH = 905
        <EnumDescription("Konstruktion bereits geändert QS")> KonstruktionBereitsGeändertQS = 906
        <EnumDescription("Konstruktion bereits geändert EINKAUF")> KonstruktionBereitsGeändertEINKAUF = 907
        <EnumDescription("Konstruktion bereits geändert VERSAND")> KonstruktionBereitsGeändertVERSAND = 908
        <EnumDescription("Konstruktion bereits geändert VERTRIEB")> KonstruktionBereitsGeändertVERTRIEB = 909
        <EnumDescription("Konstruktion bereits geändert AV / DISPOSITION")> KonstruktionBereitsGeändertAVDISPOSITION = 910
        <EnumDescription("Konstruktion bereits geändert WARENEINGANG")> KonstruktionBereitsGeändertWARENEINGANG = 911
        <EnumDescription("Konstruktion bereits geändert SERVICE-KAUFMÄNNISCH")> KonstruktionBereitsGeändertSERVICEKAUFMÄNNISCH = 912
        <EnumDescription("Konstruktion bereits geändert FERTIGUNG-Command")> KonstruktionBereitsGeändertFERTIGUNGCommand = 913
        <EnumDescription("Konstruktion bereits geändert BRÜNIEREREI")> KonstruktionBereitsGeändertBRÜNIEREREI = 914
        <EnumDescription("Konstruktion bereits geändert LAGER")> KonstruktionBereitsGeändertLAGER = 915
        <EnumDescription("Konstruktion bereits geändert Kunde")> KonstruktionBereitsGeändertKunde = 916
        <EnumDescription("Konstruktion bereits geändert IN ARBEIT")> KonstruktionBereitsGeändertINARBEIT = 917

        <EnumDescription("LB-Kupplung ")> LBKupplung = 1000
        <EnumDescription("LB-Kupplung FERTIGUNG")> LBKupplungFERTIGUNG = 1001
        <EnumDescription("LB-Kupplung KONSTRUKTION")> LBKupplungKONSTRUKTION = 1002
        <EnumDescription("LB-Kupplung MONTAGE-AGW")> LBKupplungMONTAGEAGW = 1003
        <EnumDescription("LB-Kupplung MONTAGE-SERVICE")> LBKupplungMONTAGESERVICE = 1004
        <EnumDescription("LB-Kupplung MONTAGE-STATISCH")> LBKupplungMONTAGESTATISCH = 1005
        <EnumDescription("LB-Kupplung QS")> LBKupplungQS = 1006
        <EnumDescription("LB-Kupplung EINKAUF")> LBKupplungEINKAUF = 1007
        <EnumDescription("LB-Kupplung VERSAND")> LBKupplungVERSAND = 1008
        <EnumDescription("LB-Kupplung VERTRIEB")> LBKupplungVERTRIEB = 1009
        <EnumDescription("LB-Kupplung AV / DISPOSITION")> LBKupplungAVDISPOSITION = 1010
        <EnumDescription("LB-Kupplung WARENEINGANG")> LBKupplungWARENEINGANG = 1011
        <EnumDescription("LB-Kupplung SERVICE-KAUFMÄNNISCH")> LBKupplungSERVICEKAUFMÄNNISCH = 1012
        <EnumDescription("LB-Kupplung FERTIGUNG-Command")> LBKupplungFERTIGUNGCommand = 1013
        <EnumDescription("LB-Kupplung BRÜNIEREREI")> LBKupplungBRÜNIEREREI = 1014
        <EnumDescription("LB-Kupplung LAGER")> LBKupplungLAGER = 1015
        <EnumDescription("LB-Kupplung Kunde")> LBKupplungKunde = 1016
        <EnumDescription("LB-Kupplung IN ARBEIT")> LBKupplungINARBEIT = 1017

        <EnumDescription("Neuer Dichtsatz ")> NeuerDichtsatz = 1100
        <EnumDescription("Neuer Dichtsatz FERTIGUNG")> NeuerDichtsatzFERTIGUNG = 1101
        <EnumDescription("Neuer Dichtsatz KONSTRUKTION")> NeuerDichtsatzKONSTRUKTION = 1102
        <EnumDescription("Neuer Dichtsatz MONTAGE-AGW")> NeuerDichtsatzMONTAGEAGW = 1103
        <EnumDescription("Neuer Dichtsatz MONTAGE-SERVICE")> NeuerDichtsatzMONTAGESERVICE = 1104
        <EnumDescription("Neuer Dichtsatz MONTAGE-STATISCH")> NeuerDichtsatzMONTAGESTATISCH = 1105
        <EnumDescription("Neuer Dichtsatz QS")> NeuerDichtsatzQS = 1106
        <EnumDescription("Neuer Dichtsatz EINKAUF")> NeuerDichtsatzEINKAUF = 1107
        <EnumDescription("Neuer Dichtsatz VERSAND")> NeuerDichtsatzVERSAND = 1108
        <EnumDescription("Neuer Dichtsatz VERTRIEB")> NeuerDichtsatzVERTRIEB = 1109
        <EnumDescription("Neuer Dichtsatz AV / DISPOSITION")> NeuerDichtsatzAVDISPOSITION = 1110
        <EnumDescription("Neuer Dichtsatz WARENEINGANG")> NeuerDichtsatzWARENEINGANG = 1111
        <EnumDescription("Neuer Dichtsatz SERVICE-KAUFMÄNNISCH")> NeuerDichtsatzSERVICEKAUFMÄNNISCH = 1112
        <EnumDescription("Neuer Dichtsatz FERTIGUNG-Command")> NeuerDichtsatzFERTIGUNGCommand = 1113
        <EnumDescription("Neuer Dichtsatz BRÜNIEREREI")> NeuerDichtsatzBRÜNIEREREI = 1114
        <EnumDescription("Neuer Dichtsatz LAGER")> NeuerDichtsatzLAGER = 1115
        <EnumDescription("Neuer Dichtsatz Kunde")> NeuerDichtsatzKunde = 1116
        <EnumDescription("Neuer Dichtsatz IN ARBEIT")> NeuerDichtsatzINARBEIT = 1117

        ''' <summary>
        ''' The VX3PROBLEME and VX4PROBLEME blocks (1200 and 1300) are separate from the
        ''' Fertigungstoleranzen VX3 and VX4 variants at 700 and 500. A code's category comes from
        ''' its number, not from a shared token in the name.
        ''' </summary>
        <EnumDescription("VX3-PROBLEME ")> VX3PROBLEME = 1200
        <EnumDescription("VX3-PROBLEME FERTIGUNG")> VX3PROBLEMEFERTIGUNG = 1201
        <EnumDescription("VX3-PROBLEME KONSTRUKTION")> VX3PROBLEMEKONSTRUKTION = 1202
        <EnumDescription("VX3-PROBLEME MONTAGE-AGW")> VX3PROBLEMEMONTAGEAGW = 1203
        <EnumDescription("VX3-PROBLEME MONTAGE-SERVICE")> VX3PROBLEMEMONTAGESERVICE = 1204
        <EnumDescription("VX3-PROBLEME MONTAGE-STATISCH")> VX3PROBLEMEMONTAGESTATISCH = 1205
        <EnumDescription("VX3-PROBLEME QS")> VX3PROBLEMEQS = 1206
        <EnumDescription("VX3-PROBLEME EINKAUF")> VX3PROBLEMEEINKAUF = 1207
        <EnumDescription("VX3-PROBLEME VERSAND")> VX3PROBLEMEVERSAND = 1208
        <EnumDescription("VX3-PROBLEME VERTRIEB")> VX3PROBLEMEVERTRIEB = 1209
        <EnumDescription("VX3-PROBLEME AV / DISPOSITION")> VX3PROBLEMEAVDISPOSITION = 1210
        <EnumDescription("VX3-PROBLEME WARENEINGANG")> VX3PROBLEMEWARENEINGANG = 1211
        <EnumDescription("VX3-PROBLEME SERVICE-KAUFMÄNNISCH")> VX3PROBLEMESERVICEKAUFMÄNNISCH = 1212
        <EnumDescription("VX3-PROBLEME FERTIGUNG-Command")> VX3PROBLEMEFERTIGUNGCommand = 1213
        <EnumDescription("VX3-PROBLEME BRÜNIEREREI")> VX3PROBLEMEBRÜNIEREREI = 1214
        <EnumDescription("VX3-PROBLEME LAGER")> VX3PROBLEMELAGER = 1215
        <EnumDescription("VX3-PROBLEME Kunde")> VX3PROBLEMEKunde = 1216
        <EnumDescription("VX3-PROBLEME IN ARBEIT")> VX3PROBLEMEINARBEIT = 1217

        <EnumDescription("VX4-PROBLEME ")> VX4PROBLEME = 1300
        <EnumDescription("VX4-PROBLEME FERTIGUNG")> VX4PROBLEMEFERTIGUNG = 1301
        <EnumDescription("VX4-PROBLEME KONSTRUKTION")> VX4PROBLEMEKONSTRUKTION = 1302
        <EnumDescription("VX4-PROBLEME MONTAGE-AGW")> VX4PROBLEMEMONTAGEAGW = 1303
        <EnumDescription("VX4-PROBLEME MONTAGE-SERVICE")> VX4PROBLEMEMONTAGESERVICE = 1304
        <EnumDescription("VX4-PROBLEME MONTAGE-STATISCH")> VX4PROBLEMEMONTAGESTATISCH = 1305
        <EnumDescription("VX4-PROBLEME QS")> VX4PROBLEMEQS = 1306
        <EnumDescription("VX4-PROBLEME EINKAUF")> VX4PROBLEMEEINKAUF = 1307
        <EnumDescription("VX4-PROBLEME VERSAND")> VX4PROBLEMEVERSAND = 1308
        <EnumDescription("VX4-PROBLEME VERTRIEB")> VX4PROBLEMEVERTRIEB = 1309
        <EnumDescription("VX4-PROBLEME AV / DISPOSITION")> VX4PROBLEMEAVDISPOSITION = 1310
        <EnumDescription("VX4-PROBLEME WARENEINGANG")> VX4PROBLEMEWARENEINGANG = 1311
        <EnumDescription("VX4-PROBLEME SERVICE-KAUFMÄNNISCH")> VX4PROBLEMESERVICEKAUFMÄNNISCH = 1312
        <EnumDescription("VX4-PROBLEME FERTIGUNG-Command")> VX4PROBLEMEFERTIGUNGCommand = 1313
        <EnumDescription("VX4-PROBLEME BRÜNIEREREI")> VX4PROBLEMEBRÜNIEREREI = 1314
        <EnumDescription("VX4-PROBLEME LAGER")> VX4PROBLEMELAGER = 1315
        <EnumDescription("VX4-PROBLEME Kunde")> VX4PROBLEMEKunde = 1316
        <EnumDescription("VX4-PROBLEME IN ARBEIT")> VX4PROBLEMEINARBEIT = 1317

        <EnumDescription("KONSTRUKTIONSFEHLER ")> KONSTRUKTIONSFEHLER = 1400
        <EnumDescription("KONSTRUKTIONSFEHLER FERTIGUNG")> KONSTRUKTIONSFEHLERFERTIGUNG = 1401
        <EnumDescription("KONSTRUKTIONSFEHLER KONSTRUKTION")> KONSTRUKTIONSFEHLERKONSTRUKTION = 1402
        <EnumDescription("KONSTRUKTIONSFEHLER MONTAGE-AGW")> KONSTRUKTIONSFEHLERMONTAGEAGW = 1403
        <EnumDescription("KONSTRUKTIONSFEHLER MONTAGE-SERVICE")> KONSTRUKTIONSFEHLERMONTAGESERVICE = 1404
        <EnumDescription("KONSTRUKTIONSFEHLER MONTAGE-STATISCH")> KONSTRUKTIONSFEHLERMONTAGESTATISCH = 1405
        ''' <summary>
        ''' Worked example: 1406 \ 100 = 14, so the base is 1400, KONSTRUKTIONSFEHLER. 1406 Mod 100
        ''' = 6, the QS suffix, the same offset that gives FalschesBauteilQS = 106 and HärtefehlerQS
        ''' = 406.
        ''' </summary>
        <EnumDescription("KONSTRUKTIONSFEHLER QS")> KONSTRUKTIONSFEHLERQS = 1406
        <EnumDescription("KONSTRUKTIONSFEHLER EINKAUF")> KONSTRUKTIONSFEHLEREINKAUF = 1407
        <EnumDescription("KONSTRUKTIONSFEHLER VERSAND")> KONSTRUKTIONSFEHLERVERSAND = 1408
        <EnumDescription("KONSTRUKTIONSFEHLER VERTRIEB")> KONSTRUKTIONSFEHLERVERTRIEB = 1409
        <EnumDescription("KONSTRUKTIONSFEHLER AV / DISPOSITION")> KONSTRUKTIONSFEHLERAVDISPOSITION = 1410
        <EnumDescription("KONSTRUKTIONSFEHLER WARENEINGANG")> KONSTRUKTIONSFEHLERWARENEINGANG = 1411
        <EnumDescription("KONSTRUKTIONSFEHLER SERVICE-KAUFMÄNNISCH")> KONSTRUKTIONSFEHLERSERVICEKAUFMÄNNISCH = 1412
        <EnumDescription("KONSTRUKTIONSFEHLER FERTIGUNG-Command")> KONSTRUKTIONSFEHLERFERTIGUNGCommand = 1413
        <EnumDescription("KONSTRUKTIONSFEHLER BRÜNIEREREI")> KONSTRUKTIONSFEHLERBRÜNIEREREI = 1414
        <EnumDescription("KONSTRUKTIONSFEHLER LAGER")> KONSTRUKTIONSFEHLERLAGER = 1415
        <EnumDescription("KONSTRUKTIONSFEHLER Kunde")> KONSTRUKTIONSFEHLERKunde = 1416
        <EnumDescription("KONSTRUKTIONSFEHLER IN ARBEIT")> KONSTRUKTIONSFEHLERINARBEIT = 1417

        <EnumDescription("Kommunikation ")> Kommunikation = 1500
        <EnumDescription("Kommunikation FERTIGUNG")> KommunikationFERTIGUNG = 1501
        <EnumDescription("Kommunikation KONSTRUKTION")> KommunikationKONSTRUKTION = 1502
        <EnumDescription("Kommunikation MONTAGE-AGW")> KommunikationMONTAGEAGW = 1503
        <EnumDescription("Kommunikation MONTAGE-SERVICE")> KommunikationMONTAGESERVICE = 1504
        <EnumDescription("Kommunikation MONTAGE-STATISCH")> KommunikationMONTAGESTATISCH = 1505
        <EnumDescription("Kommunikation QS")> KommunikationQS = 1506
        <EnumDescription("Kommunikation EINKAUF")> KommunikationEINKAUF = 1507
        <EnumDescription("Kommunikation VERSAND")> KommunikationVERSAND = 1508
        <EnumDescription("Kommunikation VERTRIEB")> KommunikationVERTRIEB = 1509
        <EnumDescription("Kommunikation AV / DISPOSITION")> KommunikationAVDISPOSITION = 1510
        <EnumDescription("Kommunikation WARENEINGANG")> KommunikationWARENEINGANG = 1511
        <EnumDescription("Kommunikation SERVICE-KAUFMÄNNISCH")> KommunikationSERVICEKAUFMÄNNISCH = 1512
        <EnumDescription("Kommunikation FERTIGUNG-Command")> KommunikationFERTIGUNGCommand = 1513
        <EnumDescription("Kommunikation BRÜNIEREREI")> KommunikationBRÜNIEREREI = 1514
        <EnumDescription("Kommunikation LAGER")> KommunikationLAGER = 1515
        <EnumDescription("Kommunikation Kunde")> KommunikationKunde = 1516
        <EnumDescription("Kommunikation IN ARBEIT")> KommunikationINARBEIT = 1517

        ''' <summary>
        ''' MF is a block base like the others, at 1600 with suffixes 1601 to 1617. Its description
        ''' is the name plus a trailing space.
        ''' </summary>
        <EnumDescription("MF ")> MF = 1600
        <EnumDescription("MF FERTIGUNG")> MFFERTIGUNG = 1601
        <EnumDescription("MF KONSTRUKTION")> MFKONSTRUKTION = 1602
        <EnumDescription("MF MONTAGE-AGW")> MFMONTAGEAGW = 1603
        <EnumDescription("MF MONTAGE-SERVICE")> MFMONTAGESERVICE = 1604
        <EnumDescription("MF MONTAGE-STATISCH")> MFMONTAGESTATISCH = 1605
        <EnumDescription("MF QS")> MFQS = 1606
        <EnumDescription("MF EINKAUF")> MFEINKAUF = 1607
        <EnumDescription("MF VERSAND")> MFVERSAND = 1608
        <EnumDescription("MF VERTRIEB")> MFVERTRIEB = 1609
        <EnumDescription("MF AV / DISPOSITION")> MFAVDISPOSITION = 1610
        <EnumDescription("MF WARENEINGANG")> MFWARENEINGANG = 1611
        <EnumDescription("MF SERVICE-KAUFMÄNNISCH")> MFSERVICEKAUFMÄNNISCH = 1612
        <EnumDescription("MF FERTIGUNG-Command")> MFFERTIGUNGCommand = 1613
        <EnumDescription("MF BRÜNIEREREI")> MFBRÜNIEREREI = 1614
        <EnumDescription("MF LAGER")> MFLAGER = 1615
        <EnumDescription("MF Kunde")> MFKunde = 1616
        <EnumDescription("MF IN ARBEIT")> MFINARBEIT = 1617

        <EnumDescription("Qualitätssicherung ")> Qualitätssicherung = 1700
        <EnumDescription("Qualitätssicherung FERTIGUNG")> QualitätssicherungFERTIGUNG = 1701
        <EnumDescription("Qualitätssicherung KONSTRUKTION")> QualitätssicherungKONSTRUKTION = 1702
        <EnumDescription("Qualitätssicherung MONTAGE-AGW")> QualitätssicherungMONTAGEAGW = 1703
        <EnumDescription("Qualitätssicherung MONTAGE-SERVICE")> QualitätssicherungMONTAGESERVICE = 1704
        <EnumDescription("Qualitätssicherung MONTAGE-STATISCH")> QualitätssicherungMONTAGESTATISCH = 1705
        <EnumDescription("Qualitätssicherung QS")> QualitätssicherungQS = 1706
        <EnumDescription("Qualitätssicherung EINKAUF")> QualitätssicherungEINKAUF = 1707
        <EnumDescription("Qualitätssicherung VERSAND")> QualitätssicherungVERSAND = 1708
        <EnumDescription("Qualitätssicherung VERTRIEB")> QualitätssicherungVERTRIEB = 1709
        <EnumDescription("Qualitätssicherung AV / DISPOSITION")> QualitätssicherungAVDISPOSITION = 1710
        <EnumDescription("Qualitätssicherung WARENEINGANG")> QualitätssicherungWARENEINGANG = 1711
        <EnumDescription("Qualitätssicherung SERVICE-KAUFMÄNNISCH")> QualitätssicherungSERVICEKAUFMÄNNISCH = 1712
        <EnumDescription("Qualitätssicherung FERTIGUNG-Command")> QualitätssicherungFERTIGUNGCommand = 1713
        <EnumDescription("Qualitätssicherung BRÜNIEREREI")> QualitätssicherungBRÜNIEREREI = 1714
        <EnumDescription("Qualitätssicherung LAGER")> QualitätssicherungLAGER = 1715
        <EnumDescription("Qualitätssicherung Kunde")> QualitätssicherungKunde = 1716
        <EnumDescription("Qualitätssicherung IN ARBEIT")> QualitätssicherungINARBEIT = 1717

        <EnumDescription("Falsch beschriftet ")> FalschBeschriftet = 1800
        <EnumDescription("Falsch beschriftet FERTIGUNG")> FalschBeschriftetFERTIGUNG = 1801
        <EnumDescription("Falsch beschriftet KONSTRUKTION")> FalschBeschriftetKONSTRUKTION = 1802
        <EnumDescription("Falsch beschriftet MONTAGE-AGW")> FalschBeschriftetMONTAGEAGW = 1803
        <EnumDescription("Falsch beschriftet MONTAGE-SERVICE")> FalschBeschriftetMONTAGESERVICE = 1804
        <EnumDescription("Falsch beschriftet MONTAGE-STATISCH")> FalschBeschriftetMONTAGESTATISCH = 1805
        <EnumDescription("Falsch beschriftet QS")> FalschBeschriftetQS = 1806
        <EnumDescription("Falsch beschriftet EINKAUF")> FalschBeschriftetEINKAUF = 1807
        <EnumDescription("Falsch beschriftet VERSAND")> FalschBeschriftetVERSAND = 1808
        <EnumDescription("Falsch beschriftet VERTRIEB")> FalschBeschriftetVERTRIEB = 1809
        <EnumDescription("Falsch beschriftet AV / DISPOSITION")> FalschBeschriftetAVDISPOSITION = 1810
        <EnumDescription("Falsch beschriftet WARENEINGANG")> FalschBeschriftetWARENEINGANG = 1811
        <EnumDescription("Falsch beschriftet SERVICE-KAUFMÄNNISCH")> FalschBeschriftetSERVICEKAUFMÄNNISCH = 1812
        <EnumDescription("Falsch beschriftet FERTIGUNG-Command")> FalschBeschriftetFERTIGUNGCommand = 1813
        <EnumDescription("Falsch beschriftet BRÜNIEREREI")> FalschBeschriftetBRÜNIEREREI = 1814
        <EnumDescription("Falsch beschriftet LAGER")> FalschBeschriftetLAGER = 1815
        <EnumDescription("Falsch beschriftet Kunde")> FalschBeschriftetKunde = 1816
        <EnumDescription("Falsch beschriftet IN ARBEIT")> FalschBeschriftetINARBEIT = 1817

        <EnumDescription("Fehler in der Angebotserstellung ")> FehlerInDerAngebotserstellung = 1900
        <EnumDescription("Fehler in der Angebotserstellung FERTIGUNG")> FehlerInDerAngebotserstellungFERTIGUNG = 1901
        <EnumDescription("Fehler in der Angebotserstellung KONSTRUKTION")> FehlerInDerAngebotserstellungKONSTRUKTION = 1902
        <EnumDescription("Fehler in der Angebotserstellung MONTAGE-AGW")> FehlerInDerAngebotserstellungMONTAGEAGW = 1903
        <EnumDescription("Fehler in der Angebotserstellung MONTAGE-SERVICE")> FehlerInDerAngebotserstellungMONTAGESERVICE = 1904
        <EnumDescription("Fehler in der Angebotserstellung MONTAGE-STATISCH")> FehlerInDerAngebotserstellungMONTAGESTATISCH = 1905
        <EnumDescription("Fehler in der Angebotserstellung QS")> FehlerInDerAngebotserstellungQS = 1906
        <EnumDescription("Fehler in der Angebotserstellung EINKAUF")> FehlerInDerAngebotserstellungEINKAUF = 1907
        <EnumDescription("Fehler in der Angebotserstellung VERSAND")> FehlerInDerAngebotserstellungVERSAND = 1908
        <EnumDescription("Fehler in der Angebotserstellung VERTRIEB")> FehlerInDerAngebotserstellungVERTRIEB = 1909
        <EnumDescription("Fehler in der Angebotserstellung AV / DISPOSITION")> FehlerInDerAngebotserstellungAVDISPOSITION = 1910
        <EnumDescription("Fehler in der Angebotserstellung WARENEINGANG")> FehlerInDerAngebotserstellungWARENEINGANG = 1911
        <EnumDescription("Fehler in der Angebotserstellung SERVICE-KAUFMÄNNISCH")> FehlerInDerAngebotserstellungSERVICEKAUFMÄNNISCH = 1912
        <EnumDescription("Fehler in der Angebotserstellung FERTIGUNG-Command")> FehlerInDerAngebotserstellungFERTIGUNGCommand = 1913
        <EnumDescription("Fehler in der Angebotserstellung BRÜNIEREREI")> FehlerInDerAngebotserstellungBRÜNIEREREI = 1914
        <EnumDescription("Fehler in der Angebotserstellung LAGER")> FehlerInDerAngebotserstellungLAGER = 1915
        <EnumDescription("Fehler in der Angebotserstellung Kunde")> FehlerInDerAngebotserstellungKunde = 1916
        <EnumDescription("Fehler in der Angebotserstellung IN ARBEIT")> FehlerInDerAngebotserstellungINARBEIT = 1917

        <EnumDescription("Fehler in der Auftragserstellung ")> FehlerInDerAuftragserstellung = 2000
        <EnumDescription("Fehler in der Auftragserstellung FERTIGUNG")> FehlerInDerAuftragserstellungFERTIGUNG = 2001
        <EnumDescription("Fehler in der Auftragserstellung KONSTRUKTION")> FehlerInDerAuftragserstellungKONSTRUKTION = 2002
        <EnumDescription("Fehler in der Auftragserstellung MONTAGE-AGW")> FehlerInDerAuftragserstellungMONTAGEAGW = 2003
        <EnumDescription("Fehler in der Auftragserstellung MONTAGE-SERVICE")> FehlerInDerAuftragserstellungMONTAGESERVICE = 2004
        <EnumDescription("Fehler in der Auftragserstellung MONTAGE-STATISCH")> FehlerInDerAuftragserstellungMONTAGESTATISCH = 2005
        <EnumDescription("Fehler in der Auftragserstellung QS")> FehlerInDerAuftragserstellungQS = 2006
        <EnumDescription("Fehler in der Auftragserstellung EINKAUF")> FehlerInDerAuftragserstellungEINKAUF = 2007
        <EnumDescription("Fehler in der Auftragserstellung VERSAND")> FehlerInDerAuftragserstellungVERSAND = 2008
        <EnumDescription("Fehler in der Auftragserstellung VERTRIEB")> FehlerInDerAuftragserstellungVERTRIEB = 2009
        <EnumDescription("Fehler in der Auftragserstellung AV / DISPOSITION")> FehlerInDerAuftragserstellungAVDISPOSITION = 2010
        <EnumDescription("Fehler in der Auftragserstellung WARENEINGANG")> FehlerInDerAuftragserstellungWARENEINGANG = 2011
        <EnumDescription("Fehler in der Auftragserstellung SERVICE-KAUFMÄNNISCH")> FehlerInDerAuftragserstellungSERVICEKAUFMÄNNISCH = 2012
        <EnumDescription("Fehler in der Auftragserstellung FERTIGUNG-Command")> FehlerInDerAuftragserstellungFERTIGUNGCommand = 2013
        <EnumDescription("Fehler in der Auftragserstellung BRÜNIEREREI")> FehlerInDerAuftragserstellungBRÜNIEREREI = 2014
        <EnumDescription("Fehler in der Auftragserstellung LAGER")> FehlerInDerAuftragserstellungLAGER = 2015
        <EnumDescription("Fehler in der Auftragserstellung Kunde")> FehlerInDerAuftragserstellungKunde = 2016
        ''' <summary>
        ''' FehlerInDerAuftragserstellungINARBEIT = 2017 is the highest code. Block 20 is the last
        ''' one, so any value above 2017 falls outside the declared members.
        ''' </summary>
        <EnumDescription("Fehler in der Auftragserstellung IN ARBEIT")> FehlerInDerAuftragserstellungINARBEIT = 2017

    End Enum


    ''' <summary>
    ''' SubType repeats MainType member for member, with the same values 0 to 11 and the same
    ''' description texts, including "InBearbeitung" without a space. Casting through Integer moves
    ''' between the two without changing the name: SubType.Freigegeben = 4 becomes
    ''' MainType.Freigegeben. Adding a member to only one of them breaks that one-to-one match.
    ''' </summary>
    Public Enum SubType
        ''' <summary>
        ''' Erfasst = 0 is the default here as well, so an unset SubType field reads as Erfasst.
        ''' </summary>
        <EnumDescription("Erfasst")> Erfasst = 0
        <EnumDescription("Teilkostenvoranschlag")> Teilkostenvoranschlag = 1
        <EnumDescription("Kostenvoranschlag")> Kostenvoranschlag = 2
        <EnumDescription("Teilweise Freigegeben")> TeilweiseFreigegeben = 3
        <EnumDescription("Freigegeben")> Freigegeben = 4
        <EnumDescription("Teilweise Geplant")> TeilweiseGeplant = 5
        <EnumDescription("Geplant")> Geplant = 6
        <EnumDescription("Teilweise In Bearbeitung")> TeilweiseInBearbeitung = 7
        <EnumDescription("InBearbeitung")> InBearbeitung = 8
        <EnumDescription("Teilweise Fertig Gemeldet")> TeilweiseFertigGemeldet = 9
        <EnumDescription("Fertig Gemeldet")> FertigGemeldet = 10
        ''' <summary>
        ''' Abgelehnt = 11 is again the highest value, above FertigGemeldet = 10, just as in
        ''' MainType.
        ''' </summary>
        <EnumDescription("Abgelehnt")> Abgelehnt = 11
    End Enum

End Class
End Namespace
