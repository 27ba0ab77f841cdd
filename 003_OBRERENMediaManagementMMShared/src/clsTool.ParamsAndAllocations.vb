' Manages a tool's row in tblDocument in the catalog database: its semicolon-separated dimension
' string, its enabled flag, its links to machine specifications and suggestion definitions, and
' its deletion. Each method opens its own connection from AppSettings and targets the row whose
' tblDocumentID is _iID. DelParamsValue and SetParamsValue update strDimension after they write,
' so the cached copy stays equal to the stored row. GetMachineVerwendungID and GetISPVerwendungID
' return queues that DeleteMachineAlloc and DeleteISPAlloc drain one entry at a time, and disable
' and Delete check those queues first. GetXValueFromDimensions and RetrieveParamsValues read the
' dimension text back as key=value pairs.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports Ionic.Zip
Imports OBREREN.Global.ToolBox
Imports OBREREN.Global.ToolBox.Dorveren.Artikel
Imports OBREREN.Global.ToolBox.Dorveren.Artikel.dsArtikel
Imports OBREREN.MediaManagement.MMShared.MMShared

Partial Public Class clsTool
    Inherits clsToolBase

#Region "Properties / Members"

    ''' <summary>
    ''' Signature for handlers that take an ErrorArgs; LoadSTSLokal raises ErrorOccurred with one
    ''' filled in from a caught exception.
    ''' </summary>
    Public Delegate Sub ErrorOccurredEventHandler(ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)

#End Region

#Region " Constructors "

#End Region

#Region " Destructors "

#End Region

#Region " Operators "

#End Region

#Region " Methods "

#End Region

