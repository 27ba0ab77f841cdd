' Loads, edits, checks and prints one suggestion definition from the catalogue SQL database. A
' definition has a type, a number, quote and actual flags, an ordered tool list and machine
' allocations. Each method opens its own connection. Most writers first require a loaded
' definition, meaning an ID other than -1, which AddNew, Load or the ID constructors set. Tool and
' machine changes reload the in-memory tables afterwards, and tool changes clear the actual flag.
' PreFlightCheck gathers open issues into a status table, and the CreateReport overloads build or
' export the printed report.
#Region "Imports"

Imports OBREREN.Cad.Profile.Document
Imports System.IO
Imports DevExpress.XtraPrinting
Imports System.Data.SqlClient

#End Region

''' <summary>
''' Holds one definition in private fields and two DataTables. Both tables are always cleared and
''' refilled in place, never replaced, so references handed out through DetailsList and
''' SuggestionMachines keep showing current contents after every reload.
''' </summary>
Public Class clsSuggestionBase

#Region "Interne Variablen"

    ''' <summary>
    ''' -1 means no definition is loaded. AllocateMachineSuggestion, RemoveMachine,
    ''' DeleteMachineSuggestionAllocation, SaveSuggestionDetails, DelSuggestion, AddTool and DelTool
    ''' test for it and refuse to work with it. Clear and failed AddNew calls put it back to -1.
    ''' </summary>
    Private iID As Integer = -1
    Private strName As String = ""
    Private strDescription As String = ""
    Private strTitleValue As String = ""
    Private strEAVNumber As String = ""
    ''' <summary>
    ''' Quote and Actual are only read from the database in LoadSuggestionDetails. SetQuote and
    ''' SetActual change them by updating the row and reloading, never by assigning these fields
    ''' directly.
    ''' </summary>
    Private bQuote As Boolean = False
    Private bActual As Boolean = False

    ''' <summary>
    ''' Filled by LoadSuggestionDetails with Quantity, tblSuggestionToolsID, FK_tblDocumentID, MNR
    ''' and KTXT. Sort, PreFlightCheck and CreateXtraReport also clear it, and only Sort reloads it
    ''' afterwards.
    ''' </summary>
    Private dtSuggestionDetails As New DataTable("SuggestionDetail")
    ''' <summary>
    ''' Filled by LoadSuggestionMachines with one row per allocation: manufacturer, type and
    ''' specification names plus the allocation ID and the specification-type-manufacturer ID.
    ''' </summary>
    Private dtSuggestionMachines As New DataTable("SuggestionMachines")

    ''' <summary>
    ''' Clear does not reset this field. A value set before AddNew survives, and
    ''' SaveSuggestionDetails then writes it over the Typ 0 that the insert stores.
    ''' </summary>
    Private stTyp As SuggestionTyp = SuggestionTyp.standard

    ''' <summary>
    ''' Replaced by every PreFlightCheck call. ErrorHandlerPreflight appends NoDrawing rows to
    ''' whatever table this field holds when the drawing check raises its error event.
    ''' </summary>
    Private dtPreFlight As dsSuggestion.SuggestionPreflightDataTable

