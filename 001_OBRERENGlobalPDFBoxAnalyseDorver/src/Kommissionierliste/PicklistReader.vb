' Reads a pick-list PDF and turns it into position rows of material number, running number,
' quantity and serial numbers. GetPositionsOnPicklist works in two passes. First it sorts each
' page's text fragments into typed element rows by their X column, below the column heading row.
' Then it walks those elements in order and closes a position whenever a new material number or a
' second quantity arrives. The PDF property must be set to an existing file before that call. The
' remark text is a separate string, built from fragments inside a coordinate box and emptied by
' clear.
Option Explicit On
Imports System.IO
Imports OBREREN.[Global].ToolBox

Namespace Kommissionierliste

    Public Class PicklistReader

#Region "Fields"

#Region "Events"

        Public Event ErrorOccurred(ByVal ErrorArgs As ToolBox.ErrorHandling.ErrorArgs)

#End Region

#Region "PDF Objects"

        Private _PDFDocument As Xfinium.Pdf.PdfFixedDocument

#End Region

#Region "New Datasets"

        ''' <summary>
        ''' The property hands out this same table instance; GetPositionsOnPicklist empties and
        ''' refills its rows on each call.
        ''' </summary>
        Private _tblPositions As New dsPicklistReader.PositionsDataTable

#End Region

        ''' <summary>
        ''' Box limits used by CreateBemerkung; the three instance fields stay 0 unless assigned,
        ''' and only the X maximum is a fixed constant.
        ''' </summary>
        Private _BemerkungPos As strucBemerkung
        Private _strBemerkung As String

#End Region

#Region "Properties"

        ''' <summary>
        ''' If the file does not exist, any document loaded before is dropped.
        ''' </summary>
        Public WriteOnly Property PDF As System.IO.FileInfo
            Set(value As System.IO.FileInfo)
                ' Reading Exists on a Nothing value throws, so the setter needs a FileInfo object
                ' even when the file is missing.
                If value.Exists Then
                    '   setze mit übergebener PDF Datei das PDF Bibliotheksobjekt 
                    _PDFDocument = New Xfinium.Pdf.PdfFixedDocument(value.FullName)
                Else
                    _PDFDocument = Nothing
                End If
            End Set
        End Property

        Public ReadOnly Property tblPositions() As dsPicklistReader.PositionsDataTable
            Get
                Return _tblPositions
            End Get
        End Property

        ''' <summary>
        ''' Stays Nothing until clear sets it to an empty string or CreateBemerkung appends text.
        ''' </summary>
        Public ReadOnly Property Bemerkung As String
            Get
                Return _strBemerkung
            End Get
        End Property

#End Region

#Region "Constructor"

#End Region

