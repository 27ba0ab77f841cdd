' Loads one machine specification from the catalog database, addressed by its type-manufacturer
' link ID, together with its CAD picture, its machine data and its suggestions.
' LoadSpecsFromDatabase is the single loading path. It reads the specification row and keeps the
' picture bytes, then asks the shared clsMachineBase to load the machine and
' clsSuggestionMachineSpec to load suggestions for the same link ID. The language code given at
' construction decides whether the name comes from the German column or from a translation column
' of that name. Derived classes reach the link ID, machine and suggestions through the protected
' fields and can override Load and Clear.
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms

Public Class clsMachineSpecBase

    Private _iSpezifikationID As Integer = -1          ' aktuelle ID des Datensatzes 
    Private _strSpezifikationName As String = ""
    Protected _iSpezifikationTypHerstellerID As Integer = -1
    Private _strFriendlyName As String = ""
    Private _strTypName As String = ""
    Private _strHerstellerName As String = ""
    ''' <summary>
    ''' Created once and never replaced in this class, so a caller holding Suggestions or Machine
    ''' sees the results of later loads.
    ''' </summary>
    Protected _Suggestions As New clsSuggestionMachineSpec
    Private _strPictTurret As String = ""
    ''' <summary>
    ''' Selects the name source. "de" reads Spezifikation, and any other value is used as a column
    ''' name of tblSpezifikationTranslation.
    ''' </summary>
    Private strLanguageCode As String = ""
    ''' <summary>
    ''' Raw CAD picture bytes. An empty array, as set by ClearPicture, means no picture.
    ''' </summary>
    Private _abPicture As Byte()
    Protected _Machine As New clsMachineBase


    ReadOnly Property PictTurret() As Image
        Get

            If _abPicture Is Nothing OrElse _abPicture.Length = 0 Then Return Nothing


            ''Wenn das Byte() leer, dann nichts bei Rückgabe machen!

            Using mstream As New System.IO.MemoryStream(_abPicture)
                ' Decodes the bytes on every call and returns a Bitmap copy, because an Image from
                ' FromStream needs its stream alive and this stream is disposed when the getter
                ' returns. Each call yields a new Bitmap that the caller owns.
                Using imgDecoded As Image = Image.FromStream(mstream)
                    Return New Bitmap(imgDecoded)
                End Using
            End Using
        End Get
    End Property

    ReadOnly Property Machine As clsMachineBase
        Get
            Return _Machine
        End Get
    End Property

    ReadOnly Property Suggestions As clsSuggestionMachineSpec
        Get
            Return _Suggestions
        End Get
    End Property

    ReadOnly Property FriendlyName As String
        Get
            Return _strFriendlyName
        End Get
    End Property

    Property SpezifikationTypHerstellerID() As Integer
        Get
            Return _iSpezifikationTypHerstellerID
        End Get
        Set(ByVal Spez As Integer)
            _iSpezifikationTypHerstellerID = Spez
        End Set
    End Property

    ReadOnly Property SpezifikationID() As Integer
        Get
            Return _iSpezifikationID
        End Get
    End Property

    ReadOnly Property SpezifikationName() As String
        Get
            Return _strSpezifikationName
        End Get
    End Property

    ReadOnly Property HerstellerName() As String
        Get
            Return _strHerstellerName
        End Get
    End Property

    ReadOnly Property TypName() As String
        Get
            Return _strTypName
        End Get
    End Property


    ''' <summary>
    ''' Stores only the language. Nothing is loaded until Load is called with an ID or after
    ''' SpezifikationTypHerstellerID has been set.
    ''' </summary>
    Public Sub New(ByVal LanguageCode As String)
        strLanguageCode = LanguageCode
    End Sub

    Public Sub New(ByVal SpezifikationTypHerstellerIDLoad As Integer, ByVal LanguageCode As String)
        strLanguageCode = LanguageCode
        LoadSpecsFromDatabase(SpezifikationTypHerstellerIDLoad)
    End Sub

    ''' <summary>
    ''' Reloads the current link ID. With -1 (never loaded or cleared) it returns False without
    ''' querying.
    ''' </summary>
    Public Overridable Function Load() As Boolean
        Load = False
        If _iSpezifikationTypHerstellerID <> -1 Then
            Load = LoadSpecsFromDatabase(_iSpezifikationTypHerstellerID)
        End If
    End Function

    Public Overridable Function Load(ByVal SpezifikationTypHerstellerIDLoad As Integer) As Boolean
        Load = LoadSpecsFromDatabase(SpezifikationTypHerstellerIDLoad)
    End Function

    Private Function LoadSpecsFromDatabase(ByVal LoadID As Integer) As Boolean
        Dim strSQL As String = "SELECT S.Spezifikation, S.tblSpezifikationID,STH.tblSpezifikationTypHerstellerID,STH.HerstellerTyp,S.PictureCAD FROM tblSpezifikation AS S INNER JOIN tblSpezifikationTypHersteller AS STH ON S.tblSpezifikationID = STH.Spezifikation  where STH.tblSpezifikationTypHerstellerID=@STHID"

        LoadSpecsFromDatabase = False
        Using objSqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachineSpecBase'")
            objSqlConn.Open()
            If objSqlConn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            'Anderen Sprache verlangt 
            If strLanguageCode <> "de" Then strSQL = "SELECT S.Spezifikation, S.tblSpezifikationID,STH.tblSpezifikationTypHerstellerID,STH.HerstellerTyp,S.PictureCAD,ST.[" & Replace(strLanguageCode, "]", "]]") & "] FROM tblSpezifikation AS S INNER JOIN tblSpezifikationTypHersteller AS STH ON S.tblSpezifikationID = STH.Spezifikation inner join tblSpezifikationTranslation as ST on S.FK_tblSpezifikationTranslationID=ST.tblSpezifikationTranslationID where STH.tblSpezifikationTypHerstellerID=@STHID"
            ' For a language other than "de", the statement was replaced by one that also joins
            ' the translation table and selects the column named by the code, with ] doubled
            ' inside the brackets; for "en" it selects ST.[en]. Because of the inner join, a
            ' specification without a translation row returns no rows and is reported as not
            ' found.
            Using oCom As New SqlCommand(strSQL, objSqlConn)
                With oCom
                    .Parameters.Add("STHID", SqlDbType.Int)
                    .Parameters("STHID").Value = LoadID
                End With
                Using reader As SqlClient.SqlDataReader = oCom.ExecuteReader
                    With reader
                        ' Only the first row is read. When there is no row, a message is shown and
                        ' False is returned, and fields from any earlier load stay as they were.
                        If Not .HasRows Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & LoadID & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If
                        .Read()

                        _iSpezifikationID = CInt(reader("tblSpezifikationID"))
                        _iSpezifikationTypHerstellerID = CInt(reader("tblSpezifikationTypHerstellerID"))
                        If strLanguageCode = "de" Then
                            _strSpezifikationName = reader("Spezifikation").ToString()
                        Else
                            ' Reads the translation column under the same name the query selected
                            ' it by.
                            _strSpezifikationName = reader(strLanguageCode).ToString()
                        End If
                        If IsDBNull(reader("PictureCAD")) Then
                            ClearPicture()
                        Else

                            _abPicture = CType(reader("PictureCAD"), Byte())
                        End If

                        With _Machine
                            ' HerstellerTyp is passed to the machine. FriendlyName, HerstellerName
                            ' and TypName are updated only when that load succeeds; for example,
                            ' machine name "M1" and specification "S2" give "M1 - S2".
                            If .Load(CInt(reader("HerstellerTyp"))) Then
                                _strFriendlyName = .FriendlyName & " - " & _strSpezifikationName
                                _strHerstellerName = .HerstellerName
                                _strTypName = .TypName
                            End If
                        End With

                        ' Suggestions are keyed by the same link ID read from the row.
                        _Suggestions.Load(CInt(reader("tblSpezifikationTypHerstellerID")))

                        .Close()
                    End With
                End Using
            End Using
            LoadSpecsFromDatabase = True

            objSqlConn.Close()
        End Using  'Dispose Objekt
    End Function

    Private Sub ClearPicture()
        ' Array.Resize to length 0 gives an empty array even when the field is Nothing, and
        ' PictTurret treats that as no picture.
        Array.Resize(_abPicture, 0)
    End Sub

    Public Overridable Sub Clear()
        ClearMe()
    End Sub


    ''' <summary>
    ''' Resets the IDs to -1, so Load() without an argument does nothing afterwards. HerstellerName,
    ''' TypName and the machine object keep their values.
    ''' </summary>
    Private Sub ClearMe()
        _iSpezifikationID = -1
        _iSpezifikationTypHerstellerID = -1
        _strFriendlyName = ""
        _Suggestions.clear()
        _strSpezifikationName = ""
        ClearPicture()
    End Sub
End Class
