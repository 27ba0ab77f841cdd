Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.Data.SqlClient
Imports OBREREN.MediaManagement.MMShared.ToolCatalog
Imports System.IO

Namespace ToolCatalog
''' <summary>
''' Loads third-level sub-categories for one catalog schema into a typed table and builds keyed
''' collections from it. Errors are reported through ErrorOccurred instead of being thrown, and
''' methods return False. It is serialized as Category3 with an empty namespace.
''' </summary>
<System.Runtime.Serialization.DataContract(Namespace:="", Name:="Category3")>
Public Class clsStep3Main
    Inherits clsStep3MainBase

#Region "Enumeration"

    ''' <summary>
    ''' Raised for connection and query failures. Callers that ignore it see only a False result, or
    ''' an empty list.
    ''' </summary>
    Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)

#End Region

#Region "Properties"

    ''' <summary>
    ''' Remembered so HandleDataChanged can reload in the same language.
    ''' </summary>
    Private _strSprache As String = Nothing

    Private tblIDs As New DataTable

    Private _WebCollection As New clsDefinition.CategoryList(Of String, clsStep3MainBaseWS)

    ' Reservieren der Internera Listen Collection
    Private _WebListCollection As New clsDefinition.CategoryList(Of String, clsStep3MainBase)

    ' Zugriffs-Property auf die List-Tabelle
    Private _tblPCToolSubCategory As New dsPropertyCatalog.PCToolSubCategoryDataTable


    ''' <summary>
    ''' Get-Only Listtabelle lt PCToolSubCategory
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property tblPCToolSubCategory() As dsPropertyCatalog.PCToolSubCategoryDataTable
        Get
            Return _tblPCToolSubCategory
        End Get
    End Property


    ''' <summary>
    ''' Get-only collection of all PCToolSubCategory
    ''' </summary>
    ''' <value></value> 
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property WebCollection() As clsDefinition.CategoryList(Of String, clsStep3MainBaseWS)
        Get
            Return _WebCollection
        End Get
    End Property


    ''' <summary>
    ''' Get-only collection of clsStep3MainBase objects
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property WebListCollection() As clsDefinition.CategoryList(Of String, clsStep3MainBase)
        Get
            Return _WebListCollection
        End Get
    End Property

    ' Katalogid des eingesetzen Schemas
    Dim _SchemaType As clsDefinition.CatalogSchema


#End Region

#Region "Construction & Destruction"

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal SchemaType As clsDefinition.CatalogSchema)
        MyBase.New()
        Me._SchemaType = SchemaType
    End Sub

#End Region


#Region "PropertyCatalog"