#Region "Public Function"

        ''' <summary>
        ''' Leert die Bemerkung für den aktuellen Schritt
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub clear()

            ' Only the remark text is reset; the positions table keeps its rows until the next
            ' GetPositionsOnPicklist.
            Me._strBemerkung = ""
        End Sub

        ''' <summary>
        ''' Fills tblPositions from every page and returns True; with no document loaded, reading
        ''' Pages throws. Any failure, including a quantity that is not numeric, propagates as an
        ''' exception.
        ''' </summary>
        Public Function GetPositionsOnPicklist() As Boolean

            ' Clearing first keeps rows from an earlier call from mixing with the new result.
            tblPositions.Rows.Clear()

            ' Collects elements from all pages in page order, then fragment order; the second pass
            ' depends on this order to group elements into positions.
            Dim dtPicklistElements As New dsPicklistReader.PageElementsDataTable

            For Each Page As Xfinium.Pdf.PdfPage In Me._PDFDocument.Pages

                Dim lstPageObjects As New List(Of dsPicklistReader.PageElementsRow)
                Dim objextractor As New Xfinium.Pdf.Content.PdfContentExtractor(Page)
                ' These buffers are declared per page, so a number or text split across a page
                ' break is not carried to the next page.
                Dim strMNRFragment As String = "", strKTXTFragment As String = "", strLFNR As String = ""
                Dim coll As Xfinium.Pdf.Content.PdfTextFragmentCollection = objextractor.ExtractTextFragments
                ' This is the Y of the column heading row. A page that carries none of these
                ' headings is skipped.
                Dim fragHeading As Xfinium.Pdf.Content.PdfTextFragment = coll.Where(Function(y As Xfinium.Pdf.Content.PdfTextFragment) y.Text.Equals("Ressource") _
                                                              Or y.Text.Equals("Kurztext") _
                                                              Or y.Text.Equals("Termin") _
                                                              Or y.Text.Equals("Lagerort") _
                                                              Or y.Text.Equals("Menge") _
                                                              Or y.Text.Equals("ME")).FirstOrDefault
                ' Pages without any of the headings, such as cover or remark pages, produce no
                ' elements.
                If fragHeading Is Nothing Then Continue For
                Dim dblStart As Double = fragHeading.FragmentCorners.Item(0).Y()

                ' Extraction runs a second time; the loop relies on it giving the same fragments
                ' as the heading search above.
                For Each Fragment As Xfinium.Pdf.Content.PdfTextFragment In objextractor.ExtractTextFragments

                    ' Keeps only fragments whose Y lies more than one unit past the heading row
                    ' and at most 800, so the heading row and anything beyond 800 are ignored.
                    If Fragment.FragmentCorners.Item(0).Y <= dblStart + 1 Or Fragment.FragmentCorners.Item(0).Y > 800 Then
                        Continue For
                    End If

                    With Fragment
                        ' Texts wrapped in stars, for example "*123*", are skipped in every
                        ' column.
                        If .Text.Trim.StartsWith("*") AndAlso .Text.Trim.EndsWith("*") Then
                            'Auszulassende Objekte
                            Continue For
                        End If
                        Select Case True

                            ' First column. It holds serial numbers, material numbers and running
                            ' numbers in parentheses, told apart by content.
                            Case .FragmentCorners.Item(0).X() > 45 AndAlso .FragmentCorners.Item(0).X() < 115
                                ''KNR und LFNR
                                If .Text.Contains("S/N") Then
                                    Dim dsElement As dsPicklistReader.PageElementsRow = dtPicklistElements.NewPageElementsRow
                                    With dsElement
                                        .yCoord = Fragment.FragmentCorners.Item(0).Y
                                        .Text = Fragment.Text.Trim
                                        .Type = PageElementTyp.SN
                                    End With
                                    dtPicklistElements.Rows.Add(dsElement)
                                Else
                                    ' Trimmed text longer than five characters with no parentheses
                                    ' counts as a material number.
                                    If Fragment.Text.Trim.Length > 5 AndAlso Not .Text.Trim.Contains("(") AndAlso Not .Text.Trim.Contains(")") Then
                                        Dim dsElement As dsPicklistReader.PageElementsRow = dtPicklistElements.NewPageElementsRow
                                        With dsElement
                                            .yCoord = Fragment.FragmentCorners.Item(0).Y
                                            .Text = String.Concat(strLFNR, Fragment.Text.Trim)
                                            .Type = PageElementTyp.MNR
                                        End With
                                        dtPicklistElements.Rows.Add(dsElement)
                                        strLFNR = ""
                                    ElseIf Not .Text.Trim.Contains("(") AndAlso Not .Text.Trim.Contains(")") Then
                                        strKTXTFragment &= .Text
                                    ' "(12)" splits to "12)" and then yields "12" at once. "(12"
                                    ' only stores "12", and a following "3)" completes it to
                                    ' "123".
                                    ElseIf .Text.Trim.Contains("(") Then
                                        strMNRFragment = CStr(.Text.Trim.Split("("c)(1))
                                        If strMNRFragment.Contains(")") Then
                                            strMNRFragment = CStr(strMNRFragment.Split(")"c)(0))
                                            Dim dsElement As dsPicklistReader.PageElementsRow = dtPicklistElements.NewPageElementsRow
                                            With dsElement
                                                .yCoord = Fragment.FragmentCorners.Item(0).Y
                                                .Text = strMNRFragment
                                                .Type = PageElementTyp.LFNR
                                            End With
                                            dtPicklistElements.Rows.Add(dsElement)
                                            strMNRFragment = ""
                                            System.GC.Collect()
                                        End If
                                    ' The part before the first ")" is appended to the waiting
                                    ' opening part, and the result is stored as running number.
                                    ElseIf .Text.Trim.Contains(")") Then
                                        strMNRFragment &= CStr(.Text.Trim.Split(")"c)(0))
                                        Dim dsElement As dsPicklistReader.PageElementsRow = dtPicklistElements.NewPageElementsRow
                                        With dsElement
                                            .yCoord = Fragment.FragmentCorners.Item(0).Y
                                            .Text = strMNRFragment
                                            .Type = PageElementTyp.LFNR
                                        End With
                                        dtPicklistElements.Rows.Add(dsElement)
                                        strMNRFragment = ""
                                        System.GC.Collect()
                                    Else
                                        If .Text.Trim.StartsWith("W") Then
                                            strLFNR = .Text.Trim
                                        End If
                                        strMNRFragment &= Fragment.Text
                                    End If
                                End If

                            ' Text column. A star or a text starting with "BG", "RT" or "Netto"
                            ' acts only as a boundary: it flushes gathered first-column pieces and
                            ' is not stored itself.
                            Case .FragmentCorners.Item(0).X() > 115 AndAlso .FragmentCorners.Item(0).X() < 231
                                ''KTXT 
                                If .Text.Trim.Contains("*") Or .Text.Trim.StartsWith("BG") Or .Text.Trim.StartsWith("RT") Or .Text.Trim.StartsWith("Netto") Then
                                    ' Gathered pieces of five characters or fewer are discarded
                                    ' here.
                                    If strKTXTFragment.Length > 5 Then
                                        Dim dsElement As dsPicklistReader.PageElementsRow = dtPicklistElements.NewPageElementsRow
                                        With dsElement
                                            .yCoord = Fragment.FragmentCorners.Item(0).Y
                                            .Text = String.Concat(strLFNR, strKTXTFragment)
                                            .Type = PageElementTyp.MNR
                                        End With
                                        dtPicklistElements.Rows.Add(dsElement)

                                    End If
                                    strLFNR = ""
                                    strKTXTFragment = ""
                                Else
                                    If strKTXTFragment.Length > 5 Then
                                        Dim dsElement As dsPicklistReader.PageElementsRow = dtPicklistElements.NewPageElementsRow
                                        With dsElement
                                            .yCoord = Fragment.FragmentCorners.Item(0).Y
                                            .Text = String.Concat(strLFNR, strKTXTFragment)
                                            .Type = PageElementTyp.MNR
                                        End With
                                        dtPicklistElements.Rows.Add(dsElement)
                                        strLFNR = ""
                                        strKTXTFragment = ""
                                    End If
                                    ' Any other text becomes a KTXT element. The second pass joins
                                    ' consecutive KTXT elements into one short text.
                                    Dim dsElement2 As dsPicklistReader.PageElementsRow = dtPicklistElements.NewPageElementsRow
                                    With dsElement2
                                        .yCoord = Fragment.FragmentCorners.Item(0).Y
                                        .Text = Fragment.Text.Trim
                                        .Type = PageElementTyp.KTXT
                                    End With
                                    dtPicklistElements.Rows.Add(dsElement2)
                                End If

                            ' Quantity column, accepted only between X 517 and 547. Fragments in
                            ' all other X ranges are ignored.
                            Case .FragmentCorners.Item(0).X() > 517 AndAlso .FragmentCorners.Item(0).X() < 547
                                ''Menge
                                Dim dsElement As dsPicklistReader.PageElementsRow = dtPicklistElements.NewPageElementsRow
                                With dsElement
                                    .yCoord = Fragment.FragmentCorners.Item(0).Y
                                    .Text = Fragment.Text.Trim
                                    .Type = PageElementTyp.Menge
                                End With
                                dtPicklistElements.Rows.Add(dsElement)

                        End Select
                    End With
                Next
            Next
            'jeden einzelnen Objekt und Element wiederholen
            'Bei Menge Position in TblPositions eintragen

            Dim currentPos As New PicklistPosition
            ' Second pass. currentPos gathers elements until a new material number or a repeated
            ' quantity closes it.
            For Each Row As dsPicklistReader.PageElementsRow In dtPicklistElements
                With Row
                    Select Case .Type
                        ' A new material number closes the previous position if it has a number
                        ' and a text, even without a quantity. Positions whose text contains
                        ' "bemerkung" are dropped.
                        Case PageElementTyp.MNR
                            'MNR
                            If currentPos.MNR <> "" And currentPos.KTXT <> "" Then
                                Dim dsP As dsPicklistReader.PositionsRow = Me.tblPositions.NewPositionsRow
                                dsP.MNR = currentPos.MNR
                                dsP.LFDNR = currentPos.LFNR
                                dsP.Stückzahl = currentPos.Menge
                                dsP.SN = currentPos.SN
                                ' Dienst- und Handlingspositionen aussieben und nicht in die Tabelle aufnehmen
                                If Not currentPos.KTXT.ToLower.Contains("bemerkung") Then
                                    Me.tblPositions.Rows.Add(dsP)
                                Else
                                    '   tu nichts !!
                                End If

                            End If
                            ' Assigning Nothing resets every field to its default, so strings
                            ' become Nothing. VB compares Nothing as equal to "", so the emptiness
                            ' checks and the &= below still work.
                            currentPos = Nothing
                            System.GC.Collect()
                            currentPos.MNR &= .Text

                        Case PageElementTyp.KTXT
                            'KTXT
                            If currentPos.Menge <= 0 Then
                                currentPos.KTXT &= Row.Text
                            Else
                                'können wir nicht wirklich zerlegen
                            End If

                        Case PageElementTyp.LFNR
                            currentPos.LFNR = .Text

                        ' The first quantity is stored. A second one closes the complete position
                        ' and starts an empty one, and that second quantity text is not kept in
                        ' the new position.
                        Case PageElementTyp.Menge
                            'Menge
                            If currentPos.MNR <> "" AndAlso currentPos.KTXT <> "" AndAlso currentPos.Menge > 0 Then
                                Dim dsP As dsPicklistReader.PositionsRow = Me.tblPositions.NewPositionsRow
                                dsP.MNR = currentPos.MNR
                                dsP.LFDNR = currentPos.LFNR
                                dsP.Stückzahl = currentPos.Menge
                                dsP.SN = currentPos.SN
                                ' Dienst- und Handlingspositionen aussieben und nicht in die Tabelle aufnehmen
                                If Not currentPos.KTXT.ToLower.Contains("bemerkung") Then
                                    Me.tblPositions.Rows.Add(dsP)
                                Else
                                    '   tu nichts !!
                                End If
                                currentPos = Nothing
                                System.GC.Collect()
                            ElseIf Row.Text <> "" Then
                                ' CInt throws on non-numeric text, and nothing here catches it.
                                ' For example, "3" gives 3.
                                currentPos.Menge = CInt(Row.Text)
                            End If

                        Case PageElementTyp.SN
                            ' Serial numbers are joined with a trailing separator, for example
                            ' "S/N 1;S/N 2;".
                            currentPos.SN &= Row.Text & ";"

                    End Select
                End With
            Next

            ' For the last position the same checks as in the quantity case apply, including the
            ' "bemerkung" filter.
            If currentPos.MNR <> "" AndAlso currentPos.KTXT <> "" AndAlso currentPos.Menge > 0 AndAlso Not currentPos.KTXT.ToLower.Contains("bemerkung") Then
                Dim dsP As dsPicklistReader.PositionsRow = Me.tblPositions.NewPositionsRow
                dsP.MNR = currentPos.MNR
                dsP.LFDNR = currentPos.LFNR
                dsP.Stückzahl = currentPos.Menge
                dsP.SN = currentPos.SN
                Me.tblPositions.Rows.Add(dsP)
            End If

            ' Always True; every failure leaves this method as an exception.
            Return True
        End Function

#End Region

#Region "Private Function"

        ''' <summary>
        ''' Enthält die Koordinatengrenzen für die Leseposition der Bemerkung
        ''' </summary>
        ''' <structure>
        ''' Bemerkungen
        ''' </structure>
        Private Structure strucBemerkung

            ''' <summary>
            ''' Compared against corner 1 of a fragment, while the minimum X is compared against
            ''' corner 0.
            ''' </summary>
            Public Const dblXCoordBemerkungMax As Double = 561.125

            Public dblXCoordBemerkungMin As Double
            Public dblYCoordBemerkungMin As Double
            Public dblYCoordBemerkungMax As Double
        End Structure

        ''' <summary>
        ''' Returns the Y of the first fragment containing "Stk" on the page, or -1 when there is
        ''' none.
        ''' </summary>
        Private Function FindFirstMNRyPos(ByVal Page As Xfinium.Pdf.PdfPage) As Double

            Dim dblFirstMNR As Double = -1

            ' initializing PdfContentExtractor object with extractor created from Page object
            Dim extractor As New Xfinium.Pdf.Content.PdfContentExtractor(Page)

            For Each fragment As Xfinium.Pdf.Content.PdfTextFragment In extractor.ExtractTextFragments()

                If fragment.Text.Contains("Stk") Then

                    dblFirstMNR = fragment.FragmentCorners.Item(0).Y
                    Exit For
                End If
            Next

            Return dblFirstMNR

        End Function

        ''' <summary>
        ''' Appends the fragment text only if it lies fully inside the box: corner 0 at or past the
        ''' minimums, corner 1 X and corner 2 Y within the maximums. The text is appended without
        ''' any separator.
        ''' </summary>
        Private Sub CreateBemerkung(ByVal TextFragObject As Xfinium.Pdf.Content.PdfTextFragment)
            With TextFragObject
                If .FragmentCorners.Item(0).X() >= _BemerkungPos.dblXCoordBemerkungMin AndAlso _
                .FragmentCorners.Item(1).X() <= strucBemerkung.dblXCoordBemerkungMax AndAlso _
                .FragmentCorners.Item(0).Y() >= _BemerkungPos.dblYCoordBemerkungMin AndAlso _
                .FragmentCorners.Item(2).Y() <= _BemerkungPos.dblYCoordBemerkungMax Then
                    _strBemerkung &= TextFragObject.Text

                End If
            End With
        End Sub

#End Region

#Region "Sub Struct"

        ''' <summary>
        ''' Working state for one position during the second pass; a numeric Menge of 0 means no
        ''' quantity read yet.
        ''' </summary>
        Private Structure PicklistPosition

            Public YCoord As Double
            Public MNR As String
            Public KTXT As String
            Public Menge As Integer
            Public SN As String
            Public LFNR As String
        End Structure

#Region "Enums"

        ''' <summary>
        ''' Element kinds stored in the Type column of the page elements; the second pass switches
        ''' on them.
        ''' </summary>
        Enum PageElementTyp

            MNR = 1
            KTXT = 2
            Menge = 3
            SN = 4
            LFNR = 5

        End Enum

#End Region

#End Region
    End Class
End Namespace
