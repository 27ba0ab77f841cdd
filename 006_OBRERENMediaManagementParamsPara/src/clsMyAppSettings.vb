Imports OBREREN.Global.ToolBox
Imports OBREREN.Global.ToolBox.Settings
Imports OBREREN.Global.ToolBox.Settings.SettingsDefinition
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.ComponentModel
''' <summary>
''' Settings container whose CheckDBVersion brings stored defaults up to the required version one
''' step at a time.
''' </summary>
Public Class clsMyAppSettings
    Inherits SettingsContainerBase
    Implements ISettingsContainer

    Private _strSkizze As String = ""
    Private _vVersion As New Version(0, 0, 0, 0)
    ''' <summary>
    ''' Target of the upgrade loop in CheckDBVersion. Raising it needs a Case that carries the
    ''' previous version forward to the new one.
    ''' </summary>
    Private Const _vRequiredVersion As String = "1.7.0.19"
    ''' <summary>
    ''' The upgrade steps change this SettingsSQL instance in place rather than assigning a new one.
    ''' </summary>
    Private _KatalogSQLSettings As New SettingsSQL

    <Category("Filesystem")>
    <Description("Pfad zu Prinzipskizzen")>
    Public Property Vorlagen() As String
        Get
            Return _strSkizze
        End Get
        Set(ByVal value As String)
            _strSkizze = value
        End Set
    End Property
    <Category("SQL Settings")>
    <Description("Settings Object for SQL Information")>
    Public Property KatalogSQLSettings() As SettingsSQL
        Get
            Return _KatalogSQLSettings
        End Get
        Set(ByVal value As SettingsSQL)
            _KatalogSQLSettings = value
        End Set
    End Property


    Public Function CheckDBVersion() As Boolean Implements ISettingsContainer.CheckDBVersion

        While _vVersion < New Version(_vRequiredVersion)
            ' Cases match the four-part string form of the version, so each new Case label needs
            ' all four components.
            Select Case _vVersion.ToString
                Case "0.0.0.0"
                    _KatalogSQLSettings.User = ""
                    _KatalogSQLSettings.Database = "MMKatalog"
                    _KatalogSQLSettings.Password = ""
                    _KatalogSQLSettings.Server = "dbserver.example\PROD"
                    _strSkizze = "\\dbserver.example\Katalog\VorlageCAD\Skizzen"
                    _vVersion = New Version(1, 7, 0, 18)
                Case "1.7.0.18"
                    _KatalogSQLSettings.AuthTyp = SqlAuthType.IntegratedSecurity
                    _vVersion = New Version(1, 7, 0, 19)
                Case Else
                    Continue While
            End Select
        End While
        ' Always True, whether or not defaults were applied.
        Return True
    End Function
    ''' <summary>
    ''' Returns True for any settings without checking them.
    ''' </summary>
    Public Function ValidateSettings() As Boolean Implements ISettingsContainer.ValidateSettings
        Return True
    End Function

End Class
