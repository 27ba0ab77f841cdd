Imports OBREREN.Global.ToolBox.ActiveDirectory

' ADUserBase.Load looks a user up on the domain controller dc01.corp.example, which /etc/hosts points at
' 127.0.0.1, where stubs/Ldap's slapd holds the user of its users.ldif.
Public Class ToolBoxActiveDirectoryTests

    <Fact>
    Public Sub UserIsLoadedByLogonNameAndByMailAddress()
        Dim user As New ADUserBase

        Assert.Equal(Definitions.LoadResult.Match, user.Load("mmustermann", Definitions.ADSearchType.LogonName))
        Assert.Equal("Mustermann, Max", user.Anzeigename)
        Assert.Equal("Max", user.Vorname)
        Assert.Equal("max.mustermann@corp.example", user.PrimäreMailadresse)
        Assert.Equal("+49 711 4711-12", user.Telefonnummer)
        Assert.Equal(513, user.PrimäreGruppe)
        Assert.True(user.EnabledUser)
        Assert.Equal(New Date(2024, 1, 15, 8, 30, 0), user.Created)
        ' Konstruktion is a group in two OUs; it keeps one key.
        Assert.Equal({"Konstruktion", "VPN-Benutzer"}, user.MemberOf.Keys)
        Assert.Equal(2, user.MailAdresseCollection.Count)

        Assert.Equal(Definitions.LoadResult.Match, user.Load("max.mustermann@corp.example", Definitions.ADSearchType.Mailadresse))
        Assert.Equal("mmustermann", user.LogonName)

        ' A wildcard in the value is matched literally, so it finds nothing, and the earlier values are cleared.
        Assert.Equal(Definitions.LoadResult.NoMatch, user.Load("mm*", Definitions.ADSearchType.LogonName))
        Assert.Equal("", user.Anzeigename)
    End Sub

End Class
