Imports Microsoft.Win32

''' <summary>
''' Checks three groups of modLocal behaviour: how names are cased, how proxy settings are read from
''' the current user's registry key, and how system ids and integrations are looked up in the
''' database. Through TesteNoBanco, each test runs inside a transaction that is rolled back
''' afterwards. The registry key is emptied and then restored by ChaveGuardada.
''' </summary>
Public Class ModLocalTeste
    Inherits TesteNoBanco

    <Fact>
    Public Sub AjustarStringDaFormaAosNomes()
        Assert.Equal("João da Silva", modLocal.AjustarString("JOÃO DA SILVA"))
        ' A lone letter followed by a period is capitalized even when given in lower case, while
        ' "da" in the line above stays lower case.
        Assert.Equal("Rua A. B", modLocal.AjustarString("RUA a. b"))
        Assert.Equal("Jose", modLocal.AjustarString("JOSE "))
        Assert.Equal("", modLocal.AjustarString(""))
    End Sub

    <Fact>
    Public Sub ProxyLidoDoRegistroComSenhaDecifrada()
        ' The key starts empty whatever the machine holds, and its earlier values come back when
        ' the Using ends.
        Using proxy As New ChaveGuardada(Registry.CurrentUser, "Software\New Service System\" & modLocal.nomeSistema & "\Proxy")
            proxy.Chave.SetValue("ProxyAtivo", "1")
            proxy.Chave.SetValue("ProxyHostname", "proxy.local")
            proxy.Chave.SetValue("ProxyPassword", classPrincipal.Crypt("s3nh@ Forte"))

            Assert.True(modLocal.GetProxyStatus())
            Assert.Equal("proxy.local", modLocal.GetProxyHost())
            ' The stored value is not the plain text, so the next assert shows that GetProxyPass
            ' decrypts.
            Assert.NotEqual("s3nh@ Forte", proxy.Chave.GetValue("ProxyPassword", ""))
            Assert.Equal("s3nh@ Forte", modLocal.GetProxyPass())

            ' With every value gone, status reads as off and the password as empty.
            proxy.Esvaziar()
            Assert.False(modLocal.GetProxyStatus())
            Assert.Equal("", modLocal.GetProxyPass())
        End Using
    End Sub

    <Fact>
    Public Sub SistemaEIntegracaoConsultamOBanco()
        Iniciar()
        ' Deleting first leaves a single 'med' row for the lookup; the rollback undoes both
        ' statements.
        Executar("DELETE FROM `nss`.`sistemas` WHERE `prefixo_tabelas` = 'med'")
        Executar("INSERT INTO `nss`.`sistemas` (`prefixo_tabelas`) VALUES ('med')")

        Assert.Equal(CInt(Valor("SELECT MAX(`id`) FROM `nss`.`sistemas`")), modLocal.GetIdSistema("med"))
        ' A prefix holding a quote matches nothing and gives 0.
        Assert.Equal(0, modLocal.GetIdSistema("m'ed"))

        Assert.True(modLocal.IsIntegracaoOk("medicao", "medidor"))
        Assert.False(modLocal.IsIntegracaoOk("medicao", "nao_existe"))
    End Sub

End Class
