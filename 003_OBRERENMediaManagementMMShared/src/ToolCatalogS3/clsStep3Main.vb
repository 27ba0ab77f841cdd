Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.MediaManagement.MMShared.ToolCatalogS3.clsDefinition
Imports System.Data.SqlClient
Imports System.Runtime.Serialization

Namespace ToolCatalogS3
    ''' <summary>
    ''' The class is serialized under the contract name Category4 with an empty namespace.
    ''' </summary>
    <DataContract(Namespace:="", Name:="Category4")>
    Public Class clsStep3Main
        Inherits clsStep3MainBase

#Region "Eigenschaften"
        Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)
        Private _strSprache As String = Nothing
        Private _WebCollection As New CategoryList(Of String, clsStep3MainBaseWS)
        Private _WebListCollection As New CategoryList(Of String, clsStep3MainBase)
        Private _tblPCS3Step3 As New dsPropertyCatalog.PCS3Step3DataTable
        Private _SchemaType As CatalogSchema

        ''' <summary>
        ''' This is the same table instance that every load clears and refills, so callers holding
        ''' it see the changes.
        ''' </summary>
        Public ReadOnly Property tblPCS3Step3() As dsPropertyCatalog.PCS3Step3DataTable
            Get
                Return _tblPCS3Step3
            End Get
        End Property

        Public ReadOnly Property WebCollection() As CategoryList(Of String, clsStep3MainBaseWS)
            Get
                Return _WebCollection
            End Get
        End Property

        Public ReadOnly Property WebListCollection() As CategoryList(Of String, clsStep3MainBase)
            Get
                Return _WebListCollection
            End Get
        End Property
#End Region


#Region "New"
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(SchemaType As CatalogSchema)
            MyBase.New()
            _SchemaType = SchemaType
        End Sub
#End Region

#Region "Procedures"

#Region "Laden der Daten"
        ''' <summary>
        ''' Lädt sämtliche Spezifikations der Datenbank in die eigene Liste
        ''' </summary>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadList() As Boolean
            Return Me.LoadListFromDatabase("", Date.MinValue, -1, False)
        End Function

        Public Function LoadList(ForBasisDaten As Boolean) As Boolean
            Return Me.LoadListFromDatabase("", Date.MinValue, -1, ForBasisDaten)
        End Function

        ''' <summary>
        ''' Lädt sämtliche Daten, übersetzt in der angegebenen Sprache, aus der Datenbank in die eigene Liste
        ''' </summary>
        ''' <param name="Sprache">Datenbankfeld für die Daten</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadList(ByVal Sprache As String) As Boolean
            ' Only the language overloads of LoadList drop entries without a linked tool. AndAlso
            ' skips that step when the load fails.
            Return Me.LoadListFromDatabase(Sprache, Date.MinValue, -1, False) AndAlso Me.RemoveNotLinked()
        End Function

        ''' <summary>
        ''' Lädt Daten ab dem erfassten Zeitstempel aus der Datenbank in die eigene Liste
        ''' </summary>
        ''' <param name="ModifiedDate">Zeitstempel, ab welchem die Daten geholt werden sollen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadList(ByVal ModifiedDate As Date) As Boolean
            Return Me.LoadListFromDatabase("", ModifiedDate, -1, False)
        End Function

        ''' <summary>
        ''' Lädt alle Daten mit gleicher fk_tblPCS3Step2ID aus der Datenbank in die eigene Liste
        ''' </summary>
        ''' <param name="fk_tblPCS3Step2ID">ID, worauf die zurückegegebenen Daten referenziert sein müssen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadList(ByVal fk_tblPCS3Step2ID As Integer) As Boolean
            Return Me.LoadListFromDatabase("", Date.MinValue, fk_tblPCS3Step2ID, False)
        End Function

        ''' <summary>
        ''' Lädt sämtliche Modulübergängs der Datenbank in die eigene Liste
        ''' </summary>
        ''' <param name="Sprache">Datenbankfeld für die Daten</param>
        ''' <param name="fk_tblPCS3Step2ID">ID, worauf die zurückegegebenen Daten referenziert sein müssen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadList(ByVal Sprache As String, ByVal fk_tblPCS3Step2ID As Integer) As Boolean
            Return Me.LoadListFromDatabase(Sprache, Date.MinValue, fk_tblPCS3Step2ID, False) AndAlso RemoveNotLinked()
        End Function

        ''' <summary>
        ''' Builds the query from the given filters and fills _tblPCS3Step3. An empty language,
        ''' Date.MinValue and -1 each switch their filter off.
        ''' </summary>
        Private Function LoadListFromDatabase(ByVal Sprache As String, _
                                              ByVal ModifiedDate As Date, _
                                              ByVal fk_tblPCS3Step2ID As Integer, Optional ForBasisDaten As Boolean = False) As Boolean
            Dim blnReturn As Boolean = False
            ' Rows from a previous load are dropped first, so Fill neither adds to them nor merges
            ' with them.
            Me.ClearMe()

            ' The language is kept so that HandleDataChanged reloads in the same language.
            _strSprache = Sprache
            Dim strCommand As String = ""

            ' The base data variant also returns the parent step's name as Vorschritt.
            If ForBasisDaten Then
                strCommand = " Select step3.*,step2.Name as Vorschritt,step2.fk_tblDimensioningID from tblPCS3Step3 as step3 
       INNER JOIN tblPCS3Step2 as step2 on step3.fk_tblPCS3Step2ID=step2.tblPCS3Step2ID 
       INNER JOIN tblPCS3Step1 As step1 On step1.tblPCS3Step1ID=step2.fk_tblPCS3Step1ID WHERE step1.SchemaType=@SchemaType 
       And step2.fk_tblDimensioningID In (Select Distinct fk_tblDimensioningID from tblDocument)"
            Else

                strCommand = " Select step3.*,step2.fk_tblDimensioningID from tblPCS3Step3 As step3 " & _
                " INNER JOIN tblPCS3Step2 As step2 On step3.fk_tblPCS3Step2ID=step2.tblPCS3Step2ID " & _
               " INNER JOIN tblPCS3Step1 As step1 On step1.tblPCS3Step1ID=step2.fk_tblPCS3Step1ID WHERE step1.SchemaType=@SchemaType " & _
                " And step2.fk_tblDimensioningID In (Select Distinct fk_tblDimensioningID from tblDocument)"
            End If


            ' This branch replaces whichever command was built above, so ForBasisDaten has no
            ' effect once a language is given. The text holds one SELECT statement that also
            ' returns the translated names.
            If Sprache <> "" Then
                Dim strSpalte As String = "[" & Sprache.Replace("]", "]]") & "]"
                ' The language is used as a column name, so it is bracket-quoted and every closing
                ' bracket is doubled. For example, "de]x" becomes "[de]]x]", and the bracket
                ' inside the name cannot end the identifier.
                strCommand = " Select step3.*,step2.fk_tblDimensioningID, DOC1." & strSpalte & " As Name1, DOC2." & strSpalte & " As Name3, COM1." & strSpalte & " As Name2, COM2." & strSpalte & " As Name4" & _
                 " from tblPCS3Step3 As step3 " & _
                 " inner join tblPCS3Step2 As step2 On step3.fk_tblPCS3Step2ID=step2.tblPCS3Step2ID " & _
                 " LEFT JOIN tblDocumentTranslation As DOC1 On step3.fk_tblDocumentTranslationID=DOC1.tblDocumentTranslationID " & _
                 " LEFT JOIN tblDocumentTranslation As DOC2 On step3.fk_tblDocumentTranslation2ID=DOC2.tblDocumentTranslationID " & _
                 " LEFT JOIN tblCommentTranslation As COM1 On step3.fk_tblCommentTranslationID=COM1.tblCommentTranslationID " & _
                 " LEFT JOIN tblCommentTranslation As COM2 On step3.fk_tblCommentTranslation2ID=COM2.tblCommentTranslationID " & _
                 " INNER JOIN tblPCS3Step1 As step1 On step1.tblPCS3Step1ID=step2.fk_tblPCS3Step1ID WHERE step1.SchemaType=@SchemaType " & _
                 " And step2.fk_tblDimensioningID In (Select Distinct fk_tblDimensioningID from tblDocument)"
            End If

            ' Date.MinValue has zero ticks and means "no date filter". This test and the parameter
            ' binding below must stay the same, or the query refers to an unbound @Modified.
            If ModifiedDate.Ticks <> 0 Then
                ' The appended AND clauses attach to the WHERE of the SELECT.
                strCommand = strCommand & " And step3.Modified >= @Modified"
            End If

            ' -1 means "no parent filter". It must match the test that binds @fk_tblPCS3Step2ID.
            If fk_tblPCS3Step2ID <> -1 Then
                strCommand = strCommand & " And step3.fk_tblPCS3Step2ID=@fk_tblPCS3Step2ID"
            End If

            Try
                ' The Application Name lets SQL Server show these connections under this name.
                Using cn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep3MainBase'")
                    cn.Open()
                    ' Failures are reported through ErrorOccurred and a False return, never passed
                    ' on as an exception.
                    If cn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
                        Return blnReturn
                    End If
                    Using cm As New SqlCommand(strCommand, cn)
                        ' SchemaType is always bound because every variant of the query filters on
                        ' @SchemaType.
                        cm.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType

                        If fk_tblPCS3Step2ID <> -1 Then
                            cm.Parameters.Add("fk_tblPCS3Step2ID", SqlDbType.Int).Value = fk_tblPCS3Step2ID
                        End If

                        If ModifiedDate.Ticks <> 0 Then
                            cm.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate
                        End If


                        Using da As New SqlDataAdapter(cm)
                            da.Fill(_tblPCS3Step3)
                        End Using
                    End Using
                    cn.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "LoadListFromDatabase", ex))
                Return blnReturn
            End Try

            blnReturn = True

            Return blnReturn
        End Function
#End Region


#Region "Kollektion laden"
        ''' <summary>
        ''' Lädt sämtliche Daten aus der Datenbank in eine Kollektion mit WebMethoden
        ''' Für LoadCollection* kann LoadList* verwendet werden, anschliessend kann bei einzelnen Daten die Load Methode aufgerufen werden
        ''' </summary>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadCollection() As Boolean
            Dim blnReturn As Boolean = False

            ' A failed load is reported through ErrorOccurred and returns False.
            If Not Me.LoadListFromDatabase("", Date.MinValue, -1, False) Then Return blnReturn

            If Not Me.RemoveNotLinked() Then Return blnReturn

            If Me.CreateCollection = False Then Return blnReturn

            blnReturn = True

            Return blnReturn
        End Function

        ''' <summary>
        ''' Lädt sämtliche Daten aus der Datenbank in eine Kollektion mit WebMethoden
        ''' Für LoadCollection* kann LoadList* verwendet werden, anschliessend kann bei einzelnen Daten die Load Methode aufgerufen werden
        ''' </summary>
        ''' <param name="ModifiedSince">Zeitstempel, ab welchem die Daten geholt werden sollen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadCollection(ByVal ModifiedSince As Date) As Boolean
            Dim blnReturn As Boolean = False

            If Not Me.LoadListFromDatabase("", ModifiedSince, -1, False) Then Return blnReturn

            If Not Me.RemoveNotLinked() Then Return blnReturn

            If Me.CreateCollection = False Then Return blnReturn

            blnReturn = True

            Return blnReturn
        End Function


        ''' <summary>
        ''' Lädt sämtliche Daten aus der Datenbank in eine Kollektion mit WebMethoden
        ''' Für LoadCollection* kann LoadList* verwendet werden, anschliessend kann bei einzelnen Daten die Load Methode aufgerufen werden
        ''' </summary>
        ''' <param name="ModifiedSince">Zeitstempel, ab welchem die Daten geholt werden sollen</param>
        ''' <param name="fk_PCToolSubCategoryID">ID, worauf die zurückgegebenen Daten referenziert sein müssen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadCollection(ByVal ModifiedSince As Date, ByVal fk_PCToolSubCategoryID As Integer) As Boolean
            Dim blnReturn As Boolean = False

            ' The ID filters on step3.fk_tblPCS3Step2ID.
            If Not Me.LoadListFromDatabase("", ModifiedSince, fk_PCToolSubCategoryID, False) Then Return blnReturn

            If Not Me.RemoveNotLinked() Then Return blnReturn

            If Me.CreateCollection = False Then Return blnReturn

            blnReturn = True

            Return blnReturn
        End Function

        ''' <summary>
        ''' Lädt sämtliche Daten aus der Datenbank in eine Kollektion mit WebMethoden
        ''' Für LoadCollection* kann LoadList* verwendet werden, anschliessend kann bei einzelnen Daten die Load Methode aufgerufen werden
        ''' </summary>
        ''' <param name="fk_PCToolSubCategoryID">ID, worauf die zurückgegebenen Daten referenziert sein müssen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadCollection(ByVal fk_PCToolSubCategoryID As Integer) As Boolean
            Dim blnReturn As Boolean = False

            If Not Me.LoadListFromDatabase("", Date.MinValue, fk_PCToolSubCategoryID, False) Then Return blnReturn

            If Not Me.RemoveNotLinked() Then Return blnReturn

            If Me.CreateCollection = False Then Return blnReturn

            blnReturn = True

            Return blnReturn
        End Function

        ''' <summary>
        ''' Rebuilds WebCollection from the current table rows, keyed by Name.
        ''' </summary>
        Private Function CreateCollection() As Boolean
            Dim blnReturn As Boolean = False

            _WebCollection.Clear()
            Dim clsWS As clsStep3MainBaseWS
            Dim TranslationRow As dsPropertyCatalog.PCS3Step3Row

            Try
                For Each TranslationRow In Me._tblPCS3Step3
                    clsWS = New clsStep3MainBaseWS(TranslationRow.tblPCS3Step3ID)
                    ' The Name column is the key. A DBNull name makes CStr throw, which stops the
                    ' loop and returns False, and the entries added so far stay in the collection.
                    _WebCollection.Add(CStr(TranslationRow.Item("Name")), clsWS)
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "CreateCollection", ex))
                Return blnReturn
            End Try

            blnReturn = True

            Return blnReturn
        End Function
