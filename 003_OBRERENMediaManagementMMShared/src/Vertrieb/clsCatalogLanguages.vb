Imports System.Data.SqlClient

Namespace Vertrieb
    ''' <summary>
    ''' Maps the language mark of an ERP address to the catalogue's languages (tblSprache).
    ''' An unknown or empty mark gives "".
    ''' </summary>
    Public Class clsCatalogLanguages

        ''' <summary>
        ''' The catalogue language code (tblSprache.Sprache, e.g. "de") for an ERP language mark.
        ''' </summary>
        Public Shared Function GetLanguageCodeForDorverenLanguage(ByVal DorverenLanguage As String) As String
            Return GetColumnForDorverenLanguage(DorverenLanguage, "Sprache")
        End Function

        ''' <summary>
        ''' The German name of the language (tblSprache.Beschreibung_de, e.g. "Deutsch") for an ERP language mark.
        ''' </summary>
        Public Shared Function GetGermanDescriptionForDorverenLanguage(ByVal DorverenLanguage As String) As String
            Return GetColumnForDorverenLanguage(DorverenLanguage, "Beschreibung_de")
        End Function

        Private Shared Function GetColumnForDorverenLanguage(ByVal DorverenLanguage As String, ByVal Column As String) As String
            If String.IsNullOrWhiteSpace(DorverenLanguage) Then Return ""
            Using cn As New SqlConnection(String.Concat(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection(), ";Application Name='MMShared - clsCatalogLanguages'"))
                cn.Open()
                Using cmd As New SqlCommand("SELECT " & Column & " FROM tblSprache WHERE Sprache=@Mark OR Culture=@Mark", cn)
                    cmd.Parameters.AddWithValue("@Mark", DorverenLanguage.Trim)
                    Dim result As Object = cmd.ExecuteScalar()
                    If result Is Nothing OrElse IsDBNull(result) Then Return ""
                    Return CStr(result)
                End Using
            End Using
        End Function

    End Class
End Namespace
