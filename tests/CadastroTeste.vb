''' <summary>
''' Tests for the registration screens, run against a real database. Each test calls Iniciar,
''' optionally with a login, then opens a screen through a main-menu item with AbrirPeloMenu. It
''' drives the screen with keys (Tecla) and button clicks, then checks both the screen's fields and
''' the rows read back with Valor. Messages are checked through msg.Ultima or msg.Textos inside a
''' Mensagens block, and each test ends by closing the screen's Owner.
''' </summary>
Public Class CadastroTeste
    Inherits TesteNoBanco

    ''' <summary>
    ''' Takes one breaker record through its whole life: an empty save is refused, then the record
    ''' is created, changed, found again by its code and deleted, with each step checked in
    ''' `medicao`.`disjuntor`.
    ''' </summary>
    <Fact>
    Public Sub NovoSalvarAlterarLocalizarEExcluir()
        Iniciar()
        Dim tela As frmCadastroDisjuntor = AbrirPeloMenu(Of frmCadastroDisjuntor)(Function(p) p.mnuDisjuntor)

        Using msg As New Mensagens
            Tecla(tela, Keys.Control Or Keys.N)
            ' Ctrl+S right after Ctrl+N, with the description still empty, must give the warning
            ' rather than save.
            Tecla(tela, Keys.Control Or Keys.S)
            Assert.Equal("Por favor, digite a descrição do disjuntor!", msg.Ultima)

            tela.txtDescricao.Text = "DISJ 40A"
            Tecla(tela, Keys.Control Or Keys.S)
            Assert.Equal("Disjuntor gravado com sucesso!", msg.Ultima)
            ' The code that the first save puts into txtCodigo is the key every later query uses.
            Dim id As Integer = CInt(tela.txtCodigo.Text)
            Assert.Equal("DISJ 40A", Valor("SELECT `descricao` FROM `medicao`.`disjuntor` WHERE `id` = " & id))

            tela.txtDescricao.Text = "DISJ 50A"
            ' This second save goes through the button instead of Ctrl+S, and the unchanged
            ' txtCodigo shows it updated the same row rather than adding one.
            tela.btSalvar.PerformClick()
            Assert.Equal("DISJ 50A", Valor("SELECT `descricao` FROM `medicao`.`disjuntor` WHERE `id` = " & id))
            Assert.Equal(id, CInt(tela.txtCodigo.Text))

            tela.btNovo.PerformClick()
            ' After Novo, typing the code into txtCodigo and pressing Enter there must load the
            ' record, including the last-change line in lbAlteracao.
            tela.txtCodigo.Text = id
            Tecla(tela.txtCodigo, Keys.Enter)
            Assert.Equal("DISJ 50A", tela.txtDescricao.Text)
            Assert.StartsWith("Última alteração: ", tela.lbAlteracao.Text)

            Tecla(tela, Keys.Control Or Keys.E)
            Assert.Equal("Disjuntor excluído com sucesso!", msg.Ultima)
            ' Once the row is deleted, Valor gives Nothing for it, and the screen clears its code
            ' field.
            Assert.Null(Valor("SELECT `id` FROM `medicao`.`disjuntor` WHERE `id` = " & id))
            Assert.Equal("", tela.txtCodigo.Text)
        End Using
        tela.Owner.Close()
    End Sub

    ''' <summary>
    ''' Covers current and power screens: checks on the current fields, the description built from
    ''' the range, the stored `ativo` flag, and Novo putting chkAtivo back to checked.
    ''' </summary>
    <Fact>
    Public Sub CorrenteEPotenciaMontamADescricaoEGravamAtivo()
        Iniciar()
        Dim corrente As frmCadastroCorrente = AbrirPeloMenu(Of frmCadastroCorrente)(Function(p) p.mnuCorrente)
        Using msg As New Mensagens
            corrente.txtCorrenteMinima.Text = "30"
            corrente.txtCorrenteMaxima.Text = "20"
            corrente.btSalvar.PerformClick()
            Assert.Equal("A corrente mínima não pode ser maior do que a corrente máxima!", msg.Ultima)

            corrente.txtCorrenteMinima.Text = "10"
            ' The range is now valid (10 ≤ 20), so the missing unit is what stops this save.
            corrente.cbUnidade.SelectedIndex = -1
            corrente.btSalvar.PerformClick()
            Assert.Equal("Por favor, selecione a unidade de medida!", msg.Ultima)

            corrente.cbUnidade.SelectedIndex = 0
            ' The description follows the fields before any save: 10 and 20 with the first unit
            ' give "10/20A", and once the maximum equals the minimum (10 and 10) it collapses to
            ' "10A".
            Assert.Equal("10/20A", corrente.txtDescricao.Text)
            corrente.txtCorrenteMaxima.Text = "10"
            Assert.Equal("10A", corrente.txtDescricao.Text)
            corrente.chkAtivo.Checked = False
            corrente.btSalvar.PerformClick()
            Assert.Equal("Corrente gravada com sucesso!", msg.Ultima)
            Assert.Equal("10A", Valor("SELECT `descricao` FROM `medicao`.`corrente` WHERE `id` = " & CInt(corrente.txtCodigo.Text)))
            ' `ativo` reads back as False, so the unchecked box is what got stored.
            Assert.Equal(False, Valor("SELECT `ativo` FROM `medicao`.`corrente` WHERE `id` = " & CInt(corrente.txtCodigo.Text)))

            corrente.btNovo.PerformClick()
            Assert.True(corrente.chkAtivo.Checked)
            Assert.Equal("", corrente.lbAlteracao.Text)
        End Using
        corrente.Owner.Close()

        Dim potencia As frmCadastroPotencia = AbrirPeloMenu(Of frmCadastroPotencia)(Function(p) p.mnuPotencia)
        Using msg As New Mensagens
            potencia.txtPotenciaMinima.Text = "75"
            potencia.txtPotenciaMaxima.Text = "112,5"
            ' The text "112,5" appears as typed in the description, while the stored
            ' `potencia_maxima` reads back as the number 112.5.
            Assert.Equal("75/112,5kVA", potencia.txtDescricao.Text)
            potencia.chkAtivo.Checked = False
            potencia.btSalvar.PerformClick()
            Dim id As Integer = CInt(potencia.txtCodigo.Text)
            Assert.Equal(112.5, Valor("SELECT `potencia_maxima` FROM `medicao`.`potencia` WHERE `id` = " & id))
            Assert.Equal(False, Valor("SELECT `ativo` FROM `medicao`.`potencia` WHERE `id` = " & id))

            potencia.btNovo.PerformClick()
            Assert.True(potencia.chkAtivo.Checked)
            Assert.Equal("", potencia.lbAlteracao.Text)
            ' Novo has reset the box to checked, so seeing False here shows LocalizarPotencia
            ' reads the saved flag back.
            potencia.LocalizarPotencia(id)
            Assert.False(potencia.chkAtivo.Checked)
        End Using
        potencia.Owner.Close()
    End Sub

    ''' <summary>
    ''' After a record with a sigla and croqui 0 is loaded, Novo must clear both, so a new maker
    ''' saved with only a description gets an empty sigla and croqui True; the measured-quantity
    ''' screen must reset croqui the same way.
    ''' </summary>
    <Fact>
    Public Sub NovoLimpaSiglaECroqui()
        Iniciar()
        Executar("INSERT INTO `medicao`.`fabricante` (`descricao`, `sigla`, `croqui`) VALUES ('FABRICANTE COM SIGLA', 'FCS', 0)")
        Dim tela As frmCadastroFabricante = AbrirPeloMenu(Of frmCadastroFabricante)(Function(p) p.mnuFabricante)
        ' MAX(`id`) picks the row inserted just above.
        tela.LocalizarFabricante(Valor("SELECT MAX(`id`) FROM `medicao`.`fabricante`"))
        Assert.Equal("FCS", tela.txtSigla.Text)
        Assert.False(tela.chk_Croqui.Checked)

        Using msg As New Mensagens
            tela.btNovo.PerformClick()
            tela.txtDescricao.Text = "FABRICANTE SEM SIGLA"
            tela.btSalvar.PerformClick()
        End Using
        Assert.Equal("", Valor("SELECT `sigla` FROM `medicao`.`fabricante` WHERE `id` = " & CInt(tela.txtCodigo.Text)))
        ' A stored True shows that Novo put chk_Croqui back to checked.
        Assert.Equal(True, Valor("SELECT `croqui` FROM `medicao`.`fabricante` WHERE `id` = " & CInt(tela.txtCodigo.Text)))
        tela.Owner.Close()

        Executar("INSERT INTO `medicao`.`grandeza_medida` (`descricao`, `croqui`) VALUES ('GRANDEZA SEM CROQUI', 0)")
        Dim grandeza As frmCadastroGrandezaMedida = AbrirPeloMenu(Of frmCadastroGrandezaMedida)(Function(p) p.mnuGrandezaMedida)
        grandeza.LocalizarGrandezaMedida(Valor("SELECT MAX(`id`) FROM `medicao`.`grandeza_medida`"))
        Assert.False(grandeza.chk_Croqui.Checked)
        grandeza.btNovo.PerformClick()
        Assert.True(grandeza.chk_Croqui.Checked)
        grandeza.Owner.Close()
    End Sub

    ''' <summary>
    ''' Checks that the delete button and Ctrl+E work only for admin.
    ''' </summary>
    <Fact>
    Public Sub ExcluirSoApareceParaOAdmin()
        Iniciar()
        ' INSERT IGNORE turns a duplicate-key error into a warning, so an `operador` row left from
        ' an earlier run does not stop the test.
        Executar("INSERT IGNORE INTO `nss`.`usuarios` (`login`, `nome`) VALUES ('operador', 'OPERADOR')")
        Executar("INSERT INTO `medicao`.`fabricante` (`descricao`) VALUES ('FABRICANTE A EXCLUIR')")
        Dim id As Integer = Valor("SELECT MAX(`id`) FROM `medicao`.`fabricante`")

        ' Logged in as operador, the delete button must be hidden, and Ctrl+E must show nothing
        ' and leave the row in place.
        Iniciar("operador")
        Dim tela As frmCadastroFabricante = AbrirPeloMenu(Of frmCadastroFabricante)(Function(p) p.mnuFabricante)
        Assert.False(tela.btExcluir.Available)
        tela.LocalizarFabricante(id)
        Using msg As New Mensagens
            Tecla(tela, Keys.Control Or Keys.E)
            Assert.Empty(msg.Textos)
        End Using
        Assert.Equal(id, Valor("SELECT `id` FROM `medicao`.`fabricante` WHERE `id` = " & id))
        tela.Owner.Close()

        ' The same screen opened as admin shows the button, and Ctrl+E deletes the row.
        Iniciar("admin")
        tela = AbrirPeloMenu(Of frmCadastroFabricante)(Function(p) p.mnuFabricante)
        Assert.True(tela.btExcluir.Available)
        tela.LocalizarFabricante(id)
        Using msg As New Mensagens
            Tecla(tela, Keys.Control Or Keys.E)
            Assert.Equal("Fabricante excluído com sucesso!", msg.Ultima)
        End Using
        Assert.Null(Valor("SELECT `id` FROM `medicao`.`fabricante` WHERE `id` = " & id))
        tela.Owner.Close()
    End Sub

    ''' <summary>
    ''' Opens a transformer from the meter screen by its typed code, edits it there, and checks the
    ''' meter screen shows the change.
    ''' </summary>
    <Fact>
    Public Sub TransformadorAbertoPeloMedidorNoCodigoDado()
        Iniciar()
        Executar("INSERT INTO `medicao`.`transformador` (`instalacao`, `id_almox`, `descricao_almox`) VALUES ('INST-77', 5501, 'TRAFO 75KVA')")
        Dim id As Integer = Valor("SELECT MAX(`id`) FROM `medicao`.`transformador`")

        Dim medidor As frmCadastroMedidor = AbrirPeloMenu(Of frmCadastroMedidor)(Function(p) p.mnuMedidor)
        medidor.txtCodigoTransformador.Text = id
        medidor.btAddTransformador.PerformClick()
        ' The newest transformer window that the meter screen owns is the one the button just
        ' opened.
        Dim tela As frmCadastroTransformador = medidor.OwnedForms.OfType(Of frmCadastroTransformador).Last
        Assert.Same(medidor, tela.Owner)
        ' The code is shown padded to five digits, so id 42 gives "00042".
        Assert.Equal(Format(id, "00000"), tela.txtCodigo.Text)
        Assert.Equal("INST-77", tela.txtInstalacao.Text)
        Assert.Equal("5501", tela.txtCodigoAlmox.Text)
        Assert.Equal("TRAFO 75KVA", tela.txtDescricaoAlmox.Text)

        Using msg As New Mensagens
            tela.txtInstalacao.Text = "INST-78"
            tela.btSalvar.PerformClick()
            Assert.Equal("Transformador gravado com sucesso!", msg.Ultima)
        End Using
        Assert.Equal("INST-78", Valor("SELECT `instalacao` FROM `medicao`.`transformador` WHERE `id` = " & id))

        tela.Close()
        ' After the transformer window closes, reloading it on the meter screen must show the
        ' saved "INST-78" as its description.
        medidor.LocalizarTransformador(id)
        Assert.Equal("INST-78", medidor.txtDescricaoTransformador.Text)
        medidor.Owner.Close()
    End Sub

End Class
