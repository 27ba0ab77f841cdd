' Defines the connection settings objects and how a property grid displays them. SettingsSQL and
' SettingsODBC hold server or DSN credentials and build a connection string lazily in their
' ConnectionString getters, caching it in a field marked NonPersistent so NDatabase does not store
' it and it is rebuilt after loading. The nested converters in SettingsDefinition supply the
' one-line summary shown for a collapsed settings object, and SqlAuthType selects which string
' format SettingsSQL produces. SettingsSQLDefinitions repeats a converter and a shorter enum as
' separate types.
Imports System.ComponentModel
Imports NDatabase.Api

Namespace Settings

Public Class SettingsDefinition

    ''' <summary>
    ''' Gives any SettingsContainerBase a fixed German summary text when shown as a string; every
    ''' other conversion goes to the expandable base converter.
    ''' </summary>
    Public Class SettingsContainerConverter
        Inherits ExpandableObjectConverter

        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As System.Type) As Object

            If destinationType Is GetType(String) AndAlso TypeOf value Is SettingsContainerBase Then
                Dim dd As SettingsContainerBase = CType(value, SettingsContainerBase)
                Return "Aufklappen für alle lokalen Einstellungen"
            Else
                Return MyBase.ConvertTo(context, culture, value, destinationType)
            End If

        End Function

    End Class

    Public Class SQLSettingsConverter
        Inherits ExpandableObjectConverter

        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As System.Type) As Object

            ' A SettingsSQL collapses to server and database, e.g. Server srv01 and Database Sales
            ' give Servername: srv01, Datenbank: Sales.
            If destinationType Is GetType(String) AndAlso TypeOf value Is SettingsSQL Then
                Dim dd As SettingsSQL = CType(value, SettingsSQL)
                Return "Servername: " & dd.Server & ", Datenbank: " & dd.Database
            Else
                Return MyBase.ConvertTo(context, culture, value, destinationType)
            End If

        End Function

    End Class

    Public Class ODBCSettingsConverter
        Inherits ExpandableObjectConverter

        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As System.Type) As Object

            ' An ODBC object collapses to its DSN, e.g. DSN Main gives DSN Name: Main.
            If destinationType Is GetType(String) AndAlso TypeOf value Is SettingsODBC Then
                Dim dd As SettingsODBC = CType(value, SettingsODBC)
                Return "DSN Name: " & dd.DSN
            Else
                Return MyBase.ConvertTo(context, culture, value, destinationType)
            End If

        End Function

    End Class



    ''' <summary>
    ''' Members count up from Standard = 1, so Trusted is 2 and IntegratedSecurity is 9; the value
    ''' 0, which a new SettingsSQL holds by default, has no member.
    ''' </summary>
    Public Enum SqlAuthType
        Standard = 1
        Trusted
        Standard_Pooling
        Trusted_Pooling
        SQL14_UserAuth
        SQL14_UserAuth_Pooling
        ''' <summary>
        ''' SQL Server login with user and password.
        ''' </summary>
        SQL
        ''' <summary>
        ''' Azure SQL Database: user and password, always encrypted.
        ''' </summary>
        AzureSQL
        ''' <summary>
        ''' Windows login of the current user.
        ''' </summary>
        IntegratedSecurity
    End Enum


End Class


''' <summary>
''' Server, database, credentials and AuthTyp feed InitConnectionString; an empty field is inserted
''' into the string as is.
''' </summary>
<TypeConverter(GetType(SettingsDefinition.SQLSettingsConverter))>
Public Class SettingsSQL

    Private _strName As String = ""
    Private _strLocalConString As String = ""
    Private _strServer As String = ""
    Private _strDB As String = ""
    Private _strUser As String = ""
    Private _strPW As String = ""

    ''' <summary>
    ''' Excluded from NDatabase storage, so a loaded SettingsSQL starts with an empty cache and
    ''' rebuilds it on first read.
    ''' </summary>
    <NonPersistent>
    Private _strServerConString As String = ""



    ''' <summary>
    ''' Defaults to 0, which matches no SqlAuthType member until AuthTyp is set.
    ''' </summary>
    Private _AuthType As SettingsDefinition.SqlAuthType

    <Category("SQL Settings")>
    <Description("Server name")>
    Public Property Server() As String
        Get
            Return _strServer
        End Get
        Set(ByVal value As String)
            _strServer = value
        End Set
    End Property

    <Category("SQL Settings")>
    <Description("Database name")>
    Public Property Database() As String
        Get
            Return _strDB
        End Get
        Set(ByVal value As String)
            _strDB = value
        End Set
    End Property

    <Category("SQL Settings")>
    <Description("User name")>
    Public Property User() As String
        Get
            Return _strUser
        End Get
        Set(ByVal value As String)
            _strUser = value
        End Set
    End Property

    <Category("SQL Settings")>
    <Description("Password")>
    <PasswordPropertyText(True)>
    Public Property Password() As String
        Get
            Return _strPW
        End Get
        Set(ByVal value As String)
            _strPW = value
        End Set
    End Property


    <Category("SQL Settings")>
    <Description("AuthTyp")>
    Public Property AuthTyp() As SettingsDefinition.SqlAuthType
        Get
            Return _AuthType
        End Get
        Set(ByVal value As SettingsDefinition.SqlAuthType)
            _AuthType = value
        End Set
    End Property

    ''' <summary>
    ''' Built on first read and cached; later changes to Server, Database, User, Password or AuthTyp
    ''' do not reach it until InitConnectionString runs again or the setter assigns an empty string.
    ''' A non-empty value set here overrides the built string.
    ''' </summary>
    <Category("SQL Settings")>
    <Description("ConnectionString")>
    <Browsable(False)>
    Public Property ConnectionString() As String
        Get
            If _strServerConString = "" Then
                Debug.Print("InitServerCon")
                InitConnectionString()
            End If
            Return _strServerConString
        End Get
        Set(ByVal value As String)
            Debug.Print("SetOverride")
            _strServerConString = value
        End Set
    End Property


    Sub New()

    End Sub

    <Obsolete>
    Sub New(LocalDBConString As String)
        _strLocalConString = LocalDBConString
    End Sub

    ''' <summary>
    ''' Rebuilds the cached string from the current fields; when AuthTyp matches no case, such as 0,
    ''' the previous value is kept.
    ''' </summary>
    Public Sub InitConnectionString()
        Debug.Print("InitConnectionString")
        Select Case _AuthType
            Case SettingsDefinition.SqlAuthType.Standard
                ' Example: Standard with server srv, database db, user u and password p gives
                ' Server=srv;Database=db;User=u;Password=p;Trusted_Connection=False;MultipleActiveResultSets=true;.
                _strServerConString = "Server=" & _strServer & ";Database=" & _strDB & ";User=" & _strUser & ";Password=" & _strPW & ";Trusted_Connection=False;MultipleActiveResultSets=true;"
            Case SettingsDefinition.SqlAuthType.Trusted
                ' Trusted variants leave out user and password and set Trusted_Connection=True;
                ' the pooling variants only add Pooling=True.
                _strServerConString = "Server=" & _strServer & ";Database=" & _strDB & ";Trusted_Connection=True;MultipleActiveResultSets=true;"
            Case SettingsDefinition.SqlAuthType.Standard_Pooling
                _strServerConString = "Server=" & _strServer & ";Database=" & _strDB & ";User=" & _strUser & ";Password=" & _strPW & ";Trusted_Connection=False;Pooling=True;MultipleActiveResultSets=true;"
            Case SettingsDefinition.SqlAuthType.Trusted_Pooling
                _strServerConString = "Server=" & _strServer & ";Database=" & _strDB & ";Trusted_Connection=True;Pooling=True;MultipleActiveResultSets=true;"
            Case SettingsDefinition.SqlAuthType.SQL14_UserAuth
                ' Yields the same string as IntegratedSecurity: Data Source and Initial Catalog
                ' keys with Integrated Security=True and no user or password.
                _strServerConString = "Data Source=" & _strServer & ";Initial Catalog=" & _strDB & ";Integrated Security=True;MultipleActiveResultSets=true;"
            Case SettingsDefinition.SqlAuthType.SQL14_UserAuth_Pooling
                _strServerConString = "Data Source=" & _strServer & ";Initial Catalog=" & _strDB & ";Integrated Security=True;MultipleActiveResultSets=true;Pooling=True;"
            Case SettingsDefinition.SqlAuthType.SQL
                ' SQL and AzureSQL differ only in Encrypt=True, which AzureSQL adds.
                _strServerConString = "Data Source=" & _strServer & ";Initial Catalog=" & _strDB & ";User ID=" & _strUser & ";Password=" & _strPW & ";MultipleActiveResultSets=true;"
            Case SettingsDefinition.SqlAuthType.AzureSQL
                _strServerConString = "Data Source=" & _strServer & ";Initial Catalog=" & _strDB & ";User ID=" & _strUser & ";Password=" & _strPW & ";Encrypt=True;MultipleActiveResultSets=true;"
            Case SettingsDefinition.SqlAuthType.IntegratedSecurity
                _strServerConString = "Data Source=" & _strServer & ";Initial Catalog=" & _strDB & ";Integrated Security=True;MultipleActiveResultSets=true;"
        End Select
    End Sub


    Public Function CreateEFConnectionString() As String

        Dim Result As String = ""

        InitConnectionString()

        Return Result

    End Function
End Class


<TypeConverter(GetType(SettingsDefinition.ODBCSettingsConverter))>
Public Class SettingsODBC

    Private _strDSN As String = ""
    Private _strUser As String = ""
    Private _strPassword As String = ""

    ''' <summary>
    ''' Not stored by NDatabase; rebuilt from DSN, user and password on first read after loading.
    ''' </summary>
    <NonPersistent>
    Private _strServerConString As String = ""

    <Category("ODBC Settings")>
    <Description("DSN name")>
    Public Property DSN() As String
        Get
            Return _strDSN
        End Get
        Set(ByVal value As String)
            _strDSN = value
        End Set
    End Property

    <Category("ODBC Settings")>
    <Description("Database name")>
    Public Property User() As String
        Get
            Return _strUser
        End Get
        Set(ByVal value As String)
            _strUser = value
        End Set
    End Property

    <Category("ODBC Settings")>
    <Description("User name")>
    Public Property Password() As String
        Get
            Return _strPassword
        End Get
        Set(ByVal value As String)
            _strPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Cached like the SQL variant: built once through GetConnectionString while empty, so DSN or
    ''' credential changes after the first read are not reflected unless the setter assigns an empty
    ''' string.
    ''' </summary>
    <Category("ODBC Settings")>
    <Description("ConnectionString")>
    <Browsable(False)>
    Public Property ConnectionString() As String
        Get
            If _strServerConString = "" Then
                Debug.Print("InitODBCCon")
                _strServerConString = GetConnectionString()
            End If
            Return _strServerConString
        End Get
        Set(ByVal value As String)
            Debug.Print("SetOverride")
            _strServerConString = value
        End Set
    End Property


    Sub New()

    End Sub

    Protected Function GetConnectionString() As String
        ' Example: DSN Main, user u and password p give Dsn=Main;uid=u;pwd=p;dba=R;. Being
        ' Protected, it is open to derived classes.
        Return "Dsn=" & _strDSN & ";uid=" & _strUser & ";pwd=" & _strPassword & ";dba=R;"
    End Function


End Class


''' <summary>
''' Its SqlAuthType is a different type from SettingsDefinition.SqlAuthType, so SettingsSQL.AuthTyp
''' does not take it without conversion, although members Standard through SQL14_UserAuth share the
''' values 1 to 5.
''' </summary>
Public NotInheritable Class SettingsSQLDefinitions

    Public Class SQLSettingsConverter
        Inherits ExpandableObjectConverter

        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As System.Type) As Object

            ' Produces the same summary as SettingsDefinition.SQLSettingsConverter, but the
            ' attribute on SettingsSQL names that other converter.
            If destinationType Is GetType(String) AndAlso TypeOf value Is SettingsSQL Then
                Dim dd As SettingsSQL = CType(value, SettingsSQL)
                Return "Servername: " & dd.Server & ", Datenbank: " & dd.Database
            Else
                Return MyBase.ConvertTo(context, culture, value, destinationType)
            End If

        End Function

    End Class

    Public Enum SqlAuthType
        Standard = 1
        Trusted
        Standard_Pooling
        Trusted_Pooling
        SQL14_UserAuth
    End Enum

End Class
End Namespace
