Imports System.Security.Cryptography
Imports OBREREN.Global.Enums
Imports OBREREN.Global.Enums.Definitions
Imports OBREREN.Global.Enums.Functions
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace Functions
''' <summary>
''' Hilfsklassen zur Verarbeitung von Dateien und Datei-Datentypen
''' </summary>
''' <remarks></remarks>
Public Class FileHelper
    ''' <summary>
    ''' Wird ausgelöst, wenn ein Fehler aufgetreten ist
    ''' </summary>
    ''' <param name="ErrorArgs"></param>
    ''' <remarks></remarks>
    Public Shared Event ErrorOccurred(ErrorArgs As ErrorArgs)

    ''' <summary>
    ''' Holt anhand des übergebenen MIME Types den entsprechenden DocTyp aus der
    ''' Internationalen Behördenliste
    ''' </summary>
    ''' <param name="MIMETyp">MIME Type, der verwendet werden soll um den DocTyp zu ermitteln</param>
    ''' <returns>DocTyp Short Wert</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDocTypFromMimeType(MIMETyp As Definitions.Enums.MIME_Typ) As Definitions.Enums.DocTyp
        Dim tmpReturn As DocTyp = 0
        Dim tmpDocTyp As Short = 0

        Try
            ' The MIME_Typ member is looked up by its name in DocTyp, not by its number, so both
            ' enums must use the same member names. A name missing from DocTyp raises
            ' ErrorOccurred and returns 0, which callers can only tell apart from a real value 0
            ' through the event.
            tmpDocTyp = Short.Parse(System.Enum.Parse(GetType(DocTyp), MIMETyp.ToString()))
            tmpReturn = CType(tmpDocTyp, DocTyp)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("FileHelper", "GetDocTypFromMimeType", ex, "Fehler beim konvertieren des MIME Type in DocTyp"))
        End Try

        Return tmpReturn
    End Function

    ''' <summary>
    ''' Holt anhand des übergebenen DocTypes den entsprechenden MIME Type aus der 
    ''' internationalen Behördenliste
    ''' </summary>
    ''' <param name="DocumentTyp">DocTyp, der verwendet werden soll um den MIME Type zu ermitteln</param>
    ''' <returns>MIME Type Short Wert</returns>
    ''' <remarks></remarks>
    Public Shared Function GetMimeTypeFromDocType(DocumentTyp As Definitions.Enums.DocTyp) As Definitions.Enums.MIME_Typ
        Dim tmpMIMEType As Enums.Definitions.Enums.MIME_Typ = 0
        Dim tmpRet As Short = 0

        Try
            ' This is the reverse of GetDocTypFromMimeType and has the same rule: the DocTyp name
            ' must also exist in MIME_Typ, otherwise the result is 0.
            tmpRet = Short.Parse(System.Enum.Parse(GetType(MIME_Typ), DocumentTyp.ToString()))
            tmpMIMEType = CType(tmpRet, MIME_Typ)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("FileHelper", "GetMimeTypeFromDocType", ex, "Fehler beim konvertieren des DocTyp in MIME Typ"))
        End Try

        Return tmpMIMEType
    End Function

    ''' <summary>
    ''' Holt anhand der übergebenen Datei-Extension die entsprechenden DocTyp
    ''' aus der internationalen Behördenliste
    ''' </summary>
    ''' <param name="Ext">Datei-Extension Beispiel .pdf muss: pdf sein</param>
    ''' <returns>DocTyp Short Wert</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDocTypFromExtension(Ext As String) As Definitions.Enums.DocTyp
        Dim tmpReturn As Definitions.Enums.DocTyp = 0
        Try
            Dim tmpList As SortedList(Of [Enum], String) = _
                EnumHelper.ToSortedListWithDescription(GetType(Definitions.Enums.DocTyp))

            ' The extension is matched against the enum descriptions in lower case and without the
            ' dot, e.g. "pdf" rather than ".PDF". An unknown extension makes IndexOfValue return
            ' -1, Keys(-1) throws, and the result is 0. If two members share a description, the
            ' one with the lower key wins.
            tmpReturn = CType(tmpList.Keys(tmpList.IndexOfValue(Ext.ToLower)), Definitions.Enums.DocTyp)

        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("FileHelper", "GetMimeTypeFromDocType", ex, "Fehler beim konvertieren der Datei-Extension in den entsprechenden DocTyp"))

        End Try
        Return tmpReturn
    End Function

    ''' <summary>
    ''' Holt anhand der übergebenen DocTyp die entsprechende Datei-Erweiterung
    ''' aus der internationalen Behördenliste
    ''' </summary>
    ''' <param name="Ext">DocTyp Short Wert zur Ermittlung der Datei-Erweiterung</param>
    ''' <returns>Datei-Erweiterung als String</returns>
    ''' <remarks></remarks>
    Public Shared Function GetExtensionFromDocType(Ext As Definitions.Enums.DocTyp) As String
        Dim tmpReturn As String = ""
        Try
            tmpReturn = EnumHelper.GetDescription(Ext)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("FileHelper", "GetExtensionFromDocType", ex, "Fehler beim konvertieren des DocTyp in die entsprechende Beschreibung"))

        End Try

        Return tmpReturn
    End Function

    ''' <summary>
    ''' Holt anhand des übergebenen MIME Type die entsprechende
    ''' Beschreibung aus der internationalen Behördenliste
    ''' </summary>
    ''' <param name="MIMETyp">MIME Type Short Wert zur Ermittlung der Beschreibung</param>
    ''' <returns>MIME Type als String</returns>
    ''' <remarks></remarks>
    Public Shared Function GetMIME_Typ(MIMETyp As Definitions.Enums.MIME_Typ) As String
        Dim tmpReturn As String = ""
        Try
            tmpReturn = EnumHelper.GetDescription(MIMETyp)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("FileHelper", "GetMIME_Typ", ex, "Fehler beim konvertieren des MIME Typ in die entsprechende Beschreibung"))

        End Try
        Return tmpReturn
    End Function

    ''' <summary>
    ''' Holt die entsprechende MIME Type Beschreibung aus der internationalen Behördenliste
    ''' anhand der Datei Erweiterung
    ''' </summary>
    ''' <param name="Exten">Datei-Erweiterung als String</param>
    ''' <returns>MIME Type als String</returns>
    ''' <remarks>Beispiel .pdf Muss: pdf sein</remarks>
    Public Shared Function GetMIMETextFromExtension(Exten As String) As String
        Dim tmpReturn As String = ""

        Try
            ' The two inner calls catch their own errors and pass on 0, so an unknown extension
            ' normally does not reach this Catch. The result is then the description for value 0,
            ' not an empty string.
            tmpReturn = EnumHelper.GetDescription(GetMimeTypeFromDocType(GetDocTypFromExtension(Exten)))
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("FileHelper", "GetMIMETextFromExtension", ex, "Fehler beim konvertieren der Extension in MIME Typ Text"))

        End Try
        Return tmpReturn
    End Function

    ''' <summary>
    ''' Generiert aus einem Byte-Array einen MD5 Prüfsummen-Hash
    ''' </summary>
    ''' <param name="File">Datei als Byte-Array für den MD5 Hash</param>
    ''' <returns>MD5-Hash-String</returns>
    ''' <remarks></remarks>
    Public Shared Function GenMD5Hash(File() As Byte) As String
        Dim tmp As String = ""
        Using md5Transform As MD5CryptoServiceProvider = New Security.Cryptography.MD5CryptoServiceProvider()

        Try
            ' A 16-byte MD5 hash becomes "D4-1D-..." from BitConverter; removing the dashes and
            ' lower-casing gives 32 hex characters. Null input is caught here and returns "".
            tmp = System.BitConverter.ToString(md5Transform.ComputeHash(File)).Replace("-", "").ToLower()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("FileHelper", "GenMD5Hash(File() as Byte)", ex))
        End Try
        End Using

        Return tmp
    End Function


    ''' <summary>
    ''' Generiert aus Pfad zur Datei einen MD5 Prüfsummen-Hash
    ''' </summary>
    ''' <param name="File">Dateipfad als String für den MD5-Hash</param>
    ''' <returns>MD5-Hash-String</returns>
    ''' <remarks></remarks>
    Public Shared Function GenMD5Hash(File As String) As String
        Dim ret As String = ""

        Dim tmpFile As IO.FileInfo = New IO.FileInfo(File)
        ' A missing file returns "" without raising ErrorOccurred. A malformed path makes the
        ' FileInfo constructor throw, and that is not caught.
        If Not tmpFile.Exists Then
        Else
            ret = GenMD5Hash(IO.File.ReadAllBytes(tmpFile.FullName))
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Generiert aus einem Stream einen MD5 Prüfsummen-Hash
    ''' </summary>
    ''' <param name="File">Stream der Datei für den MD5-Hash</param>
    ''' <returns>MD5-Hash-String</returns>
    ''' <remarks></remarks>
    Public Shared Function GenMD5Hash(File As IO.Stream) As String
        Dim tmp As String = ""
        ' The buffer size comes from Length, so the stream must be seekable; it is read from its
        ' start. CInt throws OverflowException for streams over 2 GB.
        Dim buffer As Byte() = Nothing

        Try
            buffer = New Byte(CInt(File.Length) - 1) {}
            File.Position = 0
            Dim offset As Integer = 0
            Dim count As Integer = 1
            While offset < buffer.Length AndAlso count > 0
                count = File.Read(buffer, offset, buffer.Length - offset)
                offset += count
            End While
        Finally
            ' The caller's stream is closed here and cannot be used afterwards. The FileInfo overload
            ' relies on this to release the file handle.
            File.Close()
        End Try

        tmp = GenMD5Hash(buffer)

        Return tmp
    End Function

    ''' <summary>
    ''' Generiert aus einem FileInfo-Objekt einen MD5 Prüfsummen-Hash
    ''' </summary>
    ''' <param name="File">FileInfo-Objekt der Datei für den MD5 Hash</param>
    ''' <returns>MD5-Hash-String</returns>
    ''' <remarks></remarks>
    Public Shared Function GenMD5Hash(File As IO.FileInfo) As String
        Dim tmp As String = ""
        ' A missing file returns "" without raising ErrorOccurred.
        If Not File.Exists Then
        Else
            tmp = GenMD5Hash(File.OpenRead())
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' Erstellt aus einem übergebenen Byte-Array ein GZip komprimiertes Byte-Array
    ''' </summary>
    ''' <param name="File">Byte-Array welches Komprimiert werden soll</param>
    ''' <returns>GZip komprimiertes Byte-Array</returns>
    ''' <remarks></remarks>
    Public Shared Function GZipByte(File() As Byte) As Byte()
        Dim memStream As IO.MemoryStream = New IO.MemoryStream(File)
        Dim zipStream As IO.MemoryStream = New IO.MemoryStream()
        Dim gzipStream As IO.Compression.GZipStream = New IO.Compression.GZipStream(zipStream, IO.Compression.CompressionMode.Compress)
        memStream.CopyTo(gzipStream)
        ' Closing writes the GZip footer. ToArray still works on the closed MemoryStream, so the
        ' order Close then ToArray must stay.
        gzipStream.Close()

        Return zipStream.ToArray
    End Function

    ''' <summary>
    ''' Erstellt ein nicht komprimiertes Byte-Array aus einem GZip komprimierten
    ''' Byte-Array
    ''' </summary>
    ''' <param name="ZipFile">GZip komprimiertes Byte-Array welches Dekomprimiert werden soll</param>
    ''' <returns>Dekomprimiertes Byte-Array</returns>
    ''' <remarks></remarks>
    Public Shared Function UnGZipByte(ZipFile() As Byte) As Byte()
        Dim inStream As IO.MemoryStream = New IO.MemoryStream(ZipFile)
        ' The input stream stays open (leaveOpen True). Data that is not valid GZip throws
        ' InvalidDataException to the caller, because nothing here catches it.
        Dim gzipStream As IO.Compression.GZipStream = New IO.Compression.GZipStream(inStream, IO.Compression.CompressionMode.Decompress, True)

        Dim outFile() As Byte
        Dim outStream As IO.MemoryStream = New IO.MemoryStream()

        gzipStream.CopyTo(outStream)
        outFile = outStream.ToArray()

        Return outFile
    End Function

    ''' <summary>
    ''' Erstellt ein Byte-Array aus einem übergebenen FileStream
    ''' </summary>
    ''' <param name="ioFileStream">FileStream, der konvertiert werden soll</param>
    ''' <returns>Konvertiertes Byte-Array</returns>
    ''' <remarks></remarks>
    Public Shared Function FileStreamToByte(ioFileStream As IO.FileStream) As Byte()
        Dim tmpReturn() As Byte = Nothing
        ' An empty stream gives a zero-length array. The stream is read from its start.
        Dim rawData(CInt(ioFileStream.Length) - 1) As Byte
        ioFileStream.Position = 0
        ioFileStream.Read(rawData, 0, CInt(ioFileStream.Length))
        tmpReturn = rawData
        Return tmpReturn
    End Function

    ''' <summary>
    ''' Erstellt ein Byte-Array aus einem übergebenen MemoryStream
    ''' </summary>
    ''' <param name="ioMemoryStream">MemoryStream, der konvertiert werden soll</param>
    ''' <returns>Konvertiertes Byte-Array</returns>
    ''' <remarks></remarks>
    Public Shared Function MemoryStreamToByte(ioMemoryStream As IO.MemoryStream) As Byte()
        Dim tmpReturn() As Byte = Nothing
        ' A MemoryStream that was just written to stands at its end. Without rewinding to 0 first,
        ' Read copies nothing and the array stays all zeros.
        Dim rawData(CInt(ioMemoryStream.Length) - 1) As Byte
        ioMemoryStream.Position = 0
        ioMemoryStream.Read(rawData, 0, CInt(ioMemoryStream.Length))
        tmpReturn = rawData
        Return tmpReturn
    End Function


    ''' <summary>
    ''' Ermittelt anhand der ersten 4 Byte den Datei-Type aus dem übergebenen
    ''' Byte-Array
    ''' </summary>
    ''' <param name="bytes">Byte-Array, dessen Datei-Type ermittelt werden soll</param>
    ''' <returns>Datei-Type als kurz Wert (Definition => Enums.DocTyp)</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDocTypeFromByte(bytes As Byte()) As Definitions.Enums.DocTyp
        Dim bmp = System.Text.Encoding.ASCII.GetBytes("BM")
        Dim gif = System.Text.Encoding.ASCII.GetBytes("GIF")
        Dim png As Byte() = {&H89, &H50, &H4E, &H47}
        ' "II*" is little-endian TIFF and "MM*" is big-endian TIFF.
        Dim tifII As Byte() = {&H49, &H49, &H2A}
        Dim tifMM As Byte() = {&H4D, &H4D, &H2A}
        ' Only JPEGs with an APP0 or APP1 marker after FF D8 are recognised; other JPEG variants
        ' fall through to -1.
        Dim jpgApp0 As Byte() = {&HFF, &HD8, &HFF, &HE0}
        Dim jpgApp1 As Byte() = {&HFF, &HD8, &HFF, &HE1}

        ' Take returns fewer bytes for short input, and SequenceEqual is then False, so arrays
        ' shorter than a signature never match. Null input throws, because this method has no
        ' Catch.
        If png.SequenceEqual(bytes.Take(png.Length)) Then
            Return DocTyp.PNG
        ElseIf jpgApp0.SequenceEqual(bytes.Take(jpgApp0.Length)) Then
            Return DocTyp.JPG
        ElseIf jpgApp1.SequenceEqual(bytes.Take(jpgApp1.Length)) Then
            Return DocTyp.JPG
        ElseIf gif.SequenceEqual(bytes.Take(gif.Length)) Then
            Return DocTyp.GIF
        ElseIf bmp.SequenceEqual(bytes.Take(bmp.Length)) Then
            Return DocTyp.BMP
        ElseIf tifII.SequenceEqual(bytes.Take(tifII.Length)) Then
            Return DocTyp.TIFF
        ElseIf tifMM.SequenceEqual(bytes.Take(tifMM.Length)) Then
            Return DocTyp.TIFF
        Else
            ' -1 means "not recognised". Callers must check for it before using the value as a
            ' DocTyp.
            Return CType(-1, DocTyp)
        End If
    End Function

End Class
End Namespace
