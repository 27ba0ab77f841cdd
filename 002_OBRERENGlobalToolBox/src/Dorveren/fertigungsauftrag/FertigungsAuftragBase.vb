' Loads one production order from the DORVEREN.RELDB table over ODBC and exposes it as read-only
' string properties plus a dsFertigung dataset of work steps, materials and sub-steps. Load and
' LoadForMNR each clear the object first, then read rows sorted by IPOS and dispatch on the SAEXT
' column. A header row fills the properties through private setters that raise PropertyChanged.
' Other rows become dataset rows linked by foreign key to the most recently added parent row, so
' the row order from the query decides the hierarchy. Database and header errors surface as
' ErrorArgsException, while a failing child row is skipped.
Imports System.ComponentModel
Imports System.Data.Odbc
Imports System.Reflection
Imports OBREREN.Global.Enums.Functions
Imports OBREREN.Global.Enums.Definitions.Attributes
Imports OBREREN.Global.ToolBox.Dorveren.Fertigungsauftrag
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace Dorveren.fertigungsauftrag
    Public Class FertigungsAuftragBase
        ''' <summary>
        ''' Set once by the constructor and used by both load functions to open a fresh
        ''' OdbcConnection on each call.
        ''' </summary>
        Friend _strConnectionString As String
        ''' <summary>
        ''' Created with the object and never replaced; Clear only empties its tables, so callers
        ''' holding the FertigungsSchritte reference see every later load in the same instance.
        ''' </summary>
        Private _FertigungsSchritte As New dsFertigung
#Region "Private Declarations"
        Private IsBStructure As Boolean = False
