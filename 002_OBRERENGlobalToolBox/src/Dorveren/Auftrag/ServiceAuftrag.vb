' Loads a service order through the base Auftrag class and then derives readable names for the
' coded columns of each position row. A separate method checks whether an order number has rows in
' the RelFB table with SAINT 10. Load must run the base load first, because FillFields reads
' Positionen and Kundenbezeichnung, which it expects that load to have filled. Name lookups go
' through EnumHelper.GetDescription over the AuftragDefinition enums, and a private helper raises
' the PropertyChanged event with a given property name.
Option Explicit On
Option Strict On
Option Infer Off

Imports System.ComponentModel
Imports OBREREN.Global.ToolBox.ErrorHandling
#Region "Usings"


#End Region

Namespace Dorveren.Auftrag

#Region "Class ServiceAuftrag"

    Public Class ServiceAuftrag
        Inherits Auftrag
        Implements INotifyPropertyChanged
#Region "Event"
        'Definieren sie anschließend ein Event über das alle an ihr interessierten Stellen benachrichtigt werden können
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises PropertyChanged with info as the property name, so bound listeners can refresh
        ''' that one property.
        ''' </summary>
        Private Sub NotifyPropertyChanged(info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

#End Region

#Region "New"

        ''' <summary>
        ''' Passes the connection string unchanged to the base class; no other state is set here.
        ''' </summary>
        Public Sub New(ConnectionString As String)
            MyBase.New(ConnectionString)
        End Sub

#End Region

#Region "Lade Positionen"

        ''' <summary>
        ''' Returns False if the base load fails or FillFields reports failure, and True only when
        ''' both succeed; FillFields runs only after a successful base load.
        ''' </summary>
        Public Overloads Function Load(AuftragNr As String) As Boolean
            Dim _result As Boolean = False
            Debug.Print("Enter Load")
            If Not MyBase.Load(AuftragNr) Then
                _result = False
            Else
                If Not FillFields() Then
                    _result = False
                Else
                    Debug.Print("Finished Load")
                    Return True
                End If
            End If
            Return _result
        End Function

#End Region

#Region "Fill Fields"

        ''' <summary>
        ''' Walks every row of Positionen, copies the customer name into Kunde and fills each Name
        ''' column with the description of the matching enum value. A name column is set only when
        ''' its source value is present and Rücklieferungstyp is non-empty; otherwise it keeps
        ''' whatever value it already had. Returns True once the loop ends, and conversion errors
        ''' propagate to the caller.
        ''' </summary>
        Private Function FillFields() As Boolean
            Dim _result As Boolean = False
            Debug.Print("StatusRLM")
            For Each oRow As dsAuftrag.AuftragRow In Positionen.Rows
                oRow.Kunde = Kundenbezeichnung
                If Not IsDBNull(oRow.StatusRLM) And Not IsNothing(oRow.StatusRLM) AndAlso oRow.Rücklieferungstyp <> "" Then
                    ' Numeric codes are converted with CInt and cast to the enum, so a stored 3
                    ' gets the description of the member whose value is 3.
                    oRow.StatusRLMName = OBREREN.Global.Enums.Functions.EnumHelper.GetDescription(CType(CInt(oRow.StatusRLM), AuftragDefinition.SubType))
                End If
                Debug.Print("Rücklieferungstyp")
                If Not IsDBNull(oRow.Rücklieferungstyp) AndAlso Not IsNothing(oRow.Rücklieferungstyp) AndAlso oRow.Rücklieferungstyp <> "" Then
                    Debug.Print(oRow.Rücklieferungstyp)

                    ' Rücklieferungstyp is stored as text, so Enum.Parse turns it into the enum.
                    ' Parse accepts a member name or a numeric string, and text matching neither
                    ' throws an ArgumentException.
                    oRow.RücklieferungsTypName = OBREREN.Global.Enums.Functions.EnumHelper.GetDescription(
                        CType([Enum].Parse(GetType(AuftragDefinition.RücklieferungsTyp), oRow.Rücklieferungstyp),
                               AuftragDefinition.RücklieferungsTyp))
                End If

                If Not IsDBNull(oRow.Fehlercode) And Not IsNothing(oRow.Fehlercode) AndAlso oRow.Rücklieferungstyp <> "" Then
                    oRow.FehlerName = OBREREN.Global.Enums.Functions.EnumHelper.GetDescription(CType(CInt(oRow.Fehlercode), AuftragDefinition.ServiceFehlerCodes))
                End If

                Debug.Print("Reparaturergebnis")
                If Not IsDBNull(oRow.Reparaturergebnis) And Not IsNothing(oRow.Reparaturergebnis) AndAlso oRow.Rücklieferungstyp <> "" Then
                    oRow.ReparaturergebnisName = OBREREN.Global.Enums.Functions.EnumHelper.GetDescription(CType(CInt(oRow.Reparaturergebnis), AuftragDefinition.ReparaturErgebnis))
                End If

                Debug.Print("ZustandAB")
                If Not IsDBNull(oRow.ZustandAB) And Not IsNothing(oRow.ZustandAB) AndAlso oRow.Rücklieferungstyp <> "" Then
                    oRow.ZustandABName = OBREREN.Global.Enums.Functions.EnumHelper.GetDescription(CType(CInt(oRow.ZustandAB), AuftragDefinition.AuftragsZustand))
                End If

                Debug.Print("ZustandE")
                If Not IsDBNull(oRow.ZustandE) And Not IsNothing(oRow.ZustandE) AndAlso oRow.Rücklieferungstyp <> "" Then
                    oRow.ZustandEName = OBREREN.Global.Enums.Functions.EnumHelper.GetDescription(CType(CInt(oRow.ZustandE), AuftragDefinition.ZustandE))
                End If

                Debug.Print("ZustandLS")
                If Not IsDBNull(oRow.ZustandLS) And Not IsNothing(oRow.ZustandLS) AndAlso oRow.Rücklieferungstyp <> "" Then
                    oRow.ZustandLSName = OBREREN.Global.Enums.Functions.EnumHelper.GetDescription(CType(CInt(oRow.ZustandLS), AuftragDefinition.ZustandLS))
                End If

                Debug.Print("ZustandRG")
                If Not IsDBNull(oRow.ZustandRG) And Not IsNothing(oRow.ZustandRG) AndAlso oRow.Rücklieferungstyp <> "" Then
                    oRow.ZustandRGName = OBREREN.Global.Enums.Functions.EnumHelper.GetDescription(CType(CInt(oRow.ZustandRG), AuftragDefinition.ZustandRG))
                End If

            Next
            Debug.Print("FillFields=True")
            Return True
        End Function

#End Region

#Region "Search SA"

        ''' <summary>
        ''' Returns True when at least one RelFB row has ANR equal to the argument and SAINT 10,
        ''' else False.
        ''' </summary>
        Public Function SearchServiceAuftrag(ANR As String) As Boolean
            Dim _result As Boolean = False
            Try
                Using _con As New Odbc.OdbcConnection(_strConnectionString)
                    With _con
                        .Open()
                        ' This is thrown inside the Try, so the catch below wraps it in a further
                        ' ErrorArgsException.
                        If .State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                    End With

                    Using _Cmd_CountLS As New Odbc.OdbcCommand("SELECT COUNT(ANR) FROM dorveren.RelFB WHERE ANR=? AND SAINT = 10 ", _con)
                        With _Cmd_CountLS
                            ' ODBC binds the ? placeholder by position, so the parameter name
                            ' plays no part in the match.
                            .Parameters.Add("LSNR", Odbc.OdbcType.NVarChar).Value = ANR
                            ' ExecuteScalar yields the COUNT result; a count of 2 gives True,
                            ' while 0 leaves the result False.
                            If CInt(.ExecuteScalar) > 0 Then _result = True
                        End With
                    End Using

                    _con.Close()
                End Using
            Catch ex As Exception
                ' Any failure, from opening the connection to running the query, is rethrown as an
                ' ErrorArgsException carrying the class name, the method name and the searched
                ' number.
                Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Fehler beim Laden der Angebotsnummer: " & ANR)
            End Try
            Return _result
        End Function

#End Region

    End Class

#End Region


End Namespace
