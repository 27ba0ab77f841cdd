' Loads one partner row from tblLormeniaPartners by ID into read-only string properties, and fills
' that partner's PLZ rows into a typed table. It also inserts, updates and deletes partner and PLZ
' rows, and looks up a partner by country and postal code. Every method opens its own SQL
' connection from the application's catalog connection string and catches exceptions; failures
' come back as False, -1 or Nothing. The partner ID stays -1 until Load finds a row, so AddNewPLZ,
' DeletePartner, DeletePLZ and UpdatePartners do nothing before a successful Load. Successful
' writes, except AssignPartner, raise Reload; the object never re-reads its own fields.
Imports OBREREN.MediaManagement.MMShared.dsLormenia

Public Class clsDBLormeniaBase
    ''' <summary>
    ''' Key of the currently loaded partner; -1 means nothing is loaded. Only LoadByID sets it, and
    ''' only after a matching row was found.
    ''' </summary>
    Protected _iDBLormeniaPartnersID As Integer = -1
    ''' <summary>
    ''' Raised after a successful insert, update or delete (never by Load or AssignPartner) so
    ''' subscribers can refresh; it carries no data.
    ''' </summary>
    Public Event Reload()

    Private _strEMail As String = ""
    Private _strEMail2 As String = ""
    Private _strAdresse As String = ""
    Private _strKommunikation As String = ""
    Private _strCode As String = ""
    Private _strBeschreibung As String = ""
    ''' <summary>
    ''' Typed table from dsLormenia holding the current partner's PLZ rows. It is created once and
    ''' refilled in place, so a caller holding the table returned by tblLormeniaPLZ sees the new
    ''' rows after another Load.
    ''' </summary>
    Private _tblLormeniaPLZ As New tblLormeniaPLZDataTable

    ReadOnly Property Beschreibung As String
        Get
            Return _strBeschreibung
        End Get
    End Property

    ReadOnly Property EMail As String
        Get
            Return _strEMail
        End Get
    End Property

    ReadOnly Property EMail2 As String
        Get
            Return _strEMail2
        End Get
    End Property

    ReadOnly Property Adresse As String
        Get
            Return _strAdresse
        End Get
    End Property

    ReadOnly Property Kommunikation As String
        Get
            Return _strKommunikation
        End Get
    End Property

    ReadOnly Property Code As String
        Get
            Return _strCode
        End Get
    End Property

    ReadOnly Property tblLormeniaPLZ As tblLormeniaPLZDataTable
        Get
            Return _tblLormeniaPLZ
        End Get
    End Property

    ReadOnly Property DBLormeniaPartnersID As Integer
        Get
            Return _iDBLormeniaPartnersID
        End Get
    End Property

    ''' <summary>
    ''' Overridable entry point, so derived classes can wrap loading. Returns True only when a
    ''' partner with this ID exists and both queries complete.
    ''' </summary>
    Public Overridable Function Load(ID As Integer) As Boolean
        Return LoadByID(ID)
    End Function

    ''' <summary>
    ''' Runs two queries through one command object: first the partner row, then its PLZ rows.
    ''' Partner fields are assigned before the PLZ fill, so an exception during the fill returns
    ''' False with the new fields already set.
    ''' </summary>
    Private Function LoadByID(LoadID As Integer) As Boolean

        Dim bGelungen = False

        Try
            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand("SELECT * FROM tblLormeniaPartners as H WHERE H.tblLormeniaPartnersID=@ID", DBConnection)
                        With DBACommand
                            .Parameters.Add("ID", SqlDbType.Int).Value = LoadID
                        End With

                        Using DBReader As SqlClient.SqlDataReader = DBACommand.ExecuteReader()
                            With DBReader
                                ' No partner with this ID: returns False before any field changes,
                                ' so the previously loaded partner stays intact. Leaving through
                                ' Exit Function still disposes the reader, command and connection.
                                If Not .HasRows Then
                                    bGelungen = False
                                    Exit Function
                                End If

                                ' Only the first row is read.
                                .Read()

                                _iDBLormeniaPartnersID = LoadID
                                ' ToString turns DBNull into an empty string, so a NULL column
                                ' yields "" instead of throwing.
                                _strEMail = CStr(.Item("EMail").ToString)
                                _strEMail2 = CStr(.Item("EMail2").ToString)
                                _strAdresse = CStr(.Item("Adresse").ToString)
                                _strKommunikation = CStr(.Item("Kommunikation").ToString)
                                _strCode = CStr(.Item("Code").ToString)
                                _strBeschreibung = CStr(.Item("Beschreibung").ToString)

                                ' The reader must be closed before the same connection runs the
                                ' next query, because a connection allows only one open reader
                                ' unless MARS is enabled.
                                .Close()
                            End With
                        End Using

                        ' Nun die PLZs der Partner laden

                        With DBACommand
                            ' The command is reused, so the @ID parameter added above still holds
                            ' LoadID for this query.
                            .CommandText = "SELECT * FROM tblLormeniaPLZ as HPLZ WHERE HPLZ.fk_tblLormeniaPartnersID=@ID"
                        End With

                        Using MyDataAdapter As New SqlClient.SqlDataAdapter(DBACommand)
                            With _tblLormeniaPLZ
                                ' Fill adds to existing rows, so clearing first keeps PLZ rows
                                ' from a previously loaded partner out of the table.
                                .Rows.Clear()
                                MyDataAdapter.Fill(_tblLormeniaPLZ)
                            End With
                        End Using
                    End Using

                    DBConnection.Close()
                Else
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            Exit Function
        End Try

        ' Reached only when the connection opened and no exception occurred.
        bGelungen = True
        Return bGelungen
    End Function

    ''' <summary>
    ''' Inserts a partner with only Beschreibung set. It neither loads the new row nor changes the
    ''' current partner ID, so a caller who wants to work with the new partner has to find its ID
    ''' and call Load.
    ''' </summary>
    Public Function AddNewPartner(Beschreibung As String) As Boolean
        Dim bGelungen = False

        Try
            ' An empty description returns False before connecting; in VB, Nothing = "" is True,
            ' so Nothing is rejected as well.
            If Beschreibung = "" Then Exit Function

            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand("Insert into tblLormeniaPartners (Beschreibung) VALUES (@Beschreibung)", DBConnection)
                        With DBACommand
                            .Parameters.Add("Beschreibung", SqlDbType.NVarChar).Value = Beschreibung
                        End With

                        ' A SqlException from the insert returns False without raising Reload,
                        ' as do connection failures and other exceptions.
                        Try
                            ' ExecuteScalar's result is discarded; only whether the insert throws
                            ' matters.
                            DBACommand.ExecuteScalar()
                        Catch x As SqlClient.SqlException
                            Exit Function
                        End Try


                    End Using

                    DBConnection.Close()
                Else
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            Exit Function
        End Try

        RaiseEvent Reload()
        bGelungen = True
        Return bGelungen
    End Function

    ''' <summary>
    ''' Adds a PLZ row for the current partner with only Land filled in. The range columns are not
    ''' written here; UpdatePLZ can set them one column at a time.
    ''' </summary>
    Public Function AddNewPLZ(Land As String) As Boolean
        Dim bGelungen = False

        Try
            If Land = "" Then Exit Function
            ' Requires a loaded partner; the initial -1 blocks the insert.
            If _iDBLormeniaPartnersID < 0 Then Exit Function

            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand("Insert into tblLormeniaPLZ (Land,fk_tblLormeniaPartnersID) VALUES (@Land,@ID)", DBConnection)
                        With DBACommand
                            .Parameters.Add("Land", SqlDbType.NVarChar).Value = Land
                            .Parameters.Add("ID", SqlDbType.NVarChar).Value = _iDBLormeniaPartnersID
                        End With

                        ' As in AddNewPartner, a rejected insert returns False.
                        Try
                            DBACommand.ExecuteScalar()
                        Catch x As SqlClient.SqlException
                            Exit Function
                        End Try
                    End Using

                    DBConnection.Close()
                Else
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            Exit Function
        End Try

        RaiseEvent Reload()
        bGelungen = True
        Return bGelungen
    End Function

    ''' <summary>
    ''' Deletes the current partner row by its ID. The object keeps its ID and field values
    ''' afterwards, and if the database refuses the delete, the exception makes the method return
    ''' False.
    ''' </summary>
    Public Function DeletePartner() As Boolean
        Dim bGelungen = False


        ' The check sits outside the Try, so no connection is attempted without a loaded partner.
        If _iDBLormeniaPartnersID = -1 Then Exit Function

        Try
            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand("delete from tblLormeniaPartners where tblLormeniaPartnersID=@ID", DBConnection)
                        With DBACommand
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters.Item("ID").Value = _iDBLormeniaPartnersID

                            ' A delete that matches no row raises no error, so the method still
                            ' returns True in that case.
                            .ExecuteScalar()
                        End With
                    End Using

                    DBConnection.Close()
                Else
                    Exit Function
                End If
            End Using

        Catch ex As Exception
            Exit Function
        End Try

        RaiseEvent Reload()
        bGelungen = True

        Return bGelungen
    End Function

    ''' <summary>
    ''' Deletes one PLZ row by its own key iID. The loaded partner only gates the call and is not
    ''' part of the WHERE clause, so a PLZ row of any partner can be removed.
    ''' </summary>
    Public Function DeletePLZ(iID As Integer) As Boolean
        Dim bGelungen = False

        If _iDBLormeniaPartnersID = -1 Then Exit Function

        Try
            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand("delete from tblLormeniaPLZ where tblLormeniaPLZID=@ID", DBConnection)
                        With DBACommand
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters.Item("ID").Value = iID
                            .ExecuteScalar()
                        End With
                    End Using

                    DBConnection.Close()
                Else
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            Exit Function
        End Try

        RaiseEvent Reload()
        bGelungen = True
        Return bGelungen
    End Function

    ''' <summary>
    ''' Writes Wert, sent as NVarChar, into the column named by Spalte for the current partner.
    ''' </summary>
    Public Function UpdatePartners(Spalte As String, Wert As String) As Boolean
        Dim bGelungen = False

        Try

            If _iDBLormeniaPartnersID = -1 Or Spalte = "" Then Exit Function

            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    ' A column name cannot be passed as a parameter, so it is bracket-quoted with
                    ' each ] doubled: "EMail" becomes [EMail], and "a]b" becomes [a]]b]. The
                    ' cached properties such as EMail and Code are not refreshed; call Load again
                    ' to see the change.
                    Using DBACommand As New SqlClient.SqlCommand("UPDATE tblLormeniaPartners Set [" & Spalte.Replace("]", "]]") & "]=@Value where tblLormeniaPartnersID=@ID", DBConnection)
                        With DBACommand
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters.Item("ID").Value = _iDBLormeniaPartnersID

                            .Parameters.Add("Value", SqlDbType.NVarChar)
                            .Parameters.Item("Value").Value = Wert

                            .ExecuteScalar()
                        End With
                    End Using

                    DBConnection.Close()
                Else
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            Exit Function
        End Try

        RaiseEvent Reload()
        bGelungen = True
        Return bGelungen
    End Function

    ''' <summary>
    ''' The same single-column update, applied to the PLZ row with this ID, independent of the
    ''' loaded partner.
    ''' </summary>
    Public Function UpdatePLZ(Spalte As String, Wert As String, ID As Integer) As Boolean
        Dim bGelungen = False

        Try
            ' For an Integer, ID = Nothing means ID = 0, so a zero key is rejected, as is an empty
            ' Spalte.
            If ID = Nothing Or Spalte = "" Then Exit Function

            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand("UPDATE tblLormeniaPLZ  Set [" & Spalte.Replace("]", "]]") & "]=@Value where tblLormeniaPLZID=@ID", DBConnection)
                        With DBACommand
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters.Item("ID").Value = ID

                            .Parameters.Add("Value", SqlDbType.NVarChar)
                            .Parameters.Item("Value").Value = Wert

                            .ExecuteScalar()
                        End With
                    End Using

                    DBConnection.Close()
                Else
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            Exit Function
        End Try

        RaiseEvent Reload()
        bGelungen = True
        Return bGelungen
    End Function

    ''' <summary>
    ''' Moves PLZ row ID_PLZ to the current partner by rewriting its foreign key. Returns True even
    ''' when no row matched, and raises no Reload.
    ''' </summary>
    Public Function AssignPartner(ID_PLZ As Integer) As Boolean
        Dim bGelungen = False

        Try
            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand("UPDATE tblLormeniaPLZ SET fk_tblLormeniaPartnersID=@IDPartners WHERE tblLormeniaPLZID=@IDPLZ", DBConnection)
                        With DBACommand
                            .Parameters.Add("IDPartners", SqlDbType.NVarChar).Value = _iDBLormeniaPartnersID
                            .Parameters.Add("IDPLZ", SqlDbType.NVarChar).Value = ID_PLZ

                            ' The affected-row count returned by ExecuteNonQuery is ignored.
                            .ExecuteNonQuery()

                        End With
                    End Using

                    DBConnection.Close()
                Else
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            Exit Function
        End Try

        bGelungen = True
        Return bGelungen
    End Function

    ''' <summary>
    ''' Returns the tblLormeniaPartnersID of the first partner with a PLZ row for Land whose
    ''' PLZA..PLZE range contains PLZ. Returns -1 when Land is empty, nothing matches or an error
    ''' occurs. The loaded partner is left unchanged.
    ''' </summary>
    Public Function SearchPartners(Land As String, PLZ As String) As Integer
        Dim iID As Integer = -1

        If Land = "" Then Return iID
        Dim dt As New DataTable


        Try
            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand
                        DBACommand.Connection = DBConnection
                        ' An empty PLZ drops the range test, so any PLZ row for that Land matches.
                        If PLZ = "" Then
                            DBACommand.CommandText = "SELECT * FROM tblLormeniaPartners AS HPartners INNER JOIN tblLormeniaPLZ AS HPLZ ON HPartners.tblLormeniaPartnersID=HPLZ.fk_tblLormeniaPartnersID WHERE  HPLZ.Land = @Land "
                        Else
                            ' Both bounds are inclusive: with PLZA 10000 and PLZE 19999, the
                            ' values 10000, 12345 and 19999 all match.
                            DBACommand.CommandText = "SELECT * FROM tblLormeniaPartners AS HPartners INNER JOIN tblLormeniaPLZ AS HPLZ ON HPartners.tblLormeniaPartnersID=HPLZ.fk_tblLormeniaPartnersID WHERE  HPLZ.PLZA <= @PLZ AND HPLZ.PLZE >= @PLZ  AND HPLZ.Land = @Land "
                        End If


                        With DBACommand
                            .Parameters.Add("Land", SqlDbType.NVarChar).Value = Land
                            ' The PLZ parameter is added in both branches; the Land-only query
                            ' simply doesn't reference it.
                            .Parameters.Add("PLZ", SqlDbType.NVarChar).Value = PLZ

                            Using DBReader As SqlClient.SqlDataReader = .ExecuteReader()
                                With DBReader
                                    ' Returning here still disposes the reader, command and
                                    ' connection through the enclosing Using blocks.
                                    If .HasRows = False Then Return iID
                                    .Read()

                                    ' The query has no ORDER BY, so with several matches the row
                                    ' that comes first is not defined.
                                    iID = CInt(.Item("tblLormeniaPartnersID"))
                                End With
                            End Using

                        End With
                    End Using

                    DBConnection.Close()
                End If
            End Using


        Catch ex As Exception
        End Try

        ' Exceptions are swallowed above, so -1 stands for both "not found" and "failed".
        Return iID
    End Function

    ''' <summary>
    ''' Returns the distinct Land values of all PLZ rows as a one-column table. It returns Nothing
    ''' when the connection didn't open or any exception occurred, so callers must check for
    ''' Nothing.
    ''' </summary>
    Public Function LoadLanguages() As DataTable
        Dim tbl As DataTable = Nothing, dt As New DataTable
        Try
            ' Verbindung aufbauen
            Using DBConnection As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDBLormeniaBase'")
                DBConnection.Open()

                If DBConnection.State = ConnectionState.Open Then
                    Using DBACommand As New SqlClient.SqlCommand("Select DISTINCT Land FROM tblLormeniaPLZ", DBConnection)
                        Using MyDataAdapter As New SqlClient.SqlDataAdapter(DBACommand)
                            MyDataAdapter.Fill(dt)
                        End Using
                    End Using

                    DBConnection.Close()

                    ' tbl is assigned only after Fill completes, so a failed query yields Nothing
                    ' and never a partly filled table.
                    tbl = dt
                End If
            End Using
        Catch ex As Exception
        End Try

        Return tbl
    End Function
End Class
