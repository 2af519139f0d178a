Imports System.IO
Imports Microsoft.Win32

Public Class ImportaRamalTeste
    Inherits TesteNoBanco

    <Fact>
    Public Sub AbreComUsuarioDriverEServicoDaEmpresa()
        Iniciar()
        Executar("DELETE FROM `medicao`.`configuracoes` WHERE `nome` LIKE 'integracao.gd.%'")
        Dim pasta As String = Path.Combine(Path.GetTempPath(), "tns_teste")
        Dim tnsAdmin As String = Environment.GetEnvironmentVariable("TNS_ADMIN")
        Dim tela As frmImportaRamalSGD
        Directory.CreateDirectory(pasta)
        Try
            File.WriteAllText(Path.Combine(pasta, "tnsnames.ora"), _
                "# servicos" & vbLf & _
                "OUTRO =" & vbLf & "  (DESCRIPTION = (ADDRESS = (PROTOCOL = TCP)(HOST = localhost)(PORT = 1521)) (CONNECT_DATA = (SERVICE_NAME = outro)))" & vbLf & _
                "MEDPROD.LOCAL =" & vbLf & "  (DESCRIPTION = (ADDRESS = (PROTOCOL = TCP)(HOST = localhost)(PORT = 1521)) (CONNECT_DATA = (SERVICE_NAME = medprod)))" & vbLf)
            Environment.SetEnvironmentVariable("TNS_ADMIN", pasta)

            ' The test's driver is the only one registered while it runs.
            Using drivers As New ChaveGuardada(Registry.LocalMachine, "SOFTWARE\ODBC\ODBCINST.INI\ODBC Drivers")
                drivers.Chave.SetValue("Oracle ODBC Driver", "Installed")

                tela = AbrirPeloMenu(Of frmImportaRamalSGD)(Function(p) p.mnuImportaRamalSGD)
                Assert.Equal("medflx_sgd", tela.txtUser.Text)
                Assert.Equal("<SENHA>", tela.txtPass.Text)
                Assert.Equal("Oracle ODBC Driver", tela.txtDrive.Text)
                Assert.Equal(pasta, tela.txtTnsNames.Text)
                Assert.Equal({"OUTRO", "MEDPROD.LOCAL"}, tela.cmbServico.Items.Cast(Of String).ToArray)
                Assert.Equal("MEDPROD.LOCAL", tela.cmbServico.Text)
                tela.Owner.Close()
            End Using
        Finally
            Environment.SetEnvironmentVariable("TNS_ADMIN", tnsAdmin)
            Directory.Delete(pasta, True)
        End Try

        ' The settings are created once, then read as they stand.
        Executar("UPDATE `medicao`.`configuracoes` SET `valor` = 'outro_usuario' WHERE `nome` = 'integracao.gd.user'")
        tela = AbrirPeloMenu(Of frmImportaRamalSGD)(Function(p) p.mnuImportaRamalSGD)
        Assert.Equal("outro_usuario", tela.txtUser.Text)
        Assert.Equal(2L, Valor("SELECT COUNT(*) FROM `medicao`.`configuracoes` WHERE `nome` LIKE 'integracao.gd.%'"))
        tela.Owner.Close()
    End Sub

    <Fact>
    Public Sub ImportaLeOsRamaisSemErro()
        Iniciar()
        Executar("DELETE FROM `medicao`.`consumidor_lt`")
        Executar("INSERT INTO `medicao`.`prodist_cabo_bitola` (`id_gis`) VALUES ('B10')")
        Executar("INSERT INTO `medicao`.`consumidor_lt` (`CONTA`, `NOX`, `NOY`, `BITOLA_RS`, `MATERIAL_RS`, `FASES_RS`, `COMPRIMENTO_RS`) VALUES " & _
                 "('001', 2, 1, 'B10', NULL, 'NCA', 12.5), ('002', 1, 5, '', 'CU', 'BB', NULL), ('003', NULL, NULL, NULL, NULL, NULL, NULL)")

        Using msg As New Mensagens
            Dim tela As frmImportaRamalSGD = AbrirPeloMenu(Of frmImportaRamalSGD)(Function(p) p.mnuImportaRamalSGD)
            tela.btnCarregaDadosOracle.PerformClick()
            Assert.Empty(msg.Textos)
            tela.Owner.Close()
        End Using
    End Sub

End Class
