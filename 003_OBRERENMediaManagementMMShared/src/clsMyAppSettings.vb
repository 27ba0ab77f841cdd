Imports OBREREN.Global.ToolBox.FileSystem
Imports OBREREN.Global.ToolBox.Settings
Imports OBREREN

''' <summary>
''' Settings container for the property grid: Category, Description, DisplayName and
''' PasswordPropertyText decide how each value is shown there. CheckDBVersion fills in defaults step
''' by step for settings saved at an older version.
''' </summary>
Public Class clsMyAppSettings
    Inherits SettingsContainerBase
    Implements ISettingsContainer

#Region "Objekt Properties"

    Dim _vVersion As Version = New Version(0, 0, 0, 0)
    ''' <summary>
    ''' Must equal the version set by the last Case in CheckDBVersion. To raise it, add a Case for
    ''' the current value that moves on to the new one.
    ''' </summary>
    Const _vRequiredVersion As String = "1.9.0.2"

#Region "Connection Properties"

    Private _strSQLServer As String = ""
    Private _strSQLDatenbank As String = ""
    ''' <summary>
    ''' If this Dorveren server field is empty, GetSettingsBasedDorverenSQLConnection uses
    ''' _strSQLServer in its place. The Dorveren database field has no such fallback.
    ''' </summary>
    Private _strSQLServerDorveren As String = ""
    Private _strSQLDatenbankDorveren As String = ""
    Private _strSQLServerWebSync As String = ""
    Private _strSQLDatenbankWebSync As String = ""

    ''' <summary>
    ''' Together these two fields choose how the catalog connection logs in. A non-empty
    ''' _strSQLBenutzer makes it a SQL login with _strSQLPW. An empty one makes it SSPI, and the
    ''' password is then ignored.
    ''' </summary>
    Private _strSQLBenutzer As String = ""
    Private _strSQLPW As String = ""

    ''' <summary>
    ''' The Dorveren user and password follow the same rule, but only in
    ''' GetSettingsBasedDorverenSQLConnection, and only when no Dorveren override is set.
    ''' </summary>
    Private _strSQLBenutzerDorveren As String = ""
    Private _strSQLPWDorveren As String = ""

    Private _strSQLBenutzerWebSync As String = ""
    Private _strSQLPWWebSync As String = ""

    ''' <summary>
    ''' Only PasswordCE exposes this field. None of the connection builders in this class read it.
    ''' </summary>
    Private _strSQLCEPW As String = ""

    ''' <summary>
    ''' This is the catalog base folder. It is stored once and read twice: by CatalogFolder and by
    ''' the derived CatalogArchivFolder.
    ''' </summary>
    Private _strSQLKatalogBasisOrdner As String = ""

    ''' <summary>
    ''' Each export folder field is a plain path string. Nothing here checks that the folder exists
    ''' or creates it, unlike TMPFolder.
    ''' </summary>
    Private _strExportFolderCAD As String = ""
    Private _strExportFolder3D As String = ""
    Private _strExportFolder3DGraphics As String = ""
    Private _strExportFolderDimensions As String = ""

    Private _strModelNotification As String = ""
    Private _strDrivenToolNotification As String = ""
    Private _strStaticToolNotification As String = ""
    Private _strMailserver As String = ""
    Private _strEDVNotification As String = ""
    ''' <summary>
    ''' Only GetSettingsBasedCompassSQLConnection reads the Compass fields. There is no override for
    ''' that connection.
    ''' </summary>
    Private _strCompassSQLServer As String = ""
    Private _strCompassDB As String = ""
    Private _strCompassUser As String = ""
    Private _strCompassPW As String = ""

    Private _strHelpCADNotification As String = ""

    ''' <summary>
    ''' Both overrides start empty, so the catalog and Dorveren builders build their strings from
    ''' the fields until code sets an override through the write-only properties.
    ''' </summary>
    Private _strOverrideKatalogConnectionString As String = ""
    Private _strOverrideDORVERENConnectionString As String = ""


    ''' <summary>
    ''' ReadOnly with an initializer, so each instance gets its own SettingsSQL. The object can only
    ''' be replaced through its backing field, as CheckDBVersion does for the WebSync one.
    ''' </summary>
    <ComponentModel.Category("SQL Settings")>
    <ComponentModel.Description("SQL Settings für die ToolArena DB")>
    <ComponentModel.DisplayName("SQL Einstellungen MontageUndService")>
    Public ReadOnly Property SettingsSQLToolArenaMachineSpec As New OBREREN.Global.ToolBox.Settings.SettingsSQL

    <ComponentModel.Category("SQL Settings")>
    <ComponentModel.Description("SQL Settings für die WebServer DB")>
    <ComponentModel.DisplayName("SQL Einstellungen den WebSync der DB")>
    Public ReadOnly Property SettingsSQLServerWebSyncNew As New OBREREN.Global.ToolBox.Settings.SettingsSQL

    ''' <summary>
    ''' Hidden from the property grid and write-only, so it can be set from code but never read
    ''' back. Only GetSettingsBasedKatalogSQLConnection uses it.
    ''' </summary>
    <ComponentModel.Browsable(False)>
    Public WriteOnly Property OverrideKatalogConnectionString As String
        Set(value As String)
            ' The value is stored as given, with no trimming or check. Setting "" or Nothing later
            ' turns the override off again, because the builder tests it with <> "".
            _strOverrideKatalogConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden and write-only like the catalog override. Only GetSettingsBasedDorverenSQLConnection
    ''' uses it.
    ''' </summary>
    <ComponentModel.Browsable(False)>
    Public WriteOnly Property OverrideDORVERENConnectionString As String
        Set(value As String)
            ' The same rule applies here: any non-empty value replaces the whole Dorveren
            ' connection string, including the server fallback.
            _strOverrideDORVERENConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' The four Compass properties are the only public way to change the values that
    ''' GetSettingsBasedCompassSQLConnection joins into its string.
    ''' </summary>
    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("Compass SQL Server Instanz")>
    Public Property CompassServer As String
        Get
            Return _strCompassSQLServer
        End Get
        Set(value As String)
            _strCompassSQLServer = value
        End Set
    End Property

    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("Compass Datenbank")>
    Public Property CompassDB As String
        Get
            Return _strCompassDB
        End Get
        Set(value As String)
            _strCompassDB = value
        End Set
    End Property

    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("Compass User")>
    Public Property CompassUser As String
        Get
            Return _strCompassUser
        End Get
        Set(value As String)
            _strCompassUser = value
        End Set
    End Property

    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("Compass Password")>
    Public Property CompassPassword As String
        Get
            Return _strCompassPW
        End Get
        Set(value As String)
            _strCompassPW = value
        End Set
    End Property

    ''' <summary>
    ''' This main server is used in two places: by the catalog connection, and as the Dorveren
    ''' server whenever ServerDorveren is empty.
    ''' </summary>
    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("SQL Server Instanz")>
    Public Property Server As String
        Get
            Return _strSQLServer
        End Get
        Set(value As String)
            _strSQLServer = value
        End Set
    End Property

    ''' <summary>
    ''' The value is placed after "Initial Catalog =" in the catalog connection string. An empty
    ''' name leaves that key with no value.
    ''' </summary>
    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("Datenbank Name")>
    Public Property Database As String
        Get
            Return _strSQLDatenbank
        End Get
        Set(value As String)
            _strSQLDatenbank = value
        End Set
    End Property

    ''' <summary>
    ''' Leaving this empty does not break the Dorveren connection. The builder then uses Server
    ''' instead. For example, "" here and "S" in Server give "Data Source =S".
    ''' </summary>
    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("SQL Server Instanz Dorveren")>
    Public Property ServerDorveren As String
        Get
            Return _strSQLServerDorveren
        End Get
        Set(value As String)
            _strSQLServerDorveren = value
        End Set
    End Property

    ''' <summary>
    ''' An empty value gives "Initial Catalog =" with nothing after it in the Dorveren string. No
    ''' other field is used in its place.
    ''' </summary>
    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("Datenbank Name Dorveren")>
    Public Property DatabaseDorveren As String
        Get
            Return _strSQLDatenbankDorveren
        End Get
        Set(value As String)
            _strSQLDatenbankDorveren = value
        End Set
    End Property

    ''' <summary>
    ''' The WebSync database and server properties feed GetSettingsBasedWebSyncSQLConnection only.
    ''' The separate SettingsSQLServerWebSyncNew object does not read them.
    ''' </summary>
    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("Datenbank Name Websynchronisation")>
    Public Property DatabaseWebSync As String
        Get
            Return _strSQLDatenbankWebSync
        End Get
        Set(value As String)
            _strSQLDatenbankWebSync = value
        End Set
    End Property

    <ComponentModel.Category("Connection")>
    <ComponentModel.Description("SQL Server Instanz WebSync")>
    Public Property ServerWebSync As String
        Get
            Return _strSQLServerWebSync
        End Get
        Set(value As String)
            _strSQLServerWebSync = value
        End Set
    End Property

    ''' <summary>
    ''' Setting any user name switches the catalog connection from SSPI to a SQL login. Clearing it
    ''' switches it back and makes Password irrelevant.
    ''' </summary>
    <ComponentModel.Category("Security")>
    <ComponentModel.Description("SQL Benutzername")>
    Public Property User As String
        Get
            Return _strSQLBenutzer
        End Get
        Set(value As String)
            _strSQLBenutzer = value
        End Set
    End Property

    ''' <summary>
    ''' PasswordPropertyText(True) only masks the value in the property grid. The getter still
    ''' returns the plain string, and the catalog builder writes it into the connection string as it
    ''' is.
    ''' </summary>
    <ComponentModel.Category("Security")>
    <ComponentModel.Description("SQL Passwort")>
    <ComponentModel.PasswordPropertyText(True)>
    Public Property Password As String
        Get
            Return _strSQLPW
        End Get
        Set(value As String)
            _strSQLPW = value
        End Set
    End Property

    ''' <summary>
    ''' Like User, but for the Dorveren connection. A non-empty value there makes PasswordDorveren
    ''' part of the string.
    ''' </summary>
    <ComponentModel.Category("Security")>
    <ComponentModel.Description("SQL Benutzername Dorveren")>
    Public Property UserDorveren As String
        Get
            Return _strSQLBenutzerDorveren
        End Get
        Set(value As String)
            _strSQLBenutzerDorveren = value
        End Set
    End Property

    <ComponentModel.Category("Security")>
    <ComponentModel.Description("SQL Passwort Dorveren")>
    <ComponentModel.PasswordPropertyText(True)>
    Public Property PasswordDorveren As String
        Get
            Return _strSQLPWDorveren
        End Get
        Set(value As String)
            _strSQLPWDorveren = value
        End Set
    End Property

    ''' <summary>
    ''' Like User, but for the WebSync connection string.
    ''' </summary>
    <ComponentModel.Category("Security")>
    <ComponentModel.Description("SQL Benutzername WebSync")>
    Public Property UserWebSync As String
        Get
            Return _strSQLBenutzerWebSync
        End Get
        Set(value As String)
            _strSQLBenutzerWebSync = value
        End Set
    End Property

    <ComponentModel.Category("Security")>
    <ComponentModel.Description("SQL Passwort WebSync")>
    <ComponentModel.PasswordPropertyText(True)>
    Public Property PasswordWebSync As String
        Get
            Return _strSQLPWWebSync
        End Get
        Set(value As String)
            _strSQLPWWebSync = value
        End Set
    End Property

    ''' <summary>
    ''' The grid masks it like the other SQL passwords. Nothing in this class reads it apart from
    ''' this property.
    ''' </summary>
    <ComponentModel.Category("Security")>
    <ComponentModel.Description("SQL CE Passwort")>
    <ComponentModel.PasswordPropertyText(True)>
    Public Property PasswordCE As String
        Get
            Return _strSQLCEPW
        End Get
        Set(value As String)
            _strSQLCEPW = value
        End Set
    End Property

#End Region

#Region "Folder Properties"

    ''' <summary>
    ''' Changing this also moves CatalogArchivFolder, because that property is derived from the same
    ''' field on every read.
    ''' </summary>
    <ComponentModel.Category("Filesystem")>
    <ComponentModel.Description("Katalog Basis Ordner")>
    Public Property CatalogFolder As String
        Get
            Return _strSQLKatalogBasisOrdner
        End Get
        Set(value As String)
            _strSQLKatalogBasisOrdner = value
        End Set
    End Property

    <ComponentModel.Category("Filesystem")>
    <ComponentModel.Description("Katalog Archiv Basis Ordner")>
    Public ReadOnly Property CatalogArchivFolder As String
        Get
            ' Derived, not stored: base "X:\katalog" gives "X:\katalog\Archiv". An empty base
            ' gives "\Archiv", and a base ending in "\" gives a doubled separator.
            Return _strSQLKatalogBasisOrdner & "\Archiv"
        End Get
    End Property

    <ComponentModel.Category("Filesystem")>
    <ComponentModel.Description("CAD-Export Basis Ordner")>
    Public Property ExportFolder As String
        Get
            Return _strExportFolderCAD
        End Get
        Set(value As String)
            _strExportFolderCAD = value
        End Set
    End Property

    <ComponentModel.Category("Filesystem")>
    <ComponentModel.Description("3D-Export Ordner Grafiken")>
    Public Property ExportFolder3DGraphics As String
        Get
            Return _strExportFolder3DGraphics
        End Get
        Set(value As String)
            _strExportFolder3DGraphics = value
        End Set
    End Property

#End Region

#Region "Notification Properties"

    ''' <summary>
    ''' Several notification properties below reuse the Description "Model" and have no DisplayName.
    ''' The grid therefore shows them under their property names, all with the same help text.
    ''' </summary>
    <ComponentModel.Category("Notification and Workflow")>
    <ComponentModel.Description("Model")>
    Public Property ModelNotification As String
        Get
            Return _strModelNotification
        End Get
        Set(value As String)
            _strModelNotification = value
        End Set
    End Property

    <ComponentModel.Category("Notification and Workflow")>
    <ComponentModel.Description("Mailserver")>
    Public Property Mailserver As String
        Get
            Return _strMailserver
        End Get
        Set(value As String)
            _strMailserver = value
        End Set
    End Property

    <ComponentModel.Category("Notification and Workflow")>
    <ComponentModel.Description("Help CAD")>
    Public Property HelpCAD As String
        Get
            Return _strHelpCADNotification
        End Get
        Set(value As String)
            _strHelpCADNotification = value
        End Set
    End Property

    <ComponentModel.Category("Notification and Workflow")>
    <ComponentModel.Description("Model")>
    Public Property StaticToolNotification As String
        Get
            Return _strStaticToolNotification
        End Get
        Set(value As String)
            _strStaticToolNotification = value
        End Set
    End Property

    <ComponentModel.Category("Notification and Workflow")>
    <ComponentModel.Description("Model")>
    Public Property EDVNotification As String
        Get
            Return _strEDVNotification
        End Get
        Set(value As String)
            _strEDVNotification = value
        End Set
    End Property

    <ComponentModel.Category("Notification and Workflow")>
    <ComponentModel.Description("Model")>
    Public Property DrivenToolNotification As String
        Get
            Return _strDrivenToolNotification
        End Get
        Set(value As String)
            _strDrivenToolNotification = value
        End Set
    End Property

#End Region

#Region "Export Folder Properties"

    <ComponentModel.Category("Filesystem")>
    <ComponentModel.Description("Export Ordner Hüllenmodell")>
    Public Property ExportFolder3D As String
        Get
            Return _strExportFolder3D
        End Get
        Set(value As String)
            _strExportFolder3D = value
        End Set
    End Property

    <ComponentModel.Category("Filesystem")>
    <ComponentModel.Description("Export Params Ordner")>
    Public Property CADDimensionFolder As String
        Get
            Return _strExportFolderDimensions
        End Get
        Set(value As String)
            _strExportFolderDimensions = value
        End Set
    End Property

    <ComponentModel.Category("Filesystem")>
    <ComponentModel.Description("Temporärer Ordner")>
    Public ReadOnly Property TMPFolder As String
        Get
            ' Every read creates the tmp folder below the application folder if it is missing, so
            ' even showing the property in a grid has that side effect. Create on an existing
            ' folder does nothing.
            Dim _dirInfoTemp As New IO.DirectoryInfo(My.Application.Info.DirectoryPath & "\tmp")
            ' Exists reflects the state when the DirectoryInfo was created just above, so this
            ' check and the Create call run on every read.
            If _dirInfoTemp.Exists = False Then
                _dirInfoTemp.Create()
            End If
            ' If Create fails, it throws before this line. Reaching the return means the folder
            ' was found or made. FullName gives the absolute path.
            Return _dirInfoTemp.FullName
        End Get
    End Property
#End Region

#Region "E-Mail Settings"

    <ComponentModel.Category("EMail")>
    <ComponentModel.Description("Pfad der aktuellen E-Mail Signatur")>
    Public Property SignaturePath As String

    Public Property NotifyTimer As Integer

#End Region

    Public Property DorverenMailChecker As Integer

    Public Property ProjectFile As IO.FileInfo

    ''' <summary>
    ''' The initializer creates one SettingsODBC per instance. CheckDBVersion later replaces it
    ''' through _ODBCSettings in two steps.
    ''' </summary>
    <ComponentModel.Category("ODBC Settings")>
    <ComponentModel.Description("ODBC Settings")>
    <ComponentModel.DisplayName("ODBC Settings")>
    Public Property ODBCSettings As New SettingsODBC

    Private _bDownloadAllPDFs As Boolean = False
    Private _bDynamicSignatures As Boolean = False

#Region "Programmparameter und PROFILE WebService"

    <ComponentModel.Category("Programmparameter")>
    <ComponentModel.Description("Legt fest ob immer alle PDFs eines Auftrags oder Angebots in die E-Mail eingefügt werden. Bei False wird ggf. nur der Katalog Hyperlink eingefügt.")>
    <ComponentModel.DisplayName("Download PDFs")>
    Public Property DownloadAllPDFs As Boolean
        Get
            Return _bDownloadAllPDFs
        End Get
        Set(value As Boolean)
            _bDownloadAllPDFs = value
        End Set
    End Property

    <ComponentModel.Category("Programmparameter")>
    <ComponentModel.Description("Legt fest, ob die Signaturen automatisch eingefügt werden.")>
    <ComponentModel.DisplayName("Dynamische Signatur")>
    Public Property DynamicSignatures As Boolean
        Get
            Return _bDynamicSignatures
        End Get
        Set(value As Boolean)
            _bDynamicSignatures = value
        End Set
    End Property

    <ComponentModel.Category("Programmparameter")>
    <ComponentModel.Description("Legt fest, ab welcher Anzahl von Positionen bei Angeboten eine Übersicht Excel Datei eingefügt wird.")>
    <ComponentModel.DisplayName("Minimale Anzahl von Positionen für Excel Übersicht")>
    Public Property MinimumNumberOfPositions As Integer

    Private _strPROFILELanguageCode As String = "", _strPROFILEHostname As String = "", _strPROFILEWebsite As String = "", _strPROFILEUsername As String = "", _strPROFILEPassword As String = ""

    <ComponentModel.Category("PROFILE WebService")>
    <ComponentModel.Description("Die Einstellungen der WebService Schnittstelle PROFILE")>
    <ComponentModel.DisplayName("LanguageCode")>
    Public Property ProfileLanguageCode As String
        Get
            Return _strPROFILELanguageCode
        End Get
        Set(value As String)
            _strPROFILELanguageCode = value
        End Set
    End Property

    <ComponentModel.Category("PROFILE WebService")>
    <ComponentModel.Description("Die Einstellungen der WebService Schnittstelle PROFILE")>
    <ComponentModel.DisplayName("Hostname")>
    Public Property ProfileHostname As String
        Get
            Return _strPROFILEHostname
        End Get
        Set(value As String)
            _strPROFILEHostname = value
        End Set
    End Property

    <ComponentModel.Category("PROFILE WebService")>
    <ComponentModel.Description("Die Einstellungen der WebService Schnittstelle PROFILE")>
    <ComponentModel.DisplayName("Website")>
    Public Property ProfileWebsite As String
        Get
            Return _strPROFILEWebsite
        End Get
        Set(value As String)
            _strPROFILEWebsite = value
        End Set
    End Property

    <ComponentModel.Category("PROFILE WebService")>
    <ComponentModel.Description("Die Einstellungen der WebService Schnittstelle PROFILE")>
    <ComponentModel.DisplayName("Username")>
    Public Property ProfileUsername As String
        Get
            Return _strPROFILEUsername
        End Get
        Set(value As String)
            _strPROFILEUsername = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other password properties, PasswordPropertyText(False) leaves this value readable
    ''' in the property grid.
    ''' </summary>
    <ComponentModel.Category("PROFILE WebService")>
    <ComponentModel.Description("Die Einstellungen der WebService Schnittstelle PROFILE")>
    <ComponentModel.DisplayName("Password")>
    <ComponentModel.PasswordPropertyText(False)>
    Public Property ProfilePassword As String
        Get
            Return _strPROFILEPassword
        End Get
        Set(value As String)
            _strPROFILEPassword = value
        End Set
    End Property

#End Region

#Region "Azure Cloud Settings"

#Region "BLOB Storage"

    Private _AzureCloudBlobStorageURI As String = ""

    <ComponentModel.Category("Azure Settings")>
    <ComponentModel.Description("Azure Settings für den BLOB Storage in der OBREREN Azure Cloud")>
    <ComponentModel.DisplayName("SAS URI für Zugriff")>
    <ComponentModel.PasswordPropertyText(True)>
    Public Property AzureCloudBlobStorageURI As String
        Get
            Return _AzureCloudBlobStorageURI
        End Get
        Set(value As String)
            _AzureCloudBlobStorageURI = value
        End Set
    End Property

#End Region

#End Region

#End Region

#Region "weiterleitung der OBREREN Katalog Seite"

    Private _strWebInterfaceKatalog As String = ""

    <ComponentModel.Category("OBREREN Katalog")>
    <ComponentModel.Description("Die Einstellungen der Katalog Schnittstelle")>
    <ComponentModel.DisplayName("Adresse")>
    Public Property WebInterfaceKatalog As String
        Get
            Return _strWebInterfaceKatalog
        End Get
        Set(value As String)
            _strWebInterfaceKatalog = value
        End Set
    End Property

#End Region

#Region "Function"

    ''' <summary>
    ''' Builds the connection string for the main catalog database, either from the override or from
    ''' Server, Database, User and Password.
    ''' </summary>
    Function GetSettingsBasedKatalogSQLConnection() As String

        ' An override set through OverrideKatalogConnectionString wins over all fields. VB treats
        ' Nothing as equal to "", so an override of Nothing or "" falls back to building from the
        ' fields.
        If _strOverrideKatalogConnectionString <> "" Then
            Return _strOverrideKatalogConnectionString
        Else
            Dim _Settings As My.MySettings = My.MySettings.Default

            ' A non-empty user name selects SQL login with the stored password, even an empty one.
            ' An empty user name selects Windows authentication and ignores the password. Example:
            ' server "S", database "D" and no user give "Data Source =S;Integrated Security =
            ' SSPI;Initial Catalog =D;Pooling=True".
            If _strSQLBenutzer <> "" Then
                ' Example: server "S", database "D", user "u", password "p" gives "Data Source
                ' =S;Integrated Security = false;UId=u;Pwd=p;Initial Catalog =D;Pooling=True". The
                ' values are joined exactly as stored.
                Return "Data Source =" & _strSQLServer & ";Integrated Security = false;UId=" & _strSQLBenutzer & ";Pwd=" & _strSQLPW & ";Initial Catalog =" & _strSQLDatenbank & ";Pooling=True"
            Else
                Return "Data Source =" & _strSQLServer & ";Integrated Security = SSPI;Initial Catalog =" & _strSQLDatenbank & ";Pooling=True"
            End If

        End If

    End Function

    ''' <summary>
    ''' Same user/SSPI rule as the catalog connection, but with no override. It is built only from
    ''' the WebSync fields, not from SettingsSQLServerWebSyncNew.
    ''' </summary>
    Function GetSettingsBasedWebSyncSQLConnection() As String

        Dim _Settings As My.MySettings = My.MySettings.Default

        ' With an empty WebSync user, the string uses SSPI. With server "W" and database "B", it
        ' reads "Data Source =W;Integrated Security = SSPI;Initial Catalog =B;Pooling=True".
        If _strSQLBenutzerWebSync <> "" Then
            Return "Data Source =" & _strSQLServerWebSync & ";Integrated Security = false;UId=" & _strSQLBenutzerWebSync & ";Pwd=" & _strSQLPWWebSync & ";Initial Catalog =" & _strSQLDatenbankWebSync & ";Pooling=True"
        Else
            Return "Data Source =" & _strSQLServerWebSync & ";Integrated Security = SSPI;Initial Catalog =" & _strSQLDatenbankWebSync & ";Pooling=True"
        End If

    End Function

    ''' <summary>
    ''' Builds the Dorveren connection string. An override wins outright. Otherwise the server falls
    ''' back to Server, and the login is chosen from the Dorveren user.
    ''' </summary>
    Function GetSettingsBasedDorverenSQLConnection() As String

        ' Same override rule as the catalog connection.
        If _strOverrideDORVERENConnectionString <> "" Then
            Return _strOverrideDORVERENConnectionString
        Else
            Dim _Settings As My.MySettings = My.MySettings.Default

            ' Only the server falls back to the main SQL server when empty; the Dorveren database
            ' name has no fallback.
            Dim _strServerDorveren As String = If(_strSQLServerDorveren <> "", _strSQLServerDorveren, _strSQLServer)

            ' Example: ServerDorveren "", Server "S", user "u", password "p", database "DV" gives
            ' "Data Source =S;Integrated Security = false;UId=u;Pwd=p;Initial Catalog
            ' =DV;Pooling=True".
            If _strSQLBenutzerDorveren <> "" Then
                Return "Data Source =" & _strServerDorveren & ";Integrated Security = false;UId=" & _strSQLBenutzerDorveren & ";Pwd=" & _strSQLPWDorveren & ";Initial Catalog =" & _strSQLDatenbankDorveren & ";Pooling=True"
            Else
                Return "Data Source =" & _strServerDorveren & ";Integrated Security = SSPI;Initial Catalog =" & _strSQLDatenbankDorveren & ";Pooling=True"
            End If

        End If

    End Function

    ''' <summary>
    ''' No override here; follows the same user/SSPI rule as the other connections.
    ''' </summary>
    Function GetSettingsBasedCompassSQLConnection() As String

        Dim _Settings As My.MySettings = My.MySettings.Default

        ' Example: an empty Compass user with server "C" and database "P" gives "Data Source
        ' =C;Integrated Security = SSPI;Initial Catalog =P;Pooling=True".
        If _strCompassUser <> "" Then
            Return "Data Source =" & _strCompassSQLServer & ";Integrated Security = false;UId=" & _strCompassUser & ";Pwd=" & _strCompassPW & ";Initial Catalog =" & _strCompassDB & ";Pooling=True"
        Else
            Return "Data Source =" & _strCompassSQLServer & ";Integrated Security = SSPI;Initial Catalog =" & _strCompassDB & ";Pooling=True"
        End If

    End Function

    Public Function CheckDBVersion() As Boolean Implements ISettingsContainer.CheckDBVersion

        Dim _bNeedsUpdate As Boolean = False

        ' Each pass runs exactly one step and moves _vVersion on to the next Case label, so
        ' settings saved at any listed version go through every later step in order. A step must
        ' set _vVersion to another label or to the required version; a version with no matching
        ' Case is never advanced and the loop does not end.
        While _vVersion < New Version(_vRequiredVersion)

            Select Case _vVersion.ToString

                ' Starting point for settings with no version. It fills every connection, folder
                ' and notification field; later steps only touch the members they name.
                Case "0.0.0.0"

                    ' The Dorveren server gets the same value as the main server. The Dorveren
                    ' connection would use the main server anyway if this field were empty.
                    _strSQLServer = "sql01.example\PROD"
                    _strSQLDatenbank = "MMKatalog"
                    _strSQLServerWebSync = "websync-db.example"
                    _strSQLDatenbankWebSync = "db185852"
                    _strSQLServerDorveren = "sql01.example\PROD"
                    _strSQLDatenbankDorveren = "DORVEREN"
                    ' Both main and Dorveren user names start empty, so those two connections
                    ' begin with SSPI. WebSync gets a user name below and therefore starts with a
                    ' SQL login.
                    _strSQLPW = ""
                    _strSQLBenutzerDorveren = ""
                    _strSQLBenutzer = ""
                    _strSQLPWDorveren = ""
                    _strSQLCEPW = "<SQLCE_PASSWORD>"
                    _strSQLKatalogBasisOrdner = "\\sql01.example\katalog"
                    _strExportFolderCAD = "\\sql01.example\katalog\CAD-Export"
                    _strExportFolder3D = "\\sql01.example\katalog\3D"
                    _strExportFolderDimensions = "\\sql01.example\katalog\CAD-Export\DIMENSIONS"
                    _strSQLBenutzerWebSync = "KatalogWebSync"
                    _strSQLPWWebSync = "<WEBSYNC_SQL_PASSWORD>"

                    _strExportFolder3DGraphics = "\\sql01.example\katalog\3D_Graphics"
                    _strModelNotification = "model.team@company.example"
                    _strDrivenToolNotification = "tools.driven@company.example"
                    _strStaticToolNotification = "tools.static@company.example"
                    _strMailserver = "mail.example"
                    _strEDVNotification = "it.support@company.example"
                    _strCompassSQLServer = "cad01.example"
                    _strCompassDB = "OBREREN_PSP2011"
                    _strCompassUser = "readonly"
                    _strCompassPW = "<COMPASS_SQL_PASSWORD>"
                    _strHelpCADNotification = "tools.driven@company.example"

                    _vVersion = New Version(1, 7, 1, 12)

                Case "1.7.1.12"

                    ' Built from the roaming application data folder of the user who runs the
                    ' upgrade, so the stored path belongs to that user.
                    SignaturePath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\obreren-allgemein.htm"

                    _vVersion = New Version(1, 7, 1, 13)

                Case "1.7.1.13"

                    DorverenMailChecker = 250
                    NotifyTimer = 4500
                    _vVersion = New Version(1, 7, 1, 14)

                Case "1.7.1.14"

                    ' FileInfo does not check that the file exists; the path is only stored.
                    ProjectFile = New IO.FileInfo("\\cad01.example\cad\CAD\PSP_DATEN\cmpinv2016.ipj")
                    _vVersion = New Version(1, 7, 1, 15)

                Case "1.7.1.15"

                    ClearTemp = True
                    _vVersion = New Version(1, 7, 1, 16)

                Case "1.7.1.16"

                    ' Replaces the ODBC object made by the property initializer, so none of its
                    ' earlier values are kept.
                    _ODBCSettings = New SettingsODBC

                    ' ODBCSettings now returns the object just stored in _ODBCSettings, so these
                    ' values go onto the new instance.
                    With ODBCSettings
                        .DSN = "PEWS"
                        .User = "read"
                        .Password = "<ODBC_PASSWORD>"
                    End With

                    _vVersion = New Version(1, 7, 1, 17)

                Case "1.7.1.17"

                    _bDownloadAllPDFs = True
                    _vVersion = New Version(1, 7, 1, 18)

                Case "1.7.1.18"

                    _bDynamicSignatures = True
                    _vVersion = New Version(1, 7, 1, 19)

                Case "1.7.1.19" 'Testserver config

                    _ODBCSettings = New SettingsODBC

                    With ODBCSettings
                        .DSN = "DEVELOPMENT_PEWS"
                        .User = "read"
                        .Password = "<ODBC_PASSWORD>"
                    End With

                    _vVersion = New Version(1, 7, 1, 20)

                Case "1.7.1.20" 'PROFILE WebService Schnittstelle

                    _strPROFILELanguageCode = "de"
                    _strPROFILEHostname = "profileserviceapi"
                    _strPROFILEWebsite = "ProfileServiceAPI"
                    _strPROFILEUsername = "procad"
                    _strPROFILEPassword = "<PROFILE_PASSWORD>"

                    _vVersion = New Version(1, 7, 1, 21)

                Case "1.7.1.21" 'Azure MachineSpec

                    ' Unlike the WebSync step, no new instance is made here. Members of the object
                    ' that are not assigned below keep whatever they held.
                    With SettingsSQLToolArenaMachineSpec
                        .AuthTyp = SettingsDefinition.SqlAuthType.AzureSQL
                        .Server = "machinespec-db.example"
                        .User = "machinespecuser"
                        .Password = "<MACHINESPEC_SQL_PASSWORD>"
                        .Database = "ToolArenaMachineConfigurator"
                    End With

                    _vVersion = New Version(1, 7, 1, 22)

                Case "1.7.1.22" 'AzureCloudBlobStorage

                    _AzureCloudBlobStorageURI = "<AZURE_BLOB_SAS_URI>"
                    _vVersion = New Version(1, 7, 1, 23)

                Case "1.7.1.23" 'MinimalNumberOfPosition

                    ' Backing field of the auto-implemented MinimumNumberOfPositions.
                    _MinimumNumberOfPositions = 5
                    _vVersion = New Version(1, 7, 1, 24)

                Case "1.7.1.24" 'SqlSettingsWebSync

                    ' SettingsSQLServerWebSyncNew is ReadOnly, so a fresh instance can only be put
                    ' in place through its backing field. Anything the old instance held is
                    ' dropped.
                    _SettingsSQLServerWebSyncNew = New SettingsSQL

                    ' This With block works on the instance just put in place through the backing
                    ' field.
                    With SettingsSQLServerWebSyncNew
                        .AuthTyp = SettingsDefinition.SqlAuthType.SQL
                        .Server = "websync-sql.example"
                        .Database = "MMkatalog"
                        .User = "KatalogSync"
                        .Password = "<WEBSYNC_SQL_PASSWORD_NEW>"
                    End With

                    _vVersion = New Version(1, 8, 6, 1)

                Case "1.8.6.1"

                    _strWebInterfaceKatalog = "http://www.company.example/"
                    _vVersion = New Version(1, 9, 0, 1)

                Case "1.9.0.1"

                    With _SettingsSQLToolArenaMachineSpec

                        .AuthTyp = SettingsDefinition.SqlAuthType.AzureSQL
                        .Server = "machinespec-db.example"
                        .User = "machinespecadmin"
                        .Password = "<MACHINESPEC_ADMIN_PASSWORD>"
                        .Database = "ToolArenaMachineConfigurator"

                    End With

                    _vVersion = New Version(1, 9, 0, 2)

            End Select

        End While

        ' This is reached after the loop whether any step ran or not, so the function returns True
        ' in both cases.
        _bNeedsUpdate = True

        Return _bNeedsUpdate

    End Function

    ''' <summary>
    ''' Called through ISettingsContainer. It initializes the MachineSpec connection string from
    ''' that object's current values and does not check any other setting.
    ''' </summary>
    Function ValidateSettings() As Boolean Implements ISettingsContainer.ValidateSettings

        ' Only the MachineSpec settings are initialized here. The result is True unless that call
        ' throws.
        _SettingsSQLToolArenaMachineSpec.InitConnectionString()

        Return True

    End Function

#End Region

End Class