#Region "List"
    ''' <summary>
    ''' Load a list of all entries without translation using the default configuration database.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadList() As Boolean
        Return LoadListFromDatabase("", Nothing, -1, False)
    End Function

    Public Function LoadList(ForBasisDaten As Boolean) As Boolean

        Return LoadListFromDatabase("", Nothing, -1, ForBasisDaten)

    End Function

    ''' <summary>
    ''' Load a list of all entries.
    ''' </summary>
    ''' <param name="Sprache"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadList(ByVal Sprache As String) As Boolean
        Return LoadListFromDatabase(Sprache, Nothing, -1, False)
    End Function

    ''' <summary>
    ''' Load a list depending on the Parent Element ID
    ''' </summary>
    ''' <param name="fk_tblPCMainCategoryID">
    ''' ID of the Property Catalog main category that needs to be used in filter as
    ''' defined in table tblPCToolSubCategory field fk_tblPCToolSubCategoryID
    ''' </param>
    ''' <remarks></remarks>
    Public Function LoadList(ByVal fk_tblPCMainCategoryID As Integer) As Boolean
        Return LoadListFromDatabase("", Nothing, fk_tblPCMainCategoryID, False)
    End Function

    ''' <summary>
    ''' Load a list depending on the Parent Element ID
    ''' </summary>
    ''' <param name="Sprache"></param>
    ''' <param name="fk_tblPCMainCategoryID">
    ''' ID of the Property Catalog table tblPCMainCategory that needs to be used in filter as
    ''' defined in table tblPCToolCategory
    ''' </param>
    ''' <remarks></remarks>
    Public Function LoadList(ByVal Sprache As String, ByVal fk_tblPCMainCategoryID As Integer) As Boolean
        Return LoadListFromDatabase(Sprache, Nothing, fk_tblPCMainCategoryID, False)
    End Function

    ''' <summary>
    ''' Load the list from the database.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadListFromDatabase(ByVal Sprache As String, ByVal ModifiedDate As Date, ByVal fk_tblPCToolCategoryID As Integer, Optional ByVal ForBasisDaten As Boolean = False) As Boolean
        Dim bolReturn As Boolean = False

        ' The table is emptied first so Fill does not add to rows from an earlier load. This
        ' clears _WebCollection but not _WebListCollection.
        ClearMe()

        _strSprache = Sprache

        'Aufbau des SQL-Strings mit entsprechender Übersetzung
        Dim strSQL As String = ""

        If ForBasisDaten Then
            ' Like the default query, but it also returns the parent tool category name as
            ' Vorschritt.
            strSQL = "SELECT PCTSC.tblPCToolSubCategoryID,PCTSC.Name,PCTC.Name as Vorschritt " &
            ",PCTSC.fk_tblKategorieTranslationID, PCTSC.Created, PCTSC.Modified, PCTSC.fk_tblDimensioningID, PCTSC.fk_tblPCToolCategoryID, DIM.Comment as ParamsName" &
            " FROM tblPCToolSubCategory as PCTSC" &
            " INNER JOIN tblDimensioning as DIM" &
            " ON PCTSC.fk_tblDimensioningID=DIM.tblDimensioningID" &
            " INNER JOIN tblPCToolCategory as PCTC" &
            " ON PCTC.tblPCToolCategoryID=PCTSC.fk_tblPCToolCategoryID" &
            " INNER JOIN tblPCMainCategory as PCMC" &
            " ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID" &
        " WHERE PCMC.SchemaType=@SchemaType "
        Else
            strSQL = "SELECT PCTSC.tblPCToolSubCategoryID,PCTSC.Name " &
            ",PCTSC.fk_tblKategorieTranslationID, PCTSC.Created, PCTSC.Modified, PCTSC.fk_tblDimensioningID, PCTSC.fk_tblPCToolCategoryID, DIM.Comment as ParamsName" &
            " FROM tblPCToolSubCategory as PCTSC" &
            " INNER JOIN tblDimensioning as DIM" &
            " ON PCTSC.fk_tblDimensioningID=DIM.tblDimensioningID" &
            " INNER JOIN tblPCToolCategory as PCTC" &
            " ON PCTC.tblPCToolCategoryID=PCTSC.fk_tblPCToolCategoryID" &
            " INNER JOIN tblPCMainCategory as PCMC" &
            " ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID" &
        " WHERE PCMC.SchemaType=@SchemaType "
        End If

        If Not Sprache = "" Then
            ' Doubling each closing bracket keeps the language name inside one bracketed column
            ' identifier of tblKategorieTranslation. This query replaces the one built above, so
            ' the Vorschritt column from ForBasisDaten is dropped whenever a language is given.
            strSQL = "SELECT PCTSC.tblPCToolSubCategoryID, KT.[" & Sprache.Replace("]", "]]") & "] as Name" &
            ", PCTSC.fk_tblKategorieTranslationID,PCTSC.Created, PCTSC.Modified, PCTSC.fk_tblDimensioningID, PCTSC.fk_tblPCToolCategoryID, DIM.Comment as ParamsName" &
            " FROM tblPCToolSubCategory as PCTSC" &
            " INNER JOIN tblKategorieTranslation as KT" &
            " ON KT.tblKategorieTranslationID=PCTSC.fk_tblKategorieTranslationID " &
            " INNER JOIN tblDimensioning as DIM" &
            " ON PCTSC.fk_tblDimensioningID=DIM.tblDimensioningID" &
            " INNER JOIN tblPCToolCategory as PCTC" &
            " ON PCTC.tblPCToolCategoryID=PCTSC.fk_tblPCToolCategoryID" &
            " INNER JOIN tblPCMainCategory as PCMC" &
            " ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID" &
        " WHERE PCMC.SchemaType=@SchemaType "
        End If

        ' Both branches add the same clause, so only ModifiedDate decides. Passing Nothing gives
        ' Ticks = 0 and no date filter. Otherwise only rows modified on or after the given
        ' date are returned.
        If Not (ModifiedDate.Ticks = 0) AndAlso Not Sprache = "" Then 'Änderungsdatum angegeben!
            strSQL = strSQL + " AND PCTSC.Modified >= @Modified"
        ElseIf Not (ModifiedDate.Ticks = 0) Then 'Änderungsdatum angegeben!
            strSQL = strSQL + " AND PCTSC.Modified >= @Modified"
        End If

        ' All three branches add the same clause, so only the ID decides: -1 means no filter. The
        ' value is matched against PCTSC.fk_tblPCToolCategoryID, even when the caller's parameter
        ' is named fk_tblPCMainCategoryID.
        If Not (ModifiedDate.Ticks = 0) AndAlso Not Sprache = "" AndAlso fk_tblPCToolCategoryID <> -1 Then 'Einschränkung auf ein/einige Elemente
            strSQL = strSQL + " AND PCTSC.fk_tblPCToolCategoryID=@fk_tblPCToolCategoryID"
        ElseIf Not (ModifiedDate.Ticks = 0) AndAlso fk_tblPCToolCategoryID <> -1 Then 'Einschränkung auf ein/einige Elemente
            strSQL = strSQL + " AND PCTSC.fk_tblPCToolCategoryID=@fk_tblPCToolCategoryID"
        ElseIf fk_tblPCToolCategoryID <> -1 Then 'Einschränkung auf ein/einige Elemente
            strSQL = strSQL + " AND PCTSC.fk_tblPCToolCategoryID=@fk_tblPCToolCategoryID"
        End If

        Try
            ' The Application Name is appended so these connections can be identified on the
            ' server.
            Using cn As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep3MainBase'")
                cn.Open()

                If cn.State <> ConnectionState.Open Then 'Cnn konnte nicht geöffnet werden!
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
                    ' Exit Function returns False here, the default value of a Boolean function.
                    Exit Function
                End If

                ' Abfrage der Datenbank
                Using cmd As New SqlCommand(strSQL, cn)
                    ' The schema comes from the constructor. The parameterless constructor leaves
                    ' the enum at its default value 0.
                    cmd.Parameters.Add("SchemaType", SqlDbType.Int).Value = Me._SchemaType

                    ' Parameters are added under the same conditions that put them into the SQL
                    ' text. Changing one condition without the other leaves a parameter undeclared
                    ' or unused.
                    If Not (fk_tblPCToolCategoryID = -1) Then cmd.Parameters.Add("fk_tblPCToolCategoryID", SqlDbType.Int).Value = fk_tblPCToolCategoryID

                    If Not (ModifiedDate.Ticks = 0) Then
                        cmd.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate
                    End If

                    Using da As New SqlDataAdapter(cmd)
                        ' Column aliases such as Name and ParamsName must match the columns of
                        ' PCToolSubCategoryDataTable for Fill to map them.
                        da.Fill(_tblPCToolSubCategory)
                    End Using
                End Using
                cn.Close()
            End Using

        Catch ex As Exception
            Dim errarg As New ErrorArgs("clsStep3Main", "LoadListFromDatabase", ex, "Laden fehlgeschlagen.")
            RaiseEvent ErrorOccurred(errarg)
            ' Exit Function returns False. Because ClearMe already ran, the list table stays empty
            ' after a failure.
            Exit Function
        End Try

        'Alles erledigt
        bolReturn = True

        Return bolReturn
    End Function

#End Region

#Region "Collection"

    ''' <summary>
    ''' Lädt eine Collection aller verfügbarer Unterkategorien aus der Datenbank
    ''' </summary>
    ''' <returns>True, wenn erfolgreich</returns>
    ''' <remarks></remarks>
    Public Function LoadCollection() As Boolean
        Dim bolReturn As Boolean = False

        ' A failed load is reported through ErrorOccurred and returns False without building the
        ' collection.
        If Not LoadListFromDatabase("", Nothing, -1, False) Then Exit Function

        If CreateCollection() = False Then
            Exit Function
        End If

        bolReturn = True

        Return bolReturn
    End Function

    Public Function LoadCollection(ByVal ModifiedSince As Date) As Boolean
        Dim bolReturn As Boolean = False

        If Not LoadListFromDatabase("", ModifiedSince, -1, False) Then Exit Function

        If CreateCollection() = False Then
            Exit Function
        End If

        bolReturn = True

        Return bolReturn
    End Function

    Public Function LoadCollection(ByVal ModifiedSince As Date, ByVal fk_tblPCToolCategoryID As Integer) As Boolean
        Dim bolReturn As Boolean = False

        If Not LoadListFromDatabase("", ModifiedSince, fk_tblPCToolCategoryID, False) Then Exit Function

        If CreateCollection() = False Then
            Exit Function
        End If

        bolReturn = True

        Return bolReturn
    End Function

    Public Function LoadCollection(ByVal fk_tblPCToolCategoryID As Integer) As Boolean
        Dim bolReturn As Boolean = False

        If Not LoadListFromDatabase("", Nothing, fk_tblPCToolCategoryID, False) Then Exit Function

        If CreateCollection() = False Then
            Exit Function
        End If

        bolReturn = True

        Return bolReturn
    End Function

    ''' <summary>
    ''' Erstellt eine Collection aller verfügbarer Unterkategorien aus der LIST
    ''' </summary>
    ''' <returns>True, wenn erfolgreich</returns>
    ''' <remarks></remarks>
    Private Function CreateCollection() As Boolean
        Dim bolReturn As Boolean = False

        ' Bestehende Collection löschen
        _WebCollection.Clear()

        Try
            For Each row As dsPropertyCatalog.PCToolSubCategoryRow In _tblPCToolSubCategory
                Dim WABase As New clsStep3MainBaseWS(row.tblPCToolSubCategoryID)

                ' Entries are keyed by Name. LoadCollection always loads without translation, so
                ' keys are the untranslated names.
                _WebCollection.Add(row.Name, WABase)
            Next
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "CreateCollection", ex))
            Exit Function
        End Try

        bolReturn = True

        Return bolReturn
    End Function

#End Region

#Region "ListCollection"
    ''' <summary>
    ''' Lädt eine Collection aller verfügbarer Unterkategorien aus der Datenbank
    ''' </summary>
    ''' <returns>True, wenn erfolgreich</returns>
    ''' <remarks></remarks>
    Public Function LoadCollectionList() As Boolean
        Dim bolReturn As Boolean = False

        If Not LoadListFromDatabase("", Nothing, -1, False) Then Exit Function

        If CreateCollectionList() = False Then
            Exit Function
        End If

        bolReturn = True

        Return bolReturn
    End Function

    Public Function LoadCollectionList(ByVal ModifiedSince As Date) As Boolean
        Dim bolReturn As Boolean = False

        If Not LoadListFromDatabase("", ModifiedSince, -1, False) Then Exit Function

        If CreateCollectionList() = False Then
            Exit Function
        End If

        bolReturn = True

        Return bolReturn
    End Function

    Public Function LoadCollectionList(ByVal ModifiedSince As Date, ByVal fk_tblPCMainCategoryID As Integer) As Boolean
        Dim bolReturn As Boolean = False

        If Not LoadListFromDatabase("", ModifiedSince, fk_tblPCMainCategoryID, False) Then Exit Function

        If CreateCollectionList() = False Then
            Exit Function
        End If

        bolReturn = True

        Return bolReturn
    End Function

    Public Function LoadCollectionList(ByVal fk_tblPCMainCategoryID As Integer) As Boolean
        Dim bolReturn As Boolean = False

        If Not LoadListFromDatabase("", Nothing, fk_tblPCMainCategoryID, False) Then Exit Function

        If CreateCollectionList() = False Then
            Exit Function
        End If

        bolReturn = True

        Return bolReturn
    End Function

    ''' <summary>
    ''' Erstellt eine Collection aller verfügbarer Unterkategorien aus der LIST
    ''' </summary>
    ''' <returns>True, wenn erfolgreich</returns>
    ''' <remarks></remarks>
    Private Function CreateCollectionList() As Boolean
        Dim bolReturn As Boolean = False

        ' Bestehende Collection löschen
        _WebListCollection.Clear()

        Try
            For Each row As dsPropertyCatalog.PCToolSubCategoryRow In _tblPCToolSubCategory
                Dim WABase As New clsStep3MainBase

                ' Only entries whose own Load succeeds are added. Rows that fail to load are
                ' skipped without an error.
                If WABase.Load(row.tblPCToolSubCategoryID) Then
                    _WebListCollection.Add(row.Name, WABase)
                End If
            Next
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "CreateCollectionList", ex))
            Exit Function
        End Try

        bolReturn = True

        Return bolReturn
    End Function

#End Region

#End Region

#Region "Private Routines"

    ''' <summary>
    ''' Reloads with the last language only. Date, category and ForBasisDaten filters from the
    ''' previous load are not repeated, and neither collection is rebuilt.
    ''' </summary>
    Private Sub HandleDataChanged() Handles MyBase.DataChanged
        LoadListFromDatabase(_strSprache, Nothing, -1, False)
    End Sub

    ''' <summary>
    ''' Clears this class's own list and collection first, then the base state.
    ''' </summary>
    Public Overrides Sub Clear()
        ClearMe()
        _WebListCollection.Clear()
        MyBase.Clear()
    End Sub

    Private Sub ClearMe()
        _WebCollection.Clear()
        _tblPCToolSubCategory.Rows.Clear()
    End Sub

