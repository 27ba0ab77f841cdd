' Reads one item record, selected by its MNR, from three joined DORVEREN tables over ODBC and
' exposes each column as a string property, plus twenty numbered STS entries and two
' customer-specific fields from RelFA. Callers construct it with a connection string and then call
' Load; the two-argument overload fetches the customer fields through LoadKundenInfo first and
' then the item itself. Each loader opens and disposes its own connection, resets its own set of
' values first, reads only the first matching row and wraps any failure in an ErrorArgsException.
' Item fields and customer fields are reset separately, so neither loader clears the other's
' values.
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.Global.Enums.Global


Namespace Dorveren.Artikel.Nativ

    ''' <summary>
    ''' Holds one item read from the DORVEREN tables. All values are kept as strings, and an empty
    ''' string means the column was NULL or no row was found.
    ''' </summary>
    Public Class ArtikelBase
        ''' <summary>
        ''' Connection string used for every OdbcConnection opened here; it also selects the
        ''' revision and version column names when it contains "TEWS".
        ''' </summary>
        Private _strConnectionString As String

        ''' <summary>
        ''' Eine sortierte Liste mit den aktiven STS-Angaben
        ''' </summary>
        Private _colSTS As New SortedList(Of String, STSMerkmale)


        ''' <summary>
        ''' Fills the STS list with twenty empty entries so the loader can index keys "1" to "20"
        ''' without adding them; the string properties stay Nothing, not empty, until Clear or a
        ''' load runs.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            _strConnectionString = ConnectionString

            ' The Integer i is converted to the String key, so the keys are "1" to "20"; because
            ' they sort as strings, iteration order is "1", "10", "11" up to "19", then "2", "20",
            ' "3" and so on, not numeric order.
            For i = 1 To 20
                _colSTS.Add(i, New STSMerkmale())
            Next i

        End Sub


#Region "Properties"
        ''' <summary>
        ''' Item fields filled by LoadFromDataBase; Clear resets each one to "", and it keeps ""
        ''' when its column is NULL or no row matches.
        ''' </summary>
        Public Property CREATEDATE As String
        Public Property MODIFYDATE As String
        Public Property CREATEUSER As String
        Public Property MODIFYUSER As String
        Public Property SAINT As String
        Public Property SAEXT As String
        Public Property MNR As String
        Public Property LNR As String
        Public Property AGNR As String
        Public Property UTNR As String
        Public Property KOMM As String
        Public Property KTXT As String
        Public Property STATUS1 As String
        Public Property STATUS2 As String
        Public Property STATUS3 As String
        Public Property STATUS4 As String
        Public Property STATUS5 As String
        Public Property STATUS6 As String

        Public Property LAGER As String
        Public Property MengenEinheit As String
        Public Property GEWICHT As String
        Public Property BEMERKUNG As String
        Public Property SACHBEARBEITER As String
        Public Property AUSLAUFTEIL As String
        Public Property AUSLAUFTERMIN As String

        Public Property STOREADDRESSNO As String
        Public Property SOURCEC_STORENO As String
        Public Property SOURCEC_X As String
        Public Property SOURCEC_Y As String
        Public Property SOURCEC_Z As String
        Public Property TARGETC_STORENO As String
        Public Property TARGETC_X As String
        Public Property TARGETC_Y As String
        Public Property TARGETC_Z As String

        Public Property SOKNZ_1 As String
        Public Property SOKNZ_2 As String
        Public Property SOKNZ_3 As String
        Public Property SOKNZ_4 As String
        Public Property SOKNZ_5 As String
        Public Property ZCHNUMMER As String
        Public Property ZCHINDEX As String
        Public Property ZCHDATUM As String
        Public Property GKNZ_1 As String
        Public Property GKNZ_2 As String
        Public Property GKNZ_3 As String
        Public Property GKNZ_4 As String


        Public Property USREVISION As String
        Public Property USVERSION As String


        Public Property SPRACHKNZ As String
        Public Property QISRNR As String
        Public Property STSGroup As String
        Public Property PARTNER As String

        Public Property KTXT_QIS As String
        Public Property EXTMNR As String


        ''' <summary>
        ''' Eine sortierte Liste mit den aktiven STS-Angaben
        ''' </summary>
        Public ReadOnly Property STSMerkmale As SortedList(Of String, STSMerkmale)
            Get
                ' Returns the internal list itself, so changes a caller makes to it or its entries
                ' affect this object; Clear empties and refills this same list, so the reference
                ' stays valid across loads.
                Return _colSTS
            End Get
        End Property

        Public Property ITEMTEXT As String
        Public Property INTERNALTEXT As String

        Public Property Einkaufsteil As String
        Public Property Eigenfertigung As String
        Public Property Verkaufsteil As String
        Public Property PLMID As String
        Public Property SetArtikel As String
        ''' <summary>
        ''' Customer-specific values from RelFA; Clear leaves them alone, and only ClearKundenInfo
        ''' and LoadKundenInfo change them.
        ''' </summary>
        Public Property KundenArtNo() As String
        Public Property KundenArtBez() As String
