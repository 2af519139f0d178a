Imports Apoio.UI

Public Class MedidorTeste
    Inherits TesteNoBanco

    ''' <summary>
    ''' A meter type of the almox, made anew for each test; its id.
    ''' </summary>
    Private Function TipoAlmox() As Integer
        Iniciar()
        Executar("DELETE FROM `medicao`.`tipo_medidor_almox` WHERE `descricao_almox` = 'TIPO TESTE'")
        Executar("INSERT INTO `medicao`.`tipo_medidor_almox` (`id_almox`, `descricao_almox`, `fase_ligacao`, `numero_digitos`, `id_tipo_medidor`, `descricao_tipo_medidor`, `id_tipo_fase`, `descricao_tipo_fase`, `descricao_tipo_grandeza_medida`, `id_tensao`, `descricao_tensao`, `id_corrente`, `descricao_corrente`, `tipo_medicao`) " & _
                 "VALUES (7788, 'TIPO TESTE', 'AN', 6, 3, 'ELETRONICO', 1, 'MONOFASICO', 'KWH', 2, '127V', 4, '15/100A', 'E')")
        Return Valor("SELECT MAX(`id`) FROM `medicao`.`tipo_medidor_almox`")
    End Function

    ''' <summary>
    ''' Opens the meter screen from the menu, with Novo's dialog answered "Medidor individual".
    ''' </summary>
    Private Function AbrirMedidor(ByVal msg As Mensagens) As frmCadastroMedidor
        msg.Dialogo = Sub(f) DirectCast(f, frmCadastroMedidorNovo).btConfirmar.PerformClick()
        Return AbrirPeloMenu(Of frmCadastroMedidor)(Function(p) p.mnuMedidor)
    End Function

    Private Sub Preencher(ByVal tela As frmCadastroMedidor, ByVal pTipo As Integer, ByVal pNumero As String)
        tela.txtNumero.Text = pNumero
        tela.txtCodigoTipoMedidorAlmox.Text = pTipo
        Tecla(tela.txtCodigoTipoMedidorAlmox, Keys.Enter)
        tela.cbSituacao.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub UmMedidorGravadoAlteradoEExcluido()
        Dim tipo As Integer = TipoAlmox()
        Executar("DELETE FROM `medicao`.`medidor` WHERE `numero` = 'UNICO-1'")
        Executar("INSERT INTO `medicao`.`fabricante` (`descricao`) VALUES ('FABRICANTE DO MEDIDOR')")
        Dim idFabricante As Integer = Valor("SELECT MAX(`id`) FROM `medicao`.`fabricante`")

        Using msg As New Mensagens
            Dim tela As frmCadastroMedidor = AbrirMedidor(msg)
            tela.btNovo.PerformClick()
            Preencher(tela, tipo, "UNICO-1")
            tela.txtModelo.Text = "MOD X"
            tela.cbFabricante.SelectedIndex = tela.cbFabricante.FindString(Format(idFabricante, "00000"))
            tela.dtpDataFabricacao.Value = New Date(2020, 5, 10)
            tela.dtpDataFabricacao.Checked = True
            tela.txtConstKwh.Text = "1,5"

            tela.btSalvar.PerformClick()
            Assert.Equal("Medidor gravado com sucesso!", msg.Ultima)
            Dim id As Integer = CInt(tela.txtCodigo.Text)
            Assert.Equal(1.5, Valor("SELECT `const_kwh` FROM `medicao`.`medidor` WHERE `id` = " & id))
            Assert.Equal("A", Valor("SELECT `situacao` FROM `medicao`.`medidor` WHERE `id` = " & id))
            Assert.Equal("I", Valor("SELECT GROUP_CONCAT(`operacao`) FROM `medicao`.`auditoria` WHERE `id_registro` = " & id & " AND `tabela` LIKE '%medidor'"))

            tela.btNovo.PerformClick()
            tela.txtCodigo.Text = id
            Tecla(tela.txtCodigo, Keys.Enter)
            Assert.Equal("O medidor `UNICO-1` não está vinculado a nenhuma unidade consumidora!", msg.Ultima)
            Assert.Equal("7788", tela.txtCodigoAlmox.Text)
            Assert.Equal("MOD X", tela.txtModelo.Text)
            Assert.Equal(New Date(2020, 5, 10), tela.dtpDataFabricacao.Value.Date)
            Assert.False(tela.dtpDataAquisicao.Checked)
            Assert.True(tela.chkFaseA.Checked And tela.chkFaseN.Checked And Not tela.chkFaseB.Checked)
            Assert.Equal(6D, tela.nudDigitos.Value)
            Assert.Equal("1,5", tela.txtConstKwh.Text)
            Assert.Equal("A - Almox", tela.cbSituacao.Text)
            Assert.Equal(Format(idFabricante, "00000") & " - FABRICANTE DO MEDIDOR", tela.cbFabricante.Text)
            Assert.Equal("ELETRÔNICA", tela.txtDescricaoTipoMedicao.Text)
            Assert.False(tela.txtUltimaLeitura.Enabled)

            Assert.True(tela.dtpDataFabricacao.Checked)
            tela.txtModelo.Text = "MOD Y"
            tela.btSalvar.PerformClick()
            Assert.Equal("MOD Y", Valor("SELECT `modelo` FROM `medicao`.`medidor` WHERE `id` = " & id))
            Assert.Equal(New Date(2020, 5, 10), Valor("SELECT `data_fabricacao` FROM `medicao`.`medidor` WHERE `id` = " & id))
            Assert.Equal("I,O,U", Valor("SELECT GROUP_CONCAT(`operacao` ORDER BY `id`) FROM `medicao`.`auditoria` WHERE `id_registro` = " & id & " AND `tabela` LIKE '%medidor'"))

            tela.btExcluir.PerformClick()
            Assert.Equal("Medidor excluído com sucesso!", msg.Ultima)
            Assert.Null(Valor("SELECT `id` FROM `medicao`.`medidor` WHERE `id` = " & id))
            tela.Owner.Close()
        End Using
    End Sub

    <Fact>
    Public Sub FaixaGravaUmMedidorPorNumero()
        Dim tipo As Integer = TipoAlmox()
        Executar("DELETE FROM `medicao`.`medidor` WHERE `numero` LIKE 'FX0%'")

        Using msg As New Mensagens
            Dim tela As frmCadastroMedidor = AbrirMedidor(msg)
            Preencher(tela, tipo, "")
            msg.Dialogo = Sub(f)
                              Dim novo As frmCadastroMedidorNovo = f
                              novo.RadioButton2.Checked = True
                              novo.txtPrefixo.Text = "FX"
                              novo.nudDigitosFormat.Text = "4"
                              novo.txtNumeroInicial.Text = "8"
                              novo.txtNumeroFinal.Text = "10"
                              novo.btConfirmar.PerformClick()
                          End Sub
            tela.btNovo.PerformClick()
            Assert.Equal("De FX0008 até FX0010", tela.txtNumero.Text)
            Assert.False(tela.txtNumero.Enabled)

            Preencher(tela, tipo, tela.txtNumero.Text)
            tela.btSalvar.PerformClick()
            Assert.Contains("Tem certeza de que deseja adicionar 3 medidores?", msg.Textos)
            Assert.Equal("Medidores gravados com sucesso!", msg.Ultima)
            Assert.Equal("FX0008,FX0009,FX0010", Valor("SELECT GROUP_CONCAT(`numero` ORDER BY `numero`) FROM `medicao`.`medidor` WHERE `numero` LIKE 'FX0%'"))
            Assert.Null(Aberta(Of frmIndicadorProgresso)())
            tela.Owner.Close()
        End Using
    End Sub

    <Fact>
    Public Sub FaixaRecusaZeroEInicialMaiorQueFinal()
        Iniciar()
        Using msg As New Mensagens
            Dim tela As frmCadastroMedidor = AbrirMedidor(msg)
            Dim novo As New frmCadastroMedidorNovo(True, "", 0, 0, 0)
            novo.Show(tela)
            novo.RadioButton2.Checked = True
            novo.btConfirmar.PerformClick()
            Assert.Equal("O número inicial não pode ser zero!", msg.Ultima)
            novo.txtNumeroInicial.Text = "5"
            novo.btConfirmar.PerformClick()
            Assert.Equal("O número final não pode ser zero!", msg.Ultima)
            novo.txtNumeroFinal.Text = "3"
            novo.btConfirmar.PerformClick()
            Assert.Equal("O número inicial não pode ser maior do que o número final!", msg.Ultima)
            Assert.Same(novo, Aberta(Of frmCadastroMedidorNovo)())
            novo.btCancelar.PerformClick()
            Assert.Equal(3, msg.Textos.Count)
            tela.Owner.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TipoDoAlmoxPorCodigoOuPesquisaPreencheOTipo()
        Dim tipo As Integer = TipoAlmox()
        Using msg As New Mensagens
            Dim tela As frmCadastroMedidor = AbrirMedidor(msg)
            Tecla(tela.txtCodigoTipoMedidorAlmox, Keys.F3)
            Dim pesquisa As frmPesquisaSimples = Aberta(Of frmPesquisaSimples)()
            pesquisa.dgvResultado.CurrentCell = pesquisa.dgvResultado.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = tipo).Cells(0)
            Tecla(pesquisa, Keys.Enter)

            Assert.Equal(CStr(tipo), tela.txtCodigoTipoMedidorAlmox.Text)
            Assert.Equal("MONOFASICO ELETRONICO", tela.txtDescricaoTipoMedidorAlmox.Text)
            Assert.Equal("7788", tela.txtCodigoAlmox.Text)
            Assert.Equal("3", tela.txtCodigoTipoMedidor.Text)
            Assert.Equal("15/100A", tela.txtDescricaoBobinaCorrente.Text)
            Assert.Equal("127V", tela.txtDescricaoBobinaTensao.Text)
            Assert.Equal("KWH", tela.txtDescricaoGrandezaMedida.Text)
            Assert.Equal("ELETRÔNICA", tela.txtDescricaoTipoMedicao.Text)

            ' The combos reload from their tables.
            Executar("INSERT INTO `medicao`.`disjuntor` (`descricao`) VALUES ('DISJ DO COMBO')")
            Dim antes As Integer = tela.cbDisjuntor.Items.Count
            tela.btAtualizarComboDisjuntor.PerformClick()
            Assert.Equal(antes + 1, tela.cbDisjuntor.Items.Count)
            Assert.Empty(msg.Textos)
            tela.Owner.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NotasComNegritoETamanhoVoltamDoBanco()
        Dim tipo As Integer = TipoAlmox()
        Using msg As New Mensagens
            Dim tela As frmCadastroMedidor = AbrirMedidor(msg)
            Preencher(tela, tipo, "NOTAS-1")
            tela.txtObservacoes.Text = "nota importante"
            tela.txtObservacoes.SelectAll()
            tela.btNegrito.PerformClick()
            tela.cbFontSize.SelectedIndex = 0
            Assert.Equal(8.0!, tela.txtObservacoes.SelectionFont.Size)
            tela.btSalvar.PerformClick()
            Dim id As Integer = CInt(tela.txtCodigo.Text)
            Assert.Equal("nota importante", Valor("SELECT `observacoes` FROM `medicao`.`medidor` WHERE `id` = " & id))

            tela.btNovo.PerformClick()
            tela.LocalizarMedidor(id)
            Assert.Equal("nota importante", tela.txtObservacoes.Text.Trim)
            tela.txtObservacoes.SelectAll()
            Assert.True(tela.txtObservacoes.SelectionFont.Bold)
            Assert.Equal(8.0!, tela.txtObservacoes.SelectionFont.Size)
            tela.Owner.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SituacaoSegueOVinculoComAUnidadeConsumidora()
        Iniciar()
        Executar("DELETE FROM `medicao`.`medidor` WHERE `numero` LIKE 'VINC-%'")
        Executar("INSERT INTO `medicao`.`medidor` (`numero`, `situacao`, `id_almox`, `id_tipo_medidor_almox`, `descricao_tipo_medidor_almox`) VALUES ('VINC-UMA', 'I', 1, 1, 'T'), ('VINC-NENHUMA', 'A', 1, 1, 'T'), ('VINC-DUAS', 'I', 1, 1, 'T')")
        Dim idUma As Integer = Valor("SELECT `id` FROM `medicao`.`medidor` WHERE `numero` = 'VINC-UMA'")
        Dim idNenhuma As Integer = Valor("SELECT `id` FROM `medicao`.`medidor` WHERE `numero` = 'VINC-NENHUMA'")
        Dim idDuas As Integer = Valor("SELECT `id` FROM `medicao`.`medidor` WHERE `numero` = 'VINC-DUAS'")
        Executar("DELETE FROM `medicao`.`uc` WHERE `id` BETWEEN 800001 AND 800003")
        Executar("INSERT INTO `medicao`.`uc` (`id`, `id_medidor`, `zlc`, `nome`, `rota`, `sequencia`, `situacao`) VALUES " & _
                 "(800001, " & idUma & ", '00112123456', 'CONSUMIDOR UM', 7, 15, 'L'), " & _
                 "(800002, " & idDuas & ", '00212000001', 'CONSUMIDOR DOIS', 1, 1, 'L'), (800003, " & idDuas & ", '00212000002', 'CONSUMIDOR TRES', 1, 2, 'D')")

        Using msg As New Mensagens
            Dim tela As frmCadastroMedidor = AbrirMedidor(msg)
            tela.LocalizarMedidor(idUma)
            Assert.Empty(msg.Textos)
            Assert.Equal("800001", tela.txtCodigoUnidadeConsumidora.Text)
            Assert.Equal("001.12.123456", tela.txtZonaLivroConta.Text)
            Assert.Equal("0007", tela.txtRota.Text)
            Assert.Equal("Ligado", tela.txtSituacao.Text)
            tela.cbSituacao.SelectedIndex = 0
            tela.btSalvar.PerformClick()
            Assert.StartsWith("Este medidor esta vinculado a uma unidade consumidora", msg.Ultima)
            Assert.Equal("I", Valor("SELECT `situacao` FROM `medicao`.`medidor` WHERE `id` = " & idUma))

            tela.LocalizarMedidor(idNenhuma)
            Assert.Equal("O medidor `VINC-NENHUMA` não está vinculado a nenhuma unidade consumidora!", msg.Ultima)
            Assert.Equal("", tela.txtCodigoUnidadeConsumidora.Text)
            Assert.Equal("", tela.txtSituacao.Text)
            tela.cbSituacao.SelectedIndex = tela.cbSituacao.FindString("I - ")
            tela.btSalvar.PerformClick()
            Assert.StartsWith("Este medidor não esta vinculado a nenhuma unidade consumidora", msg.Ultima)
            Assert.Equal("A", Valor("SELECT `situacao` FROM `medicao`.`medidor` WHERE `id` = " & idNenhuma))

            tela.LocalizarMedidor(idDuas)
            Assert.Contains("está vinculado a mais de uma unidade consumidora!", msg.Ultima)
            Assert.Contains("800002 - CONSUMIDOR DOIS", msg.Ultima)
            Assert.Contains("800003 - CONSUMIDOR TRES", msg.Ultima)
            Assert.Equal("", tela.txtCodigoUnidadeConsumidora.Text)
            tela.Owner.Close()
        End Using
    End Sub

End Class
