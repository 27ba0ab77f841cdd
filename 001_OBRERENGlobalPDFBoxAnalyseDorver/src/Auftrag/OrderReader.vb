Option Explicit On

Imports System.IO
Imports OBREREN.[Global].PDFBox.Analyse.Enums
Imports OBREREN.[Global].ToolBox

Namespace Auftrag

    ''' <summary>
    ''' Diese Klasse liest die Bemerkungen aus dem PDF eines Auftragsausdrucks aus.
    ''' </summary>
    Public Class OrderReader

#Region "Fields"

#Region "PDF Objects"

        Private _PDFDocument As Xfinium.Pdf.PdfFixedDocument

#End Region

        ''' <summary>
        ''' These structures hold only constants. ReadBemerkung writes its bounds out as literals
        ''' (184–186, 353.7–355.7, 810, 223), so changing a constant here moves nothing.
        ''' </summary>
        Private _PosP1 As PosP1
        Private _PosP2 As PosP2

        ''' <summary>
        ''' Keys are "Bemerkung" plus a number and sort by length first, then as text, so
        ''' "Bemerkung2" comes before "Bemerkung10".
        ''' </summary>
        Private _Bemerkungen As New SortedList(Of String, String)(New BemerkungKeyComparer())
        Private _tempBemerkung As String = ""
        Private _BemerkungNr As Integer = 1
        Private _bReadBemerkung As Boolean = False
        ''' <summary>
        ''' This is the Y of the first fragment of the current remark line; later fragments within
        ''' ±1 of it join that line.
        ''' </summary>
        Private _BemerkungYPos As Double = 0

#End Region

#Region "Properties"

        ''' <summary>
        ''' Setzen
        ''' </summary>
        ''' <value>Information über den Namen und Pfad zu der PDF Datei</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public WriteOnly Property PDF As FileInfo
            Set(value As FileInfo)
                ' nur wenn neue PDF Datei existiert
                If value.Exists Then
                    '   setze mit übergebener PDF Datei das PDF Bibliotheksobjekt 
                    _PDFDocument = New Xfinium.Pdf.PdfFixedDocument(value.FullName)
                Else
                    _PDFDocument = Nothing
                End If
            End Set
        End Property

        Public ReadOnly Property Bemerkungen() As SortedList(Of String, String)
            Get
                Return Me._Bemerkungen
            End Get
        End Property

#End Region

#Region "Constructor"

#End Region

#Region "Public Function"

        ''' <summary>
        ''' Numbering restarts at 1, so keys begin again at "Bemerkung1".
        ''' </summary>
        Public Sub Clear()
            _Bemerkungen.Clear()
            _tempBemerkung = ""
            _BemerkungNr = 1
            _bReadBemerkung = False
            _PosP1 = Nothing
            _PosP2 = Nothing
        End Sub

        ''' <summary>
        ''' Diese Funktion sucht die Bemerkungen aus dem Auftragsausdruck 
        ''' und schreibt sie nummeriert in die Liste Bemerkungen
        ''' </summary>
        ''' <remarks></remarks>
        Public Function ReadBemerkung() As Boolean
            'Lies Bemerkungen für den aktuellen Schritt
            Dim bRemarks As Boolean = False

            ' Each call starts from an empty list, so any earlier result is lost.
            Me.Clear()

            Dim bFirst As Boolean = True
            Try
                'Unabhängig von erstem und folgendem gleiches Vorgehen
                'allerdings in erster Zeile die Markierung setzen, Sonderbehandlung!!
                For Each Page In _PDFDocument.Pages

                    Dim Extractor As New Xfinium.Pdf.Content.PdfContentExtractor(Page)

                    ' The first page and follow pages are handled alike, except that follow pages
                    ' also drop text above Y 223. Remark state carries over the page break, so a
                    ' remark may continue on the next page.
                    If bFirst Then
                        bFirst = False

                        For Each Fragment In Extractor.ExtractTextFragments()

                            ' The heading's X decides what it means, with one point of tolerance
                            ' around 185 and 354.7.
                            If Fragment.Text.Contains("BEMERKUNGEN") Then
                                'In der ersten Spalte werden die Bemerkungen angezeigt
                                If Fragment.FragmentCorners.Item(0).X() <= 186 AndAlso Fragment.FragmentCorners.Item(0).X() >= 184 Then
                                    BemerkungHinzufügen()

                                ElseIf Fragment.FragmentCorners.Item(0).X() <= 355.7 AndAlso Fragment.FragmentCorners.Item(0).X() >= 353.7 Then
                                    'In der zweiten Spalte werden vor der ersten Bemerkung keine angezeigt
                                    _bReadBemerkung = True

                                End If

                            End If

                            'Sollte keine Bemerkung ausgeben werden, so wird die proforma stückliste durch das "Stk" als Ende der Bemerkung angezeigt
                            If Fragment.Text.Trim.Equals("Stk") Then
                                BemerkungHinzufügen()

                            End If

                            ' Text is taken only while reading is on. The heading and separator
                            ' fragments themselves are excluded, as is text at or left of X 184 or
                            ' at Y 810 and beyond.
                            If _bReadBemerkung _
                                AndAlso Not Fragment.Text.Contains("BEMERKUNGEN") _
                                AndAlso Not Fragment.Text.Contains("Nettowarenwert") _
                                AndAlso Fragment.FragmentCorners.Item(0).X() > 184 _
                                AndAlso Fragment.FragmentCorners.Item(0).Y() < 810 Then

                                ' Fragments within ±1 of the line's Y are joined without a space;
                                ' anything else starts a new line. For example, Y 300.2 and 300.9
                                ' end up on one line, and 312.0 goes on the next.
                                If _tempBemerkung = "" Then
                                    _BemerkungYPos = Fragment.FragmentCorners.Item(0).Y
                                    _tempBemerkung &= Fragment.Text
                                ElseIf Fragment.FragmentCorners.Item(0).Y >= (_BemerkungYPos - 1) AndAlso Fragment.FragmentCorners.Item(0).Y <= (_BemerkungYPos + 1) Then
                                    _tempBemerkung &= Fragment.Text
                                Else
                                    _BemerkungYPos = Fragment.FragmentCorners.Item(0).Y
                                    _tempBemerkung &= vbNewLine & Fragment.Text
                                End If

                            End If

                            'Durch das Trenner-Feld die Bemerkungen erkennen
                            If Fragment.Text.Contains("Nettowarenwert") Then
                                ' Returns at once, so pages after the separator are not read.
                                BemerkungHinzufügen()
                                bRemarks = True
                                Return bRemarks

                            End If

                        Next

                    Else
                        For Each Fragment In Extractor.ExtractTextFragments()
                            If Fragment.Text.Contains("BEMERKUNGEN") Then
                                'In der ersten Spalte werden die Bemerkungen angezeigt
                                If Fragment.FragmentCorners.Item(0).X() <= 186 AndAlso Fragment.FragmentCorners.Item(0).X() >= 184 Then
                                    BemerkungHinzufügen()

                                ElseIf Fragment.FragmentCorners.Item(0).X() <= 355.7 AndAlso Fragment.FragmentCorners.Item(0).X() >= 353.7 Then
                                    'In der zweiten Spalte werden vor der ersten Bemerkung keine angezeigt
                                    _bReadBemerkung = True

                                End If
                            End If

                            'Sollte keine Bemerkung ausgeben werden, so wird die proforma stückliste durch das "Stk" als Ende der Bemerkung angezeigt
                            If Fragment.Text.Trim.Equals("Stk") Then
                                BemerkungHinzufügen()

                            End If

                            If _bReadBemerkung _
                                AndAlso Not Fragment.Text.Contains("BEMERKUNGEN") _
                                AndAlso Not Fragment.Text.Contains("Nettowarenwert") _
                                AndAlso Fragment.FragmentCorners.Item(0).X() > 184 _
                                AndAlso Fragment.FragmentCorners.Item(0).Y() < 810 _
                                AndAlso Fragment.FragmentCorners.Item(0).Y() >= 223 Then

                                If _tempBemerkung = "" Then
                                    _BemerkungYPos = Fragment.FragmentCorners.Item(0).Y
                                    _tempBemerkung &= Fragment.Text
                                ElseIf Fragment.FragmentCorners.Item(0).Y >= (_BemerkungYPos - 1) AndAlso Fragment.FragmentCorners.Item(0).Y <= (_BemerkungYPos + 1) Then
                                    _tempBemerkung &= Fragment.Text
                                Else
                                    _BemerkungYPos = Fragment.FragmentCorners.Item(0).Y
                                    _tempBemerkung &= vbNewLine & Fragment.Text
                                End If

                            End If

                            'Durch das Trenner-Feld die Bemerkungen erkennen
                            If Fragment.Text.Contains("Nettowarenwert") Then
                                BemerkungHinzufügen()
                                bRemarks = True
                                Return bRemarks

                            End If

                        Next
                    End If

                Next
            Catch ex As Exception
                ' Any failure, including a document never loaded through PDF, is rethrown with
                ' class and method name. Remarks stored before the failure stay in the list.
                Throw New ToolBox.ErrorHandling.ErrorArgsException( _
                    Me.GetType.Name, _
                    System.Reflection.MethodBase.GetCurrentMethod.Name, _
                    ex, _
                    "Fehler beim Lesen der Bemerkung.")
            End Try

            ' Reached only when no "Nettowarenwert" fragment appears. The result is True anyway,
            ' and text not yet closed by a heading or "Stk" is not added.
            bRemarks = True

            Return bRemarks
        End Function

#End Region

#Region "Private Function"

        ''' <summary>
        ''' An empty buffer does nothing: no number is used and the reading flag is unchanged.
        ''' Otherwise the remark is stored and reading stays off until the next second-column
        ''' heading. Keys stay unique because the number only grows until Clear.
        ''' </summary>
        Private Sub BemerkungHinzufügen()
            'Trenner-Feld erkannt: Ende der Bemerkungen
            If _tempBemerkung <> "" Then
                _Bemerkungen.Add("Bemerkung" & _BemerkungNr.ToString, _tempBemerkung)
                _tempBemerkung = ""
                _bReadBemerkung = False
                _BemerkungNr += 1
            End If

        End Sub

        ''' <summary>
        ''' Orders keys by length first, then ordinally, so numbered keys keep numeric order.
        ''' </summary>
        Private Class BemerkungKeyComparer
            Implements IComparer(Of String)

            Public Function Compare(x As String, y As String) As Integer Implements IComparer(Of String).Compare
                If x.Length <> y.Length Then Return x.Length.CompareTo(y.Length)
                Return String.CompareOrdinal(x, y)
            End Function
        End Class

#End Region

#Region "Sub Struct"

        ''' <summary>
        ''' Enthält die Struktur unter anderem die X Koordinate für die Leseposition
        ''' </summary>
        ''' <structure>
        ''' PosP1
        ''' </structure>
        Private Structure PosP1
            ''' <summary>
            ''' Beginn der X-Koordinate
            ''' </summary>
            Public Const xMin As Double = 185

            ''' <summary>
            ''' X-Koordinate der zweiten Spalte
            ''' </summary>
            Public Const xBem2 As Double = 354.7

            ''' <summary>
            ''' Ende der Y-Koordinate
            ''' </summary>
            Public Const yMax As Double = 810

        End Structure

        ''' <summary>
        ''' Enthält die Struktur unter anderem die X Koordinate für die Leseposition
        ''' </summary>
        ''' <structure>
        ''' PosP2
        ''' </structure>
        Private Structure PosP2
            ''' <summary>
            ''' Beginn der X-Koordinate
            ''' </summary>
            Public Const xMin As Double = 185
            ''' <summary>
            ''' X-Koordinate der zweiten Spalte
            ''' </summary>
            Public Const xBem2 As Double = 354.7

            ''' <summary>
            ''' Beginn der Y-Koordinate
            ''' </summary>
            ''' <remarks>
            ''' yMin wird dynamisch ermittelt. Dieser Wert ist dabei als Höchstgrenze zu sehen
            ''' </remarks>
            Public Const yMinTop As Integer = 224

            ''' <summary>
            ''' Ende der Y-Koordinate
            ''' </summary>
            Public Const yMax As Integer = 810

        End Structure

#End Region

    End Class

End Namespace