#End Region

        ''' <summary>
        ''' Lädt die Daten aus Datenbank
        ''' </summary>
        ''' <remarks>Wirft ErrorArgsException</remarks>
        Public Function Load(ByVal MNR As String) As Boolean

            ' Returns False when no item row matches and True otherwise; the customer fields keep
            ' whatever an earlier LoadKundenInfo call set.
            Return LoadFromDataBase(MNR)

        End Function

        ''' <summary>
        ''' Lädt die Daten aus Datenbank
        ''' </summary>
        ''' <remarks>Wirft ErrorArgsException</remarks>
        Public Function Load(ByVal MNR As String, ByVal KundenNo As String) As Boolean
            ' The customer lookup's result is discarded: a missing RelFA row leaves both customer
            ' fields empty, but the return value comes from the item lookup alone.
            LoadKundenInfo(KundenNo, MNR)
            Return LoadFromDataBase(MNR)

        End Function


        ''' <summary>
        ''' Resets all item values, runs the three-table join for the given MNR and copies each
        ''' non-NULL column of the first row into its property, returning False when nothing matches
        ''' and True otherwise.
        ''' </summary>
        Private Function LoadFromDataBase(ByVal MNR As String) As Boolean


            Try

                ' Reset before opening the connection so no value from an earlier item survives an
                ' empty lookup or a failure before the first column is read.
                Clear()

                ' Each loader opens its own connection, and the Using disposes it even when an
                ' exception is thrown, so the two loaders share no connection.
                Using myConnection As New Odbc.OdbcConnection(_strConnectionString)
                    myConnection.Open()

                    ' Prüfen ob Connection geöffnet ist.
                    If myConnection.State <> ConnectionState.Open Then
                        ' Thrown inside the Try, so the Catch below wraps it a second time in the
                        ' outer ErrorArgsException that carries the MNR message.
                        Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                    End If

                    ' Reader das Artikels
                    Using myCommand As New Odbc.OdbcCommand("SELECT        relac.CREATEDATE, relac.MODIFYDATE, relac.CREATEUSER, relac.MODIFYUSER, relac.SAINT, relac.SAEXT, relac.MNR, relac.LNR, relac.AGNR, relac.UTNR, relac.KOMM, relac.KTXT, relac.STATUS1, 
                             relac.STATUS2, relac.STATUS3, relac.STATUS4, relac.STATUS5, relac.STATUS6, relac.LAGER, relac.ME, relac.GEWICHT, relac.BEMERKUNG, relac.SACHBEARBEITER, relac.AUSLAUFTEIL, relac.AUSLAUFTERMIN, 
                             relac.STOREADDRESSNO, relac.SOURCEC_STORENO, relac.SOURCEC_X, relac.SOURCEC_Y, relac.SOURCEC_Z, relac.TARGETC_STORENO, relac.TARGETC_X, relac.TARGETC_Y, relac.TARGETC_Z, 
                             relac.SOKNZ_1, relac.SOKNZ_2, relac.SOKNZ_3, relac.SOKNZ_4, relac.SOKNZ_5, relac.ZCHNUMMER, relac.ZCHINDEX, relac.ZCHDATUM, relac.GKNZ_1, relac.GKNZ_2, relac.GKNZ_3, relac.GKNZ_4, 
                             relac.GKNZ_5, relac.WEIGHT, relac.WEIGHTUNIT, relac.WEIGHTBASE, relac.VOLUME, relac.VOLUMEUNIT, relac.VOLUMEBASE, relac.PLMCHANGE, relac.MAKEORBUYKNZ, relac.USDESIGNSTATUS, 
                             relac.USREVISION, relac.USVERSION, relqis.SPRACHKNZ, relqis.QISRNR, relqis.GRP, relqis.PARTNER, relqis.KTXT AS KTXT_QIS, relqis.EXTMNR, relqis.ATTRIB01, relqis.ATTRIB02, relqis.ATTRIB03, 
                             relqis.ATTRIB04, relqis.ATTRIB05, relqis.ATTRIB06, relqis.ATTRIB07, relqis.ATTRIB08, relqis.ATTRIB09, relqis.ATTRIB10, relqis.ATTRIB11, relqis.ATTRIB12, relqis.ATTRIB13, relqis.ATTRIB14, relqis.ATTRIB15, 
                             relqis.ATTRIB16, relqis.ATTRIB17, relqis.ATTRIB18, relqis.ATTRIB19, relqis.ATTRIB20, relqis.ITEMTEXT, relqis.INTERNALTEXT, relAcd.RESSPL_NFT_IDNR AS PLMID, relAc.SetType AS SetArtikel, 
                             relac.rverwend_1 AS Einkaufsteil, relac.rverwend_2 AS Verkaufsteil, relac.rverwend_3 AS Eigenfertigung
    FROM            DORVEREN.relac, DORVEREN.relqis, DORVEREN.relAcd
    WHERE        (relac.MNR = relqis.MNR) AND (relac.MNR = relAcd.MNR) and relac.MNR=? ", myConnection)

                        ' ODBC binds parameters by position, not by name, so this single parameter
                        ' fills the one ? in the WHERE clause; the name "MNR" serves only as a
                        ' label.
                        myCommand.Parameters.Add("MNR", Odbc.OdbcType.NVarChar).Value = MNR

                        ' For connection strings containing "TEWS", the revision and version come
                        ' from DB_USREVISION and DB_USVERSION, aliased back to USREVISION and
                        ' USVERSION so the reader code below works unchanged for both column
                        ' layouts.
                        If (_strConnectionString.Contains("TEWS")) Then
                            myCommand.CommandText = myCommand.CommandText.Replace("relac.USREVISION", "relac.DB_USREVISION AS USREVISION").Replace("relac.USVERSION", "relac.DB_USVERSION AS USVERSION")
                        End If

                        Using myReader As Odbc.OdbcDataReader = myCommand.ExecuteReader()
                            ' Exit Function leaves the Using blocks, which disposes the reader,
                            ' command and connection, and returns the Boolean default False; the
                            ' properties stay as Clear left them.
                            If Not myReader.HasRows Then Exit Function

                            ' Only the first row is read; if the join yields several rows for this
                            ' MNR, the others are ignored.
                            myReader.Read()

                            ' Each column is copied only when it is not DBNull, leaving the ""
                            ' from Clear otherwise; CStr formats non-string values such as dates
                            ' and numbers using the current culture.
                            If Not IsDBNull(myReader("CREATEDATE")) Then CREATEDATE = CStr(myReader("CREATEDATE"))
                            If Not IsDBNull(myReader("MODIFYDATE")) Then MODIFYDATE = CStr(myReader("MODIFYDATE"))
                            If Not IsDBNull(myReader("CREATEUSER")) Then CREATEUSER = CStr(myReader("CREATEUSER"))
                            If Not IsDBNull(myReader("MODIFYUSER")) Then MODIFYUSER = CStr(myReader("MODIFYUSER"))
                            If Not IsDBNull(myReader("SAINT")) Then SAINT = CStr(myReader("SAINT"))
                            If Not IsDBNull(myReader("SAEXT")) Then SAEXT = CStr(myReader("SAEXT"))
                            If Not IsDBNull(myReader("MNR")) Then Me.MNR = CStr(myReader("MNR"))
                            If Not IsDBNull(myReader("LNR")) Then LNR = CStr(myReader("LNR"))
                            If Not IsDBNull(myReader("AGNR")) Then AGNR = CStr(myReader("AGNR"))
                            If Not IsDBNull(myReader("UTNR")) Then UTNR = CStr(myReader("UTNR"))
                            If Not IsDBNull(myReader("KOMM")) Then KOMM = CStr(myReader("KOMM"))
                            If Not IsDBNull(myReader("KTXT")) Then KTXT = CStr(myReader("KTXT"))
                            If Not IsDBNull(myReader("STATUS1")) Then STATUS1 = CStr(myReader("STATUS1"))
                            If Not IsDBNull(myReader("STATUS2")) Then STATUS2 = CStr(myReader("STATUS2"))
                            If Not IsDBNull(myReader("STATUS3")) Then STATUS3 = CStr(myReader("STATUS3"))
                            If Not IsDBNull(myReader("STATUS4")) Then STATUS4 = CStr(myReader("STATUS4"))
                            If Not IsDBNull(myReader("STATUS5")) Then STATUS5 = CStr(myReader("STATUS5"))
                            If Not IsDBNull(myReader("STATUS6")) Then STATUS6 = CStr(myReader("STATUS6"))
                            If Not IsDBNull(myReader("LAGER")) Then LAGER = CStr(myReader("LAGER"))
                            ' The column ME is stored in the property MengenEinheit, so the column
                            ' name and property name differ here.
                            If Not IsDBNull(myReader("ME")) Then MengenEinheit = CStr(myReader("ME"))

                            If Not IsDBNull(myReader("GEWICHT")) Then GEWICHT = CStr(myReader("GEWICHT"))
                            If Not IsDBNull(myReader("BEMERKUNG")) Then BEMERKUNG = CStr(myReader("BEMERKUNG"))
                            If Not IsDBNull(myReader("SACHBEARBEITER")) Then SACHBEARBEITER = CStr(myReader("SACHBEARBEITER"))
                            If Not IsDBNull(myReader("AUSLAUFTEIL")) Then AUSLAUFTEIL = CStr(myReader("AUSLAUFTEIL"))
                            If Not IsDBNull(myReader("AUSLAUFTERMIN")) Then AUSLAUFTERMIN = CStr(myReader("AUSLAUFTERMIN"))
                            If Not IsDBNull(myReader("STOREADDRESSNO")) Then STOREADDRESSNO = CStr(myReader("STOREADDRESSNO"))
                            If Not IsDBNull(myReader("SOURCEC_STORENO")) Then SOURCEC_STORENO = CStr(myReader("SOURCEC_STORENO"))
                            If Not IsDBNull(myReader("SOURCEC_X")) Then SOURCEC_X = CStr(myReader("SOURCEC_X"))
                            If Not IsDBNull(myReader("SOURCEC_Y")) Then SOURCEC_Y = CStr(myReader("SOURCEC_Y"))
                            If Not IsDBNull(myReader("SOURCEC_Z")) Then SOURCEC_Z = CStr(myReader("SOURCEC_Z"))
                            If Not IsDBNull(myReader("TARGETC_STORENO")) Then TARGETC_STORENO = CStr(myReader("TARGETC_STORENO"))
                            If Not IsDBNull(myReader("TARGETC_X")) Then TARGETC_X = CStr(myReader("TARGETC_X"))
                            If Not IsDBNull(myReader("TARGETC_Y")) Then TARGETC_Y = CStr(myReader("TARGETC_Y"))
                            If Not IsDBNull(myReader("TARGETC_Z")) Then TARGETC_Z = CStr(myReader("TARGETC_Z"))

                            If Not IsDBNull(myReader("SOKNZ_1")) Then SOKNZ_1 = CStr(myReader("SOKNZ_1"))
                            If Not IsDBNull(myReader("SOKNZ_2")) Then SOKNZ_2 = CStr(myReader("SOKNZ_2"))
                            If Not IsDBNull(myReader("SOKNZ_3")) Then SOKNZ_3 = CStr(myReader("SOKNZ_3"))
                            If Not IsDBNull(myReader("SOKNZ_4")) Then SOKNZ_4 = CStr(myReader("SOKNZ_4"))
                            If Not IsDBNull(myReader("SOKNZ_5")) Then SOKNZ_5 = CStr(myReader("SOKNZ_5"))
                            If Not IsDBNull(myReader("ZCHNUMMER")) Then ZCHNUMMER = CStr(myReader("ZCHNUMMER"))
                            If Not IsDBNull(myReader("ZCHINDEX")) Then ZCHINDEX = CStr(myReader("ZCHINDEX"))
                            If Not IsDBNull(myReader("ZCHDATUM")) Then ZCHDATUM = CStr(myReader("ZCHDATUM"))
                            If Not IsDBNull(myReader("GKNZ_1")) Then GKNZ_1 = CStr(myReader("GKNZ_1"))
                            If Not IsDBNull(myReader("GKNZ_2")) Then GKNZ_2 = CStr(myReader("GKNZ_2"))
                            If Not IsDBNull(myReader("GKNZ_3")) Then GKNZ_3 = CStr(myReader("GKNZ_3"))
                            If Not IsDBNull(myReader("GKNZ_4")) Then GKNZ_4 = CStr(myReader("GKNZ_4"))

                            ' These names resolve to either the plain columns or the DB_ columns,
                            ' depending on the "TEWS" switch above.
                            If Not IsDBNull(myReader("USREVISION")) Then USREVISION = CStr(myReader("USREVISION"))
                            If Not IsDBNull(myReader("USVERSION")) Then USVERSION = CStr(myReader("USVERSION"))
                            If Not IsDBNull(myReader("SPRACHKNZ")) Then SPRACHKNZ = CStr(myReader("SPRACHKNZ"))
                            If Not IsDBNull(myReader("QISRNR")) Then QISRNR = CStr(myReader("QISRNR"))
                            ' The relqis column GRP is stored in STSGroup.
                            If Not IsDBNull(myReader("GRP")) Then STSGroup = CStr(myReader("GRP"))
                            If Not IsDBNull(myReader("PARTNER")) Then PARTNER = CStr(myReader("PARTNER"))

                            ' KTXT_QIS is the alias the query gives to relqis.KTXT, keeping it
                            ' apart from relac.KTXT read above.
                            If Not IsDBNull(myReader("KTXT_QIS")) Then KTXT_QIS = CStr(myReader("KTXT_QIS"))
                            If Not IsDBNull(myReader("EXTMNR")) Then EXTMNR = CStr(myReader("EXTMNR"))


                            ' ATTRIB01 to ATTRIB20 fill the STS entry with the matching string
                            ' key; for example, ATTRIB07 sets _colSTS("7").STS. These keys exist
                            ' because Clear rebuilt all twenty entries just before.
                            If Not IsDBNull(myReader("ATTRIB01")) Then _colSTS("1").STS = CStr(myReader("ATTRIB01"))
                            If Not IsDBNull(myReader("ATTRIB02")) Then _colSTS("2").STS = CStr(myReader("ATTRIB02"))
                            If Not IsDBNull(myReader("ATTRIB03")) Then _colSTS("3").STS = CStr(myReader("ATTRIB03"))
                            If Not IsDBNull(myReader("ATTRIB04")) Then _colSTS("4").STS = CStr(myReader("ATTRIB04"))
                            If Not IsDBNull(myReader("ATTRIB05")) Then _colSTS("5").STS = CStr(myReader("ATTRIB05"))
                            If Not IsDBNull(myReader("ATTRIB06")) Then _colSTS("6").STS = CStr(myReader("ATTRIB06"))
                            If Not IsDBNull(myReader("ATTRIB07")) Then _colSTS("7").STS = CStr(myReader("ATTRIB07"))
                            If Not IsDBNull(myReader("ATTRIB08")) Then _colSTS("8").STS = CStr(myReader("ATTRIB08"))
                            If Not IsDBNull(myReader("ATTRIB09")) Then _colSTS("9").STS = CStr(myReader("ATTRIB09"))
                            If Not IsDBNull(myReader("ATTRIB10")) Then _colSTS("10").STS = CStr(myReader("ATTRIB10"))
                            If Not IsDBNull(myReader("ATTRIB11")) Then _colSTS("11").STS = CStr(myReader("ATTRIB11"))
                            If Not IsDBNull(myReader("ATTRIB12")) Then _colSTS("12").STS = CStr(myReader("ATTRIB12"))
                            If Not IsDBNull(myReader("ATTRIB13")) Then _colSTS("13").STS = CStr(myReader("ATTRIB13"))
                            If Not IsDBNull(myReader("ATTRIB14")) Then _colSTS("14").STS = CStr(myReader("ATTRIB14"))
                            If Not IsDBNull(myReader("ATTRIB15")) Then _colSTS("15").STS = CStr(myReader("ATTRIB15"))
                            If Not IsDBNull(myReader("ATTRIB16")) Then _colSTS("16").STS = CStr(myReader("ATTRIB16"))
                            If Not IsDBNull(myReader("ATTRIB17")) Then _colSTS("17").STS = CStr(myReader("ATTRIB17"))
                            If Not IsDBNull(myReader("ATTRIB18")) Then _colSTS("18").STS = CStr(myReader("ATTRIB18"))
                            If Not IsDBNull(myReader("ATTRIB19")) Then _colSTS("19").STS = CStr(myReader("ATTRIB19"))
                            If Not IsDBNull(myReader("ATTRIB20")) Then _colSTS("20").STS = CStr(myReader("ATTRIB20"))

                            If Not IsDBNull(myReader("ITEMTEXT")) Then ITEMTEXT = CStr(myReader("ITEMTEXT"))
                            If Not IsDBNull(myReader("INTERNALTEXT")) Then INTERNALTEXT = CStr(myReader("INTERNALTEXT"))

                            ' PLMID and SetArtikel are column aliases defined in the query, not
                            ' table column names.
                            If Not IsDBNull(myReader("PLMID")) Then PLMID = CStr(myReader("PLMID"))
                            If Not IsDBNull(myReader("SetArtikel")) Then SetArtikel = CStr(myReader("SetArtikel"))

                            ' Einkaufsteil, Verkaufsteil and Eigenfertigung are the query's
                            ' aliases for relac.rverwend_1, rverwend_2 and rverwend_3.
                            If Not IsDBNull(myReader("Einkaufsteil")) Then Einkaufsteil = CStr(myReader("Einkaufsteil"))
                            If Not IsDBNull(myReader("Eigenfertigung")) Then Eigenfertigung = CStr(myReader("Eigenfertigung"))
                            If Not IsDBNull(myReader("Verkaufsteil")) Then Verkaufsteil = CStr(myReader("Verkaufsteil"))


                            myReader.Close()
                        End Using

                    End Using
                    myConnection.Close()
                End Using
            Catch ex As Exception
                ' Any exception from opening, querying or reading ends up here and is rethrown as
                ' an ErrorArgsException carrying the original as its inner exception and the MNR
                ' in the message; properties set before the failure keep their values.
                Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Fehler beim Laden des Artikels mit der MNR " & MNR)
            End Try

            ' Reached only after a row was read, because the no-row case exits earlier.
            Return True

        End Function


        ''' <summary>
        ''' Reads the customer part number and description for one item and one customer (GP) from
        ''' RelFA; returns False when no row matches, True after reading the first row, and throws
        ''' ErrorArgsException on any failure.
        ''' </summary>
        Public Function LoadKundenInfo(ByVal KundenNo As String, ByVal MNR As String) As Boolean
            Try

                ' Only the two customer fields are reset, so item values loaded by
                ' LoadFromDataBase are untouched.
                ClearKundenInfo()

                Using myConnection As New Odbc.OdbcConnection(_strConnectionString)
                    myConnection.Open()

                    ' Prüfen ob Connection geöffnet ist.
                    If myConnection.State <> ConnectionState.Open Then
                        Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                    End If

                    ' The placeholders are bound in the order the parameters are added below: MNR
                    ' first, then the customer number for GP.
                    Using myCommand As New Odbc.OdbcCommand("SELECT * FROM DORVEREN.RelFA WHERE RELFA.MNR=? AND RELFA.GP=?", myConnection)
                        myCommand.Parameters.Add("MNR", Odbc.OdbcType.NVarChar).Value = MNR
                        myCommand.Parameters.Add("GP", Odbc.OdbcType.NVarChar).Value = KundenNo
                        Using myReader As Odbc.OdbcDataReader = myCommand.ExecuteReader()
                            ' Returning inside the Using blocks still disposes the reader, command
                            ' and connection; both customer fields keep the "" set by
                            ' ClearKundenInfo.
                            If Not myReader.HasRows Then Return False


                            ' Only the first matching row is used; any further rows for the same
                            ' MNR and customer are ignored.
                            myReader.Read()

                            ' Only EXTARTNR and EXTKTXT are taken from the selected row; a NULL
                            ' value leaves the field "".
                            If Not IsDBNull(myReader("EXTARTNR")) Then KundenArtNo = CStr(myReader("EXTARTNR"))
                            If Not IsDBNull(myReader("EXTKTXT")) Then KundenArtBez = CStr(myReader("EXTKTXT"))

                            myReader.Close()
                        End Using

                    End Using

                    myConnection.Close()

                End Using
            Catch ex As Exception
                ' Wraps any failure, including the connection-state exception above, with both the
                ' MNR and the customer number in the message.
                Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Fehler beim Laden der Kundeninformationen mit der MNR: " & MNR & " KNDNR: " & KundenNo)
            End Try

            Return True

        End Function


        ''' <summary>
        ''' Bereinigt die Werte
        ''' </summary>
        Private Sub Clear()
            ' Resets every item property to "" so a NULL column or a missing row reads as empty;
            ' the customer fields are reset by ClearKundenInfo instead.
            CREATEDATE = ""
            MODIFYDATE = ""
            CREATEUSER = ""
            MODIFYUSER = ""
            SAINT = ""
            SAEXT = ""
            MNR = ""
            LNR = ""
            AGNR = ""
            UTNR = ""
            KOMM = ""
            KTXT = ""
            STATUS1 = ""
            STATUS2 = ""
            STATUS3 = ""
            STATUS4 = ""
            STATUS5 = ""
            STATUS6 = ""
            LAGER = ""
            MengenEinheit = ""
            GEWICHT = ""
            BEMERKUNG = ""
            SACHBEARBEITER = ""
            AUSLAUFTEIL = ""
            AUSLAUFTERMIN = ""
            STOREADDRESSNO = ""
            SOURCEC_STORENO = ""
            SOURCEC_X = ""
            SOURCEC_Y = ""
            SOURCEC_Z = ""
            TARGETC_STORENO = ""
            TARGETC_X = ""
            TARGETC_Y = ""
            TARGETC_Z = ""
            SOKNZ_1 = ""
            SOKNZ_2 = ""
            SOKNZ_3 = ""
            SOKNZ_4 = ""
            SOKNZ_5 = ""
            ZCHNUMMER = ""
            ZCHINDEX = ""
            ZCHDATUM = ""
            GKNZ_1 = ""
            GKNZ_2 = ""
            GKNZ_3 = ""
            GKNZ_4 = ""
            USREVISION = ""
            USVERSION = ""
            SPRACHKNZ = ""
            QISRNR = ""
            STSGroup = ""
            PARTNER = ""
            KTXT_QIS = ""
            EXTMNR = ""
            ITEMTEXT = ""
            INTERNALTEXT = ""
            Einkaufsteil = ""
            Eigenfertigung = ""
            Verkaufsteil = ""
            PLMID = ""
            SetArtikel = ""


            ' Clearing and refilling the same list, rather than replacing it, keeps references
            ' obtained from the STSMerkmale property pointing at the current entries, and ensures
            ' keys "1" to "20" exist before the loader assigns to them.
            _colSTS.Clear()
            For i = 1 To 20
                _colSTS.Add(i, New STSMerkmale())
            Next i
        End Sub

        ''' <summary>
        ''' Within this class only LoadKundenInfo calls this, which keeps the customer values apart
        ''' from the item reset done by Clear.
        ''' </summary>
        Private Sub ClearKundenInfo()
            KundenArtNo = ""
            KundenArtBez = ""
        End Sub
    End Class


End Namespace
