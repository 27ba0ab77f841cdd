' Loads one stock item row from relWMSSTOCKITEM by its serial number and exposes its serial
' numbers, item number, and order number and type as read-only properties. The caller passes an
' ODBC connection string to the constructor and then calls Load. Load clears the string fields,
' runs a parameterised query limited to rows with ARCHIVESTATUS 0, and copies the first matching
' row. A missing row gives False, and any error is thrown wrapped in ErrorArgsException.
Option Strict On

Imports System.Data.Odbc
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace Dorveren.Lager
    ''' <summary>
    ''' Basisklasse für das Laden und Verwalten eines Lagerteils auf welchem eine Serien-Nr festgelegt wurde
    ''' </summary>
    Public Class LagerteilbestandsatzBase

        ''' <summary>
        ''' Protected so derived classes can use the same connection string; each Load opens and
        ''' disposes its own connection with it.
        ''' </summary>
        Protected _strConnectionString As String
#Region "Konstruktoren"
        Public Sub New(ByVal Connectionstring As String)
            _strConnectionString = Connectionstring
        End Sub
#End Region

        ''' <summary>
        ''' These start as Nothing and become empty strings at the first Load, and a null column
        ''' leaves its field at that empty string.
        ''' </summary>
        Private _strSeriennummer As String
        Private _strExterneSeriennummer As String
        Private _strMNR As String
        Private _strAuftragsnummer As String
        ''' <summary>
        ''' Filled by casting the PUTOR_ORDERTYPE value to the enum, without checking that the
        ''' number is one of its defined members.
        ''' </summary>
        Private _Auftragstyp As LagerteilbestandsatzDefinition.Auftragstyp

        Public ReadOnly Property Seriennummer As String
            Get
                Return _strSeriennummer
            End Get
        End Property
        Public ReadOnly Property ExterneSeriennummer As String
            Get
                Return _strExterneSeriennummer
            End Get
        End Property
        Public ReadOnly Property MNR As String
            Get
                Return _strMNR
            End Get
        End Property
        Public ReadOnly Property Auftragsnummer As String
            Get
                Return _strAuftragsnummer
            End Get
        End Property
        Public ReadOnly Property Auftragstyp As LagerteilbestandsatzDefinition.Auftragstyp
            Get
                Return _Auftragstyp
            End Get
        End Property

#Region "Methoden"
        ''' <summary>
        ''' lädt den angegebenen Lagerteilbestandszatz anhand der Seriennummer 
        ''' </summary>
        ''' <param name="Seriennummer">Seriennummer (string:50)</param>
        ''' <returns>bei erfolgreichem Laden "True" </returns>
        Public Function Load(ByVal Seriennummer As String) As Boolean

            ' Returns False only when no row with ARCHIVESTATUS 0 has the given serial number. A
            ' connection or read failure is thrown as ErrorArgsException and never reported as
            ' False.
            Try
                ' Runs before the query so that a failed or empty lookup does not leave the string
                ' fields holding values from an earlier serial number.
                Clear()
                Using DBCon As New OdbcConnection(Me._strConnectionString)
                    DBCon.Open()
                    ' This is thrown inside the Try, so the Catch wraps it again together with the
                    ' serial number.
                    If DBCon.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                    ' The XML literal with CDATA only serves to write a multi-line SQL string, and
                    ' .Value returns its plain text.
                    Dim cmdString = <![CDATA[  SELECT
                                                        ITEMNO, SERIALNO, EXTSERIALNO, PUTOR_ORDERNO, PUTOR_ORDERTYPE
                                                        FROM dorveren.relWMSSTOCKITEM 
                                                        WHERE (SERIALNO = ?) AND (ARCHIVESTATUS = 0)]]>.Value
                    Using DBCmd As New OdbcCommand(cmdString, DBCon)
                        ' ODBC binds ? by position, so the name "SerNo" is not matched against the
                        ' SQL; the value is sent as VarChar.
                        DBCmd.Parameters.Add("SerNo", OdbcType.VarChar).Value = Seriennummer
                        ' Only the first row is read and any further rows with the same serial
                        ' number are ignored. The query has no ORDER BY, so which row comes first
                        ' is left to the database. Returning False inside these Using blocks still
                        ' disposes the reader and the connection.
                        Using MontageRow = DBCmd.ExecuteReader()
                            '   Keine Datensätze gefunden --> Angegebene Seriennummer wurde nicht gefunden
                            If Not MontageRow.HasRows Then Return False
                            '   Datensatz wurde gefunden --> Einlesen
                            MontageRow.Read()
                            ' Each column is copied only when it is not null.
                            If Not IsDBNull(MontageRow.Item("SERIALNO")) Then _strSeriennummer = CType(MontageRow.Item("SERIALNO"), String)
                            If Not IsDBNull(MontageRow.Item("EXTSERIALNO")) Then _strExterneSeriennummer = CType(MontageRow.Item("EXTSERIALNO"), String)
                            If Not IsDBNull(MontageRow.Item("ITEMNO")) Then _strMNR = CType(MontageRow.Item("ITEMNO"), String)
                            If Not IsDBNull(MontageRow.Item("PUTOR_ORDERNO")) Then _strAuftragsnummer = CType(MontageRow.Item("PUTOR_ORDERNO"), String)
                            If Not IsDBNull(MontageRow.Item("PUTOR_ORDERTYPE")) Then _Auftragstyp = CType(MontageRow.Item("PUTOR_ORDERTYPE"), LagerteilbestandsatzDefinition.Auftragstyp)
                            MontageRow.Close()
                        End Using
                    End Using
                    DBCon.Close()
                End Using
            Catch ex As Exception
                ' Every exception, including a failed cast of a column value, is wrapped with the
                ' class name, method name and serial number.
                Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Fehler beim Laden der Montage mit der Seriennummer " & Seriennummer)
            End Try
            ' Reached only after a row was found and read without error.
            Return True
        End Function
        ''' <summary>
        ''' Private and called only by Load; it resets the four string fields to empty strings.
        ''' </summary>
        Private Sub Clear()
            _strSeriennummer = ""
            _strAuftragsnummer = ""
            _strExterneSeriennummer = ""
            _strMNR = ""
        End Sub
#End Region

    End Class
End Namespace
