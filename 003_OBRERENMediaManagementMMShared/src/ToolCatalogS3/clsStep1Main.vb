' Loads the tblPCS3Step1 rows for the chosen catalog schema into a typed table, then turns them
' into sorted collections keyed by name. LoadList fills only the table, optionally with names
' taken from a language column of the translation table. LoadCollection and LoadCollectionList
' reload without a language, optionally only rows modified since a date, then build WebCollection
' (clsStep1MainBaseWS objects) or WebListCollection (loaded clsStep1MainBase objects). Failures
' raise ErrorOccurred and return False instead of throwing. When the base class raises
' DataChanged, the table is reloaded with the language used last.
Imports OBREREN.MediaManagement.MMShared.Catalog.clsDefinition
Imports OBREREN.MediaManagement.MMShared.ToolCatalogS3.dsPropertyCatalog
Imports OBREREN.Global.Enums.Definitions
Imports System.Runtime.Serialization
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.MediaManagement.MMShared.ToolCatalogS3.clsDefinition
Imports OBREREN.MediaManagement.MMShared.Download.clsDefinition
Imports OBREREN.MediaManagement.MMShared.Upload

Namespace ToolCatalogS3

	''' <summary>
	''' Klasse für Listen-Management.
	''' </summary>
	<DataContract(Namespace:="", Name:="Category1")>
	Public Class clsStep1Main
		Inherits clsStep1MainBase

#Region "Events"
		Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)
#End Region

		''' <summary>
		''' Language of the most recent load, where "" means untranslated names; HandleDataChanged
		''' reuses it so a reload reads the same name column.
		''' </summary>
		Private _strSprache As String = Nothing

		Private _WebCollection As New clsDefinition.CategoryList(Of String, clsStep1MainBaseWS)
		Private _WebListCollection As New clsDefinition.CategoryList(Of String, clsStep1MainBase)
		''' <summary>
		''' Shared by all loads; ClearMe empties its rows before each query, so Fill does not pile
		''' up rows from earlier loads.
		''' </summary>
		Private _tblPCS3Step1 As New dsPropertyCatalog.PCS3Step1DataTable
		''' <summary>
		''' With the parameterless constructor this stays 0, which is OBTAVEX.
		''' </summary>
		Private _SchemaType As clsDefinition.CatalogSchema

#Region "Properties"

		Public ReadOnly Property tblPCS3Step1 As dsPropertyCatalog.PCS3Step1DataTable
			Get
				Return _tblPCS3Step1
			End Get
		End Property

		Public ReadOnly Property WebCollection As clsDefinition.CategoryList(Of String, clsStep1MainBaseWS)
			Get
				Return _WebCollection
			End Get
		End Property

		Public ReadOnly Property WebListCollection As clsDefinition.CategoryList(Of String, clsStep1MainBase)
			Get
				Return _WebListCollection
			End Get
		End Property

#End Region

		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(ByVal SchemaType As clsDefinition.CatalogSchema)
			MyBase.New()
			_SchemaType = SchemaType
		End Sub

