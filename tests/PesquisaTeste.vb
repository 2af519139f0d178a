Imports Apoio.UI

''' <summary>
''' Drives the shared search window from two entry points: the breaker screen's search button, and
''' the modPesquisa calls that join tables. The tests read the grid by header text. Each test
''' inserts its own rows first, so they are found whatever else the tables hold, and the transaction
''' from TesteNoBanco discards them.
''' </summary>
Public Class PesquisaTeste
    Inherits TesteNoBanco

    ''' <summary>
    ''' Returns the index of the grid column whose header matches, or -1 when none does, so the
    ''' Cells lookup that follows would then throw.
    ''' </summary>
    Private Function Coluna(ByVal pPesquisa As frmPesquisaSimples, ByVal pTitulo As String) As Integer
        For Each c As DataGridViewColumn In pPesquisa.dgvResultado.Columns
            If c.HeaderText = pTitulo Then Return c.Index
        Next
        Return -1
    End Function

    <Fact>
    Public Sub PesquisarDaTelaListaFiltraEDevolveOEscolhido()
        Iniciar()
        Executar("DELETE FROM `medicao`.`disjuntor` WHERE `descricao` LIKE 'DISJ PESQUISA%'")
        ' One active row and one inactive row, so the search shows both values of the Ativo
        ' column.
        Executar("INSERT INTO `medicao`.`disjuntor` (`descricao`, `ativo`) VALUES ('DISJ PESQUISA UM', 1), ('DISJ PESQUISA DOIS', 0)")
        ' The later of the two inserted rows, "DOIS", is taken to hold the highest id.
        Dim idDois As Integer = Valor("SELECT MAX(`id`) FROM `medicao`.`disjuntor`")

        ' The cadastro form is owned by the new main window, which is how AbrirPeloMenu finds it.
        Dim tela As frmCadastroDisjuntor = AbrirPeloMenu(Of frmCadastroDisjuntor)(Function(p) p.mnuDisjuntor)
        tela.btPesquisar.PerformClick()
        Dim pesquisa As frmPesquisaSimples = Aberta(Of frmPesquisaSimples)()

        Assert.Equal("Pesquisar Disjuntor", pesquisa.Text)
        Assert.Equal({"Código", "Descrição", "Ativo"}, pesquisa.cbFiltro.Items.Cast(Of String).ToArray)
        ' At least two rows, because rows from other data may also be listed.
        Assert.True(pesquisa.dgvResultado.Rows.Count >= 2)
        Assert.Equal(DataGridViewContentAlignment.MiddleRight, pesquisa.dgvResultado.Columns(0).DefaultCellStyle.Alignment)

        ' Index 1 is "Descrição" in the filter list checked above.
        pesquisa.cbFiltro.SelectedIndex = 1
        pesquisa.txtFiltro.Text = "PESQUISA DOIS"
        ' Lets the window apply the new filter before the rows are counted.
        Processar()
        Assert.Equal(1, pesquisa.dgvResultado.Rows.Count)
        ' An ativo of 0 is shown as "Não" in the third column.
        Assert.Equal("Não", pesquisa.dgvResultado.Rows(0).Cells(2).Value)

        ' Enter takes the current row, closes the search and fills the screen. For example, an id
        ' of 42 appears as "00042".
        Tecla(pesquisa, Keys.Enter)
        Assert.Null(Aberta(Of frmPesquisaSimples)())
        Assert.Equal(Format(idDois, "00000"), tela.txtCodigo.Text)
        Assert.Equal("DISJ PESQUISA DOIS", tela.txtDescricao.Text)
        Assert.False(tela.chkAtivo.Checked)
        ' Closing the owning main window also closes the cadastro, and Processar lets the closing
        ' finish.
        tela.Owner.Close()
        Processar()
    End Sub

    <Fact>
    Public Sub PesquisasComJuncaoEComTodasAsColunas()
        Iniciar()
        Executar("DELETE FROM `medicao`.`medidor` WHERE `numero` = 'JUNCAO-1'")
        Executar("DELETE FROM `medicao`.`fornecedor` WHERE `cnpj` = '12.345.678/0001-90'")
        Executar("INSERT INTO `medicao`.`medidor` (`numero`, `situacao`) VALUES ('JUNCAO-1', 'I')")
        Dim idMedidor As Integer = Valor("SELECT MAX(`id`) FROM `medicao`.`medidor`")
        ' REPLACE with a fixed id overwrites any leftover row, so the uc row always points at the
        ' new meter.
        Executar("REPLACE INTO `medicao`.`uc` (`id`, `id_medidor`, `zlc`, `nome`) VALUES (900001, " & idMedidor & ", '00112123456', 'CONSUMIDOR JUNCAO')")
        Executar("INSERT INTO `medicao`.`fornecedor` (`nome`, `tipo`, `cnpj`, `municipio`, `uf`) VALUES ('FORNECEDOR TESTE', 'J', '12.345.678/0001-90', 'CURITIBA', 'PR')")

        Dim origem As New Form
        modPesquisa.PesquisarMedidor(origem, "LocalizarMedidor", "medicao", "`md`.`id` = " & idMedidor)
        Dim pesquisa As frmPesquisaSimples = Aberta(Of frmPesquisaSimples)()
        Assert.Equal(1, pesquisa.dgvResultado.Rows.Count)
        ' The stored zlc "00112123456" is shown split into 3, 2 and 6 digits: "001.12.123456".
        Assert.Equal("001.12.123456", pesquisa.dgvResultado.Rows(0).Cells(Coluna(pesquisa, "Zona, Livro e Conta")).Value)
        Assert.Equal("CONSUMIDOR JUNCAO", pesquisa.dgvResultado.Rows(0).Cells(Coluna(pesquisa, "Nome")).Value)
        pesquisa.Close()

        modPesquisa.PesquisarFornecedor(origem, "LocalizarFornecedor", "medicao", "`cnpj` = '12.345.678/0001-90'")
        pesquisa = Aberta(Of frmPesquisaSimples)()
        Assert.Equal("12.345.678/0001-90", pesquisa.dgvResultado.Rows(0).Cells(Coluna(pesquisa, "CNPJ")).Value)
        Assert.Equal("CURITIBA", pesquisa.dgvResultado.Rows(0).Cells(Coluna(pesquisa, "Cidade")).Value)
        Assert.Equal("PR", pesquisa.dgvResultado.Rows(0).Cells(Coluna(pesquisa, "UF")).Value)
        pesquisa.Close()
        Processar()
    End Sub

End Class
