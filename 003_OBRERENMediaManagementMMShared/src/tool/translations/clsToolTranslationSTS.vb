' Loads STS allocation rows from the catalogue SQL database, joined with the German texts of their
' document and comment translations, into a typed data table that callers read through a read-only
' property. LoadList empties the table, fills it again and returns True on success, while failures
' raise ErrorOccurred and return False. Each DataChanged event of the base class reloads the list.
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace tool.translations

    Public Class clsToolTranslationSTS
        Inherits clsToolTranslationSTSBase

        '##############################################################################
        ' "ErrorOccurred"-Event definieren
        Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)
        ' ###############################################################################

#Region " Properties "
        ''' <summary>
        ''' This instance is never replaced; each load refills the same table object.
        ''' </summary>
        Private _tblSTSAllocation As New dsTranslations.STSAllocationDataTable
        ''' <summary>
        ''' Enthält die Liste der Translations
        ''' </summary>
        Public ReadOnly Property tblSTSAllocation() As dsTranslations.STSAllocationDataTable
            Get
                Return _tblSTSAllocation
            End Get
        End Property

#End Region

        Public Sub New()
            MyBase.New()
        End Sub

#Region " Methods "
        ''' <summary>
        ''' Enthält alle Definitionen der Translation
        ''' </summary>
        Public Function LoadList() As Boolean
            Dim err As Boolean = False

            ' Clearing first keeps rows from an earlier load from staying next to the new ones.
            ClearMe()

            Try
                '*******************************
                Using Conn As New Global.System.Data.SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() + ";" + "Application Name='MMShared - clsToolTranslationSTS'")
                    Conn.Open()
                    ' A failed Open normally throws and ends in the Catch block; this check only
                    ' covers a connection that returns without being open.
                    If Not Conn.State = ConnectionState.Open Then
                        Dim errArgs As ErrorArgs = New ErrorArgs("clsToolTranslationSTS", "LoadList", ErrorArgsDefinitions.FriendlyErrorText.DBNotOpenend)
                        RaiseEvent ErrorOccurred(errArgs)
                        Return False
                    End If
                    ' LEFT JOINs keep allocations that lack a translation, and their text columns
                    ' come back as DBNull. Each text column uses only the de column.
                    Using myCommand As New Global.System.Data.SqlClient.SqlCommand("SELECT STSA.*,Doc1.de AS Document,Com1.de AS Comment,Doc2.de AS Document2,Com2.de AS Description3 FROM tblSTSAllocation AS STSA LEFT JOIN tblDocumentTranslation AS Doc1 ON STSA.FK_tblDocumentTranslationID=Doc1.tblDocumentTranslationID
                                           LEFT JOIN tblCommentTranslation AS Com1 ON STSA.FK_tblCommentTranslationID=Com1.tblCommentTranslationID LEFT JOIN tblDocumentTranslation AS Doc2
                                           ON STSA.FK_tblDocument2TranslationID=Doc2.tblDocumentTranslationID LEFT JOIN tblCommentTranslation as Com2 on STSA.FK_tblDescription3TranslationID=Com2.tblCommentTranslationID", Conn)
                        Using myDA As New Global.System.Data.SqlClient.SqlDataAdapter(myCommand)
                            myDA.Fill(_tblSTSAllocation)
                        End Using
                    End Using
                    Conn.Close()
                End Using
                ' Despite its name, err holds the success flag and is set only after every step
                ' above ran without an exception.
                err = True
            Catch ex As Exception
                Dim errArgs As New ErrorArgs
                errArgs.ClassName = "clsToolTranslationSTS"
                errArgs.FunctionName = "LoadList"
                errArgs.SystemException = ex
                RaiseEvent ErrorOccurred(errArgs)
            End Try

            Return err
        End Function


        ''' <summary>
        ''' Löschen nicht Table-Adapter-Daten
        ''' </summary>
        Public Sub ClearMe()
            _tblSTSAllocation.Rows.Clear()

        End Sub

        ''' <summary>
        ''' Löschen aller Daten
        ''' </summary>
        Public Overloads Sub Clear()
            ClearMe()
            ' Local rows are cleared before the base class clears its own data.
            MyBase.Clear()
        End Sub
#End Region


#Region "Eventhandler"
        Private Sub HandleDataChanged() Handles MyBase.DataChanged
            ' The Boolean result is ignored here, so a failed reload is reported only through
            ' ErrorOccurred.
            LoadList()
        End Sub
#End Region
    End Class
End Namespace
