Public Class InicioTeste
    Inherits TesteNoBanco

    <Fact>
    Public Sub EntraComLoginCadastradoERecusaOutro()
        Iniciar()
        Executar("INSERT IGNORE INTO `nss`.`usuarios` (`login`, `nome`) VALUES ('operador', 'OPERADOR')")

        Assert.True(frmPrincipal.Entrar("operador"))
        Assert.Equal("operador", classPrincipal.usuario.login)
        Assert.Equal(Valor("SELECT `id` FROM `nss`.`usuarios` WHERE `login` = 'operador'"), classPrincipal.usuario.id)

        Using msg As New Mensagens
            Assert.False(frmPrincipal.Entrar("ninguem"))
            Assert.Contains("ninguem", msg.Ultima)
        End Using

        ' The main window opens every screen from its menu.
        Iniciar("admin")
        Dim principal As New frmPrincipal
        principal.Show()
        Processar()
        Assert.Equal(modLocal.nomeSistema, principal.Text)
        For Each item As ToolStripMenuItem In principal.mnuCadastros.DropDownItems
            Using msg As New Mensagens
                item.PerformClick()
                Processar()
            End Using
        Next
        Assert.Equal(principal.mnuCadastros.DropDownItems.Count, principal.OwnedForms.Length)
        principal.Close()
        Processar()
    End Sub

End Class
