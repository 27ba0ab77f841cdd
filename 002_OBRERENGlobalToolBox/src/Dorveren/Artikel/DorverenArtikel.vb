' Reads one company's article records from SQL Server, using tblArtikel or tblArtikelOBTAVEX
' according to the Company given to the constructor. LoadList fills the single tblArtikel instance
' the class keeps and exposes, Search returns a fresh table, and the Exist_ and Get_ methods
' return one flag or value straight from the database. Each method opens and closes its own
' connection from _strConnectionString, so after construction the calls can come in any order. Any
' failure inside a method's Try is rethrown wrapped in ErrorArgsException with the class and
' method name.
Imports System.Data.SqlClient
Imports OBREREN.[Global].ToolBox.ErrorHandling
Imports OBREREN.[Global].Enums.Dorveren

Namespace Dorveren.Artikel

Public Class DorverenArtikel
  Inherits DorverenArtikelBase

  ''' <summary>
  ''' Set in the constructor, and each query in the class branches on it to pick the table.
  ''' </summary>
  Private _enuCompany As Company
  ''' <summary>
  ''' Created once in the constructor and refilled in place, so a reference taken from tblArtikel
  ''' sees the rows of each later LoadList or Clear.
  ''' </summary>
  Private _tblArtikel As dsArtikel.tblArtikelDataTable

#Region "Properites"
  Public ReadOnly Property tblArtikel As dsArtikel.tblArtikelDataTable
    Get
      Return _tblArtikel
    End Get
  End Property


#End Region

#Region "New"

  ''' <summary>
  ''' The table starts empty; nothing is read from the database until LoadList or one of the query
  ''' methods is called.
  ''' </summary>
  Public Sub New(Company As Company, ConnectionString As String)
    MyBase.New(ConnectionString)
    _tblArtikel = New dsArtikel.tblArtikelDataTable

    _enuCompany = Company

  End Sub
#End Region

#Region "Methods Public"

  ''' <summary>
  ''' Lädt Dorveren Artikel abhängig vom gewählten Filter
  ''' </summary>
  ''' <param name="enuLoadFilter">Member von Artikel_LoadFilter welcher den zu verwendenden Filter angibt</param>
  <Obsolete("Veraltet. LoadList() ohne Parameter benutzen.")>
  Public Function LoadList(ByVal enuLoadFilter As Artikel_LoadFilter) As Boolean
    ' Set to True only after the Try, and a failure throws instead of returning False, so callers
    ' get either True or an exception.
    Dim blnResult As Boolean = False

    ' Cleared before the Try, so a load that fails does not leave the earlier rows in the table.
    _tblArtikel.Rows.Clear()

    Try

      Using Connection As New SqlConnection(_strConnectionString)

        ' Open throws by itself when no connection can be made; the state check below throws
        ' inside the Try, so its exception reaches the Catch and is wrapped a second time.
        Connection.Open()

        '! Überprüfung ob Connection offen ist
        If Connection.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

        Using command As New SqlCommand

          command.Connection = Connection

          ' The company selects the table: tblArtikel for OBREREN, tblArtikelOBTAVEX for OBTAVEX.
          ' A company or filter value not listed leaves CommandText empty, so Fill fails and
          ' surfaces as ErrorArgsException.
          Select Case _enuCompany
            Case Company.OBREREN
              Select Case enuLoadFilter
                Case Artikel_LoadFilter.UnFiltered
                  command.CommandText = "SELECT * FROM tblArtikel ORDER BY MNR"
                Case Artikel_LoadFilter.SETFLAG_90
                  command.CommandText = "SELECT * FROM tblArtikel WHERE SETFLAG=90 ORDER BY MNR"
              End Select

            Case Company.OBTAVEX
              Select Case enuLoadFilter
                Case Artikel_LoadFilter.UnFiltered
                  command.CommandText = "SELECT * FROM tblArtikelOBTAVEX ORDER BY MNR"
                Case Artikel_LoadFilter.SETFLAG_90
                  command.CommandText = "SELECT * FROM tblArtikelOBTAVEX WHERE SETFLAG=90 ORDER BY MNR"
              End Select
          End Select


          Using Adapter As New SqlDataAdapter(command)
            _tblArtikel.Rows.Clear()
            ' Every query here ends in ORDER BY MNR, so the table holds the rows sorted by MNR.
            Adapter.Fill(_tblArtikel)
          End Using

        End Using

        Connection.Close()

      End Using

    Catch ex As Exception

      ' The filter is joined into the message with &, which turns the enum into its numeric value
      ' rather than its member name.
      Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Das Laden des Dorveren Artikels ist fehlgeschlagen. ÜP: " & enuLoadFilter)

    End Try
    blnResult = True

    Return blnResult

  End Function



  ''' <summary>
  ''' Lädt ungefiltert alle Informartikel ohne Einschränkung durch Setflag send/extra
  ''' </summary>
  Public Function LoadList() As Boolean
    ' Loads the same rows as the obsolete overload with UnFiltered: every row of the company's
    ' table, with no SETFLAG condition.
    Dim blnResult As Boolean = False

    _tblArtikel.Rows.Clear()

    Try

      Using Connection As New SqlConnection(_strConnectionString)

        Connection.Open()

        '! Überprüfung ob Connection offen ist
        If Connection.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

        Using command As New SqlCommand

          command.Connection = Connection

          ' Only the two listed companies set a query; any other value leaves the command empty
          ' and the load ends in the Catch.
          Select Case _enuCompany
            Case Company.OBREREN
              command.CommandText = "SELECT * FROM tblArtikel ORDER BY MNR"


            Case Company.OBTAVEX
              command.CommandText = "SELECT * FROM tblArtikelOBTAVEX ORDER BY MNR"

          End Select


          Using Adapter As New SqlDataAdapter(command)
            _tblArtikel.Rows.Clear()
            Adapter.Fill(_tblArtikel)
          End Using

        End Using

        Connection.Close()

      End Using

    Catch ex As Exception

      Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Das Laden des Dorveren Artikels ist fehlgeschlagen.")

    End Try
    blnResult = True

    Return blnResult

  End Function

  ''' <summary>
  ''' Counts matches on the server instead of loading rows, e.g. two rows with MNR 100 give a count
  ''' of 2 and True, no row gives 0 and False.
  ''' </summary>
  Public Function Exist_MNR(strMNR As String) As Boolean
    Dim Result As Boolean = False

    Try

      Using Connection As New SqlConnection(_strConnectionString)

        Connection.Open()

        '! Überprüfung ob Connection offen ist
        If Connection.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

        Using command As New SqlCommand

          command.Connection = Connection

          command.Parameters.Add("MNR", SqlDbType.NVarChar).Value = strMNR

          Select Case _enuCompany
            Case Company.OBREREN
              command.CommandText = "SELECT COUNT(MNR) FROM tblArtikel WHERE MNR=@MNR"
            Case Company.OBTAVEX
              command.CommandText = "SELECT  COUNT(MNR) FROM tblArtikelOBTAVEX WHERE MNR=@MNR"
          End Select

          ' COUNT returns exactly one row, so ExecuteScalar yields a number here, and CInt gets 0
          ' rather than Nothing when nothing matches.
          Dim i As Integer = CInt(command.ExecuteScalar)

          If i > 0 Then Result = True

        End Using

        Connection.Close()

      End Using

    Catch ex As Exception

      Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Das Laden des Dorveren Artikels mit der MNR " & strMNR & " ist fehlgeschlagen.")

    End Try

    Return Result

  End Function

  ''' <summary>
  ''' Counts rows whose KTXT equals the argument; COUNT(MNR) skips rows where MNR is NULL, so a
  ''' match whose MNR is NULL alone gives False.
  ''' </summary>
  Public Function Exist_KTXT(strKTXT As String) As Boolean
    Dim Result As Boolean = False

    Try

      Using Connection As New SqlConnection(_strConnectionString)

        Connection.Open()

        '! Überprüfung ob Connection offen ist
        If Connection.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

        Using command As New SqlCommand

          command.Connection = Connection

          command.Parameters.Add("KTXT", SqlDbType.NVarChar).Value = strKTXT

          Select Case _enuCompany
            Case Company.OBREREN
              command.CommandText = "SELECT COUNT(MNR) FROM tblArtikel WHERE KTXT=@KTXT"
            Case Company.OBTAVEX
              command.CommandText = "SELECT COUNT(MNR) FROM tblArtikelOBTAVEX WHERE KTXT=@KTXT"
          End Select

          Dim i As Integer = CInt(command.ExecuteScalar)

          If i > 0 Then Result = True

        End Using

        Connection.Close()

      End Using

    Catch ex As Exception

      Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Das Laden des Dorveren Artikels mit dem KTXT " & strKTXT & "ist fehlgeschlagen.")

    End Try

    Return Result

  End Function

  ''' <summary>
  ''' Lädt Dorveren Artikel abhängig des an den Methodenaufruf übergebenen Filters
  ''' </summary>
  ''' <param name="enuSearchCriterion">Filter nach welchem gesucht werden soll. Als Member der Enumeration Artikel_Search</param>
  ''' <param name="strSearchValue">Der Suchwert</param>
  Public Function Search(enuSearchCriterion As Artikel_Search, strSearchValue As String) As dsArtikel.tblArtikelDataTable

    ' A new table for each call, so a search never touches the rows LoadList put into tblArtikel.
    Dim tblSearchResult As New dsArtikel.tblArtikelDataTable

    Try

      Using Connection As New SqlConnection(_strConnectionString)

        Connection.Open()

        '! Überprüfung ob Connection offen ist
        If Connection.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

        Using command As New SqlCommand

          command.Connection = Connection

          ' The search value is always sent as a parameter; the criterion only decides which
          ' column the WHERE compares it with.
          command.Parameters.Add("Value", SqlDbType.NVarChar).Value = strSearchValue

          Select Case _enuCompany
            Case Company.OBREREN
              Select Case enuSearchCriterion
                Case Artikel_Search.SearchForKTXT
                  command.CommandText = ("SELECT * FROM tblArtikel WHERE KTXT=@Value")
                Case Artikel_Search.SearchForMNR
                  command.CommandText = ("SELECT * FROM tblArtikel WHERE MNR=@Value")
              End Select

            Case Company.OBTAVEX
              Select Case enuSearchCriterion
                Case Artikel_Search.SearchForKTXT
                  command.CommandText = ("SELECT * FROM tblArtikelOBTAVEX WHERE KTXT=@Value")
                Case Artikel_Search.SearchForMNR
                  command.CommandText = ("SELECT * FROM tblArtikelOBTAVEX WHERE MNR=@Value")
              End Select
          End Select

          Using Adapter As New SqlDataAdapter(command)
            ' No ORDER BY here, so rows come in whatever order the server returns; no match gives
            ' an empty table, not Nothing.
            Adapter.Fill(tblSearchResult)
          End Using

        End Using

        Connection.Close()

      End Using

    Catch ex As Exception
      Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Das Laden des Dorveren Artikels ist fehlgeschlagen. ÜP: Enum " & enuSearchCriterion & " SearchValue " & strSearchValue)
    End Try

    Return tblSearchResult

  End Function

  ''' <summary>
  ''' Returns the MNR of the first row the server returns for this KTXT, or an empty string when no
  ''' row matches.
  ''' </summary>
  Public Function Get_MNR_For_KTXT(strKTXT As String) As String
    Dim Result As String = ""

    Try

      Using Connection As New SqlConnection(_strConnectionString)

        Connection.Open()

        '! Überprüfung ob Connection offen ist
        If Connection.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

        Using command As New SqlCommand

          command.Connection = Connection

          Select Case _enuCompany
            Case Company.OBREREN
              command.CommandText = "SELECT MNR FROM tblArtikel WHERE KTXT=@KTXT"
            Case Company.OBTAVEX
              command.CommandText = "SELECT MNR FROM tblArtikelOBTAVEX WHERE KTXT=@KTXT"
          End Select

          command.Parameters.Add("KTXT", SqlDbType.NVarChar).Value = strKTXT

          Using objReader As SqlDataReader = command.ExecuteReader()

            ' Read comes before the HasRows test, and HasRows reports whether the result had any
            ' row, so with no match Result stays empty; when several rows share the KTXT only the
            ' first is read, and without ORDER BY which one that is is not fixed.
            objReader.Read()
            If objReader.HasRows Then
              ' A NULL MNR becomes an empty string through ToString, the same result a caller gets
              ' for no match.
              Result = objReader("MNR").ToString
              objReader.Close()
            End If

          End Using

        End Using

        Connection.Close()

      End Using

    Catch ex As Exception

      Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Das Laden des Dorveren Artikels mit dem KTXT " & strKTXT & " ist fehlgeschlagen.")

    End Try

    Return Result

  End Function

  ''' <summary>
  ''' Works like Get_MNR_For_KTXT the other way round: the KTXT of the first row with this MNR, or
  ''' an empty string when no row matches or its KTXT is NULL.
  ''' </summary>
  Public Function Get_KTXT_For_MNR(strMNR As String) As String
    Dim Result As String = ""

    Try

      Using Connection As New SqlConnection(_strConnectionString)

        Connection.Open()

        '! Überprüfung ob Connection offen ist
        If Connection.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

        Using command As New SqlCommand

          command.Connection = Connection

          Select Case _enuCompany
            Case Company.OBREREN
              command.CommandText = "SELECT KTXT FROM tblArtikel WHERE MNR=@MNR"
            Case Company.OBTAVEX
              command.CommandText = "SELECT KTXT FROM tblArtikelOBTAVEX WHERE MNR=@MNR"
          End Select

          ' Added after CommandText, which is fine because the parameter is only sent when
          ' ExecuteReader runs.
          command.Parameters.Add("MNR", SqlDbType.NVarChar).Value = strMNR

          Using objReader As SqlDataReader = command.ExecuteReader()

            objReader.Read()
            If objReader.HasRows Then
              Result = objReader("KTXT").ToString
              objReader.Close()
            End If

          End Using

        End Using

        Connection.Close()

      End Using

    Catch ex As Exception

      Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Das Laden des Dorveren Artikels mit der MNR " & strMNR & " ist fehlgeschlagen.")

    End Try

    Return Result

  End Function
  ''' <summary>
  ''' Empties the in-memory table only; rows in the database are not touched, and the next LoadList
  ''' fills the same instance again.
  ''' </summary>
  Public Sub Clear()
    _tblArtikel.Rows.Clear()
  End Sub


#End Region

End Class



End Namespace