#End Region

    ''' <summary>
    ''' Literal text in the format pattern that SaveSuggestionDetails uses to build a missing EAV
    ''' number from the ID.
    ''' </summary>
    Private Const strNumberPrefix As String = "ISP"
    ''' <summary>
    ''' Report built by the latest CreateXtraReport call. The CreateReport overloads return it or
    ''' export it, so each call replaces the previous report.
    ''' </summary>
    Private Graphics As xrSuggestionGraphics
    ''' <summary>
    ''' Passed together with the machine's specification ID to clsThemeTitleGfxBase.GetPicture to
    ''' pick the title page background. It is only settable through the write-only Theme property.
    ''' </summary>
    Private strTheme As String = "OBREREN"

    Public WriteOnly Property Theme As String
        Set(value As String)
            strTheme = value
        End Set
    End Property
    
    Public ReadOnly Property Actual() As Boolean
        Get
            Return bActual
        End Get
    End Property

    Public ReadOnly Property Quote() As Boolean
        Get
            Return bQuote
        End Get
    End Property

    Public Property EAVNumber() As String
        Get
            Return strEAVNumber
        End Get
        Set(ByVal value As String)
            strEAVNumber = value
        End Set
    End Property

    Public Property Typ() As SuggestionTyp
        Get
            Return stTyp
        End Get
        Set(ByVal value As SuggestionTyp)
            stTyp = value
        End Set
    End Property

    Public Property TitleValue() As String
        Get
            Return strTitleValue
        End Get
        Set(ByVal value As String)
            strTitleValue = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the live machines table. Its rows change whenever LoadSuggestionMachines runs,
    ''' including after RemoveMachine and DeleteMachineSuggestionAllocation.
    ''' </summary>
    Public ReadOnly Property SuggestionMachines() As DataTable
        Get
            Return dtSuggestionMachines
        End Get
    End Property

    ''' <summary>
    ''' Stays -1 until a definition is created or loaded successfully, and goes back to -1 after
    ''' DeleteSuggestion or Clear.
    ''' </summary>
    Public ReadOnly Property SuggestionID() As Integer
        Get
            Return iID
        End Get
    End Property

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal value As String)
            strDescription = value
        End Set
    End Property

    Public ReadOnly Property DetailsList() As DataTable
        Get
            Return dtSuggestionDetails
        End Get
    End Property

    ''' <summary>
    ''' Leaves the object empty with iID -1. The shared web flag keeps whatever value it already
    ''' had.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Shared, so the value given to any constructor with a Web argument applies to every instance
    ''' and to the shared methods in the process. Constructors without that argument leave it
    ''' unchanged. When True, all message boxes are suppressed except those in SetQuote and
    ''' SetActual.
    ''' </summary>
    Private Shared _bWeb As Boolean = False
    Public Sub New(Web As Boolean)
        _bWeb = Web
    End Sub

#Region "Haupttabelle"

    ''' <summary>
    ''' Clear runs first, so a failed insert leaves the object empty with iID -1 rather than holding
    ''' the previous definition. The new row is inserted with Typ 0. SaveSuggestionDetails then
    ''' gives it an EAV number and rewrites Typ with the current stTyp value.
    ''' </summary>
    Public Overridable Function AddNew(ByVal Name As String, Optional ByVal Description As String = "", Optional ByVal TitleValue As String = "") As Boolean
        Dim iInsertResult As Integer = 0
        Dim bResult As Boolean = False
        Clear()

        ' The Application Name appended to the settings connection string labels this class's
        ' sessions on the SQL server. Every method in the class uses the same string.
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Return False
            End If
            ' Scope_identity in the same batch returns the identity created by this insert in this
            ' scope, so rows inserted by triggers or other sessions cannot change the ID that is
            ' read back.
            Using cmdInsert As New SqlCommand("Insert into tblSuggestionDefinition (Name,Description,TitleValue,Typ) VALUES (@Name,@Desc,@TitleValue,0); Select Scope_identity()", Conn)

                With cmdInsert
                    .Parameters.Add("Name", SqlDbType.NVarChar)
                    .Parameters("Name").Value = Name
                    .Parameters.Add("Desc", SqlDbType.NVarChar)
                    .Parameters("Desc").Value = Description
                    .Parameters.Add("TitleValue", SqlDbType.NVarChar)
                    .Parameters("TitleValue").Value = TitleValue
                End With
                Try
                    ' ExecuteScalar returns the identity as a decimal value, and CInt turns it
                    ' into the new definition ID.
                    iInsertResult = CInt(cmdInsert.ExecuteScalar)
                Catch ex As SqlException
                    ' SQL Server reports 2627 for a unique constraint violation and 2601 for a
                    ' unique index violation. Both are treated as an existing duplicate record and
                    ' end the call with False.
                    If ex.Number = 2627 OrElse ex.Number = 2601 Then
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es wurde bereits ein Datesatz mit den angegebenen Daten angelegt.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    Else
                        ' Other SQL errors show the message but do not return. iInsertResult stays
                        ' 0, so the block below is skipped and the method returns False.
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz anlegen ist ein SQL Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    End If
                Catch ex As Exception
                    If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz anlegen ist ein allgemeiner Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Return False
                End Try
                ' Only a nonzero identity is taken over into the fields. The follow-up
                ' SaveSuggestionDetails needs iID already set, because it refuses to run while iID
                ' is -1.
                If iInsertResult <> 0 Then
                    Me.iID = iInsertResult
                    Me.strName = Name
                    Me.strDescription = Description
                    strTitleValue = TitleValue
                    SaveSuggestionDetails()
                    bResult = True
                End If
            End Using
            Conn.Close()
        End Using
        Return bResult
    End Function

    ''' <summary>
    ''' If the row is missing or the connection fails, iID stays -1 and the object remains empty.
    ''' The shared web flag is not changed by this constructor.
    ''' </summary>
    Public Sub New(SuggestionDefinitionIDLoad As Integer)
        LoadSuggestionDetails(SuggestionDefinitionIDLoad)
    End Sub

    ''' <summary>
    ''' Sets the shared web flag before loading, so any messages raised by the load already respect
    ''' it.
    ''' </summary>
    Public Sub New(SuggestionDefinitionIDLoad As Integer, Web As Boolean)
        _bWeb = Web
        LoadSuggestionDetails(SuggestionDefinitionIDLoad)
    End Sub

    ''' <summary>
    ''' Reloads the current definition from the database. With iID -1 it returns False without
    ''' opening a connection.
    ''' </summary>
    Public Function Load() As Boolean
        Dim bResult As Boolean = False
        If iID <> -1 Then
            bResult = LoadSuggestionDetails(iID)
        Else

        End If
        Return bResult
    End Function

    ''' <summary>
    ''' Switches the object to another definition. If no row exists for ID, LoadSuggestionDetails
    ''' returns before touching any field, so the previously loaded definition stays in place.
    ''' </summary>
    Public Function Load(ID As Integer) As Boolean
        Dim bResult As Boolean = False
        If ID <> -1 Then
            If LoadSuggestionDetails(ID) Then
                bResult = True
            End If
        End If
        Return bResult
    End Function
    ''' <summary>
    ''' Counts allocation rows that join a definition of the given type to one
    ''' specification-type-manufacturer ID. For example, a machine allocated to three standard and
    ''' one extended definition gives 3 for the standard type. The shared web flag decides whether a
    ''' connection message is shown.
    ''' </summary>
    Public Shared Function GetSuggestionCountForMaschine(ID As Integer, Typ As SuggestionTyp) As Integer
        Dim iResult As Integer = 0
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Return iResult
            End If
            Using cmdLoad As New SqlCommand("SELECT Count(SD.tblSuggestionDefinitionID) as Anzahl from tblSuggestionDefinition as SD inner join tblSuggestionAllocation as SAC on SD.tblSuggestionDefinitionID=SAC.FK_tblSuggestionDefinitionID WHERE (SAC.FK_tblSpezifikationTypHerstellerID = @DefID and SD.Typ=@Typ)", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = ID
                    .Parameters.Add("Typ", SqlDbType.Int)
                    ' The enum goes into an Int parameter, so the comparison in SQL uses its
                    ' underlying numeric value.
                    .Parameters("Typ").Value = Typ
                End With

                Using sqldrData As SqlDataReader = cmdLoad.ExecuteReader()
                    With sqldrData
                        If Not .HasRows Then
                            Return 0
                        End If
                        .Read()
                        iResult = CInt(.Item("Anzahl"))
                        .Close()
                    End With
                End Using
                Conn.Close()
            End Using
        End Using
        Return iResult
    End Function

    ''' <summary>
    ''' Uses the same join as the count query but returns ID, Name, Description, TitleValue and
    ''' EAVNumber for each matching definition. On connection failure it returns an empty table
    ''' without columns.
    ''' </summary>
    Public Shared Function FindSuggestionsForMaschine(ByVal MaschinenSpezifikation As Integer, Typ As SuggestionTyp) As DataTable
        Dim dtResult As New DataTable("Suggestions")
        ' Assigning the function name here makes the empty table the result of any path that ends
        ' without an explicit Return. The normal path also ends that way, after Fill.
        FindSuggestionsForMaschine = dtResult
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Return dtResult
            End If
            Using cmdLoad As New SqlCommand("SELECT SD.tblSuggestionDefinitionID,SD.Name,SD.Description,SD.TitleValue,SD.EAVNumber from tblSuggestionDefinition as SD inner join tblSuggestionAllocation as SAC on SD.tblSuggestionDefinitionID=SAC.FK_tblSuggestionDefinitionID WHERE (SAC.FK_tblSpezifikationTypHerstellerID = @DefID  and SD.Typ=@Typ)", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = MaschinenSpezifikation
                    .Parameters.Add("Typ", SqlDbType.Int)
                    .Parameters("Typ").Value = Typ
                End With
                Using SDA As New SqlDataAdapter(cmdLoad)
                    SDA.Fill(dtResult)
                    FindSuggestionsForMaschine = dtResult
                End Using
            End Using
            Conn.Close()
        End Using

    End Function

    ''' <summary>
    ''' Works in two phases. It first reads the header row into the fields, then loads the tool
    ''' list, and finally calls LoadSuggestionMachines. The result is True only if the header row
    ''' exists and the machine load succeeds.
    ''' </summary>
    Private Function LoadSuggestionDetails(ByVal IDLoad As Integer) As Boolean
        Dim bResult As Boolean = False
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Return False
            End If
            Using cmdLoad As New SqlCommand("SELECT Name,Description,TitleValue,Typ,EAVNumber,Quote,Actual from tblSuggestionDefinition WHERE (tblSuggestionDefinitionID = @DefID)", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = IDLoad
                End With

                Using sqldrData As SqlDataReader = cmdLoad.ExecuteReader()
                    With sqldrData
                        ' A missing row returns False before any field is written, so the object
                        ' keeps its earlier state.
                        If Not .HasRows Then
                            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            Return False
                        End If
                        .Read()
                        strName = .Item("Name").ToString
                        strDescription = .Item("Description").ToString
                        strTitleValue = .Item("TitleValue").ToString
                        ' CInt yields the stored number, which is then converted implicitly into
                        ' the SuggestionTyp enum.
                        stTyp = CInt(.Item("Typ"))
                        strEAVNumber = .Item("EAVNumber").ToString
                        ' The Quote and Actual columns are converted implicitly to Boolean.
                        bQuote = .Item("Quote")
                        bActual = .Item("Actual")
                        ' iID is assigned before the machine load below, because
                        ' LoadSuggestionMachines queries by Me.iID and not by the argument.
                        iID = IDLoad
                        .Close()
                    End With
                End Using
                ' The connection is closed here. The SqlDataAdapter below opens it again for Fill
                ' and closes it afterwards, as adapters do with a closed connection.
                Conn.Close()
            End Using
            ' Tools come back ordered by the Sort column that Sort() writes, with the document's
            ' STS1 value breaking ties.
            Using cmdLoad As New SqlCommand("SELECT ST.Quantity,ST.tblSuggestionToolsID,ST.FK_tblDocumentID,Doc.MNR, Doc.KTXT FROM tblSuggestionTools AS ST INNER JOIN tblDocument AS Doc ON ST.FK_tblDocumentID = Doc.tblDocumentID WHERE (ST.FK_tblSuggestionDefinitionID = @DefID) order by ST.Sort, Doc.STS1", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = IDLoad
                End With
                Using SDA As New SqlDataAdapter(cmdLoad)
                    ' Fill appends rows to a table without a primary key, so clearing first keeps
                    ' reloads from duplicating tools.
                    dtSuggestionDetails.Clear()
                    SDA.Fill(dtSuggestionDetails)
                    ' The overall load result is the machine load result, so a header and tool
                    ' load followed by a failed machine load still returns False.
                    bResult = LoadSuggestionMachines()
                End Using
            End Using
            Conn.Close()
        End Using
        Return bResult
    End Function

    ''' <summary>
    ''' Re-reads Name, Description and TitleValue for Me.iID, then refills the machines table.
    ''' RemoveMachine and DeleteMachineSuggestionAllocation call this on its own, without a full
    ''' reload.
    ''' </summary>
    Private Function LoadSuggestionMachines() As Boolean
        Dim bResult As Boolean = False
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Return False
            End If
            Using cmdLoad As New SqlCommand("SELECT Name,Description,TitleValue from tblSuggestionDefinition WHERE (tblSuggestionDefinitionID = @DefID)", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = Me.iID
                End With

                Using sqldrData As SqlDataReader = cmdLoad.ExecuteReader()
                    With sqldrData
                        If Not .HasRows Then
                            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Kein Quelldatensatz für ID " & Me.iID & " gefunden", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            Return False
                        End If
                        .Read()
                        Me.strName = .Item("Name").ToString
                        Me.strDescription = .Item("Description").ToString
                        strTitleValue = .Item("TitleValue").ToString
                        .Close()
                    End With
                End Using
            End Using

            ' The join walks from manufacturer through manufacturer-type, type and
            ' specification-type-manufacturer to specification and allocation. It yields readable
            ' names for every machine allocated to this definition.
            Using cmdLoad As New SqlCommand("SELECT H.Hersteller, T.Typ, S.Spezifikation,SGA.tblSuggestionAllocationID,STH.tblSpezifikationTypHerstellerID FROM tblHersteller AS H INNER JOIN tblHerstellerTyp AS HT ON H.tblHerstellerID = HT.Hersteller INNER JOIN tblTyp AS T ON HT.Typ = T.tblTypID INNER JOIN tblSpezifikationTypHersteller AS STH ON STH.HerstellerTyp = HT.tblHerstellerTypID INNER JOIN tblSpezifikation AS S ON STH.Spezifikation = S.tblSpezifikationID INNER JOIN tblSuggestionAllocation AS SGA ON SGA.FK_tblSpezifikationTypHerstellerID = STH.tblSpezifikationTypHerstellerID WHERE (SGA.FK_tblSuggestionDefinitionID = @DefID)", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = iID
                End With
                Using SDA As New SqlDataAdapter(cmdLoad)
                    ' Clears before filling, for the same reason as the tool table: Fill would
                    ' otherwise append duplicates.
                    dtSuggestionMachines.Clear()
                    SDA.Fill(dtSuggestionMachines)
                    bResult = True
                End Using
            End Using
            Conn.Close()
        End Using
        Return bResult
    End Function
#End Region

#Region "Sub Tabelle"

    ''' <summary>
    ''' The parameter has no As clause and is therefore Object. Its value is sent through an Int
    ''' parameter. The machines table is not reloaded here, so a new allocation appears in
    ''' SuggestionMachines only after the next Load. A duplicate pair returns False.
    ''' </summary>
    Public Function AllocateMachineSuggestion(ByVal SpezifikationTypHerstellerID) As Boolean
        Dim iInsertResult As Integer = 0
        Dim bResult As Boolean = False
        If iID = -1 Then
            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es muss eine Maschine vor dem Zuordnen geladen werden.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Return False
                End If
                Using cmdInsert As New SqlCommand("Insert into tblSuggestionAllocation (FK_tblSpezifikationTypHerstellerID,FK_tblSuggestionDefinitionID) VALUES (@STHID,@SDID)", Conn)

                    With cmdInsert
                        .Parameters.Add("STHID", SqlDbType.Int)
                        .Parameters("STHID").Value = SpezifikationTypHerstellerID
                        .Parameters.Add("SDID", SqlDbType.Int)
                        .Parameters("SDID").Value = iID
                    End With
                    Try
                        iInsertResult = cmdInsert.ExecuteNonQuery
                    Catch ex As SqlException
                        If ex.Number = 2627 OrElse ex.Number = 2601 Then
                            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es wurde bereits ein Datesatz mit den angegebenen Daten angelegt.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            Return False
                        Else
                            ' Other SQL errors fall through with iInsertResult 0, so the method
                            ' returns False after the message.
                            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz anlegen ist ein SQL Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        End If
                    Catch ex As Exception
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz anlegen ist ein allgemeiner Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    End Try
                    ' ExecuteNonQuery returns the affected row count, which is 1 for a successful
                    ' insert.
                    If iInsertResult <> 0 Then
                        bResult = True
                    End If

                End Using
                Conn.Close()
            End Using
        End If
        
        Return bResult
    End Function

    ''' <summary>
    ''' Deletes the allocation between this definition and one specification-type-manufacturer ID.
    ''' The row count is not checked, so it returns True even when no allocation matched. The
    ''' machines table is then reloaded.
    ''' </summary>
    Public Function RemoveMachine(ByVal tblSpezifikationTypHerstellerID As Integer) As Boolean
        Dim bResult As Boolean = False
        If iID = -1 Then
            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es muss ein Vorschlag vor dem Löschen geladen werden.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Return False
                End If
                Using cmdDelete As New SqlCommand("Delete from tblSuggestionAllocation where FK_tblSpezifikationTypHerstellerID=@STHID and FK_tblSuggestionDefinitionID=@SDID ", Conn)
                    With cmdDelete
                        .Parameters.Add("STHID", SqlDbType.Int)
                        .Parameters("STHID").Value = tblSpezifikationTypHerstellerID
                        .Parameters.Add("SDID", SqlDbType.Int)
                        .Parameters("SDID").Value = iID
                    End With
                    Try
                        cmdDelete.ExecuteNonQuery()
                    Catch ex As Exception
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz löschen ist ein allgemeiner Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    End Try
                    bResult = True
                    LoadSuggestionMachines()
                End Using
                Conn.Close()
            End Using
        End If

        Return bResult
    End Function

    ''' <summary>
    ''' Deletes by allocation ID, the tblSuggestionAllocationID column of SuggestionMachines. The
    ''' delete is not limited to this definition's rows. It returns True only when exactly one row
    ''' was removed, and it reloads the machines table in both cases.
    ''' </summary>
    Public Function DeleteMachineSuggestionAllocation(ByVal SuggestionAllocationID) As Boolean
        Dim iResult As Integer = 0
        Dim bResult As Boolean = False
        If iID = -1 Then
            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es muss ein Vorschlag vor dem Löschen geladen werden.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Return False
                End If
                Using cmdDeleteSuggestionAlloc As New SqlCommand("Delete from tblSuggestionAllocation where (tblSuggestionAllocationID=@SGAID)", Conn)
                    With cmdDeleteSuggestionAlloc
                        .Parameters.Add("SGAID", SqlDbType.Int)
                        .Parameters("SGAID").Value = SuggestionAllocationID
                    End With
                    Try
                        iResult = cmdDeleteSuggestionAlloc.ExecuteNonQuery()
                    Catch ex As Exception
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz löschen ist ein allgemeiner Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    End Try
                    If iResult = 1 Then
                        bResult = True
                    End If
                    LoadSuggestionMachines()
                End Using
                Conn.Close()
            End Using
        End If

        Return bResult
    End Function
#End Region

#Region "Deko Funktionen"

    ''' <summary>
    ''' Overridable entry point. Saving itself happens in SaveSuggestionDetails.
    ''' </summary>
    Public Overridable Function Save() As Boolean
        Return SaveSuggestionDetails()
    End Function
    ''' <summary>
    ''' Writes Name, Description, TitleValue, Typ and EAV number to the definition row. Quote and
    ''' Actual are left as stored. There is no Try block, so SQL errors propagate to the caller. It
    ''' returns True once the update ran, even if no row matched.
    ''' </summary>
    Private Function SaveSuggestionDetails() As Boolean
        Dim iResult As Integer = 0
        Dim bResult As Boolean = False
        If iID = -1 Then
            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es muss ein Vorschlag vor dem Zuordnen geladen werden.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            'Nummer auffüllen wenn keine vorhanden
            If strEAVNumber = "" Then
                ' Example: with iID 1234 the number becomes "ISP1234". It is stored by the same
                ' update, so later saves keep it.
                strEAVNumber = Format(iID, strNumberPrefix & "0###")
            End If
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Return False
                End If
                Using cmdDeleteSuggestionAlloc As New SqlCommand("Update tblSuggestionDefinition Set Name=@Name,Description=@Desc,TitleValue=@TitleValue,Typ=@Typ,EAVNumber=@EAVNumber WHERE (tblSuggestionDefinitionID=@DefID)", Conn)
                    With cmdDeleteSuggestionAlloc


                        .Parameters.Add("DefID", SqlDbType.Int)
                        .Parameters("DefID").Value = iID
                        .Parameters.Add("Name", SqlDbType.NVarChar)
                        .Parameters("Name").Value = strName
                        .Parameters.Add("Desc", SqlDbType.NVarChar)
                        .Parameters("Desc").Value = strDescription
                        .Parameters.Add("TitleValue", SqlDbType.NVarChar)
                        .Parameters("TitleValue").Value = strTitleValue
                        .Parameters.Add("Typ", SqlDbType.Int)
                        .Parameters("Typ").Value = stTyp
                        .Parameters.Add("EAVNumber", SqlDbType.NVarChar)
                        .Parameters("EAVNumber").Value = strEAVNumber

                    End With
                    iResult = cmdDeleteSuggestionAlloc.ExecuteNonQuery()
                    bResult = True
                End Using
                Conn.Close()
            End Using
        End If

        Return bResult
    End Function

    ''' <summary>
    ''' Overridable entry point. The deletion itself happens in DelSuggestion.
    ''' </summary>
    Public Overridable Function DeleteSuggestion() As Boolean
        Return DelSuggestion()
    End Function
    ''' <summary>
    ''' Deletes the tools, then the machine allocations, then the definition row, so no tool or
    ''' allocation row is left pointing at a removed definition. The three deletes run separately.
    ''' If one fails, it returns False and the earlier deletes stay in effect.
    ''' </summary>
    Private Function DelSuggestion() As Boolean
        Dim iResult As Integer = 0
        Dim bResult As Boolean = False
        If iID = -1 Then
            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es muss ein Vorschlag vor dem Zuordnen geladen werden.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Return False
                End If
                Using cmdDeleteSuggestionDetails As New SqlCommand("Delete from tblSuggestionTools where (FK_tblSuggestionDefinitionID=@DefID)", Conn)
                    With cmdDeleteSuggestionDetails
                        .Parameters.Add("DefID", SqlDbType.Int)
                        .Parameters("DefID").Value = iID
                    End With
                    Try
                        iResult = cmdDeleteSuggestionDetails.ExecuteNonQuery()
                    Catch ex As Exception
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim löschen der Werkzeugzuordnungen ist ein Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    End Try
                End Using
                Using cmdDeleteSuggestionAlloc As New SqlCommand("Delete from tblSuggestionAllocation where (FK_tblSuggestionDefinitionID=@DefID)", Conn)
                    With cmdDeleteSuggestionAlloc
                        .Parameters.Add("DefID", SqlDbType.Int)
                        .Parameters("DefID").Value = iID
                    End With
                    Try
                        iResult = cmdDeleteSuggestionAlloc.ExecuteNonQuery()
                    Catch ex As Exception
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim löschen der Maschinenzuordnungen ist ein Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    End Try
                End Using

                Using cmdDeleteSuggestionAlloc As New SqlCommand("Delete from tblSuggestionDefinition where (tblSuggestionDefinitionID=@DefID)", Conn)
                    With cmdDeleteSuggestionAlloc
                        .Parameters.Add("DefID", SqlDbType.Int)
                        .Parameters("DefID").Value = iID
                    End With
                    Try
                        iResult = cmdDeleteSuggestionAlloc.ExecuteNonQuery()
                    Catch ex As Exception
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim löschen der Maschinenzuordnungen ist ein Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    End Try
                    ' After the definition row is gone, the object is emptied so that no later
                    ' call acts on the removed ID. The row count is not checked, so True also
                    ' covers an already missing row.
                    Clear()
                    bResult = True
                End Using
                Conn.Close()
            End Using
        End If

        Return bResult
    End Function
    ''' <summary>
    ''' Adds a document as a tool with a quantity. The insert sets no Sort value. A duplicate
    ''' returns False before anything else happens. Otherwise SetActual(False) marks the definition
    ''' as changed and reloads it, which also refreshes DetailsList.
    ''' </summary>
    Public Function AddTool(ByVal ToolID As Integer, ByVal Quantity As Integer) As Boolean
        Dim iResult As Integer = 0
        Dim bResult As Boolean = False
        If iID = -1 Then
            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es muss ein Vorschlag vor dem Zuordnen geladen werden.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Return False
                End If
                Using cmdInsert As New SqlCommand("Insert into tblSuggestionTools (FK_tblSuggestionDefinitionID,FK_tblDocumentID,Quantity) VALUES (@DefID,@ToolID,@Quantitiy)", Conn)
                    With cmdInsert
                        .Parameters.Add("DefID", SqlDbType.Int)
                        .Parameters("DefID").Value = iID
                        .Parameters.Add("ToolID", SqlDbType.Int)
                        .Parameters("ToolID").Value = ToolID
                        .Parameters.Add("Quantitiy", SqlDbType.Int)
                        .Parameters("Quantitiy").Value = Quantity
                    End With
                    Try
                        iResult = cmdInsert.ExecuteNonQuery
                    Catch ex As SqlException
                        If ex.Number = 2627 OrElse ex.Number = 2601 Then
                            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es wurde bereits ein Datesatz mit den angegebenen Daten angelegt.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            Return False
                        Else
                            ' Other SQL errors fall through, so the method still calls
                            ' SetActual(False) below and returns False.
                            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz anlegen ist ein SQL Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        End If
                    Catch ex As Exception
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz anlegen ist ein allgemeiner Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    End Try
                    If iResult <> 0 Then
                        bResult = True
                    End If
                    SetActual(False)
                End Using
                Conn.Close()
            End Using
        End If

        Return bResult
    End Function

    ''' <summary>
    ''' Copies each tool document's STS1 value into the tool row's Sort column, then reloads. For
    ''' example, STS1 "120" gives Sort 120, while an empty, null or non-numeric STS1 makes CInt
    ''' throw and gives 990. There is no iID check, so it assumes a loaded definition.
    ''' </summary>
    Public Sub Sort()
        Dim tall As New DataTable
        Dim iSort As Integer = 0
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Return
            End If
            Using cmdLoad As New SqlCommand("SELECT Doc.STS1,ST.tblSuggestionToolsID FROM tblSuggestionTools AS ST INNER JOIN tblDocument AS Doc ON ST.FK_tblDocumentID = Doc.tblDocumentID WHERE (ST.FK_tblSuggestionDefinitionID = @DefID)", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = iID
                End With
                Using SDA As New SqlDataAdapter(cmdLoad)
                    ' DetailsList is emptied here and refilled by LoadSuggestionDetails at the end
                    ' of the method.
                    dtSuggestionDetails.Clear()
                    SDA.Fill(tall)
                End Using
            End Using
            Using cmdUpdate As New SqlCommand("Update tblSuggestionTools Set Sort=@Sort WHERE (tblSuggestionToolsID = @ToolID)", Conn)
                With cmdUpdate
                    .Parameters.Add("ToolID", SqlDbType.Int)
                    .Parameters.Add("Sort", SqlDbType.Int)
                    ' The command is prepared once. Only the parameter values change per row.
                    .Prepare()
                    For Each r As DataRow In tall.Rows
                        'Sortbegriffe ermitteln
                        Try
                            iSort = CInt(r.Item("STS1"))
                        Catch ex As Exception
                            'Sort: irgendwas
                            iSort = 990
                        End Try
                        .Parameters("ToolID").Value = CInt(r.Item("tblSuggestionToolsID"))
                        .Parameters("Sort").Value = iSort
                        .ExecuteNonQuery()
                    Next
                End With
            End Using
            Conn.Close()
            ' Reloads so that DetailsList appears in the new order, which LoadSuggestionDetails
            ' reads by Sort.
            LoadSuggestionDetails(iID)
        End Using
    End Sub
    ''' <summary>
    ''' AllocID is the tool row ID, the tblSuggestionToolsID column of DetailsList. The delete is
    ''' not limited to this definition. It returns True only for exactly one deleted row.
    ''' SetActual(False) runs whenever the delete did not throw, even if nothing was deleted.
    ''' </summary>
    Public Function DelTool(ByVal AllocID As Integer) As Boolean
        Dim iResult As Integer = 0
        Dim bResult As Boolean = False
        If iID = -1 Then
            If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Es muss ein Vorschlag vor dem Zuordnen geladen werden.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Return False
                End If
                Using cmdDelete As New SqlCommand("Delete from tblSuggestionTools where (tblSuggestionToolsID=@AllocID)", Conn)
                    With cmdDelete
                        .Parameters.Add("AllocID", SqlDbType.Int)
                        .Parameters("AllocID").Value = AllocID
                    End With
                    Try
                        iResult = cmdDelete.ExecuteNonQuery()
                    Catch ex As Exception
                        If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Beim Datensatz löschen ist ein Fehler aufgetren." & vbNewLine & ex.Message, "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Return False
                    End Try
                    If iResult = 1 Then
                        bResult = True
                    End If
                    SetActual(False)
                End Using
                Conn.Close()
            End Using
        End If

        Return bResult
    End Function

    ''' <summary>
    ''' Builds a status table of open issues. Example: two tools without a PoD picture, no machines,
    ''' Actual True and Quote False give two No3DPicture rows, one NoMachineAllocation row and one
    ''' NoQuotation row. NoDrawing rows from the drawing check come on top of those.
    ''' </summary>
    Public Function PreFlightCheck(ThemeName As String) As dsSuggestion.SuggestionPreflightDataTable
        Dim dt As New DataTable("SuggestionReportGraphic")
        Dim dtc As New DataTable()
        Dim t As New clsTool(ThemeName, "de")
        Dim dr As DataRow

        Dim solidWerkzeug As New clsSolidToDoDataRecord

        ' A fresh table is created per call and stored in the field, so ErrorHandlerPreflight adds
        ' to this run's table. The function result is set at once, so early exits return it.
        dtPreFlight = New dsSuggestion.SuggestionPreflightDataTable
        PreFlightCheck = dtPreFlight
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                ' Jumping out of the Using blocks still disposes the connection. The caller gets
                ' the empty status table.
                GoTo EndOf_Preflight
            End If
            Using cmdLoad As New SqlCommand("SELECT ST.Quantity,Doc.tblDocumentID,Doc.STS1 FROM tblSuggestionTools AS ST INNER JOIN tblDocument AS Doc ON ST.FK_tblDocumentID = Doc.tblDocumentID WHERE (ST.FK_tblSuggestionDefinitionID = @DefID) order by ST.Sort", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = iID
                End With
                Using SDA As New SqlDataAdapter(cmdLoad)
                    ' DetailsList is cleared here and not refilled by this method. It stays empty
                    ' until the next load.
                    dtSuggestionDetails.Clear()
                    SDA.Fill(dtc)
                End Using
            End Using
            Conn.Close()
        End Using


        'Prüfen ob pod vorhanden
        For Each rToolID As DataRow In dtc.Rows
            With t
                ' One clsTool instance is reused for every row and reloaded with each document ID.
                .Load(rToolID("tblDocumentID"))
            End With
            ' For a missing PoD picture, a status row is added and a solid to-do record is linked.
            ' An existing record for the MNR is linked unless it already has this suggestion.
            ' Otherwise a new record is created and then linked.
            If t.Files.Exists_3DPictureColorPoD.Exists = False Then
                dr = dtPreFlight.NewRow
                dr("StatusCode") = SuggestionPreflightStatusCode.No3DPicture
                dr("StatusCodeText") = SuggestionPreflightStatusCode.No3DPicture.ToString
                dr("MNR") = t.MNR
                dr("KTXT") = t.KTXT
                dr("SuggestionName") = strName
                dr("tblSuggestionDefinitionID") = iID
                dtPreFlight.Rows.Add(dr)
                If clsSolidToDoDataRecord.CeckExists(t.MNR) Then
                    solidWerkzeug.Load(t.MNR)
                    If Not clsSolidToDoDataRecord.CeckExistsSuggestion(solidWerkzeug.tblSolidToDoID, iID) Then
                        solidWerkzeug.SetSuggestion(iID)
                    End If
                Else
                    If clsSolidToDoDataRecord.AddNew(t.KTXT, t.MNR, t.CAD_DocNr, -1) Then
                        solidWerkzeug.Load(t.MNR)
                        solidWerkzeug.SetSuggestion(iID)
                    End If
                End If
            End If
        Next

        'Prüfen ob dwg vorhanden
        AddHandler t.ErrorOc, AddressOf ErrorHandlerPreflight
        ' The ErrorOc handler was attached just above. Drawing problems therefore arrive as events
        ' in ErrorHandlerPreflight, and exceptions are swallowed so that one failing tool does not
        ' stop the check of the rest.
        For Each rToolID As DataRow In dtc.Rows
            With t
                .Load(rToolID("tblDocumentID"))
            End With

            Try
                t.GetDrawingPage()
            Catch
            End Try
        Next

        ' Checks the in-memory machines table from the last load, not the database. An object that
        ' was never loaded therefore always reports NoMachineAllocation.
        If dtSuggestionMachines.Rows.Count = 0 Then
            dr = dtPreFlight.NewRow
            dr("StatusCode") = SuggestionPreflightStatusCode.NoMachineAllocation
            dr("StatusCodeText") = SuggestionPreflightStatusCode.NoMachineAllocation.ToString
            dr("MNR") = ""
            dr("KTXT") = ""
            dr("SuggestionName") = strName
            dr("tblSuggestionDefinitionID") = iID
            dtPreFlight.Rows.Add(dr)
        End If

        ' Actual is False after AddTool or DelTool until SetActual() or SetQuoteDone sets it
        ' again.
        If bActual = False Then
            dr = dtPreFlight.NewRow
            dr("StatusCode") = SuggestionPreflightStatusCode.Changed
            dr("StatusCodeText") = SuggestionPreflightStatusCode.Changed.ToString
            dr("MNR") = ""
            dr("KTXT") = ""
            dr("SuggestionName") = strName
            dr("tblSuggestionDefinitionID") = iID
            dtPreFlight.Rows.Add(dr)
        End If

        ' Quote stays False until SetQuoteDone is called.
        If bQuote = False Then
            dr = dtPreFlight.NewRow
            dr("StatusCode") = SuggestionPreflightStatusCode.NoQuotation
            dr("StatusCodeText") = SuggestionPreflightStatusCode.NoQuotation.ToString
            dr("MNR") = ""
            dr("KTXT") = ""
            dr("SuggestionName") = strName
            dr("tblSuggestionDefinitionID") = iID
            dtPreFlight.Rows.Add(dr)
        End If
EndOf_Preflight:
        Return dtPreFlight
    End Function

    ''' <summary>
    ''' Marks the quotation as done. Through SetQuote this also sets Actual to True.
    ''' </summary>
    Public Function SetQuoteDone() As Boolean
        Return SetQuote(True)
    End Function
    ''' <summary>
    ''' Updates Quote, then calls SetActual(True), which reloads, and then reloads again itself. The
    ''' connection message here ignores the web flag. The update has no Try block, so errors
    ''' propagate.
    ''' </summary>
    Private Function SetQuote(Status As Boolean) As Boolean
        Dim bResult As Boolean = False
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                GoTo EndOf_Quote
            End If
            Using cmdUpdate As New SqlCommand("Update tblSuggestionDefinition Set Quote=@Status where tblSuggestionDefinitionID=@ID", Conn)
                With cmdUpdate
                    .Parameters.Add("Status", SqlDbType.Bit)
                    .Parameters("Status").Value = Status
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = iID
                    .ExecuteNonQuery()
                End With
            End Using
            bResult = True
            Conn.Close()
            SetActual(True)
            LoadSuggestionDetails(iID)
        End Using
EndOf_Quote:
        Return bResult
    End Function
    ''' <summary>
    ''' Public way to mark the definition as current again after tool changes.
    ''' </summary>
    Public Function SetActual() As Boolean
        Return SetActual(True)
    End Function
    ''' <summary>
    ''' AddTool and DelTool call this with False. The reload afterwards refreshes every field and
    ''' both tables from the database.
    ''' </summary>
    Private Function SetActual(Status As Boolean) As Boolean
        Dim bResult As Boolean = False
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                GoTo EndOf_Actual
            End If
            Using cmdUpdate As New SqlCommand("Update tblSuggestionDefinition Set Actual=@Status where tblSuggestionDefinitionID=@ID", Conn)
                With cmdUpdate
                    .Parameters.Add("Status", SqlDbType.Bit)
                    .Parameters("Status").Value = Status
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = iID
                    .ExecuteNonQuery()
                End With
            End Using
            bResult = True
            Conn.Close()
            LoadSuggestionDetails(iID)
        End Using
EndOf_Actual:
        Return bResult
    End Function
    ''' <summary>
    ''' Reacts only to errors whose Location is "GetDrawingPage". It adds a NoDrawing row to the
    ''' current preflight table and links a drawing to-do record, following the same
    ''' exists-then-link or create-then-link steps as the picture check.
    ''' </summary>
    Private Sub ErrorHandlerPreflight(Sender As Object, EventArgs As clsErrorOc)
        Dim solidWerkzeug As New clsDrawingToDoDataRecord
        Dim drc As DataRow
        Select Case EventArgs.Location
            Case "GetDrawingPage"
                drc = dtPreFlight.NewRow
                drc("StatusCode") = SuggestionPreflightStatusCode.NoDrawing
                drc("StatusCodeText") = SuggestionPreflightStatusCode.NoDrawing.ToString
                drc("MNR") = EventArgs.MNR
                drc("KTXT") = EventArgs.KTXT
                drc("SuggestionName") = strName
                drc("tblSuggestionDefinitionID") = iID
                dtPreFlight.Rows.Add(drc)

                If clsDrawingToDoDataRecord.CeckExists(EventArgs.MNR) Then
                    solidWerkzeug.Load(EventArgs.MNR)
                    If Not clsDrawingToDoDataRecord.CeckExistsSuggestion(solidWerkzeug.tblDrawingToDoID, iID) Then
                        solidWerkzeug.SetSuggestion(iID)
                    End If
                Else
                    If clsDrawingToDoDataRecord.AddNew(EventArgs.KTXT, EventArgs.MNR, EventArgs.CAD_DocNr) Then
                        solidWerkzeug.Load(EventArgs.MNR)
                        solidWerkzeug.SetSuggestion(iID)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Builds the report pages. Tool rows become graphic rows. A title page is built and prepended,
    ''' and drawing pages are optionally appended. A statistic row is written per call. The finished
    ''' report stays in the Graphics field, where the CreateReport overloads pick it up.
    ''' </summary>
    Private Function CreateXtraReport(Drawings As Boolean, Language As String, MachineSpec As clsMachineSpecBase, ThemeName As String, RTL As Boolean, NavigateURLBase As String, Optional ArchivPref As String = "") As Boolean
        Dim gr As New xrSuggestionTitel
        Dim ds As New dsSuggestion.SuggestionReportGraphicDataTable
        Dim dt As New DataTable
        Dim sRowGraphic As dsSuggestion.SuggestionReportGraphicRow

        Dim t As New clsToolBase(ThemeName, Language)
        Dim xTitle As System.Text.StringBuilder
        Dim m As clsMachineSpecBase = MachineSpec
        Dim tr As New clsGUITranslationBase("tblCatalogGUITranslation")

        ' A new report is assigned before the connection check, so on connection failure the
        ' callers get an empty report.
        Graphics = New xrSuggestionGraphics
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionBase'")
            Conn.Open()
            If Conn.State <> ConnectionState.Open Then
                If Not _bWeb Then System.Windows.Forms.MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                GoTo EndOf_Report
            End If
            Using cmdLoad As New SqlCommand("SELECT ST.Quantity,Doc.tblDocumentID,Doc.STS1 FROM tblSuggestionTools AS ST INNER JOIN tblDocument AS Doc ON ST.FK_tblDocumentID = Doc.tblDocumentID WHERE (ST.FK_tblSuggestionDefinitionID = @DefID) order by ST.Sort", Conn)
                With cmdLoad
                    .Parameters.Add("DefID", SqlDbType.Int)
                    .Parameters("DefID").Value = iID
                End With
                Using SDA As New SqlDataAdapter(cmdLoad)
                    dtSuggestionDetails.Clear()
                    SDA.Fill(dt)
                End Using
            End Using

            ' Records one statistic row per report, holding the machine names, creation time,
            ' language and drawing flag. Errors are swallowed so that statistics never block the
            ' report.
            Using cmdLoad As New SqlCommand("Insert into tblSuggestionStatistic (Machine,Typ,Spezification,CreationDate,Language,Drawing) Values (@Machine,@Typ,@Spezification,@CreationDate,@Language,@Drawing)", Conn)
                With cmdLoad
                    .Parameters.Add("Machine", SqlDbType.NVarChar)
                    .Parameters("Machine").Value = m.HerstellerName
                    .Parameters.Add("Typ", SqlDbType.NVarChar)
                    .Parameters("Typ").Value = m.TypName
                    .Parameters.Add("Spezification", SqlDbType.NVarChar)
                    .Parameters("Spezification").Value = m.SpezifikationName
                    .Parameters.Add("CreationDate", SqlDbType.DateTime)
                    .Parameters("CreationDate").Value = Now()
                    .Parameters.Add("Language", SqlDbType.NVarChar)
                    .Parameters("Language").Value = Language
                    .Parameters.Add("Drawing", SqlDbType.Bit)
                    .Parameters("Drawing").Value = Drawings
                End With
                Try
                    cmdLoad.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            End Using

            Conn.Close()
        End Using

        'Dataset füllen
        With ds
            ' Each tool, in Sort order, becomes one graphic row, with the tool loaded in the
            ' requested language.
            For Each r As DataRow In dt.Rows
                With t
                    .Load(r("tblDocumentID"))
                End With


                xTitle = New System.Text.StringBuilder
                sRowGraphic = .NewRow
                ' The tool picture is set only when the web 3D picture file exists. Otherwise
                ' Graphic stays unset.
                If t.Files.Exists_3DPictureWEB.Exists = True Then
                    'BG  Darstellung des Werkzeuges
                    sRowGraphic.Graphic = Image.FromStream(t.Files.File3DPictureWEB.FileStream)
                End If
                'Anzahl
                sRowGraphic.Quantity = r("Quantity")
                sRowGraphic.PosHeader = t.Document

                'Und Überschrift ist: Kommentar + Dokument 2 + Beschreibung 3
                xTitle.AppendLine(t.Comment)
                ' Example: Comment "Holder", empty Doc2, Desc3 "D20" and KTXT "Shank" give four
                ' lines: "Holder", "D20", an empty line and "Shank".
                If t.Doc2 <> "" Then
                    xTitle.AppendLine(t.Doc2)
                End If
                If t.Desc3 <> "" Then
                    xTitle.AppendLine(t.Desc3)
                End If

                'Kommentar 3
                xTitle.AppendLine()
                xTitle.AppendLine(t.KTXT)
                sRowGraphic.PosText = xTitle.ToString

                ' Example: base "/viewer" and ToolID 57 give "/viewer?documentId=57". An empty
                ' base leaves NavigateURL unset.
                If NavigateURLBase <> "" Then
                    sRowGraphic.NavigateURL = NavigateURLBase & "?documentId=" & t.ToolID.ToString
                End If
                .Rows.Add(sRowGraphic)
            Next

        End With


        ' Right-to-left mode right-aligns the tool header, the tool text and both title headers.
        ' The title label keeps its alignment.
        If RTL Then
            Graphics.xrlblToolHeader.TextAlignment = TextAlignment.TopRight
            Graphics.xrlblToolText.TextAlignment = TextAlignment.TopRight
            gr.xrlblHeader.TextAlignment = TextAlignment.TopRight
            gr.xrlblHeader2.TextAlignment = TextAlignment.TopRight
        End If

        ' Swaps the font family for these language codes and keeps each label's designed size.
        ' Japanese uses one font for the tool labels and another for the title page. All other
        ' codes keep the designer fonts.
        Select Case Language
            Case "ko"
                Graphics.xrlblToolHeader.Font = New Drawing.Font("Malgun Gothic", Graphics.xrlblToolHeader.Font.Size, Drawing.FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Drawing.Font("Malgun Gothic", Graphics.xrlblToolText.Font.Size, Drawing.FontStyle.Regular)
                gr.xrlblHeader.Font = New Drawing.Font("Malgun Gothic", gr.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblHeader2.Font = New Drawing.Font("Malgun Gothic", gr.xrlblHeader2.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblTitle.Font = New Drawing.Font("Malgun Gothic", gr.xrlblTitle.Font.Size, Drawing.FontStyle.Bold)
            Case "zhtw"
                Graphics.xrlblToolHeader.Font = New Drawing.Font("Microsoft JhengHei", Graphics.xrlblToolHeader.Font.Size, Drawing.FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Drawing.Font("Microsoft JhengHei", Graphics.xrlblToolText.Font.Size, Drawing.FontStyle.Regular)
                gr.xrlblHeader.Font = New Drawing.Font("Microsoft JhengHei", gr.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblHeader2.Font = New Drawing.Font("Microsoft JhengHei", gr.xrlblHeader2.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblTitle.Font = New Drawing.Font("Microsoft JhengHei", gr.xrlblTitle.Font.Size, Drawing.FontStyle.Bold)
            Case "he"
                Graphics.xrlblToolHeader.Font = New Drawing.Font("Gisha", Graphics.xrlblToolHeader.Font.Size, Drawing.FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Drawing.Font("Gisha", Graphics.xrlblToolText.Font.Size, Drawing.FontStyle.Regular)
                gr.xrlblHeader.Font = New Drawing.Font("Gisha", gr.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblHeader2.Font = New Drawing.Font("Gisha", gr.xrlblHeader2.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblTitle.Font = New Drawing.Font("Gisha", gr.xrlblTitle.Font.Size, Drawing.FontStyle.Bold)
            Case "th"
                'THAI hinzugefügt
                Graphics.xrlblToolHeader.Font = New Drawing.Font("Angsana New", Graphics.xrlblToolHeader.Font.Size, Drawing.FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Drawing.Font("Angsana New", Graphics.xrlblToolText.Font.Size, Drawing.FontStyle.Regular)
                gr.xrlblHeader.Font = New Drawing.Font("Angsana New", gr.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblHeader2.Font = New Drawing.Font("Angsana New", gr.xrlblHeader2.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblTitle.Font = New Drawing.Font("Angsana New", gr.xrlblTitle.Font.Size, Drawing.FontStyle.Bold)
            'Japanese
            Case "ja"
                Graphics.xrlblToolHeader.Font = New Drawing.Font("MS Gothic", Graphics.xrlblToolHeader.Font.Size, Drawing.FontStyle.Bold)
                Graphics.xrlblToolText.Font = New Drawing.Font("MS Gothic", Graphics.xrlblToolText.Font.Size, Drawing.FontStyle.Regular)
                gr.xrlblHeader.Font = New Drawing.Font("Meiryo", gr.xrlblHeader.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblHeader2.Font = New Drawing.Font("Meiryo", gr.xrlblHeader2.Font.Size, Drawing.FontStyle.Bold)
                gr.xrlblTitle.Font = New Drawing.Font("Meiryo", gr.xrlblTitle.Font.Size, Drawing.FontStyle.Bold)

        End Select


        ' Extended suggestions hide XrLabel2 on the tool pages.
        If stTyp = SuggestionTyp.extended Then
            Graphics.XrLabel2.Visible = False
        End If


        ' CreateDocument renders the tool pages from the dataset. It has to run before pages are
        ' inserted or appended below, because Pages is filled by it.
        With Graphics
            .Name = strEAVNumber
            .DisplayName = strEAVNumber

            .DataSource = ds
            .CreateDocument()
        End With

        With gr
            ' The title comes from the translation table and depends on the type. Any other type
            ' keeps the designer text.
            Select Case stTyp
                Case SuggestionTyp.standard
                    .xrlblTitle.Text = tr.GetByName("GenericISP", Language)
                Case SuggestionTyp.extended
                    .xrlblTitle.Text = tr.GetByName("GenericSpecialTooling", Language)
            End Select

            .xrNumber.Text = strEAVNumber

            .xrpbBG.Image = clsThemeTitleGfxBase.GetPicture(strTheme, m.SpezifikationID)

            .xrlblHeader.Text = m.HerstellerName & vbNewLine & m.TypName

            .xrlblHeader2.Text = m.SpezifikationName & vbNewLine & strTitleValue

            .DisplayName = strEAVNumber
            .Name = strEAVNumber
            .CreateDocument()

        End With

        With Graphics
            ' In web mode the title page is rasterized to a PNG at 96 dpi, placed on an xrDummy
            ' report and its first page is inserted in front. A second title page is removed
            ' first, so the single exported image shows only page one. On the desktop, the title's
            ' first page is inserted directly.
            If _bWeb Then
                Dim options As ImageExportOptions = New ImageExportOptions()
                Dim stream As New MemoryStream
                options.Format = System.Drawing.Imaging.ImageFormat.Png
                options.ExportMode = ImageExportMode.SingleFilePageByPage
                options.Resolution = 96
                options.PageBorderColor = Color.White
                options.PageBorderWidth = 0
                If gr.Pages.Count = 2 Then
                    gr.Pages.Remove(gr.Pages(1))
                End If
                gr.ExportToImage(stream, options)
                ' The stream is rewound so that Image.FromStream reads the PNG from its start.
                stream.Position = 0

                Dim xrdummy As New xrDummy
                With xrdummy
                    ' Copying into a new Bitmap detaches the image from the stream, which is
                    ' disposed a few lines later.
                    .XrPictureBox2.Image = New Bitmap(Image.FromStream(stream))
                    .CreateDocument()
                End With
                .Pages.Insert(0, xrdummy.Pages.Item(0))
                stream.Dispose()
            Else
                .Pages.Insert(0, gr.Pages.Item(0))
            End If
        End With

        ' Appends a portrait drawing page per tool after the tool pages. Errors raised through
        ' ErrorOc go to ErrorHandler. Exceptions only reach debug output. The handler is removed
        ' again afterwards.
        If Drawings = True Then
            Debug.Print("Drawings is TRUE")
            AddHandler t.ErrorOc, AddressOf ErrorHandler
            For Each r As DataRow In dt.Rows
                With t
                    .Load(r("tblDocumentID"))
                End With
                With Graphics
                    Try
                        .Pages.Add(t.GetDrawingPagePortrait)
                    Catch ex As Exception
                        Debug.Print(ex.Message & vbNewLine & ex.StackTrace & " MUH2")
                    End Try
                End With
            Next
            RemoveHandler t.ErrorOc, AddressOf ErrorHandler
        End If
EndOf_Report:
    End Function

    ''' <summary>
    ''' Builds the report and returns it for display or further export. The value returned by
    ''' CreateXtraReport is not used.
    ''' </summary>
    Public Function CreateReport(Drawings As Boolean, Language As String, MachineSpec As clsMachineSpecBase, ThemeName As String, RTL As Boolean, NavigateURLBase As String, Optional ArchivPref As String = "") As xrSuggestionGraphics
        CreateXtraReport(Drawings, Language, MachineSpec, ThemeName, RTL, NavigateURLBase, ArchivPref)
        Return Graphics
    End Function
    ''' <summary>
    ''' Exports the report to PDF with a permissions password that is a fresh GUID and is not kept.
    ''' Changing permissions is forbidden, while high-resolution printing, copying and screen
    ''' readers are allowed. It returns True unconditionally, and export errors propagate.
    ''' </summary>
    Public Function CreateReport(Path As String, Drawings As Boolean, Language As String, MachineSpec As clsMachineSpecBase, ThemeName As String, RTL As Boolean, NavigateURLBase As String, Optional ArchivPref As String = "") As Boolean
        CreateXtraReport(Drawings, Language, MachineSpec, ThemeName, RTL, NavigateURLBase, ArchivPref)

        Dim opt As New PdfExportOptions()

        With opt.PasswordSecurityOptions
            .PermissionsPassword = Guid.NewGuid.ToString
            .PermissionsOptions.ChangingPermissions = ChangingPermissions.None
            .PermissionsOptions.PrintingPermissions = PrintingPermissions.HighResolution
            .PermissionsOptions.EnableCopying = True
            .PermissionsOptions.EnableScreenReaders = True
        End With
        ' Every forward slash in the whole path becomes a hyphen. For example,
        ' "out\ISP1234/EN.pdf" is written as "out\ISP1234-EN.pdf". Backslashes stay.
        Graphics.ExportToPdf(Path.Replace("/", "-"), opt)
        Return True

    End Function

    ''' <summary>
    ''' Same build as CreateReport, but right-to-left is always off and the PDF uses default export
    ''' options without a password.
    ''' </summary>
    Public Function CreateReportNoEncryption(Path As String, Drawings As Boolean, Language As String, MachineSpec As clsMachineSpecBase, ThemeName As String, NavigateURLBase As String, Optional ArchivPref As String = "") As Boolean
        CreateXtraReport(Drawings, Language, MachineSpec, ThemeName, False, NavigateURLBase, ArchivPref)

        Dim opt As New PdfExportOptions()
        With opt
        End With
        Graphics.ExportToPdf(Path.Replace("/", "-"), opt)
        Return True

    End Function

    ''' <summary>
    ''' Shows the error message, module and location from the tool's ErrorOc event, only outside web
    ''' mode.
    ''' </summary>
    Private Sub ErrorHandler(Sender As Object, EventArgs As clsErrorOc)
        If Not _bWeb Then System.Windows.Forms.MessageBox.Show(EventArgs.Message & vbNewLine & EventArgs.Modul & vbNewLine & EventArgs.Location)
    End Sub
#End Region

#Region "Interne Hilfsdinge"

    ''' <summary>
    ''' Resets the ID to -1 and blanks the text fields and flags. It empties both tables in place,
    ''' so existing references see them empty. stTyp, the theme, the last report, the preflight
    ''' table and the shared web flag stay as they are.
    ''' </summary>
    Public Sub Clear()
        iID = -1
        strName = ""
        strDescription = ""
        strTitleValue = ""
        strEAVNumber = ""
        dtSuggestionDetails.Clear()
        dtSuggestionMachines.Clear()
        bQuote = False
        bActual = False
    End Sub

#End Region

End Class
