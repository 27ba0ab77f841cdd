Imports System.Windows.Forms

Public Class clsCatalogWhatsNew

    Public Sub New(LanguageCode As String)
    End Sub

    Public Shared Function Add(Text As String, GUITranslation As clsCatalogWhatsNew.Type, RelID As Integer) As Boolean
        Dim bState As Boolean = False
        Using SQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            SQLConnection.Open()
            If SQLConnection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return bState
            End If
            Using SQLCommand As New SqlClient.SqlCommand("Insert into tblCatalogWhatsNew (fk_tblCatalogGUITranslation,Value,TimeStamp,fk_tblDocumentID,fk_tblSpezifikationTypHerstellerID,fk_tblSuggestionDefinitionID) values (@fk_tblCatalogGUITranslation,@Value,@TimeStamp,@fk_tblDocumentID,@fk_tblSpezifikationTypHerstellerID,@fk_tblSuggestionDefinitionID)", SQLConnection)
                SQLCommand.Parameters.Add("fk_tblCatalogGUITranslation", SqlDbType.Int)
                SQLCommand.Parameters.Add("fk_tblDocumentID", SqlDbType.Int)
                SQLCommand.Parameters.Add("fk_tblSpezifikationTypHerstellerID", SqlDbType.Int)
                SQLCommand.Parameters.Add("fk_tblSuggestionDefinitionID", SqlDbType.Int)
                Select Case GUITranslation
                    Case clsCatalogWhatsNew.Type.NewMachine
                        SQLCommand.Parameters("fk_tblCatalogGUITranslation").Value = 253
                        SQLCommand.Parameters("fk_tblDocumentID").Value = DBNull.Value
                        SQLCommand.Parameters("fk_tblSpezifikationTypHerstellerID").Value = RelID
                        SQLCommand.Parameters("fk_tblSuggestionDefinitionID").Value = DBNull.Value
                    Case clsCatalogWhatsNew.Type.NewTool
                        SQLCommand.Parameters("fk_tblCatalogGUITranslation").Value = 254
                        SQLCommand.Parameters("fk_tblDocumentID").Value = RelID
                        SQLCommand.Parameters("fk_tblSpezifikationTypHerstellerID").Value = DBNull.Value
                        SQLCommand.Parameters("fk_tblSuggestionDefinitionID").Value = DBNull.Value
                End Select
                SQLCommand.Parameters.Add("Value", SqlDbType.NVarChar)
                SQLCommand.Parameters("Value").Value = Text
                SQLCommand.Parameters.Add("TimeStamp", SqlDbType.DateTime)
                SQLCommand.Parameters("TimeStamp").Value = Now
                SQLCommand.ExecuteNonQuery()
            End Using
            bState = True
            SQLConnection.Close()
        End Using
        Return bState
    End Function

    Public Enum Type
        NewMachine = 0
        NewTool = 1
    End Enum

End Class
