' A partial form class for a meter record that builds one MySQL INSERT or UPDATE on the `medidor`
' table from its controls, runs it through Executar and writes audit entries with SalvarAuditoria;
' it also deletes, searches, closes, maps keyboard shortcuts, fills combos on load and clears the
' form. txtCodigoControle.Text is the shared record key: empty means no stored record, and a value
' means later saves and deletes target that id. Limpar empties that key and sets
' cadastroIndividual back to True, so the save after it is an INSERT again. In Salvar, audits are
' written in order: "O" before an update runs, then "I" or "U" only after Executar succeeds.
Imports Modulos

Partial Public Class frmCadastroMedidor
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Backslashes are doubled before quotes are escaped; in the other order the backslash added
   ''' before a quote would itself be doubled, giving \\' and closing the literal. Example: a'b\c
   ''' becomes a\'b\\c.
   ''' </summary>
   Private Function EscaparMySql(ByVal pTexto As String) As String
      Return Replace(Replace(pTexto, "\", "\\"), "'", "\'")
   End Function

   ''' <summary>
   ''' Text that parses as a Long is emitted as bare digits in invariant form. Anything else,
   ''' including an empty box, falls back to a quoted, escaped literal, so it still sits inside
   ''' quotes in the SQL. Example: "42" gives 42, "12a" gives '12a', "" gives ''.
   ''' </summary>
   Private Function NumeroMySql(ByVal pTexto As String) As String
      Dim valor As Long
      If Long.TryParse(pTexto, valor) Then
         Return valor.ToString(System.Globalization.CultureInfo.InvariantCulture)
      End If
      Return "'" & EscaparMySql(pTexto) & "'"
   End Function

   ''' <summary>
   ''' The meter number comes from the parameter rather than from txtNumero, so the caller decides
   ''' which number is written on each call. Every column is listed on every save, so an UPDATE
   ''' overwrites all of them with the form's current state.
   ''' </summary>
   Private Sub Salvar(ByVal pNumeroMedidor As String)

      Dim sql As String = ""

      '************
      '  CABEÇALHO
      '************
      If cadastroIndividual Then
         ' In individual mode an empty control code means a new record and a filled one an update;
         ' outside individual mode the statement is always an INSERT.
         If txtCodigoControle.Text = "" Then
            ' MySQL's INSERT ... SET form takes the same column = value list as UPDATE, so the
            ' assignments below serve both statements.
            sql = "INSERT INTO `" & strBD_Medicao & "`.`medidor` SET "
         Else
            sql = "UPDATE `" & strBD_Medicao & "`.`medidor` SET "
         End If
      Else
         sql = "INSERT INTO `" & strBD_Medicao & "`.`medidor` SET "
      End If

      ' An empty almoxarifado code passes through NumeroMySql as '' rather than NULL.
      sql &= "`id_almox` = " & NumeroMySql(txtCodigoAlmox.Text) & ", "

      '******************************
      '  0) Número do medidor
      '******************************
      sql &= "`numero` = '" & EscaparMySql(pNumeroMedidor) & "', "

      '******************************
      '  1) Modelo do Medidor
      '******************************
      sql &= "`modelo` = '" & EscaparMySql(txtModelo.Text) & "', "

      '******************************
      '  2) Data de Aquisição
      '******************************
      sql &= "`data_aquisicao` = " & IIf(dtpDataAquisicao.Checked, "'" & Format(dtpDataAquisicao.Value, "yyyy-MM-dd") & "'", "NULL") & ", "

      '******************************
      '  3) Data de Instalação
      '******************************
      sql &= "`data_instalacao` = " & IIf(dtpDataInstalacao.Checked, "'" & Format(dtpDataInstalacao.Value, "yyyy-MM-dd") & "'", "NULL") & ", "

      '******************************
      '  4) Data de Fabricação
      '******************************
      sql &= "`data_fabricacao` = " & IIf(dtpDataFabricacao.Checked, "'" & Format(dtpDataFabricacao.Value, "yyyy-MM-dd") & "'", "NULL") & ", "

      '******************************
      '  5) Data de Desativação
      '******************************
      sql &= "`data_desativacao` = " & IIf(dtpDataDesativacao.Checked, "'" & Format(dtpDataDesativacao.Value, "yyyy-MM-dd") & "'", "NULL") & ", "

      '******************************
      '  6) Fase(s) de Ligação
      '******************************
      sql &= "`fase_ligacao` = '" & IIf(chkFaseA.Checked, "A", "") & IIf(chkFaseB.Checked, "B", "") & IIf(chkFaseC.Checked, "C", "") & IIf(chkFaseN.Checked, "N", "") & "', "

      '******************************
      '  7) Número de Dígitos
      '******************************
      sql &= "`numero_digitos` = " & nudDigitos.Value & ", "

      '***********************************
      '  8) Ativo (existe em operação ?)
      '***********************************
      sql &= "`ativo` = " & chkAtivo.Checked & ", "

      '******************************************
      '  9) Identificador do Tipo do Medidor (Almoxarifado)
      ' 10) Descrição do Tipo do Medidor (Almoxarifado)
      '******************************************
      If txtCodigoTipoMedidorAlmox.Text = "" Then
         ' An empty code forces both the id and the description to NULL, even if the description
         ' box holds text; a description is only stored alongside a code.
         sql &= "`id_tipo_medidor_almox` = NULL, "
         sql &= "`descricao_tipo_medidor_almox` = NULL, "
      Else
         ' A non-numeric code is written as a quoted string by NumeroMySql instead of being
         ' rejected.
         sql &= "`id_tipo_medidor_almox` = " & NumeroMySql(txtCodigoTipoMedidorAlmox.Text) & ", "
         sql &= "`descricao_tipo_medidor_almox` = '" & EscaparMySql(txtDescricaoTipoMedidorAlmox.Text) & "', "
      End If

      '************************************
      ' 11) Identificador do Tipo do Medidor
      ' 12) Descrição do Tipo do Medidor
      '************************************
      If txtCodigoTipoMedidor.Text = "" Then
         sql &= "`id_tipo_medidor` = NULL, "
         sql &= "`descricao_tipo_medidor` = NULL, "
      Else
         sql &= "`id_tipo_medidor` = " & NumeroMySql(txtCodigoTipoMedidor.Text) & ", "
         sql &= "`descricao_tipo_medidor` = '" & EscaparMySql(txtDescricaoTipoMedidor.Text) & "', "
      End If

      '************************************
      ' 13) Identificador do Transformador
      ' 14) Descrição do Transformador
      '************************************
      If txtCodigoTransformador.Text = "" Then
         sql &= "`id_transformador` = NULL, "
         sql &= "`descricao_transformador` = NULL, "
      Else
         sql &= "`id_transformador` = " & NumeroMySql(txtCodigoTransformador.Text) & ", "
         sql &= "`descricao_transformador` = '" & EscaparMySql(txtDescricaoTransformador.Text) & "', "
      End If

      '************************************
      ' 15) Identificador do Tipo de Fase
      ' 16) Descrição do Tipo de Fase
      '************************************
      If txtCodigoTipoFase.Text = "" Then
         sql &= "`id_tipo_fase` = NULL, "
         sql &= "`descricao_tipo_fase` = NULL, "
      Else
         sql &= "`id_tipo_fase` = " & NumeroMySql(txtCodigoTipoFase.Text) & ", "
         sql &= "`descricao_tipo_fase` = '" & EscaparMySql(txtDescricaoTipoFase.Text) & "', "
      End If

      '*************************************
      ' 17) Descrição da Grandeza de Medida
      '*************************************
      If txtDescricaoGrandezaMedida.Text = "" Then
         sql &= "`descricao_tipo_grandeza_medida` = NULL, "
      Else
         sql &= "`descricao_tipo_grandeza_medida` = '" & EscaparMySql(txtDescricaoGrandezaMedida.Text) & "', "
      End If

      '***************************************
      ' 18) Identificador do Tipo de Padrão Medição
      ' 19) Descrição do Tipo de Padrão Medição
      '***************************************
      If cbTipoPadraoMedicao.SelectedIndex > -1 Then
         ' The item text is read by fixed position: characters 1 to 5 are the id, and the
         ' description starts at character 9 (Mid is 1-based). Example: "00012 - Padrao B" gives
         ' id 12 and description "Padrao B". Items in any other layout produce a wrong split.
         sql &= "`id_tipo_padrao_medicao` = " & NumeroMySql(Microsoft.VisualBasic.Left(cbTipoPadraoMedicao.SelectedItem.ToString, 5)) & ", "
         sql &= "`descricao_tipo_padrao_medicao` = '" & EscaparMySql(Mid(cbTipoPadraoMedicao.SelectedItem.ToString, 9)) & "', "
      Else
         sql &= "`id_tipo_padrao_medicao` = NULL, "
         sql &= "`descricao_tipo_padrao_medicao` = NULL, "
      End If

      '*****************************
      '20) Identificador do Fabricante
      '21) Descrição do Fabricante
      '*****************************
      If cbFabricante.SelectedIndex > -1 Then
         ' Same fixed layout as above: five-character id, description from character 9.
         sql &= "`id_fabricante` = " & NumeroMySql(Microsoft.VisualBasic.Left(cbFabricante.SelectedItem.ToString, 5)) & ", "
         sql &= "`descricao_fabricante` = '" & EscaparMySql(Mid(cbFabricante.SelectedItem.ToString, 9)) & "', "
      Else
         sql &= "`id_fabricante` = NULL, "
         sql &= "`descricao_fabricante` = NULL, "
      End If

      '************************************
      '22) Identificador do disjuntor
      '23) Descrição do disjuntor
      '************************************
      If cbDisjuntor.SelectedIndex > -1 Then
         ' Same fixed layout for the disjuntor combo.
         sql &= "`id_disjuntor` = " & NumeroMySql(Microsoft.VisualBasic.Left(cbDisjuntor.SelectedItem.ToString, 5)) & ", "
         sql &= "`descricao_disjuntor` = '" & EscaparMySql(Mid(cbDisjuntor.SelectedItem.ToString, 9)) & "', "
      Else
         sql &= "`id_disjuntor` = NULL, "
         sql &= "`descricao_disjuntor` = NULL, "
      End If

      '***********************
      '24) Identificador da Tensão
      '25) Descrição da Tensão
      '***********************
      If txtCodigoBobinaTensao.Text = "" Then
         sql &= "`id_tensao` = NULL, "
         sql &= "`descricao_tensao` = NULL, "
      Else
         sql &= "`id_tensao` = " & NumeroMySql(txtCodigoBobinaTensao.Text) & ", "
         sql &= "`descricao_tensao` = '" & EscaparMySql(txtDescricaoBobinaTensao.Text) & "', "
      End If

      '**************************
      ' 26) Identificador da Corrente
      ' 27) Descrição da Corrente
      '**************************
      If txtCodigoBobinaCorrente.Text = "" Then
         sql &= "`id_corrente` = NULL, "
         sql &= "`descricao_corrente` = NULL, "
      Else
         sql &= "`id_corrente` = " & NumeroMySql(txtCodigoBobinaCorrente.Text) & ", "
         sql &= "`descricao_corrente` = '" & EscaparMySql(txtDescricaoBobinaCorrente.Text) & "', "
      End If

      '******************************************
      '  28) Situação do Medidor
      '******************************************
      If cbSituacao.SelectedIndex > -1 Then
         ' Only the first character of the selected item is stored as the situation code.
         sql &= "`situacao` = '" & EscaparMySql(Microsoft.VisualBasic.Left(cbSituacao.SelectedItem.ToString, 1)) & "', "
      Else
         sql &= "`situacao` = NULL, "
      End If

      '*******************************************
      '  30) Tipo de Medição
      '*******************************************
      sql &= "`tipo_medicao` = '" & EscaparMySql(Microsoft.VisualBasic.Left(txtDescricaoTipoMedicao.Text, 1)) & "', "

      '*******************************************
      '  31) Constante Multiplicadora de kvarh
      '*******************************************
      sql &= "`const_kvarh` = " & SetDoubleMySql(CDbl(txtConstKvarh.Text)) & ", "

      '*******************************************
      '  32) Constante Multiplicadora de kvarh (Fora Ponta)
      '*******************************************
      sql &= "`const_kvarh_fp` = " & SetDoubleMySql(CDbl(txtConstKvarh_fp.Text)) & ", "

      ' CDbl converts with the current culture and throws if a box is empty or non-numeric, which
      ' ends Salvar before any SQL or audit runs. Limpar sets these boxes to "0" so that a cleared
      ' form still converts.
      sql &= "`const_kvarh_p` = " & SetDoubleMySql(CDbl(txtConstKvarh_p.Text)) & ", "

      sql &= "`const_kw` = " & SetDoubleMySql(CDbl(txtConstKw.Text)) & ", "

      sql &= "`const_kw_fp` = " & SetDoubleMySql(CDbl(txtConstKw_fp.Text)) & ", "

      sql &= "`const_kw_p` = " & SetDoubleMySql(CDbl(txtConstKw_p.Text)) & ", "

      sql &= "`const_kwh` = " & SetDoubleMySql(CDbl(txtConstKwh.Text)) & ", "

      sql &= "`const_kwh_fp` = " & SetDoubleMySql(CDbl(txtConstKwh_fp.Text)) & ", "

      sql &= "`const_kwh_p` = " & SetDoubleMySql(CDbl(txtConstKwh_p.Text)) & ", "

      '*******************************************
      '  29) Observações
      '*******************************************
      sql &= "`observacoes` = '" & EscaparMySql(txtObservacoes.Text) & "', "
      ' The same box is stored twice: as plain text escaped here, and as RTF markup through
      ' SetStringMySql.
      sql &= "`observacoes_rtf` = '" & SetStringMySql(txtObservacoes.Rtf, False) & "', "

      '******************
      '  USUÁRIO E DATA
      '******************
      sql &= "`id_usuario` = " & usuario.id & ", "
      ' This last assignment ends with a space instead of a comma, so the SET list closes cleanly
      ' and an optional WHERE can follow.
      sql &= "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

      ' The WHERE clause depends only on the control code being filled, not on cadastroIndividual.
      If txtCodigoControle.Text <> "" Then
         sql &= "WHERE `id` = " & NumeroMySql(txtCodigoControle.Text) & " "

         ' This audit entry is written before the update executes, so it is recorded whether or
         ' not Executar succeeds. CInt throws on a non-numeric code, whereas NumeroMySql above
         ' would only have quoted it.
         SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", CInt(txtCodigoControle.Text), "O", "0", "0", "", "")
      End If

      ' Executar's Boolean result decides between the post-save bookkeeping and the error message.
      If Executar(sql, True, True, 0) Then

         ' An empty key after a successful run means an insert happened. Storing the new id in the
         ' key makes the next save in individual mode an UPDATE of the same row.
         If txtCodigoControle.Text = "" Then
            'Cadastro : INSERT
            txtCodigoControle.Text = GetLastInsertID("`" & strBD_Medicao & "`.medidor")

            SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", CInt(txtCodigoControle.Text), "I", "0", "0", "", "")
         Else
            'Edição : UPDATE
            SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", CInt(txtCodigoControle.Text), "U", "0", "0", "", "")
         End If

         ' In individual mode the visible code mirrors the stored key, so the user sees the id
         ' that was just assigned.
         If cadastroIndividual Then
            txtCodigo.Text = txtCodigoControle.Text
         End If

         ' The stamp uses the local clock at the moment of display, not the value written to
         ' data_hora_usuario a moment earlier.
         lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
      Else
         ' On failure the key box is left as it was, so the form keeps its current insert or
         ' update mode for a retry.
         MsgBox("Ocorreu um erro ao gravar o medidor!", MsgBoxStyle.Critical)
      End If

   End Sub

   ''' <summary>
   ''' Deletion needs a loaded record and an explicit Yes; it targets the row by the control key.
   ''' After success, Limpar(False) clears the form and puts focus on the code box for the next
   ''' lookup.
   ''' </summary>
   Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

      If txtCodigoControle.Text = "" Then
         Exit Sub
      End If

      If MsgBox("Tem certeza de que deseja excluir o medidor selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

         Dim sql As String = ""

         sql = "DELETE "
         sql &= "FROM `" & strBD_Medicao & "`.`medidor` "
         ' The key goes through NumeroMySql, so a non-numeric value is compared as a quoted string
         ' rather than breaking the statement.
         sql &= "WHERE `id` = " & NumeroMySql(txtCodigoControle.Text) & " "

         If Executar(sql, True, True, 0) Then
            Call Limpar(False)
            MsgBox("Medidor excluído com sucesso!", MsgBoxStyle.Information)
         Else
            MsgBox("Ocorreu um erro ao excluir o medidor!", MsgBoxStyle.Critical)
         End If
      End If

   End Sub

   Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

      ' The form passes itself along with the measurement database name to the shared search
      ' routine.
      Call PesquisarMedidor(Me, "LocalizarMedidor", strBD_Medicao, "")

   End Sub

   Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click

      Me.Close()

   End Sub

   ''' <summary>
   ''' Owner is dereferenced without a check, so the form must have been shown with an owner.
   ''' Otherwise closing raises a NullReferenceException before Dispose runs.
   ''' </summary>
   Private Sub frmCadastroMedidor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

      Owner.BringToFront()
      MyBase.Dispose()

   End Sub

   ''' <summary>
   ''' A form-level KeyDown only sees keys typed into child controls when KeyPreview is on. Each
   ''' shortcut sets SuppressKeyPress so the keystroke does not also reach the focused control.
   ''' </summary>
   Private Sub frmCadastroMedidor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

      If e.Control Then
         Select Case e.KeyCode
            Case Keys.N
               e.SuppressKeyPress = True
               btNovo.PerformClick()

            Case Keys.S
               e.SuppressKeyPress = True
               btSalvar.PerformClick()

            Case Keys.E
               e.SuppressKeyPress = True
               ' Available is checked so that Ctrl+E cannot trigger deletion when the button has
               ' been hidden for non-admin users on load.
               If btExcluir.Available Then btExcluir.PerformClick()

            Case Keys.L
               e.SuppressKeyPress = True
               btPesquisar.PerformClick()

         End Select
      Else
         Select Case e.KeyCode
            Case Keys.Escape
               e.SuppressKeyPress = True
               btFechar.PerformClick()
         End Select
      End If

   End Sub

   Private Sub frmCadastroMedidor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      ' The delete button is shown only when the login equals "admin"; every other user gets a
      ' hidden button, which the Ctrl+E shortcut also respects.
      btExcluir.Visible = usuario.login = "admin"

      ' Each combo is filled from its own table. Salvar later expects these items to follow the
      ' five-character-id, description-from-character-9 layout.
      FillComboBox(cbFabricante, "fabricante")
      FillComboBox(cbTipoPadraoMedicao, "tipo_padrao_medicao")
      FillComboBox(cbDisjuntor, "disjuntor")

   End Sub

   ''' <summary>
   ''' Resets every control to the state Salvar treats as "nothing entered": empty codes become
   ''' NULL, unselected combos become NULL, unchecked dates become NULL, and constants become 0.
   ''' pNovoRegistro only chooses where focus lands afterwards.
   ''' </summary>
   Private Sub Limpar(ByVal pNovoRegistro As Boolean)

      ' Clearing the control key is what makes the next Salvar issue an INSERT instead of an
      ' UPDATE.
      txtCodigoControle.Clear()
      txtCodigo.Clear()
      txtCodigoAlmox.Clear()
      chkAtivo.Checked = True
      txtNumero.Clear()
      txtModelo.Clear()
      chkFaseA.Checked = False
      chkFaseB.Checked = False
      chkFaseC.Checked = False
      chkFaseN.Checked = False
      ' A zero digit count is written as 0 on the next save, not NULL.
      nudDigitos.Value = 0
      txtCodigoTipoMedidorAlmox.Clear()
      txtDescricaoTipoMedidorAlmox.Clear()
      txtCodigoTipoMedidor.Clear()
      txtDescricaoTipoMedidor.Clear()
      cbFabricante.SelectedIndex = -1
      txtCodigoBobinaCorrente.Clear()
      txtDescricaoBobinaCorrente.Clear()
      txtCodigoBobinaTensao.Clear()
      txtDescricaoBobinaTensao.Clear()
      txtCodigoTipoFase.Clear()
      txtDescricaoTipoFase.Clear()
      cbTipoPadraoMedicao.SelectedIndex = -1
      cbDisjuntor.SelectedIndex = -1
      cbSituacao.SelectedIndex = -1
      txtCodigoTransformador.Clear()
      txtDescricaoTransformador.Clear()
      txtDescricaoGrandezaMedida.Clear()
      txtDescricaoTipoMedicao.Clear()
      ' The constants get "0" rather than an empty string because Salvar passes each one to CDbl,
      ' which throws on empty text.
      txtConstKw.Text = "0"
      txtConstKw_fp.Text = "0"
      txtConstKw_p.Text = "0"
      txtConstKvarh.Text = "0"
      txtConstKvarh_fp.Text = "0"
      txtConstKvarh_p.Text = "0"
      txtConstKwh.Text = "0"
      txtConstKwh_fp.Text = "0"
      txtConstKwh_p.Text = "0"
      dtpDataAquisicao.Value = Now
      ' The value is set to now before unchecking, so ticking the box later starts from today;
      ' while unchecked, Salvar writes NULL for this date.
      dtpDataAquisicao.Checked = False
      dtpDataInstalacao.Value = Now
      dtpDataInstalacao.Checked = False
      dtpDataFabricacao.Value = Now
      dtpDataFabricacao.Checked = False
      dtpDataDesativacao.Value = Now
      dtpDataDesativacao.Checked = False
      txtCodigoUnidadeConsumidora.Clear()
      txtZonaLivroConta.Clear()
      txtRota.Clear()
      txtSequencia.Clear()
      txtGrupo.Clear()
      txtClasse.Clear()
      txtSubClasse.Clear()
      txtNome.Clear()
      txtEndereco.Clear()
      txtNumeroEndereco.Clear()
      txtCep.Clear()
      txtComplemento.Clear()
      txtBairro.Clear()
      txtDistrito.Clear()
      txtMunicipio.Clear()
      txtUf.Clear()
      txtFaseUc.Clear()
      txtSituacao.Clear()
      txtUltimaLeitura.Clear()
      txtUltimaLeituraForaPonta.Clear()
      txtUltimaLeituraIntermediaria.Clear()
      txtUltimaLeituraPonta.Clear()
      ' The font-size combo only formats the observations box and is not part of the saved record.
      cbFontSize.SelectedIndex = -1
      txtObservacoes.Clear()

      'Isso aqui faz com que podemos cadastrar novos medidores em lote a qualquer
      'momento sem deixar isso ativado, pois a ação padrão é cadastrar 1 a 1
      lbAlteracao.Text = ""
      cadastroIndividual = True
      ' The batch numbering fields are zeroed together with the flag, so no range from an earlier
      ' batch carries into the next save.
      numeroMedidorPrefixo = ""
      numeroMedidorInicial = 0
      numeroMedidorFinal = 0
      numeroDigitosFormat = 0

      If pNovoRegistro Then
         ' A new record starts at the meter number box; after a delete or a reset, focus goes to
         ' the code box instead.
         txtNumero.Select()
      Else
         txtCodigo.Select()
      End If

   End Sub

End Class