#Region " Functions "


    ''' <summary>
    ''' Scans strDimension, text like "D=12mm;L=80mm", for the segment whose text before "=" equals
    ''' Field. It returns the number after "=" with "mm" removed, so Field "L" gives 80. The loop
    ''' does not stop at the first hit, so if Field appears twice the last segment wins, and 0 is
    ''' returned when nothing matches.
    ''' </summary>
    Private Function GetXValueFromDimensions(Field As String) As Double
        Dim tmp As Double = 0
        Dim splitdimension = strDimension.Split(";")

        For Each Value In splitdimension
            ' Only the text before the first "=" is compared, and a segment without "=" is skipped
            ' even when its whole text equals Field. If what follows "=" is not numeric once "mm"
            ' is removed, CDbl throws.
            If Value.Split("=")(0) = Field AndAlso Value.Contains("=") Then
                tmp = CDbl(Value.Split("=")(1).Replace("mm", ""))
            End If
        Next

        Return tmp

    End Function

    Public Sub DelParamsValue()
        Using Connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            Connection.Open()
            Dim command As New SqlCommand("Update tblDocument Set Dimension=@Value, FK_tblDimensioningID=@Value where tblDocumentID=@ToolID", Connection)
            command.Parameters.Add("Value", SqlDbType.NVarChar)
            command.Parameters.Add("ToolID", SqlDbType.Int)
            command.Parameters("Value").Value = DBNull.Value
            command.Parameters("ToolID").Value = _iID
            command.ExecuteNonQuery()
            ' After this, GetXValueFromDimensions returns 0 for every field.
            strDimension = ""

            Connection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Value must be non-empty, because First and Last need at least one character.
    ''' </summary>
    Public Sub SetParamsValue(Value As String, FK_tblDimensioningID As Integer)

        ' Only one separator is removed at each end: ";D=12;L=80;" becomes "D=12;L=80", while
        ' ";;D=12" still keeps one leading ";".
        If Value.First = ";" Then
            Value = Value.Substring(1)
        End If

        If Value.Last = ";" Then
            Value = Value.Substring(0, Value.Length - 1)
        End If


        Using Connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            Connection.Open()
            Dim command As New SqlCommand("Update tblDocument Set Dimension=@Value, FK_tblDimensioningID=@FK_tblDimensioningID where tblDocumentID=@ToolID", Connection)
            command.Parameters.Add("Value", SqlDbType.NVarChar).Value = Value
            command.Parameters.Add("ToolID", SqlDbType.Int).Value = _iID
            command.Parameters.Add("FK_tblDimensioningID", SqlDbType.Int).Value = FK_tblDimensioningID
            command.ExecuteNonQuery()
            ' The cache receives the trimmed text, which is the same string that was stored.
            strDimension = Value
            Connection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Removes this tool from every specification ID returned by GetMachineVerwendungID. One
    ''' clsMachineSpec is reused, and each dequeued ID is loaded into it before RemoveTool is called
    ''' with _iID and AddToBlacklist. The queue is empty when the loop ends.
    ''' </summary>
    Public Sub DeleteMachineAlloc(ByVal AddToBlacklist As Boolean)
        Dim UseList As Queue = GetMachineVerwendungID()
        Dim mclSpec As New clsMachineSpec("de")

        While UseList.Count > 0
            mclSpec.Load(CInt(UseList.Dequeue))
            mclSpec.RemoveTool(_iID, AddToBlacklist)
        End While

    End Sub


    ''' <summary>
    ''' Each queued pair loads its suggestion definition by IspID and deletes the exact allocation
    ''' row by ToolAllocationID. One clsSuggestionBase is reused for all pairs.
    ''' </summary>
    Public Sub DeleteISPAlloc()
        Dim UseList As Queue(Of GetISPVerwendungReturn) = GetISPVerwendungID()
        Dim sclSpec As New clsSuggestionBase(False)
        Dim ispAlloc As GetISPVerwendungReturn

        While UseList.Count > 0
            ispAlloc = UseList.Dequeue
            sclSpec.Load(ispAlloc.IspID)
            sclSpec.DelTool(ispAlloc.ToolAllocationID)
        End While

    End Sub

    ''' <summary>
    ''' Detaches the tool from machine specifications (without blacklisting) and from suggestions,
    ''' then clears the enabled flag. Each Get...VerwendungID query here runs again inside the
    ''' matching Delete method.
    ''' </summary>
    Public Sub disable()

        If GetMachineVerwendungID.Count > 0 Then DeleteMachineAlloc(False)
        If GetISPVerwendungID.Count > 0 Then DeleteISPAlloc()

        setState(False)

    End Sub

    ''' <summary>
    ''' Only the enabled flag is set; allocations removed by disable are not restored.
    ''' </summary>
    Public Sub enable()

        setState(True)

    End Sub

    Private Sub setState(value As Boolean)

        Using Connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
            Connection.Open()
            Dim command As New SqlCommand("Update tblDocument Set enabled=@Value where tblDocumentID=@ToolID", Connection)
            command.Parameters.Add("Value", SqlDbType.Bit)
            command.Parameters.Add("ToolID", SqlDbType.Int)
            command.Parameters("Value").Value = value
            command.Parameters("ToolID").Value = _iID
            command.ExecuteNonQuery()
            Connection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Collects the tblSpezifikationTypHerstellerID of each specification set that reaches this
    ''' document through a category set. The values are Integers in a non-generic Queue, ordered by
    ''' H.Hersteller. The joins to tblHersteller, tblTyp, tblSpezifikation and tblKategorie also
    ''' drop rows whose references have no match.
    ''' </summary>
    Public Function GetMachineVerwendungID() As Queue
        Dim queResult As New Queue

        Using connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
            connection.Open()

            ' If the connection is not open, the user is told and an empty queue is returned,
            ' which callers read as no allocations.
            If Not connection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return queResult
            End If

            Using command As New SqlCommand( _
            "SELECT STH.tblSpezifikationTypHerstellerID" & _
            " FROM ((((((((tblHersteller as H" & _
            " INNER JOIN tblHerstellerTyp as HT ON HT.Hersteller = H.tblHerstellerID) " & _
            " INNER JOIN tblTyp as T On HT.Typ = T.tblTypID)" & _
            " INNER JOIN tblSpezifikationTypHersteller as STH On HT.tblHerstellerTypID = STH.HerstellerTyp)" & _
            " INNER JOIN tblSpezifikation as S On STH.Spezifikation = S.tblSpezifikationID)" & _
            " INNER JOIN tblSpezifikationSetKategorie as SSK On STH.tblSpezifikationTypHerstellerID = SSK.SpezifikationSet)" & _
            " INNER JOIN tblKategorie as K On SSK.Kategorie = K.tblKategorieID)" & _
            " INNER JOIN tblKategorieSetDocument as KSD On SSK.tblSpezifikationSetKategorieID = KSD.KategorieSet)" & _
            " INNER JOIN tblDocument as D On KSD.Document = D.tblDocumentID)" & _
            " Where D.tblDocumentID = @ID order by H.Hersteller", connection)

                With command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iID
                End With

                Using dr As SqlDataReader = command.ExecuteReader
                    While dr.Read
                        queResult.Enqueue(CInt(dr("tblSpezifikationTypHerstellerID")))
                    End While
                End Using

            End Using

            connection.Close()
        End Using

        Return queResult
    End Function

    ''' <summary>
    ''' Builds a display text of the names of the suggestion definitions that list this tool, each
    ''' name followed by a line break. Two hits give "A", newline, "B", newline; no hits give an
    ''' empty string.
    ''' </summary>
    Public Function GetISPVerwendung() As String
        Dim strResult As String = ""

        Using connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
            connection.Open()

            If Not connection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo Finalize
            End If

            Using command As New SqlCommand( _
              "SELECT SD.Name from tblSuggestionDefinition as SD" & _
            " inner join tblSuggestionTools as ST on ST.fk_tblSuggestionDefinitionID=SD.tblSuggestionDefinitionID" & _
            " inner join tblDocument as D on D.tblDocumentID = ST.fk_tblDocumentID" & _
            " where D.tblDocumentID=@ID", connection)

                With command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iID
                End With

                Using dr As SqlDataReader = command.ExecuteReader
                    While dr.Read
                        strResult &= dr("Name").ToString & vbNewLine
                    End While
                End Using

            End Using

            connection.Close()
        End Using

Finalize:

        Return strResult

    End Function

    ''' <summary>
    ''' Returns one GetISPVerwendungReturn per tblSuggestionTools row that links this document. Each
    ''' pairs the definition ID with that row's own ID, which is what DeleteISPAlloc needs.
    ''' </summary>
    Public Function GetISPVerwendungID() As Queue(Of GetISPVerwendungReturn)
        Dim queResult As New Queue(Of GetISPVerwendungReturn)

        Using connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
            connection.Open()

            If Not connection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return queResult
            End If

            Using command As New SqlCommand( _
              "SELECT SD.tblSuggestionDefinitionID,ST.tblSuggestionToolsID from tblSuggestionDefinition as SD" & _
            " inner join tblSuggestionTools as ST on ST.fk_tblSuggestionDefinitionID=SD.tblSuggestionDefinitionID" & _
            " inner join tblDocument as D on D.tblDocumentID = ST.fk_tblDocumentID" & _
            " where D.tblDocumentID=@ID", connection)

                With command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iID
                End With

                Using dr As SqlDataReader = command.ExecuteReader
                    While dr.Read
                        Dim grR As New GetISPVerwendungReturn
                        grR.IspID = CInt(dr("tblSuggestionDefinitionID"))
                        grR.ToolAllocationID = CInt(dr("tblSuggestionToolsID"))

                        queResult.Enqueue(grR)
                    End While
                End Using

            End Using

            connection.Close()
        End Using

        Return queResult
    End Function

    ''' <summary>
    ''' The tool is deleted only when it has no machine or suggestion allocations. Otherwise the
    ''' user is told why, and False is returned before anything is removed.
    ''' </summary>
    Public Function Delete() As Boolean

        If GetMachineVerwendungID.Count > 0 Then
            MessageBox.Show("Werkzeug ist Maschinen zugeordnet und kann nicht gelöscht werden.", "Hinweis...", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        If GetISPVerwendungID.Count > 0 Then
            MessageBox.Show("Werkzeug ist Erstausrüstungsvorschlägen zugeordnet und kann nicht gelöscht werden.", "Hinweis...", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        _Files.Delete()

        Using Connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
            Dim blnResult As Boolean = False
            Connection.Open()

            If Not Connection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo FinalizeMe
            End If

            Using command As New SqlCommand("Delete from tblDocument Where tblDocumentID=@ID", Connection)

                With command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iID
                End With

                command.ExecuteNonQuery()
                blnResult = True
                Me.Clear()

            End Using

            Connection.Close()
            ' True comes back only when the DELETE has run; the FinalizeMe path, reached when the
            ' connection is not open, returns False.
            Return blnResult
        End Using


FinalizeMe:
        Return False

    End Function

    ''' <summary>
    ''' Lädt das dsArtikel.tblArtikelDataTable anhand der Artikelnummer aus der lokalen DB
    ''' </summary>
    ''' <returns>dsArtikel.tblArtikelDataTable</returns>
    Public Shared Function LoadSTSLokal(MNR As String) As Global.OBREREN.Global.ToolBox.Dorveren.Artikel.dsArtikel.tblArtikelDataTable
        ' The result stays Nothing unless the fill completes. Callers therefore get Nothing on a
        ' closed connection or an exception, and a possibly empty table otherwise.
        Dim result As dsArtikel.tblArtikelDataTable = Nothing
        Dim dt As New dsArtikel.tblArtikelDataTable

        Try

            Using Connection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolLight'")
                Connection.Open()

                If Not Connection.State = ConnectionState.Open Then
                    GoTo FinalizeMe
                End If

                Using dadapter As New SqlClient.SqlDataAdapter(New SqlCommand( _
                       "SELECT [MNR],[KTXT],[STSGroup],[STS1],[STS1TEXT],[STS2],[STS2TEXT],[STS3],[STS3TEXT],[STS4],[STS4TEXT],[STS5]," & _
                       "[STS5TEXT],[STS6],[STS6TEXT],[STS7],[STS7TEXT],[STS8],[STS8TEXT],[STS9],[STS9TEXT],[STS10],[STS10TEXT]," & _
                       "[STS11],[STS11TEXT],[STS12],[STS12TEXT],[STS13],[STS13TEXT],[STS14],[STS14TEXT],[STS15],[STS15TEXT],[STS16]," & _
                       "[STS16TEXT],[STS17],[STS17TEXT],[STS18],[STS18TEXT],[STS19],[STS19TEXT],[STS20],[STS20TEXT]" & _
                       " FROM tblDocument where MNR=@MNR", Connection))
                    dadapter.SelectCommand.Parameters.Add("MNR", SqlDbType.NVarChar).Value = MNR
                    ' Fill adds one row per tblDocument row with this MNR, carrying KTXT, STSGroup
                    ' and the twenty STS/STSTEXT column pairs.
                    dadapter.Fill(dt)
                End Using

                Connection.Close()
                result = dt

            End Using

FinalizeMe:

            Return result

        Catch ex As Exception
            ' The error is reported through ErrorOccurred rather than rethrown. The function then
            ' ends without reaching a Return, so it yields Nothing.
            Dim Err As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            Err.ClassName = "clsToolComplete"
            Err.FunctionName = "LoadSTSLokal"
            Err.SystemException = ex
            Err.FriendlyErrorText = ""
            RaiseEvent ErrorOccurred(Err)
        End Try

    End Function
#End Region

#Region " User Functions "

    ''' <summary>
    ''' Retrieves the individual dimensions as a Dictionary.
    ''' </summary>
    Public Function RetrieveParamsValues() As Dictionary(Of String, String)
        ' Keeps only segments of Dimension that contain "=" and do not end with it. The key is the
        ' text before the first "=" with every "+" removed, and the value is the text up to the
        ' next "=". For example, "+D=12;L=;X" gives {D: 12}. A key that occurs twice makes
        ' Dictionary.Add throw.
        Dim Dict As New Dictionary(Of String, String)

        For Each sTmp As String In Dimension.Split(";")
            If sTmp.Contains("=") = False Or sTmp.EndsWith("=") Then Continue For
            Dict.Add(sTmp.Split("=")(0).Replace("+", ""), sTmp.Split("=")(1))
        Next

        Return Dict
    End Function

    Public Function RetrieveParamsValueByKey(ByVal Key As String) As String
        ' For a missing key, FirstOrDefault yields a default KeyValuePair whose Key is Nothing,
        ' and that is how absence is detected. The dictionary is built a second time for the
        ' actual lookup, and Key must match the stored key with its "+" removed.
        If IsNothing((From x As KeyValuePair(Of String, String) In RetrieveParamsValues() Where x.Key = key).FirstOrDefault.Key) Then Return Nothing
        Return RetrieveParamsValues()(Key)
    End Function

#End Region
End Class