#End Region

        ''' <summary>
        ''' Lädt sämtliche Daten aus der Datenbank in eine Kollektion mit normalen Methoden
        ''' Für LoadCollection* kann LoadList* verwendet werden, anschliessend kann bei einzelnen Daten die Load Methode aufgerufen werden
        ''' </summary>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadCollectionList() As Boolean
            Dim blnReturn As Boolean = False

            ' A failed load is reported through ErrorOccurred and returns False.
            If Not Me.LoadListFromDatabase("", Date.MinValue, -1, False) Then Return blnReturn

            If Not Me.RemoveNotLinked() Then Return blnReturn

            If Me.CreateCollectionList = False Then Return blnReturn

            blnReturn = True

            Return blnReturn
        End Function

        ''' <summary>
        ''' Lädt sämtliche Daten aus der Datenbank in eine Kollektion mit normalen Methoden
        ''' Für LoadCollection* kann LoadList* verwendet werden, anschliessend kann bei einzelnen Daten die Load Methode aufgerufen werden
        ''' </summary>
        ''' <param name="ModifiedSince">Zeitstempel, ab welchem die Daten geholt werden sollen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadCollectionList(ByVal ModifiedSince As Date) As Boolean
            Dim blnReturn As Boolean = False

            If Not Me.LoadListFromDatabase("", ModifiedSince, -1, False) Then Return blnReturn

            If Not Me.RemoveNotLinked() Then Return blnReturn

            If Me.CreateCollectionList = False Then Return blnReturn

            blnReturn = True

            Return blnReturn
        End Function

        ''' <summary>
        ''' Lädt sämtliche Daten aus der Datenbank in eine Kollektion mit normalen Methoden
        ''' Für LoadCollection* kann LoadList* verwendet werden, anschliessend kann bei einzelnen Daten die Load Methode aufgerufen werden
        ''' </summary>
        ''' <param name="ModifiedSince">Zeitstempel, ab welchem die Daten geholt werden sollen</param>
        ''' <param name="fk_tblPCS3Step2ID">ID, worauf die zurückgegebenen Daten referenziert sein müssen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadCollectionList(ByVal ModifiedSince As Date, ByVal fk_tblPCS3Step2ID As Integer) As Boolean
            Dim blnReturn As Boolean = False

            If Not Me.LoadListFromDatabase("", ModifiedSince, fk_tblPCS3Step2ID, False) Then Return blnReturn

            If Not Me.RemoveNotLinked() Then Return blnReturn

            If Me.CreateCollectionList = False Then Return blnReturn

            blnReturn = True

            Return blnReturn
        End Function

        ''' <summary>
        ''' Lädt sämtliche Daten aus der Datenbank in eine Kollektion mit normalen Methoden
        ''' Für LoadCollection* kann LoadList* verwendet werden, anschliessend kann bei einzelnen Daten die Load Methode aufgerufen werden
        ''' </summary>
        ''' <param name="fk_tblPCS3Step2ID">ID, worauf die zurückgegebenen Daten referenziert sein müssen</param>
        ''' <returns>False, wenn Fehler</returns>
        Public Function LoadCollectionList(ByVal fk_tblPCS3Step2ID As Integer) As Boolean
            Dim blnReturn As Boolean = False

            If Not Me.LoadListFromDatabase("", Date.MinValue, fk_tblPCS3Step2ID, False) Then Return blnReturn

            If Not Me.RemoveNotLinked() Then Return blnReturn

            If Me.CreateCollectionList = False Then Return blnReturn

            blnReturn = True

            Return blnReturn
        End Function

        ''' <summary>
        ''' Rebuilds WebListCollection from the current table rows, with each entry loaded by its
        ''' ID.
        ''' </summary>
        Private Function CreateCollectionList() As Boolean
            Dim blnReturn As Boolean = False

            _WebListCollection.Clear()
            Dim clsStep3MainBase As clsStep3MainBase
            Dim TranslationRow As dsPropertyCatalog.PCS3Step3Row
            Try
                For Each TranslationRow In Me._tblPCS3Step3
                    clsStep3MainBase = New clsStep3MainBase
                    ' Each row gets its own Load call, so the cost grows with the number of rows.
                    clsStep3MainBase.Load(TranslationRow.tblPCS3Step3ID)
                    _WebListCollection.Add(CStr(TranslationRow.Item("Name")), clsStep3MainBase)
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "CreateCollectionList", ex))
                Return blnReturn
            End Try

            blnReturn = True

            Return blnReturn
        End Function

        ''' <summary>
        ''' Removes every row for which no drawing of the same dimensioning parses successfully
        ''' against it. Returns False on error.
        ''' </summary>
        Private Function RemoveNotLinked() As Boolean
            Dim blnReturn As Boolean = False
            Dim blnLinked As Boolean = False
            Dim listRemove As New List(Of dsPropertyCatalog.PCS3Step3Row)
            Try
                Dim objTool As clsToolLight
                Dim objTable As dsPropertyCatalog.PCS3Step3DataTable
                ' The drawing list is loaded once and used for every row. If it fails to load,
                ' ErrorOccurred is raised, False is returned and no row is removed.
                Dim objToolList As New clsToolList(ListTyp.Default, DocumentReturnSelection.Drawing, Date.MinValue)
                If objToolList.Load = False Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "RemoveNotLinked", "Die Werkzeugliste konnte nicht geladen werden."))
                    Return blnReturn
                End If
                For Each row As DataRow In _tblPCS3Step3.Rows
                    blnLinked = False
                    ' A row can only be linked through a tool with the same dimensioning ID. The
                    ' first tool that parses is enough.
                    For Each rAllCadRow As DataRow In objToolList.ToolList.Select("FK_tblDimensioningID = '" & CStr(row.Item("fk_tblDimensioningID")) & "'")
                        objTool = New clsToolLight(CInt(rAllCadRow.Item("tblDocumentID")))
                        ' The tool is given a one-row copy with the same schema, so ParseLokal
                        ' sees only this entry. Any result above -1 counts as a link.
                        objTable = DirectCast(_tblPCS3Step3.Clone, dsPropertyCatalog.PCS3Step3DataTable)
                        objTable.ImportRow(row)
                        If objTool.ParseLokal(objTable) > -1 Then
                            blnLinked = True
                            Exit For
                        End If
                    Next
                    ' Rows are only collected during the loop and removed afterwards, because
                    ' removing from Rows while iterating over it would break the enumeration.
                    If Not blnLinked Then listRemove.Add(DirectCast(row, dsPropertyCatalog.PCS3Step3Row))
                Next

                For Each rRemove In listRemove
                    _tblPCS3Step3.Rows.Remove(rRemove)
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "RemoveNotLinked", ex))
                Return blnReturn
            End Try

            blnReturn = True

            RemoveNotLinked = blnReturn
        End Function

        ''' <summary>
        ''' The reload uses the stored language but no date or parent filter, so a filtered list
        ''' comes back unfiltered.
        ''' </summary>
        Private Sub HandleDataChanged() Handles MyBase.DataChanged
            Me.LoadListFromDatabase(_strSprache, Date.MinValue, -1, False)
        End Sub


        Public Overrides Sub Clear()
            ClearMe()

            MyBase.Clear()
        End Sub

        ''' <summary>
        ''' WebListCollection is not cleared here. CreateCollectionList clears it itself before
        ''' refilling it.
        ''' </summary>
        Private Sub ClearMe()
            _WebCollection.Clear()
            _tblPCS3Step3.Rows.Clear()
        End Sub
#End Region
    End Class
End Namespace
