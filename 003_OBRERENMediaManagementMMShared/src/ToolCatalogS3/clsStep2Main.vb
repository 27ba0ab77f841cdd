' Loads second-step property catalog rows for one catalog schema from SQL Server into a typed
' PCS3Step2 table. On request, it turns each row into an object stored in a collection keyed by
' the row's Name. Every public LoadList, LoadCollection and LoadCollectionList overload calls
' LoadListFromDatabase, which discards earlier results, builds the query from the chosen filters
' and fills the table; the collection builders then walk that table. The language of the last load
' is kept so that a DataChanged event from the base class can reload the table the same way.
' Failures raise ErrorOccurred and make the call return False instead of throwing.
Imports System.Data.SqlClient
Imports OBREREN.MediaManagement.MMShared.ToolCatalogS3
Imports System.Runtime.Serialization
Imports OBREREN.MediaManagement.MMShared.ToolCatalogS3.dsPropertyCatalog

Namespace ToolCatalogS3

	<DataContract(Namespace:="",Name:="Category3")> _
    Public Class clsstep2Main
		Inherits clsStep2MainBase


#Region "Declarations"
		Public Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)



		''' <summary>
		''' Language column of the last load; an empty string means the untranslated Name column.
		''' HandleDataChanged reuses this value.
		''' </summary>
		Private _strSprache As String = Nothing
		''' <summary>
		''' Filled by CreateCollection with objects constructed from the row ID only; they are not
		''' loaded here.
		''' </summary>
		Private _WebCollection As New clsDefinition.CategoryList(Of String, clsStep2MainBaseWS)
		''' <summary>
		''' Filled by CreateCollectionList with loaded base objects; rows whose Load returns False
		''' are left out.
		''' </summary>
		Private _WebListCollection As New clsDefinition.CategoryList(Of String, clsstep2MainBase)
		Private _tblPCS3Step2 As New dsPropertyCatalog.PCS3Step2DataTable
		''' <summary>
		''' Sent as the SchemaType parameter, so every load returns only rows whose Step1 parent
		''' belongs to this schema.
		''' </summary>
		Private _SchemaType As clsDefinition.CatalogSchema
#End Region

#Region "Properties"
		Public ReadOnly Property tblPCS3Step2 As PCS3Step2DataTable
			Get
				Return _tblPCS3Step2
			End Get
		End Property
		Public ReadOnly Property WebCollection As clsDefinition.CategoryList(Of String, clsStep2MainBaseWS)
			Get
				Return _WebCollection
			End Get
		End Property
		Public ReadOnly Property WebListCollection As clsDefinition.CategoryList(Of String, clsstep2MainBase)
			Get
				Return _WebListCollection
			End Get
		End Property

#End Region


#Region "Constructor"

		''' <summary>
		''' Leaves _SchemaType at its default value, and that value is still used as the query
		''' filter.
		''' </summary>
		Public Sub New()
		End Sub
		Public Sub New(ByVal SchemaType As clsDefinition.CatalogSchema)
			_SchemaType = SchemaType
		End Sub
#End Region