#Region "Methoden"
		''' <summary>
		''' Liste laden nach Sprache
		''' </summary>
		Public Function LoadList(ByVal Sprache As String) As Boolean
			' Date.MinValue has 0 ticks, which LoadListFromDatabase treats as no modified-date
			' filter.
			Return LoadListFromDatabase(Sprache, Date.MinValue)
		End Function

		Public Function LoadList() As Boolean
			Return LoadListFromDatabase("", Date.MinValue)
		End Function

		Private Function LoadListFromDatabase(ByVal Sprache As String, ByVal ModifiedDate As Date) As Boolean
			Dim strSQL As String
			Dim results As Boolean = False
			ClearMe()

			strSQL = "SELECT * FROM tblPCS3Step1 WHERE SchemaType=@SchemaType"
			_strSprache = Sprache
			' With a language, Name comes from the translation column of that name, e.g. "de"
			' selects KT.[de]; doubling "]" stops a bracket in the value from ending the quoted
			' identifier.
			If Sprache <> "" Then
				strSQL = "SELECT S3Step1.tblPCS3Step1ID, KT.[" & Sprache.Replace("]", "]]") & "] as Name, S3Step1.fk_tblKategorieTranslationID, S3Step1.Picture, S3Step1.Created, S3Step1.Modified, S3Step1.SchemaType  FROM tblPCS3Step1 as S3Step1 INNER JOIN tblKategorieTranslation as KT ON KT.tblKategorieTranslationID=S3Step1.fk_tblKategorieTranslationID WHERE SchemaType=@SchemaType"
			End If

			' Only a real date adds the filter; the join query needs the S3Step1 alias on the
			' column.
			If ModifiedDate.Ticks <> 0 Then
				If Sprache <> "" Then
					strSQL &= " AND S3Step1.Modified >= @Modified"
				Else
					strSQL &= " AND Modified >= @Modified"
				End If
			End If

			Try
				Using cn As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep1MainBase'")
					cn.Open()

					' Exit Function returns False, the default value of the Boolean result.
					If cn.State <> ConnectionState.Open Then
						RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
						Exit Function
					End If

					Using cmdTemp As New SqlClient.SqlCommand(strSQL, cn)

						' The schema enum is sent as its integer, so the default OBTAVEX filters
						' on 0 and WSW on 1.
						cmdTemp.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType
						If ModifiedDate.Ticks <> 0 Then
							cmdTemp.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate
						End If

						Using da As New SqlClient.SqlDataAdapter(cmdTemp)
							da.Fill(_tblPCS3Step1)
						End Using
					End Using

					cn.Close()
				End Using
			Catch ex As Exception
				' Connection and query errors reach callers only through this event; the function
				' then returns False.
				RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "LoadListFromDatabase", ex))
				Exit Function
			End Try

			results = True
			Return results
		End Function

		Function LoadCollection() As Boolean
			Dim results As Boolean = False
			' Loads without a language, so keys come from the Name column of tblPCS3Step1 itself,
			' and _strSprache is reset to "".
			If Not LoadListFromDatabase("", Date.MinValue) Then Exit Function
			If CreateCollection() = False Then
				Exit Function
			End If

			results = True
			Return results
		End Function

		Function LoadCollection(ByVal ModifiedSince As Date) As Boolean
			Dim results As Boolean = False
			If Not LoadListFromDatabase("", ModifiedSince) Then Exit Function
			If CreateCollection() = False Then
				Exit Function
			End If

			results = True
			Return results
		End Function

		Private Function CreateCollection() As Boolean
			Dim PCS3Step1Item As clsStep1MainBaseWS
			Dim results As Boolean = False

			_WebCollection.Clear()

			Try
				' SortedList.Add throws on a duplicate or Nothing name; the catch below then
				' returns False, keeping the entries added so far.
				For Each CatItem As dsPropertyCatalog.PCS3Step1Row In _tblPCS3Step1
					PCS3Step1Item = New clsStep1MainBaseWS(CatItem.tblPCS3Step1ID)
					_WebCollection.Add(CatItem.Name, PCS3Step1Item)
				Next
			Catch ex As Exception
				RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "CreateCollection", ex))
				Exit Function
			End Try

			results = True
			Return results
		End Function

		Function LoadCollectionList() As Boolean
			Dim results As Boolean = False
			If Not LoadListFromDatabase("", Date.MinValue) Then Exit Function
			If CreateCollectionList() = False Then
				Exit Function
			End If

			results = True
			Return results
		End Function

		Function LoadCollectionList(ByVal ModifiedSince As Date) As Boolean
			Dim results As Boolean = False
			If Not LoadListFromDatabase("", ModifiedSince) Then Exit Function
			If CreateCollectionList() = False Then
				Exit Function
			End If

			results = True
			Return results
		End Function

		Private Function CreateCollectionList() As Boolean
			Dim PCS3Step1Item As clsStep1MainBase
			Dim results As Boolean = False
			_WebListCollection.Clear()
			Try
				For Each CatItem As dsPropertyCatalog.PCS3Step1Row In _tblPCS3Step1
					PCS3Step1Item = New clsStep1MainBase
					' Rows whose Load returns False are skipped without an error, so the list can
					' hold fewer entries than the table.
					If PCS3Step1Item.Load(CatItem.tblPCS3Step1ID) Then
						_WebListCollection.Add(CatItem.Name, PCS3Step1Item)
					End If
				Next
			Catch ex As Exception
				RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "CreateCollectionList", ex))
				Exit Function
			End Try

			results = True
			Return results
		End Function

		Private Sub HandleDataChanged() Handles MyBase.DataChanged
			' Reloads only the table, with the last language and no date filter; ClearMe empties
			' WebCollection, while WebListCollection keeps its entries.
			LoadListFromDatabase(_strSprache, Date.MinValue)
		End Sub

		Public Overrides Sub Clear()
			' ClearMe empties only the table and WebCollection, so WebListCollection is cleared
			' here, before the base state.
			ClearMe()
			_WebListCollection.Clear()
			MyBase.Clear()
		End Sub

		Private Sub ClearMe()
			_WebCollection.Clear()
			_tblPCS3Step1.Rows.Clear()
		End Sub

#End Region

	End Class

End Namespace
