' Loads the documents assigned to one category set into KategorieSetList. When a sub-category is
' chosen, the list is narrowed by a hash, and a distinct list of the other name axis goes into
' KategorieList. Every instance Load overload first calls the base class load for the same ID,
' then runs one of two private LoadFromDatabase overloads. One reads the untranslated names
' straight from tblDocument; the other takes a translation column name and joins the translation
' tables. SubCategoryTyp and SubKategorieHash are read when the query is built, so they must be
' set before Load. GetRandomImage is shared and uses no instance state.
Imports System.Data.SqlClient


Public Class clsCategorySet
    Inherits clsCategorySetBase

    ''' <summary>
    ''' Receives one row per document of the loaded category set; it is cleared right before each
    ''' fill, so after a completed load it holds only that load's rows.
    ''' </summary>
    Private _dtKategorieSetList As New dsCategorySetDocument.KategorieSetDocumentDataTable
    ''' <summary>
    ''' Filled only when SubCategoryTyp is Subkat1 or Subkat2. A load with None leaves its earlier
    ''' rows in place.
    ''' </summary>
    Private _dtKategorieList As New dsCategorySetDocument.KategorieListDataTable
    ''' <summary>
    ''' Compared with D.DocumentHash for Subkat1 and with D.CommentHash for Subkat2. Ignored for
    ''' None.
    ''' </summary>
    Private _strSubKategorieHash As String = ""
    ''' <summary>
    ''' Chooses the query variant. None loads the whole set; Subkat1 and Subkat2 narrow it by hash
    ''' and also run the distinct-name query.
    ''' </summary>
    Private _subkat As SubCategoryTyp

    Public Property SubKategorieHash As String
        Get
            Return _strSubKategorieHash
        End Get
        Set(value As String)
            _strSubKategorieHash = value
        End Set
    End Property

    Public ReadOnly Property KategorieSetList As dsCategorySetDocument.KategorieSetDocumentDataTable
        Get
            Return _dtKategorieSetList
        End Get
    End Property

    Public ReadOnly Property KategorieList As dsCategorySetDocument.KategorieListDataTable
        Get
            Return _dtKategorieList
        End Get
    End Property

    Public Property SubCategoryTyp As SubCategoryTyp
        Get
            Return _subkat
        End Get
        Set(value As SubCategoryTyp)
            _subkat = value
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets filter and hash in one step so the following Load narrows the set; with Typ None the
    ''' hash is stored but never sent to the database.
    ''' </summary>
    Public Sub New(SubKategorieHash As String, Typ As SubCategoryTyp)
        _strSubKategorieHash = SubKategorieHash
        _subkat = Typ
    End Sub

    ''' <summary>
    ''' Loads current loaded Object
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function Load() As Boolean
        ' With no ID known (-1) neither branch returns, so the function ends with the Boolean
        ' default False and runs no query.
        If _itblSpezifikationSetKategorieID = -1 Then
        Else
            ' The base load's result is discarded; only the outcome of this class's own queries is
            ' returned.
            MyBase.Load(_itblSpezifikationSetKategorieID)
            Return LoadFromDatabase(_itblSpezifikationSetKategorieID)
        End If
    End Function

    Public Overrides Function Load(tblSpezifikationSetKategorieID As Integer) As Boolean
        MyBase.Load(tblSpezifikationSetKategorieID)
        ' An Integer argument binds to the Object overload of LoadFromDatabase, which reads the
        ' untranslated document and comment names.
        Return LoadFromDatabase(tblSpezifikationSetKategorieID)
    End Function

    Public Overloads Function Load(tblSpezifikationSetKategorieID As Integer, Language As String) As Boolean
        MyBase.Load(tblSpezifikationSetKategorieID)
        ' Language names a column of the translation tables; LoadFromDatabase brackets it before
        ' splicing it into the SQL.
        Return LoadFromDatabase(tblSpezifikationSetKategorieID, Language)
    End Function

    ''' <summary>
    ''' Returns a random image for the current category
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetRandomImage(tblKategorieSetID As Integer) As Integer
        ' Picks one document of the set with a non-empty StaticAnimation, in random order through
        ' ORDER BY NEWID(), and returns its tblDocumentId.
        Using cnn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCategorySet'")
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Returning Nothing from an Integer function yields 0.
                Return Nothing
            End If

            Using cmd_read As New SqlCommand("SELECT TOP 1 D.tblDocumentId FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                             " where KSD.KategorieSet=@KSDID and  D.StaticAnimation IS NOT NULL and D.StaticAnimation<>'' ORDER BY NEWID()", cnn)
                With cmd_read
                    .Parameters.Add("KSDID", SqlDbType.Int)
                    .Parameters("KSDID").Value = tblKategorieSetID
                End With
                ' ExecuteScalar gives Nothing when no document of the set has a StaticAnimation,
                ' which converts to 0, the same value as the failed-connection path.
                GetRandomImage = cmd_read.ExecuteScalar
            End Using
            cnn.Close()
        End Using
    End Function

    ''' <summary>
    ''' Loads data based on language
    ''' </summary>
    ''' <param name="IDLoad"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadFromDatabase(IDLoad As Integer, Language As String) As Boolean
        ' Turns the language code into one quoted identifier: "de" becomes "[de]", and every "]"
        ' is doubled, so "a]b" becomes "[a]]b]" and still reads as a single column name.
        Language = "[" & Replace(Language, "]", "]]") & "]"
        ' Default query for None. Because of the inner joins, a document without an allocation row
        ' or a main document translation is left out. A missing comment, second-document or
        ' description-3 translation only yields a NULL name.
        Dim strSQL As String = "SELECT KSD.tblKategorieSetDocumentID,KSD.KategorieSet,KSD.Document,dtd." & Language & " as DocumentName,ctc." & Language & " as CommentName,D.Category,D.X," & _
                                                   "D.KTXT,D.PreviewThumb,D.StaticAnimation,IK,D.MNR,dc3." & Language & " as Description3Name,dtd2." & Language & " as Document2Name,ToolDirection,D.tblDocumentID,D.DirectionOfRotation " & _
                                                   "FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                                   " inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID " & _
                                                   "inner join tblDocumentTranslation as dtd on dtd.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID " & _
                                                   "left join tblDocumentTranslation as dtd2 on dtd2.tblDocumentTranslationID=sta.fk_tblDocument2TranslationID " & _
                                                   "left join tblCommentTranslation as ctc on ctc.tblCommentTranslationID=sta.fk_tblCommentTranslationID " & _
                                                    "left join tblCommentTranslation as dc3 on dc3.tblCommentTranslationID=sta.fk_tblDescription3TranslationID " & _
                                                   "where KSD.KategorieSet=@tblSpezifikationSetKategorieID order by DocumentName, CommentName asc"
        ' Stays empty for None; that empty value is what makes the second query below get skipped.
        Dim strSubkatDistinct As String = ""

        ' Subkat Filter hinzufügen
        Select Case _subkat
            Case SubCategoryTyp.Subkat1
                ' Subkat1 uses the same columns as the default query but keeps only documents
                ' whose DocumentHash equals the hash.
                strSQL = "SELECT KSD.tblKategorieSetDocumentID,KSD.KategorieSet,KSD.Document,dtd." & Language & " as DocumentName,ctc." & Language & " as CommentName,D.Category,D.X," & _
                                 "D.KTXT,D.PreviewThumb,D.StaticAnimation,IK,D.MNR,dc3." & Language & " as Description3Name,dtd2." & Language & " as Document2Name,ToolDirection,D.tblDocumentID,D.DirectionOfRotation " & _
                                                   "FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                                   " inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID " & _
                                                   "inner join tblDocumentTranslation as dtd on dtd.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID " & _
                                                   "left join tblDocumentTranslation as dtd2 on dtd2.tblDocumentTranslationID=sta.fk_tblDocument2TranslationID " & _
                                                   "left join tblCommentTranslation as ctc on ctc.tblCommentTranslationID=sta.fk_tblCommentTranslationID " & _
                                                    "left join tblCommentTranslation as dc3 on dc3.tblCommentTranslationID=sta.fk_tblDescription3TranslationID " & _
                                                    " where KSD.KategorieSet=@tblSpezifikationSetKategorieID and D.DocumentHash=@SubkatHash order by comment asc"
                ' Distinct translated comment names within that DocumentHash group; they are
                ' filled into KategorieList.
                strSubkatDistinct = "SELECT Distinct ctc." & Language & " as CommentName FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                                     " inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID " & _
                                                     "inner join tblDocumentTranslation as dtd on dtd.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID " & _
                                                     "left join tblDocumentTranslation as dtd2 on dtd2.tblDocumentTranslationID=sta.fk_tblDocument2TranslationID " & _
                                                     "left join tblCommentTranslation as ctc on ctc.tblCommentTranslationID=sta.fk_tblCommentTranslationID " & _
                                                    "left join tblCommentTranslation as dc3 on dc3.tblCommentTranslationID=sta.fk_tblDescription3TranslationID " & _
                                                     " where KSD.KategorieSet=@tblSpezifikationSetKategorieID and D.DocumentHash=@SubkatHash order by CommentName asc"

            Case SubCategoryTyp.Subkat2
                ' Subkat2 mirrors Subkat1 but filters on CommentHash.
                strSQL = "SELECT KSD.tblKategorieSetDocumentID,KSD.KategorieSet,KSD.Document,dtd." & Language & " as DocumentName,ctc." & Language & " as CommentName,D.Category,D.X," & _
                                 "D.KTXT,D.PreviewThumb,D.StaticAnimation,IK,D.MNR,dc3." & Language & " as Description3Name,dtd2." & Language & " as Document2Name,ToolDirection,D.tblDocumentID,D.DirectionOfRotation " & _
                                                   "FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                                   " inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID " & _
                                                   "inner join tblDocumentTranslation as dtd on dtd.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID " & _
                                                   "left join tblDocumentTranslation as dtd2 on dtd2.tblDocumentTranslationID=sta.fk_tblDocument2TranslationID " & _
                                                   "left join tblCommentTranslation as ctc on ctc.tblCommentTranslationID=sta.fk_tblCommentTranslationID " & _
                                                    "left join tblCommentTranslation as dc3 on dc3.tblCommentTranslationID=sta.fk_tblDescription3TranslationID " & _
                                                    " where KSD.KategorieSet=@tblSpezifikationSetKategorieID and D.CommentHash=@SubkatHash order by Document asc"
                ' Distinct translated document names within that CommentHash group, so each
                ' variant lists the axis it does not filter on.
                strSubkatDistinct = "SELECT Distinct dtd." & Language & " as DocumentName FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                                     " inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID " & _
                                                     "inner join tblDocumentTranslation as dtd on dtd.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID " & _
                                                     "left join tblDocumentTranslation as dtd2 on dtd2.tblDocumentTranslationID=sta.fk_tblDocument2TranslationID " & _
                                                     "left join tblCommentTranslation as ctc on ctc.tblCommentTranslationID=sta.fk_tblCommentTranslationID " & _
                                                    "left join tblCommentTranslation as dc3 on dc3.tblCommentTranslationID=sta.fk_tblDescription3TranslationID " & _
                                                     " where KSD.KategorieSet=@tblSpezifikationSetKategorieID and D.CommentHash=@SubkatHash order by DocumentName asc"
        End Select

        ' One connection serves both queries; the Application Name keyword labels this connection
        ' for the SQL Server.
        Using cnn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCategorySet'")
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                ' On this path the method returns False and both tables keep their previous rows.
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Kategorieset Document Liste
            Using cmd_read As New SqlCommand(strSQL, cnn)
                With cmd_read
                    .Parameters.Add("tblSpezifikationSetKategorieID", SqlDbType.Int)
                    .Parameters("tblSpezifikationSetKategorieID").Value = IDLoad

                    ' SubkatHash is added only when the SQL contains @SubkatHash; the None query
                    ' has no such placeholder.
                    If _subkat <> SubCategoryTyp.None Then
                        cmd_read.Parameters.Add("SubkatHash", SqlDbType.NVarChar)
                        cmd_read.Parameters("SubkatHash").Value = _strSubKategorieHash
                    End If
                End With
                Using da As New SqlDataAdapter(cmd_read)
                    ' Fill adds to rows already in the table, so clearing first keeps an earlier
                    ' load's rows from mixing with the new ones.
                    _dtKategorieSetList.Clear()
                    da.Fill(_dtKategorieSetList)
                End Using
            End Using

            If strSubkatDistinct <> "" Then
                ' Subkategorie Kategorieset Liste
                Using cmd_read As New SqlCommand(strSubkatDistinct, cnn)
                    With cmd_read
                        .Parameters.Add("tblSpezifikationSetKategorieID", SqlDbType.Int)
                        .Parameters("tblSpezifikationSetKategorieID").Value = IDLoad

                        ' strSubkatDistinct is set only for Subkat1 and Subkat2, so inside this
                        ' block this check always holds.
                        If _subkat <> SubCategoryTyp.None Then
                            cmd_read.Parameters.Add("SubkatHash", SqlDbType.NVarChar)
                            cmd_read.Parameters("SubkatHash").Value = _strSubKategorieHash
                        End If
                    End With
                    Using da As New SqlDataAdapter(cmd_read)
                        _dtKategorieList.Clear()
                        da.Fill(_dtKategorieList)
                    End Using
                End Using
            End If

            cnn.Close()
            ' True means the queries ran; an empty result still returns True.
            Return True
        End Using
    End Function

    ''' <summary>
    ''' Loads data based on Id
    ''' </summary>
    ''' <param name="IDLoad"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean
        ' Untranslated variant. The names come straight from tblDocument columns and are aliased
        ' to the names the translated variant uses, so both fill the same typed table. With no
        ' translation joins, no document is dropped for a missing translation.
        Dim strSQL As String = "SELECT KSD.tblKategorieSetDocumentID,KSD.KategorieSet,KSD.Document,D.Document as DocumentName,D.Comment as CommentName,D.Category,D.X," & _
                                                   "D.KTXT,D.PreviewThumb,D.StaticAnimation,IK,D.MNR,Description3 as Description3Name,Document2 as Document2Name,ToolDirection,D.tblDocumentID,D.DirectionOfRotation " & _
                                                   "FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                                   "where KSD.KategorieSet=@tblSpezifikationSetKategorieID order by document, comment asc"
        Dim strSubkatDistinct As String = ""

        ' Subkat Filter hinzufügen
        Select Case _subkat
            Case SubCategoryTyp.Subkat1
                ' Applies the same DocumentHash and CommentHash filters as the translated variant;
                ' the distinct lists here read the plain D.Comment and D.Document columns.
                strSQL = "SELECT KSD.tblKategorieSetDocumentID,KSD.KategorieSet,KSD.Document,D.Document as DocumentName,D.Comment as CommentName,D.Category,D.X," & _
                                 "D.KTXT,D.PreviewThumb,D.StaticAnimation,IK,D.MNR,Description3 as Description3Name,Document2 as Document2Name,ToolDirection,D.tblDocumentID,D.DirectionOfRotation " & _
                                 "FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                 "where KSD.KategorieSet=@tblSpezifikationSetKategorieID and D.DocumentHash=@SubkatHash order by comment asc"
                strSubkatDistinct = "SELECT Distinct D.Comment as CommentName FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                    "where KSD.KategorieSet=@tblSpezifikationSetKategorieID and D.DocumentHash=@SubkatHash order by CommentName asc"

            Case SubCategoryTyp.Subkat2
                strSQL = "SELECT KSD.tblKategorieSetDocumentID,KSD.KategorieSet,KSD.Document,D.Document as DocumentName,D.Comment as CommentName,D.Category,D.X," & _
                                 "D.KTXT,D.PreviewThumb,D.StaticAnimation,IK,D.MNR,Description3 as Description3Name,Document2 as Document2Name,ToolDirection,D.tblDocumentID,D.DirectionOfRotation " & _
                                 "FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                 "where KSD.KategorieSet=@tblSpezifikationSetKategorieID and D.CommentHash=@SubkatHash order by Document asc"
                strSubkatDistinct = "SELECT Distinct D.Document as DocumentName FROM tblKategorieSetDocument as KSD inner join tblDocument as D on KSD.Document=D.tblDocumentID " & _
                                    "where KSD.KategorieSet=@tblSpezifikationSetKategorieID and D.CommentHash=@SubkatHash order by DocumentName asc"
        End Select

        Using cnn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsCategorySet'")
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Kategorieset Document Liste
            Using cmd_read As New SqlCommand(strSQL, cnn)
                With cmd_read
                    .Parameters.Add("tblSpezifikationSetKategorieID", SqlDbType.Int)
                    ' IDLoad is typed Object; the Int parameter type decides how it is sent.
                    .Parameters("tblSpezifikationSetKategorieID").Value = IDLoad

                    If _subkat <> SubCategoryTyp.None Then
                        cmd_read.Parameters.Add("SubkatHash", SqlDbType.NVarChar)
                        cmd_read.Parameters("SubkatHash").Value = _strSubKategorieHash
                    End If
                End With
                Using da As New SqlDataAdapter(cmd_read)
                    _dtKategorieSetList.Clear()
                    da.Fill(_dtKategorieSetList)
                End Using
            End Using

            If strSubkatDistinct <> "" Then
                ' Subkategorie Kategorieset Liste
                Using cmd_read As New SqlCommand(strSubkatDistinct, cnn)
                    With cmd_read
                        .Parameters.Add("tblSpezifikationSetKategorieID", SqlDbType.Int)
                        .Parameters("tblSpezifikationSetKategorieID").Value = IDLoad

                        If _subkat <> SubCategoryTyp.None Then
                            cmd_read.Parameters.Add("SubkatHash", SqlDbType.NVarChar)
                            cmd_read.Parameters("SubkatHash").Value = _strSubKategorieHash
                        End If
                    End With
                    Using da As New SqlDataAdapter(cmd_read)
                        _dtKategorieList.Clear()
                        da.Fill(_dtKategorieList)
                    End Using
                End Using
            End If

            cnn.Close()
            Return True
        End Using
    End Function


    ''' <summary>
    ''' Clears the base state first, then this class's own fields.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Empties only the document list and the hash. KategorieList and SubCategoryTyp are kept, so a
    ''' later Load with Subkat1 or Subkat2 filters on an empty hash.
    ''' </summary>
    Private Sub ClearMe()
        _dtKategorieSetList.Clear()
        _strSubKategorieHash = ""
    End Sub

End Class