#Region "Load data"


		Public Function LoadList() As Boolean
			' -1 for the Step1 ID and Nothing for the date switch those filters off in
			' LoadListFromDatabase.
			Return LoadListFromDatabase("", Nothing, -1)
		End Function
		''' <summary>
		''' ForBasisDaten picks the query variant that also returns the Step1 Name as the Vorschritt
		''' column.
		''' </summary>
		Public Function LoadList(ByVal ForBasisDaten As Boolean) As Boolean
			Return LoadListFromDatabase("", Nothing, -1, ForBasisDaten)
		End Function

		Public Function LoadList(ByVal Sprache As String) As Boolean
			Return LoadListFromDatabase(Sprache, Nothing, -1)
		End Function

		Public Function LoadList(ByVal fk_tblPCS3Step1ID As Integer) As Boolean
			Return LoadListFromDatabase("", Nothing, fk_tblPCS3Step1ID, False)
		End Function
		Public Function LoadList(ByVal Sprache As String, ByVal fk_tblPCS3Step1ID As Integer) As Boolean
			Return LoadListFromDatabase(Sprache, Nothing, fk_tblPCS3Step1ID, False)
		End Function
		Private Function LoadListFromDatabase(ByVal Sprache As String, ByVal ModifiedDate As Date, ByVal fk_tblPCS3Step1ID As Integer, Optional ByVal ForBasisDaten As Boolean = False) As Boolean
			' Each Exit Function below returns the Boolean default, False.
			Dim OK As Boolean = False

			' Clearing first means the table holds only this query's rows; _WebCollection is
			' emptied as well.
			ClearMe()

			_strSprache = Sprache


			Dim strSQL As String = ""
			If ForBasisDaten = True Then
				strSQL = "Select  S3Step2.tblPCS3Step2ID,S3Step2.Name,S3Step1.Name as Vorschritt,S3Step2.fk_tblKategorieTranslationID, S3Step2.Created, S3Step2.Modified, S3Step2.Picture, S3Step2.fk_tblDimensioningID, 
                   S3Step2.fk_tblPCS3Step1ID, Dim.Comment As ParamsName FROM tblPCS3Step2 As S3Step2 
                  INNER JOIN tblDimensioning As Dim On S3Step2.fk_tblDimensioningID=Dim.tblDimensioningID  
                  INNER JOIN tblPCS3Step1 As S3Step1 On S3Step1.tblPCS3Step1ID=S3Step2.fk_tblPCS3Step1ID 
                  WHERE S3Step1.SchemaType =@SchemaType "
			Else
				strSQL = "Select  S3Step2.tblPCS3Step2ID, S3Step2.Name, S3Step2.fk_tblKategorieTranslationID, S3Step2.Created, S3Step2.Modified, S3Step2.Picture, S3Step2.fk_tblDimensioningID, " &
					 " S3Step2.fk_tblPCS3Step1ID, Dim.Comment As ParamsName FROM tblPCS3Step2 As S3Step2 INNER JOIN tblDimensioning As Dim On S3Step2.fk_tblDimensioningID=Dim.tblDimensioningID " &
					 "INNER JOIN tblPCS3Step1 As S3Step1 On S3Step1.tblPCS3Step1ID=S3Step2.fk_tblPCS3Step1ID  " &
					 "WHERE S3Step1.SchemaType=@SchemaType "
			End If


			' A language replaces whichever variant was chosen above, so ForBasisDaten has no
			' effect then and Vorschritt is not returned. The language becomes a bracketed column
			' name of tblKategorieTranslation, with ] doubled so the value cannot end the
			' identifier early.
			If Sprache <> "" Then strSQL = "Select S3Step2.tblPCS3Step2ID, KT.[" & Sprache.Replace("]", "]]") & "] As Name, S3Step2.fk_tblKategorieTranslationID, S3Step2.Created, S3Step2.Modified, S3Step2.Picture, S3Step2.fk_tblDimensioningID, " &
					 "S3Step2.fk_tblPCS3Step1ID, Dim.Comment As ParamsName FROM tblPCS3Step2 As S3Step2 INNER JOIN tblKategorieTranslation As KT On KT.tblKategorieTranslationID=S3Step2.fk_tblKategorieTranslationID  " &
					 "INNER JOIN tblDimensioning As Dim On S3Step2.fk_tblDimensioningID=Dim.tblDimensioningID INNER JOIN tblPCS3Step1 As S3Step1 On S3Step1.tblPCS3Step1ID=S3Step2.fk_tblPCS3Step1ID  WHERE S3Step1.SchemaType=@SchemaType "

			' Nothing stands for Date's default value, which means no date filter. Only rows
			' modified on or after the given date are kept.
			If ModifiedDate <> Nothing AndAlso Sprache <> "" Then
				strSQL += " And S3Step2.Modified >= @Modified"
			ElseIf ModifiedDate <> Nothing Then
				strSQL += " And S3Step2.Modified >= @Modified"
			End If
			' All three branches append the same clause, so in effect the Step1 filter is added
			' whenever the ID is not -1. For example, LoadCollection(12) adds "And
			' S3Step2.fk_tblPCS3Step1ID=@fk_tblPCS3Step1ID" and binds 12.
			If ModifiedDate <> Nothing AndAlso Sprache <> "" AndAlso fk_tblPCS3Step1ID <> -1 Then
				strSQL += " And S3Step2.fk_tblPCS3Step1ID=@fk_tblPCS3Step1ID"
			ElseIf ModifiedDate <> Nothing AndAlso fk_tblPCS3Step1ID <> -1 Then
				strSQL += " And S3Step2.fk_tblPCS3Step1ID=@fk_tblPCS3Step1ID"
			ElseIf fk_tblPCS3Step1ID <> -1 Then
				strSQL += " And S3Step2.fk_tblPCS3Step1ID=@fk_tblPCS3Step1ID"
			End If
			Try
				' The connection string comes from the application settings, with an Application
				' Name appended that identifies the connection on the server.
				Using Conn As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep3MainBase'")
					Conn.Open()
					If Conn.State <> ConnectionState.Open Then
						RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2Main", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
						Exit Function
					End If
					Using Cmd As New SqlCommand(strSQL, Conn)
						Cmd.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType
						' Parameters are added under the same conditions that added their clauses,
						' so the SQL text and the parameter list stay in step.
						If fk_tblPCS3Step1ID <> -1 Then Cmd.Parameters.Add("fk_tblPCS3Step1ID", SqlDbType.Int).Value = fk_tblPCS3Step1ID
						If ModifiedDate <> Nothing Then Cmd.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate

						Using Da As New SqlDataAdapter(Cmd)
							Da.Fill(_tblPCS3Step2)
						End Using
					End Using
					Conn.Close()
				End Using
			Catch ex As Exception
					' The exception is reported through the event and not rethrown; the caller
					' only sees False.
					RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2Main", "LoadListFromDatabase", ex))
					Exit Function
			End Try
			OK = True
			Return OK
		End Function
		Public Function LoadCollection() As Boolean
			Dim OK As Boolean = False
			' A failed load is reported through ErrorOccurred and returns False without building the
			' collection.
			If Not LoadListFromDatabase("", Nothing, -1) Then Exit Function
			If Not CreateCollection() Then Exit Function
			OK = True
			Return OK
		End Function
		Public Function LoadCollection(ByVal ModifiedSince As Date) As Boolean
			Dim OK As Boolean = False
			If Not LoadListFromDatabase("", ModifiedSince, -1) Then Exit Function
			If Not CreateCollection() Then Exit Function
			OK = True
			Return OK
		End Function
		Public Function LoadCollection(ByVal ModifiedSince As Date, ByVal fk_tblPCS3Step1ID As Integer) As Boolean
			Dim OK As Boolean = False
			If Not LoadListFromDatabase("", ModifiedSince, fk_tblPCS3Step1ID, False) Then Exit Function
			If Not CreateCollection() Then Exit Function
			OK = True
			Return OK
		End Function
		Public Function LoadCollection(ByVal fk_tblPCS3Step1ID As Integer) As Boolean
			Dim OK As Boolean = False
			If Not LoadListFromDatabase("", Nothing, fk_tblPCS3Step1ID, False) Then Exit Function
			If Not CreateCollection() Then Exit Function
			OK = True
			Return OK
		End Function
		Private Function CreateCollection() As Boolean
			Dim OK As Boolean = False
			_WebCollection.Clear()

			Try
				' Collection loads always pass an empty language, so keys are the untranslated
				' Name values.
				For Each Step2Row As dsPropertyCatalog.PCS3Step2Row In _tblPCS3Step2
					Dim Step1 As New clsStep2MainBaseWS(Step2Row.tblPCS3Step2ID)
					_WebCollection.Add(Step2Row.Name, Step1)
				Next
			Catch ex As Exception
				' Entries added before the exception stay in _WebCollection, but the method
				' returns False.
				RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2Main", "CreateCollection", ex))
				Exit Function
			End Try

			OK = True
			Return OK
		End Function
		Public Function LoadCollectionList() As Boolean
			Dim OK As Boolean = False
			If Not LoadListFromDatabase("", Nothing, -1) Then Exit Function
			If Not CreateCollectionList() Then Exit Function
			OK = True
			Return OK
		End Function
		Public Function LoadCollectionList(ByVal ModifiedSince As Date) As Boolean
			Dim OK As Boolean = False
			If Not LoadListFromDatabase("", ModifiedSince, -1) Then Exit Function
			If Not CreateCollectionList() Then Exit Function
			OK = True
			Return OK
		End Function
		Public Function LoadCollectionList(ByVal ModifiedSince As Date, ByVal fk_tblPCS3Step1ID As Integer) As Boolean
			Dim OK As Boolean = False
			If Not LoadListFromDatabase("", ModifiedSince, fk_tblPCS3Step1ID, False) Then Exit Function
			If Not CreateCollectionList() Then Exit Function
			OK = True
			Return OK
		End Function
		Public Function LoadCollectionList(ByVal fk_tblPCS3Step1ID As Integer) As Boolean
			Dim OK As Boolean = False
			If Not LoadListFromDatabase("", Nothing, fk_tblPCS3Step1ID, False) Then Exit Function
			If Not CreateCollectionList() Then Exit Function
			OK = True
			Return OK
		End Function
		Private Function CreateCollectionList() As Boolean
			Dim OK As Boolean = False
			_WebListCollection.Clear()
			Try
				For Each Step2Row As dsPropertyCatalog.PCS3Step2Row In _tblPCS3Step2
					Dim Step1 As clsstep2MainBase
					Step1 = New clsStep2MainBase()
					' A row whose Load returns False is skipped without raising ErrorOccurred, so
					' the collection can hold fewer entries than the table has rows.
					If Step1.Load(Step2Row.tblPCS3Step2ID) Then
						_WebListCollection.Add(Step2Row.Name, Step1)
					End If
				Next
			Catch ex As Exception
				RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2Main", "CreateCollectionList", ex))
				Exit Function
			End Try

			OK = True
			Return OK
		End Function
		Private Sub HandleDataChanged() Handles MyBase.DataChanged
			' Reloads only the table, using the last language and no date, Step1 or ForBasisDaten
			' filter. ClearMe inside also empties _WebCollection, which is not rebuilt here, while
			' _WebListCollection keeps its entries.
			LoadListFromDatabase(_strSprache, Nothing, -1, False)
		End Sub
#End Region


#Region "Clear"
		''' <summary>
		''' Empties this class's table and both collections, then clears the base class state.
		''' </summary>
		Public Overrides Sub Clear()
			ClearMe()
			_WebListCollection.Clear()
			MyBase.Clear()
		End Sub
		''' <summary>
		''' _WebListCollection is not cleared here. It is cleared by Clear and when
		''' CreateCollectionList runs again.
		''' </summary>
		Private Sub ClearMe()
			_WebCollection.Clear()
			_tblPCS3Step2.Rows.Clear()
		End Sub
#End Region



	End Class


End Namespace