#End Region

#Region "IDs"

    ''' <summary>
    ''' Bestimmt alle IDs der Unterkategorien
    ''' </summary>
    ''' <returns>True, wenn erfolgreich</returns>
    ''' <remarks></remarks>
    Private Function GetAllIDs() As Boolean
        Dim bolReturn As Boolean

        Dim strSQL As String = "SELECT tblPCToolSubCategoryID
                                    FROM tblPCToolSubCategory"

        ' Reservieren einer Datentabelle
        tblIDs.Rows.Clear()

        Try
            Using cn As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep1MainBase'")
                cn.Open()

                If Not cn.State = ConnectionState.Open Then 'Cnn konnte nicht geöffnet werden!
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3Main", "GetAllIDs", "Keine Verbindung zur SQL Datenbank möglich."))
                    Exit Function
                End If

                Using cmd As New SqlCommand(strSQL, cn)
                    Using da As New SqlDataAdapter(cmd)
                        da.Fill(tblIDs)
                    End Using
                End Using
                cn.Close()
            End Using
        Catch ex As Exception
            Dim errarg As New ErrorArgs("clsStep3Main", "GetAllIDs", ex, "Laden fehlgeschlagen.")
            RaiseEvent ErrorOccurred(errarg)
            Exit Function
        End Try

        bolReturn = True

        Return bolReturn
    End Function

    ''' <summary>
    ''' Komprimiert alle Bilddaten auf kleinere Größe
    ''' </summary>
    Public Function CompressAllFiles() As Boolean
        Try
            ' False comes back when the ID query fails. An exception inside the loop stops
            ' the remaining rows, is reported through ErrorOccurred, and False is returned.
            If Not GetAllIDs() Then Return False

            For Each row As DataRow In tblIDs.Rows
                GC.Collect()

                ' Laden einer bestimmten ID
                If Not Load(CInt(row("tblPCToolSubCategoryID"))) Then

                Else
                    ' Grafik bearbeiten und erneut abspeichern
                    If IsNothing(MyBase.abPicture) OrElse MyBase.abPicture.Length < 1 Then
                        Continue For
                    End If

                    Dim dataStream As MemoryStream
                    ' ImageConverter decodes any stored format GDI+ can read, and the bytes are
                    ' re-encoded as PNG. PNG is lossless, so the result can be larger than a JPEG
                    ' source.
                    Using bm As System.Drawing.Bitmap = CType(New System.Drawing.ImageConverter().ConvertFrom(MyBase.abPicture), System.Drawing.Bitmap)
                        dataStream = New MemoryStream
                        bm.Save(dataStream, System.Drawing.Imaging.ImageFormat.Png)
                    End Using
                    ' ToArray reads the stream, not the bitmap, so it still works after the bitmap
                    ' has been disposed.
                    MyBase.abPicture = dataStream.ToArray()

                    Me.Save(False)

                    dataStream.Close()
                    dataStream.Dispose()
                End If

            Next
        Catch ex As Exception
            ' The loop is stopped and the method returns False.
            Dim errarg As New ErrorArgs("clsStep3Main", "CompressAllFiles", ex, ":/")
            RaiseEvent ErrorOccurred(errarg)
            Return False
        End Try


        Return True
    End Function

#End Region


End Class
End Namespace