#End Region
#Region "Proeprties"
        ''' <summary>
        ''' Backing fields start as empty strings, and Clear resets them to empty strings, so the
        ''' public properties return "" rather than Nothing for fields that were never loaded or
        ''' were DBNull.
        ''' </summary>
        Private _strMNR As String = ""
        Private _strKTXT As String = ""
        Private _strKommission As String = ""
        Private _strMengeneinheit As String = ""
        Private _strBemerkung As String = ""
        Private _strSachbearbeiter As String = ""
        Private _strMenge As String = ""
        Private _strZustand As String = ""
        Private _strStatus As String = ""
        Private _strAuftragsnummer As String = ""
        Private _strZDESC As String = ""
#End Region
#Region "Anmelden Aenderung"

#Region "Property"

        Public Event PropertyChanged As PropertyChangedEventHandler

        ''' <summary>
        ''' Raised by every private i_ setter, so Clear and SetPropertiesFromHeaderRow send one
        ''' event per assignment even when the value does not change.
        ''' </summary>
        Private Sub NotifyPropertyChanged(info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

#End Region

#End Region


        ''' <summary>
        ''' Maps the numeric ANRWS column to a display text through the EnumDescription attribute;
        ''' for example, ANRWS 30 becomes InArbeit and then "In Arbeit" in Status.
        ''' </summary>
        Private Enum AuftragsZustand
            <EnumDescription("Terminiert")> Terminiert = 10
            <EnumDescription("Freigegeben")> Freigegeben = 20
            <EnumDescription("In Arbeit")> InArbeit = 30
            <EnumDescription("Unterbrochen")> Unterbrochen = 40
            <EnumDescription("Angearbeitet")> Angearbeitet = 50
            <EnumDescription("Gemeldet")> Gemeldet = 60
            <EnumDescription("Abgeschlossen")> Abgeschlossen = 70
            <EnumDescription("Wiedergeöffnet")> Wiedergeöffnet = 80
            <EnumDescription("Grobgeplant")> Grobgeplant = 110
        End Enum

        Public ReadOnly Property MNR As String
            Get
                Return _strMNR
            End Get
        End Property

        ''' <summary>
        ''' Each public property is read-only, with a private i_ counterpart that is the only way to
        ''' change it and that also raises PropertyChanged under the public name.
        ''' </summary>
        Private Property i_MNR As String
            Get
                Return _strMNR
            End Get
            Set
                _strMNR = Value
                NotifyPropertyChanged("MNR")
            End Set
        End Property

        Public ReadOnly Property KTXT As String
            Get
                Return _strKTXT
            End Get
        End Property


        Private Property i_KTXT As String
            Get
                Return _strKTXT
            End Get
            Set
                _strKTXT = Value
                NotifyPropertyChanged("KTXT")
            End Set
        End Property

        Public ReadOnly Property Kommission As String
            Get
                Return _strKommission
            End Get
        End Property

        Private Property i_Kommission As String
            Get
                Return _strKommission
            End Get
            Set
                _strKommission = Value
                NotifyPropertyChanged("Kommission")
            End Set
        End Property

        Public ReadOnly Property Mengeneinheit As String
            Get
                Return _strMengeneinheit
            End Get
        End Property

        Private Property i_Mengeneinheit As String
            Get
                Return _strMengeneinheit
            End Get
            Set
                _strMengeneinheit = Value
                NotifyPropertyChanged("Mengeneinheit")
            End Set
        End Property

        Public ReadOnly Property Bemerkung As String
            Get
                Return _strBemerkung
            End Get
        End Property

        Private Property i_Bemerkung As String
            Get
                Return _strBemerkung
            End Get
            Set
                _strBemerkung = Value
                NotifyPropertyChanged("Bemerkung")
            End Set
        End Property

        Public ReadOnly Property Sachbearbeiter As String
            Get
                Return _strSachbearbeiter
            End Get
        End Property

        Private Property i_Sachbearbeiter As String
            Get
                Return _strSachbearbeiter
            End Get
            Set
                _strSachbearbeiter = Value
                NotifyPropertyChanged("Sachbearbeiter")
            End Set
        End Property

        Public ReadOnly Property Menge As String
            Get
                Return _strMenge
            End Get
        End Property

        Private Property i_Menge As String
            Get
                Return _strMenge
            End Get
            Set
                _strMenge = Value
                NotifyPropertyChanged("Menge")
            End Set
        End Property

        Public ReadOnly Property Zustand As String
            Get
                Return _strZustand
            End Get
        End Property

        ''' <summary>
        ''' Zustand keeps the raw ZUST column text, while Status keeps the described ANRWS value, so
        ''' the two can come from different state codes of the same header row.
        ''' </summary>
        Private Property i_Zustand As String
            Get
                Return _strZustand
            End Get
            Set
                _strZustand = Value
                NotifyPropertyChanged("Zustand")
            End Set
        End Property

        Public ReadOnly Property Status As String
            Get
                Return _strStatus
            End Get
        End Property

        Private Property i_Status As String
            Get
                Return _strStatus
            End Get
            Set
                _strStatus = Value
                NotifyPropertyChanged("Status")
            End Set
        End Property

        Public ReadOnly Property Auftragsnummer As String
            Get
                Return _strAuftragsnummer
            End Get
        End Property

        Private Property i_Auftragsnummer As String
            Get
                Return _strAuftragsnummer
            End Get
            Set
                _strAuftragsnummer = Value
                NotifyPropertyChanged("Auftragsnummer")
            End Set
        End Property

        Public ReadOnly Property ZDESC As String
            Get
                Return _strZDESC
            End Get
        End Property

        ''' <summary>
        ''' Write-only because ZDESC is read through the public property; the setter exists only to
        ''' raise the notification.
        ''' </summary>
        Private WriteOnly Property i_ZDESC As String
            Set
                _strZDESC = Value
                NotifyPropertyChanged("ZDESC")
            End Set
        End Property

        ''' <summary>
        ''' Holds the Arbeitsgänge, Material and SubArbeitsgänge tables that the Add functions fill
        ''' during a load.
        ''' </summary>
        Public ReadOnly Property FertigungsSchritte As dsFertigung
            Get
                Return _FertigungsSchritte
            End Get
        End Property

        Public Sub New(ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub

        ''' <summary>
        ''' Provides method to load specific Fertigungsauftrag from db into the properties of this object
        ''' </summary>
        ''' <exception cref="ErrorArgsException"></exception>
        ''' <remarks></remarks>
        Public Function Load(FertigungsauftragNr As String) As Boolean
            ' Clear runs before the query, so even a failed or empty load leaves the object empty
            ' and never holds data from a previous order.
            Load = False
            Clear()
            Try
                Using conn As New OdbcConnection(_strConnectionString)
                    With conn
                        .Open()
                        ' The connection is opened inside the Try, so an Open failure or this
                        ' explicit throw is caught below and wrapped a second time with the order
                        ' number.
                        If .State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                        Using command As New OdbcCommand("SELECT  RELDB.SAEXT, RELDB.ANR, RELDB.MNR, RELDB.KOMM, RELDB.KTXT, RELDB.IPOS, RELDB.ZUST, RELDB.ME,RELDB.ZDESC, RELDB.BEMERKUNG, RELDB.SACHBEARBEITER, RELDB.MENG_1, RELDB.ANRWS  
                                                              FROM DORVEREN.RELDB 
                                                              WHERE(RELDB.ANR = ?) 
                                                              ORDER BY RELDB.IPOS", conn)
                            ' ODBC binds parameters by position to the ? marker, so the name "ANR"
                            ' is only a label.
                            command.Parameters.Add("ANR", OdbcType.NVarChar).Value = FertigungsauftragNr

                            Using reader As OdbcDataReader = command.ExecuteReader

                                With reader
                                    ' An order with no rows returns False without an exception;
                                    ' the Using blocks still dispose the reader and connection on
                                    ' Exit Function.
                                    If .HasRows = False Then
                                        Load = False
                                        Exit Function
                                    End If

                                    ' Acts as a mode switch across rows: once a "B" row has been
                                    ' read, following "A" rows are stored as sub-steps under that
                                    ' B material until an "M" row switches back.
                                    Dim GetSubGang As Boolean = False

                                    While .Read = True
                                        ' Example with IPOS order H, A10, B20, A30, M40, A50: the
                                        ' header fills the properties; A10 becomes a work step;
                                        ' B20 becomes a material under A10; A30 becomes a sub-step
                                        ' under B20; M40 becomes a material under A10 and ends
                                        ' sub-step mode; A50 becomes a new work step. Rows with
                                        ' any other SAEXT value are ignored, and a DBNull SAEXT
                                        ' makes CStr throw.
                                        Select Case CStr(.Item("SAEXT"))
                                            Case "H"
                                                ' If several header rows are returned, the last one
                                                ' wins because each call overwrites the properties.
                                                SetPropertiesFromHeaderRow(reader)
                                            Case "A"
                                                If GetSubGang = True Then
                                                    AddSubArbeitsgang(reader)
                                                Else
                                                    AddArbeitsgang(reader)
                                                End If
                                            Case "B"
                                                GetSubGang = True
                                                AddMaterial(reader)
                                            Case "M"
                                                GetSubGang = False
                                                AddMaterial(reader)
                                        End Select
                                    End While
                                    .Close()
                                End With

                            End Using
                        End Using
                        .Close()
                    End With
                End Using
            Catch ex As Exception
                ' Any failure, including a null in a header column, is rethrown as
                ' ErrorArgsException with the original exception and order number, so callers see
                ' an exception rather than False.
                Throw New ErrorArgsException(Me.GetType.Name, MethodBase.GetCurrentMethod.Name, ex, "Fehler beim Abrufen des Fertigungsauftrags mit der Nummer: " & FertigungsauftragNr)
            End Try
            ' Reached only after all rows were read; it stays True even when no header row was
            ' present or some child rows were skipped, because the Add functions' results are not
            ' checked.
            Load = True
        End Function

        ''' <summary>
        ''' Provides method to load specific Fertigungsauftrag from db into the properties of this object
        ''' </summary>
        ''' <exception cref="ErrorArgsException"></exception>
        ''' <remarks></remarks>
        Public Function LoadForMNR(FertigungsauftragNr As String) As Boolean
            ' Same flow as Load, but it filters on the MNR column instead of ANR and uses a
            ' different rule for sub-steps, described at the Select below.
            LoadForMNR = False
            Clear()
            Try
                Using conn As New OdbcConnection(_strConnectionString)
                    With conn
                        .Open()
                        If .State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                        Using command As New OdbcCommand("SELECT  RELDB.SAEXT, RELDB.ANR, RELDB.MNR, RELDB.KOMM, RELDB.KTXT, RELDB.IPOS, RELDB.ZUST, RELDB.ME,RELDB.ZDESC, RELDB.BEMERKUNG, RELDB.SACHBEARBEITER, RELDB.MENG_1, RELDB.ANRWS  
                                                              FROM DORVEREN.RELDB 
                                                              WHERE(RELDB.MNR = ?) 
                                                              ORDER BY RELDB.IPOS", conn)
                            ' The method's parameter is bound to the MNR column here, even though
                            ' it shares its name with Load's order-number parameter.
                            command.Parameters.Add("MNR", OdbcType.NVarChar).Value = FertigungsauftragNr

                            Using reader As OdbcDataReader = command.ExecuteReader

                                With reader
                                    If .HasRows = False Then
                                        LoadForMNR = False
                                        Exit Function
                                    End If

                                    ' Unlike Load, the flag is only ever set here and never reset,
                                    ' so every "M" row after the first "B" row becomes a sub-step.
                                    Dim GetSubGang As Boolean = False

                                    While .Read = True
                                        ' Example with IPOS order A10, M20, B30, M40, M50: A10
                                        ' becomes a work step; M20 and B30 become materials under
                                        ' A10; M40 and M50 become sub-steps linked to material
                                        ' B30. "A" rows are always top-level work steps in this
                                        ' method.
                                        Select Case CStr(.Item("SAEXT"))
                                            Case "H"
                                                SetPropertiesFromHeaderRow(reader)
                                            Case "A"
                                                AddArbeitsgang(reader)
                                            Case "B"
                                                GetSubGang = True
                                                AddMaterial(reader)
                                            Case "M"
                                                If GetSubGang = True Then
                                                    AddSubArbeitsgang(reader)
                                                Else
                                                    AddMaterial(reader)
                                                End If
                                        End Select
                                    End While
                                    .Close()
                                End With

                            End Using
                        End Using
                        .Close()
                    End With
                End Using
            Catch ex As Exception
                Throw New ErrorArgsException(Me.GetType.Name, MethodBase.GetCurrentMethod.Name, ex, "Fehler beim Abrufen des Fertigungsauftrags mit der Nummer: " & FertigungsauftragNr)
            End Try
            ' As in Load, True means the query returned rows and no exception escaped, not that
            ' every row was stored.
            LoadForMNR = True
        End Function

        ''' <summary>
        ''' Provides method to fill the data row of this object, used in the Load functions.
        ''' </summary>
        ''' <remarks></remarks>
        Private Function SetPropertiesFromHeaderRow(ByRef Reader As OdbcDataReader) As Boolean
            SetPropertiesFromHeaderRow = False
            If IsNothing(Reader) Then Exit Function
            Try
                With Reader
                    ' ANR, MNR, KTXT and ZUST are assigned without a DBNull check. A null in any
                    ' of them throws, and the catch below passes the error on to the Load
                    ' function, which wraps it. The Load functions ignore the return value.
                    i_Auftragsnummer = .Item("ANR")
                    i_MNR = .Item("MNR")
                    i_KTXT = .Item("KTXT")
                    ' Optional columns are copied only when not DBNull, so their properties keep
                    ' the empty string set by Clear.
                    If IsDBNull(.Item("KOMM")) = False Then i_Kommission = .Item("KOMM")
                    If IsDBNull(.Item("BEMERKUNG")) = False Then i_Bemerkung = .Item("BEMERKUNG")
                    If IsDBNull(.Item("SACHBEARBEITER")) = False Then i_Sachbearbeiter = .Item("SACHBEARBEITER")
                    If IsDBNull(.Item("MENG_1")) = False Then i_Menge = .Item("MENG_1")
                    If IsDBNull(.Item("ME")) = False Then i_Mengeneinheit = .Item("ME")
                    If IsDBNull(.Item("ZDESC")) = False Then i_ZDESC = .Item("ZDESC")
                    i_Zustand = .Item("ZUST")
                    ' CInt fails on a DBNull ANRWS, and that error also reaches the caller through
                    ' the Throw below.
                    i_Status = EnumHelper.GetDescription(CType(CInt(.Item("ANRWS")), AuftragsZustand))
                End With
                SetPropertiesFromHeaderRow = True
            Catch ex As Exception
                ' Rethrows with the original stack trace so the calling load function can wrap it
                ' with the order number.
                Throw
            End Try
        End Function

        ''' <summary>
        ''' Copies the current row into a new Arbeitsgänge row. For these rows MNR holds the work
        ''' step number, KTXT its remark and ZDESC its state.
        ''' </summary>
        Private Function AddArbeitsgang(ByRef Reader As OdbcDataReader) As Boolean
            AddArbeitsgang = False
            If IsNothing(Reader) Then Exit Function
            Try
                With Reader
                    Dim tmp As dsFertigung.ArbeitsgängeRow
                    tmp = _FertigungsSchritte.Arbeitsgänge.NewArbeitsgängeRow

                    ' Values are assigned from the reader as Object and converted implicitly, so a
                    ' DBNull in IPOS, MNR, KTXT or ZDESC throws before Rows.Add and the row is
                    ' left out.
                    tmp.Pos = .Item("IPOS")
                    tmp.Arbeitsgang = .Item("MNR")
                    tmp.ArbeitsgangBemerkung = .Item("KTXT")
                    tmp.Zustand = .Item("ZDESC")

                    ' Once added, this row becomes the parent for later material rows, because
                    ' AddMaterial links to the last row in this table.
                    _FertigungsSchritte.Arbeitsgänge.Rows.Add(tmp)
                End With
                AddArbeitsgang = True
            Catch ex As Exception
                ' Errors are swallowed and only reported through the return value, which the load
                ' functions ignore, so a bad step row is silently dropped.
                AddArbeitsgang = False
            End Try
        End Function

        Private Function AddMaterial(ByRef Reader As OdbcDataReader) As Boolean
            AddMaterial = False
            If IsNothing(Reader) Then Exit Function
            Try
                With Reader
                    Dim tmp As dsFertigung.MaterialRow
                    tmp = _FertigungsSchritte.Material.NewMaterialRow
                    ' Links the material to the most recently added work step, which relies on the
                    ' query's ORDER BY IPOS. A material that comes before any work step keeps
                    ' fk_ArbeitsgangID unset.
                    If _FertigungsSchritte.Arbeitsgänge.Rows.Count > 0 Then
                        ' Reads ArbeitsgangID from the last row by column name, so this works for
                        ' whatever value the Arbeitsgänge table gave that row when it was added.
                        tmp.fk_ArbeitsgangID = _FertigungsSchritte.Arbeitsgänge.Rows(_FertigungsSchritte.Arbeitsgänge.Rows.Count - 1)("ArbeitsgangID")
                    End If
                    tmp.Pos = .Item("IPOS")
                    tmp.MaterialNr = .Item("MNR")
                    tmp.MaterialBeschreibung = .Item("KTXT")
                    tmp.Zustand = .Item("ZDESC")

                    ' The new row then becomes the parent of any following sub-steps, because
                    ' AddSubArbeitsgang links to the last Material row.
                    _FertigungsSchritte.Material.Rows.Add(tmp)
                End With
                AddMaterial = True
            Catch ex As Exception
                ' As with work steps, a failed material row is dropped without notice, and later
                ' sub-steps then link to the previous material instead.
                AddMaterial = False
            End Try
        End Function

        ''' <summary>
        ''' Unlike the other Add functions, it has no Nothing check on Reader; a missing reader
        ''' throws inside the Try and ends up as a False result.
        ''' </summary>
        Private Function AddSubArbeitsgang(ByRef Reader As OdbcDataReader) As Boolean
            Try
                With Reader
                    Dim tmp As dsFertigung.SubArbeitsgängeRow
                    tmp = _FertigungsSchritte.SubArbeitsgänge.NewSubArbeitsgängeRow
                    ' Links the sub-step to the material added last, for example to the "B" row
                    ' that switched the load function into sub-step mode. With no material yet,
                    ' fk_MaterialID stays unset.
                    If _FertigungsSchritte.Material.Rows.Count > 0 Then
                        tmp.fk_MaterialID = _FertigungsSchritte.Material.Rows(_FertigungsSchritte.Material.Rows.Count - 1)("MaterialID")
                    End If
                    ' Uses the same column mapping as AddArbeitsgang, so sub-steps and top-level
                    ' steps share one layout in different tables.
                    tmp.Pos = .Item("IPOS")
                    tmp.Arbeitsgang = .Item("MNR")
                    tmp.ArbeitsgangBemerkung = .Item("KTXT")
                    tmp.Zustand = .Item("ZDESC")

                    _FertigungsSchritte.SubArbeitsgänge.Rows.Add(tmp)
                End With
                AddSubArbeitsgang = True
            Catch ex As Exception
                ' A failure leaves the table unchanged and returns False, which the callers do not
                ' check.
                AddSubArbeitsgang = False
            End Try
        End Function

        ''' <summary>
        ''' Provides method to clear this object
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Clear()
            ' Child tables are cleared along with the work steps, so no material or sub-step row
            ' keeps an ID that refers to a removed parent.
            _FertigungsSchritte.Arbeitsgänge.Rows.Clear()
            _FertigungsSchritte.Material.Rows.Clear()
            _FertigungsSchritte.SubArbeitsgänge.Rows.Clear()
            ' Each reset goes through the notifying setter, so a single Clear raises
            ' PropertyChanged eleven times, including for ZDESC.
            i_Auftragsnummer = ""
            i_MNR = ""
            i_KTXT = ""
            i_Kommission = ""
            i_Bemerkung = ""
            i_Sachbearbeiter = ""
            i_Menge = ""
            i_Mengeneinheit = ""
            i_Zustand = ""
            i_Status = ""
            i_ZDESC = ""
        End Sub

    End Class
End Namespace
