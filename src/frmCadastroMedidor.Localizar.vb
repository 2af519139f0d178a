' Loads a meter record from the measurement database into this form and keeps related fields in
' step. LocalizarMedidor clears the form and queries the meter row by id. It then fills text
' boxes, check boxes, combos and date pickers, and enables the reading boxes that match the
' measurement type. Last, it calls LocalizarUnidadeConsumidora, which reads the id back from
' txtCodigoControle to find the linked consumer unit. LocalizarTransformador fills only the
' transformer pair, and SetConstantes enables the constant boxes from a combo index. The event
' handlers select text on focus, filter keystrokes, and start a lookup on Enter or a search on F3.
Imports ADODB
Imports Modulos

Partial Public Class frmCadastroMedidor
    Inherits Form

#Region "Métodos..."

    ''' <summary>
    ''' Fills the form from one medidor row; when the query fails or finds no row, the form stays as
    ''' Limpar left it and only the focus step at the end runs.
    ''' </summary>
    Public Sub LocalizarMedidor(ByVal pIdMedidor As Integer)

        Dim strSQL As String = ""
        Dim rsConsulta As New ADODB.Recordset

        ' Clearing before the query means values from a previously shown meter never survive when
        ' the new id has no row.
        Limpar(False)

        ' SELECT * means every column name read below must exist in the medidor table of the
        ' strBD_Medicao database, including the descricao_* columns paired with each id; a missing
        ' name raises at its Fields lookup.
        strSQL = "SELECT * "
        strSQL += "FROM `" & strBD_Medicao & "`.`medidor` "
        strSQL += "WHERE `id` = " & pIdMedidor & " "

        If classMySQL.Consultar(strSQL, rsConsulta) Then

            If rsConsulta.RecordCount > 0 Then

                ' Set only on this branch, so a lookup that finds no row does not change it here.
                cadastroIndividual = True

                '----------------------------------------------------------------------------------------------
                'Preenche rapidamente os campos da tela para posterior inclusão ou atualização.
                '----------------------------------------------------------------------------------------------
                txtCodigoControle.Text = pIdMedidor
                ' txtCodigoControle must hold the id before LocalizarUnidadeConsumidora runs at
                ' the end, because that method reads the id from this box and not from a
                ' parameter.
                txtCodigo.Text = txtCodigoControle.Text

                ' ToString of a DBNull gives an empty string, so both null and empty show "0"; for
                ' example null gives "0" and 123 gives "123".
                txtCodigoAlmox.Text = IIf(String.IsNullOrEmpty(rsConsulta.Fields("id_almox").Value.ToString), 0, rsConsulta.Fields("id_almox").Value.ToString)

                txtNumero.Text = IIf(String.IsNullOrEmpty(rsConsulta.Fields("numero").Value.ToString), 0, rsConsulta.Fields("numero").Value.ToString)

                txtModelo.Text = IIf(String.IsNullOrEmpty(rsConsulta.Fields("modelo").Value.ToString), "", rsConsulta.Fields("modelo").Value.ToString)

                ' Phases are matched by substring, so "ABN" ticks A, B and N and clears C; a null
                ' gives an empty string and clears all four.
                chkFaseA.Checked = rsConsulta.Fields("fase_ligacao").Value.ToString.Contains("A")
                chkFaseB.Checked = rsConsulta.Fields("fase_ligacao").Value.ToString.Contains("B")
                chkFaseC.Checked = rsConsulta.Fields("fase_ligacao").Value.ToString.Contains("C")
                chkFaseN.Checked = rsConsulta.Fields("fase_ligacao").Value.ToString.Contains("N")

                ' Null shows 0; otherwise the string is converted to Decimal on assignment, and a
                ' value outside the control's Minimum and Maximum throws
                ' ArgumentOutOfRangeException.
                nudDigitos.Value = IIf(String.IsNullOrEmpty(rsConsulta.Fields("numero_digitos").Value.ToString), 0, rsConsulta.Fields("numero_digitos").Value.ToString)

                ' Visual Basic converts the value to Boolean, so for a numeric column 0 clears the
                ' box and any other number ticks it.
                chkAtivo.Checked = rsConsulta.Fields("ativo").Value

                ' Each optional lookup follows the same pattern: a null id clears both the code
                ' and description boxes, otherwise the id and its matching descricao column are
                ' shown together.
                If IsDBNull(rsConsulta.Fields("id_tipo_medidor_almox").Value) Then
                    txtCodigoTipoMedidorAlmox.Clear()
                    txtDescricaoTipoMedidorAlmox.Clear()
                Else
                    txtCodigoTipoMedidorAlmox.Text = rsConsulta.Fields("id_tipo_medidor_almox").Value
                    txtDescricaoTipoMedidorAlmox.Text = rsConsulta.Fields("descricao_tipo_medidor_almox").Value.ToString
                End If

                If IsDBNull(rsConsulta.Fields("id_tipo_medidor").Value) Then
                    txtCodigoTipoMedidor.Clear()
                    txtDescricaoTipoMedidor.Clear()
                Else
                    txtCodigoTipoMedidor.Text = rsConsulta.Fields("id_tipo_medidor").Value
                    txtDescricaoTipoMedidor.Text = rsConsulta.Fields("descricao_tipo_medidor").Value.ToString
                End If

                ' Combo items are matched by prefix, the id padded to five digits plus " - "; id 7
                ' searches for "00007 - ". FindString returns -1 when nothing matches, which
                ' leaves no item selected, just as a null id does.
                If IsDBNull(rsConsulta.Fields("id_fabricante").Value) Then
                    cbFabricante.SelectedIndex = -1
                Else
                    cbFabricante.SelectedIndex = cbFabricante.FindString(Format(rsConsulta.Fields("id_fabricante").Value, "00000") & " - ")
                End If

                If IsDBNull(rsConsulta.Fields("id_corrente").Value) Then
                    txtCodigoBobinaCorrente.Clear()
                    txtDescricaoBobinaCorrente.Clear()
                Else
                    txtCodigoBobinaCorrente.Text = rsConsulta.Fields("id_corrente").Value
                    txtDescricaoBobinaCorrente.Text = rsConsulta.Fields("descricao_corrente").Value.ToString
                End If

                If IsDBNull(rsConsulta.Fields("id_tensao").Value) Then
                    txtCodigoBobinaTensao.Clear()
                    txtDescricaoBobinaTensao.Clear()
                Else
                    txtCodigoBobinaTensao.Text = rsConsulta.Fields("id_tensao").Value
                    txtDescricaoBobinaTensao.Text = rsConsulta.Fields("descricao_tensao").Value.ToString
                End If

                If IsDBNull(rsConsulta.Fields("id_tipo_fase").Value) Then
                    txtCodigoTipoFase.Clear()
                    txtDescricaoTipoFase.Clear()
                Else
                    txtCodigoTipoFase.Text = rsConsulta.Fields("id_tipo_fase").Value
                    txtDescricaoTipoFase.Text = rsConsulta.Fields("descricao_tipo_fase").Value.ToString
                End If

                If IsDBNull(rsConsulta.Fields("id_tipo_padrao_medicao").Value) Then
                    cbTipoPadraoMedicao.SelectedIndex = -1
                Else
                    cbTipoPadraoMedicao.SelectedIndex = cbTipoPadraoMedicao.FindString(Format(rsConsulta.Fields("id_tipo_padrao_medicao").Value, "00000") & " - ")
                End If

                If IsDBNull(rsConsulta.Fields("id_disjuntor").Value) Then
                    cbDisjuntor.SelectedIndex = -1
                Else
                    cbDisjuntor.SelectedIndex = cbDisjuntor.FindString(Format(rsConsulta.Fields("id_disjuntor").Value, "00000") & " - ")
                End If

                ' Unlike the other combos, situacao is not padded, so an item must start with the
                ' raw code followed by " - "; "L" searches for "L - ".
                cbSituacao.SelectedIndex = cbSituacao.FindString(rsConsulta.Fields("situacao").Value & " - ")

                If IsDBNull(rsConsulta.Fields("id_transformador").Value) Then
                    txtCodigoTransformador.Clear()
                    txtDescricaoTransformador.Clear()
                Else
                    txtCodigoTransformador.Text = rsConsulta.Fields("id_transformador").Value
                    txtDescricaoTransformador.Text = rsConsulta.Fields("descricao_transformador").Value.ToString
                End If

                ' Only the description of the measured quantity is shown; no id for it is read
                ' here.
                txtDescricaoGrandezaMedida.Text = rsConsulta.Fields("descricao_tipo_grandeza_medida").Value.ToString

                ' tipo_medicao decides which reading boxes are editable: "N" leaves only the
                ' single kWh reading, "E" enables fora ponta, intermediária and ponta and disables
                ' the single one, and any other value, null included, enables all four and shows
                ' no description.
                If rsConsulta.Fields("tipo_medicao").Value.ToString = "N" Then
                    txtDescricaoTipoMedicao.Text = "NORMAL"
                    labelLeituraKwh.Enabled = True
                    txtUltimaLeitura.Enabled = True
                    labelLeituraKwhForaPonta.Enabled = False
                    txtUltimaLeituraForaPonta.Enabled = False
                    labelLeituraKwhIntermediaria.Enabled = False
                    txtUltimaLeituraIntermediaria.Enabled = False
                    labelLeituraKwhPonta.Enabled = False
                    txtUltimaLeituraPonta.Enabled = False
                ElseIf rsConsulta.Fields("tipo_medicao").Value.ToString = "E" Then
                    txtDescricaoTipoMedicao.Text = "ELETRÔNICA"
                    labelLeituraKwh.Enabled = False
                    txtUltimaLeitura.Enabled = False
                    labelLeituraKwhForaPonta.Enabled = True
                    txtUltimaLeituraForaPonta.Enabled = True
                    labelLeituraKwhIntermediaria.Enabled = True
                    txtUltimaLeituraIntermediaria.Enabled = True
                    labelLeituraKwhPonta.Enabled = True
                    txtUltimaLeituraPonta.Enabled = True
                Else
                    txtDescricaoTipoMedicao.Text = ""
                    labelLeituraKwh.Enabled = True
                    txtUltimaLeitura.Enabled = True
                    labelLeituraKwhForaPonta.Enabled = True
                    txtUltimaLeituraForaPonta.Enabled = True
                    labelLeituraKwhIntermediaria.Enabled = True
                    txtUltimaLeituraIntermediaria.Enabled = True
                    labelLeituraKwhPonta.Enabled = True
                    txtUltimaLeituraPonta.Enabled = True
                End If

                ' These constants are filled whatever their enabled state; which of them can be
                ' edited is set by SetConstantes, not here.
                txtConstKvarh.Text = rsConsulta.Fields("const_kvarh").Value
                txtConstKvarh_fp.Text = rsConsulta.Fields("const_kvarh_fp").Value
                txtConstKvarh_p.Text = rsConsulta.Fields("const_kvarh_p").Value
                txtConstKw.Text = rsConsulta.Fields("const_kw").Value
                txtConstKw_fp.Text = rsConsulta.Fields("const_kw_fp").Value
                txtConstKw_p.Text = rsConsulta.Fields("const_kw_p").Value
                txtConstKwh.Text = rsConsulta.Fields("const_kwh").Value
                txtConstKwh_fp.Text = rsConsulta.Fields("const_kwh_fp").Value
                txtConstKwh_p.Text = rsConsulta.Fields("const_kwh_p").Value

                ' A null date is shown by unchecking the picker, and its Value is not changed.
                ' A stored date ticks it, which Mono's picker does not do by itself when Value is set.
                If IsDBNull(rsConsulta.Fields("data_aquisicao").Value) Then
                    dtpDataAquisicao.Checked = False
                Else
                    dtpDataAquisicao.Value = rsConsulta.Fields("data_aquisicao").Value
                    dtpDataAquisicao.Checked = True
                End If
                If IsDBNull(rsConsulta.Fields("data_instalacao").Value) Then
                    dtpDataInstalacao.Checked = False
                Else
                    dtpDataInstalacao.Value = rsConsulta.Fields("data_instalacao").Value
                    dtpDataInstalacao.Checked = True
                End If
                If IsDBNull(rsConsulta.Fields("data_fabricacao").Value) Then
                    dtpDataFabricacao.Checked = False
                Else
                    dtpDataFabricacao.Value = rsConsulta.Fields("data_fabricacao").Value
                    dtpDataFabricacao.Checked = True
                End If
                If IsDBNull(rsConsulta.Fields("data_desativacao").Value) Then
                    dtpDataDesativacao.Checked = False
                Else
                    dtpDataDesativacao.Value = rsConsulta.Fields("data_desativacao").Value
                    dtpDataDesativacao.Checked = True
                End If

                ' Readings are filled even in boxes that the tipo_medicao step disabled, so a
                ' disabled box still shows its stored value.
                txtUltimaLeitura.Text = rsConsulta.Fields("ultima_leitura_kwh").Value
                txtUltimaLeituraForaPonta.Text = rsConsulta.Fields("ultima_leitura_kwh_fora_ponta").Value
                txtUltimaLeituraIntermediaria.Text = rsConsulta.Fields("ultima_leitura_kwh_intermediaria").Value
                txtUltimaLeituraPonta.Text = rsConsulta.Fields("ultima_leitura_kwh_ponta").Value


                ' A stored value that the RichTextBox does not accept as RTF makes the Rtf setter
                ' throw; the exception message is then shown as plain text in the same box.
                Try
                    txtObservacoes.Rtf = rsConsulta.Fields("observacoes_rtf").Value.ToString
                Catch ex As Exception
                    txtObservacoes.Text = ex.Message
                End Try

                ' Shows the timestamp as day/month/year followed by a 24-hour hour:minute and
                ' "hs"; when it is null the label is not touched here.
                If Not IsDBNull(rsConsulta.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & _
                                         Format(rsConsulta.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", " & _
                                         "às " & Format(rsConsulta.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If

                ' Called last and only on a hit, after txtCodigoControle and txtNumero are filled,
                ' since it reads the id from the first and names the meter by the second in its
                ' warnings.
                LocalizarUnidadeConsumidora()

            End If
        End If

        ' Runs on hit and miss alike, so the code box is selected and the next code can be typed
        ' over it.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Clears the transformer pair first; on a hit shows the given id and the instalacao column as
    ''' its description, on a miss both stay empty, and focus goes to the code box either way.
    ''' </summary>
    Public Sub LocalizarTransformador(ByVal pIdTransformador As Integer)

        Dim strSQL As String = ""
        Dim rsConsulta As New ADODB.Recordset

        txtCodigoTransformador.Clear()
        txtDescricaoTransformador.Clear()

        strSQL = "SELECT `instalacao` "
        strSQL += "FROM `" & strBD_Medicao & "`.`transformador` "
        strSQL += "WHERE `id` = " & pIdTransformador & " "

        If classMySQL.Consultar(strSQL, rsConsulta) Then

            If rsConsulta.RecordCount > 0 Then
                txtCodigoTransformador.Text = pIdTransformador
                txtDescricaoTransformador.Text = rsConsulta.Fields("instalacao").Value.ToString
            End If
        End If

        txtCodigoTransformador.Select()
        txtCodigoTransformador.SelectAll()

    End Sub

    ''' <summary>
    ''' Takes no parameter; it returns early when txtCodigoControle is empty or not an integer, so
    ''' nothing is queried before a meter has been loaded.
    ''' </summary>
    Private Sub LocalizarUnidadeConsumidora()

        Dim strSQL As String = ""
        Dim rsConsulta As New ADODB.Recordset

        If txtCodigoControle.Text = "" Then Exit Sub

        Dim idMedidor As Integer
        If Not Integer.TryParse(txtCodigoControle.Text, idMedidor) Then Exit Sub

        ' zlc is split by position: 3 characters from the left for zona, 2 from position 4 for
        ' livro, 6 from the right for conta; "12345678901" becomes "123", "45", "678901", shown
        ' later as "123.45.678901". The uc table has no database prefix, so it is read from the
        ' connection's default database.
        strSQL = "SELECT `id`, "
        strSQL += "CONVERT(LEFT(`zlc`, 3) USING utf8) AS `zona`, "
        strSQL += "CONVERT(MID(`zlc`, 4, 2) USING utf8) AS `livro`, "
        strSQL += "CONVERT(RIGHT(`zlc`, 6) USING utf8) AS `conta`, "
        strSQL += "`rota`, `sequencia`, `grupo`, `id_classe`, `descricao_classe`, "
        strSQL += "`nome`, `endereco`, `numero`, `cep`, `complemento`, `bairro`, `distrito`, `cidade`, `uf`, "
        strSQL += "`situacao`, `tipo_fase` "
        strSQL += "FROM `uc` "
        strSQL += "WHERE `id_medidor` = " & idMedidor & " "

        If classMySQL.Consultar(strSQL, rsConsulta) Then

            'No cadastro atual apareceu um medidor que estava relacionado a duas UC,
            'já retificado isso, porém para evitar que hajam outros casos semelhantes,
            'foi implementada essa validação.
            Select Case rsConsulta.RecordCount
                ' The warning names the meter by txtNumero; the consumer unit boxes are not
                ' cleared on this branch.
                Case 0
                    MsgBox("O medidor `" & txtNumero.Text & "` não está vinculado a nenhuma unidade consumidora!", MsgBoxStyle.Exclamation)
                Case 1
                    txtCodigoUnidadeConsumidora.Text = rsConsulta.Fields("id").Value
                    txtZonaLivroConta.Text = rsConsulta.Fields("zona").Value.ToString & "." & rsConsulta.Fields("livro").Value.ToString & "." & rsConsulta.Fields("conta").Value.ToString

                    If IsDBNull(rsConsulta.Fields("rota").Value) Then
                        txtRota.Clear()
                    Else
                        ' Rota and sequência are zero-padded to four digits, so 12 shows as
                        ' "0012"; a null clears the box.
                        txtRota.Text = Format(rsConsulta.Fields("rota").Value, "0000")
                    End If
                    If IsDBNull(rsConsulta.Fields("sequencia").Value) Then
                        txtSequencia.Clear()
                    Else
                        txtSequencia.Text = Format(rsConsulta.Fields("sequencia").Value, "0000")
                    End If

                    txtGrupo.Text = rsConsulta.Fields("grupo").Value.ToString
                    txtClasse.Text = rsConsulta.Fields("id_classe").Value.ToString
                    txtSubClasse.Text = rsConsulta.Fields("descricao_classe").Value.ToString

                    txtNome.Text = rsConsulta.Fields("nome").Value.ToString
                    txtEndereco.Text = rsConsulta.Fields("endereco").Value.ToString
                    txtNumeroEndereco.Text = rsConsulta.Fields("numero").Value.ToString
                    txtCep.Text = rsConsulta.Fields("cep").Value.ToString
                    txtComplemento.Text = rsConsulta.Fields("complemento").Value.ToString
                    txtBairro.Text = rsConsulta.Fields("bairro").Value.ToString
                    txtDistrito.Text = rsConsulta.Fields("distrito").Value.ToString
                    txtMunicipio.Text = rsConsulta.Fields("cidade").Value.ToString
                    txtUf.Text = rsConsulta.Fields("uf").Value.ToString
                    txtFaseUc.Text = rsConsulta.Fields("tipo_fase").Value.ToString

                    Select Case rsConsulta.Fields("situacao").Value.ToString
                        Case "L"
                            txtSituacao.Text = "Ligado"
                        Case "D"
                            txtSituacao.Text = "Desligado"
                        Case "I"
                            txtSituacao.Text = "Desativado"
                        Case "C"
                            txtSituacao.Text = "Cortado"
                    End Select

                ' Walks from the current record to EOF and builds one "id - nome" line for each
                ' linked unit; none of the unit's boxes are filled on this branch.
                Case Else
                    Dim strUC As String = ""
                    Do Until rsConsulta.EOF
                        strUC += rsConsulta.Fields("id").Value & " - " & rsConsulta.Fields("nome").Value.ToString & vbCrLf
                        rsConsulta.MoveNext()
                    Loop
                    MsgBox("O medidor `" & txtNumero.Text & "` está vinculado a mais de uma unidade consumidora!" & vbCrLf & vbCrLf & strUC & vbCrLf & "Por favor, verifique.", MsgBoxStyle.Exclamation)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Index 0 enables only kWh; 1 or 2 enable kWh, kW and kvarh; 3 enables the six fora ponta and
    ''' ponta boxes and disables the three plain ones; any other index, -1 included, disables all
    ''' nine.
    ''' </summary>
    Private Sub SetConstantes(ByVal pIndexComboGrandeza As Integer)

        txtConstKvarh.Enabled = pIndexComboGrandeza = 1 Or pIndexComboGrandeza = 2
        txtConstKw.Enabled = pIndexComboGrandeza = 1 Or pIndexComboGrandeza = 2
        txtConstKwh.Enabled = pIndexComboGrandeza = 0 Or pIndexComboGrandeza = 1 Or pIndexComboGrandeza = 2

        txtConstKvarh_fp.Enabled = pIndexComboGrandeza = 3
        txtConstKw_fp.Enabled = pIndexComboGrandeza = 3
        txtConstKwh_fp.Enabled = pIndexComboGrandeza = 3
        txtConstKvarh_p.Enabled = pIndexComboGrandeza = 3
        txtConstKw_p.Enabled = pIndexComboGrandeza = 3
        txtConstKwh_p.Enabled = pIndexComboGrandeza = 3

    End Sub

#End Region

#Region "Eventos..."

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        ' Selecting on focus lets a newly typed code replace the old one instead of being appended
        ' to it.
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        ' Enter only triggers a lookup when the text parses as an Integer; the key press is
        ' suppressed so the text box does not handle it as well. The string is converted
        ' implicitly to the Integer parameter.
        If e.KeyCode = Keys.Enter Then
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                LocalizarMedidor(txtCodigo.Text)
            End If
        End If
        ' F3 opens the meter search, passing this form, the method name as text and the database
        ' name.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            modPesquisa.PesquisarMedidor(Me, "LocalizarMedidor", strBD_Medicao, "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Every keystroke in the code box goes through SomenteInteger, together with the box
        ' itself.
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtNumero_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero.GotFocus
        txtNumero.SelectAll()
    End Sub

    ''' <summary>
    ''' Each constant box has the same pair of handlers: select all on focus so typing replaces the
    ''' value, and SomenteDouble on each keystroke.
    ''' </summary>
    Private Sub txtConstKvarh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKvarh.GotFocus
        txtConstKvarh.SelectAll()
    End Sub

    Private Sub txtConstKvarh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKvarh.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtConstKvarh, False)
    End Sub

    Private Sub txtConstKvarh_fp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKvarh_fp.GotFocus
        txtConstKvarh_fp.SelectAll()
    End Sub

    Private Sub txtConstKvarh_fp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKvarh_fp.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtConstKvarh_fp, False)
    End Sub

    Private Sub txtConstKvarh_p_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKvarh_p.GotFocus
        txtConstKvarh_p.SelectAll()
    End Sub

    Private Sub txtConstKvarh_p_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKvarh_p.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtConstKvarh_p, False)
    End Sub

    Private Sub txtConstKw_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKw.GotFocus
        txtConstKw.SelectAll()
    End Sub

    Private Sub txtConstKw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKw.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtConstKw, False)
    End Sub

    Private Sub txtConstKw_fp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKw_fp.GotFocus
        txtConstKw_fp.SelectAll()
    End Sub

    Private Sub txtConstKw_fp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKw_fp.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtConstKw_fp, False)
    End Sub

    Private Sub txtConstKw_p_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKw_p.GotFocus
        txtConstKw_p.SelectAll()
    End Sub

    Private Sub txtConstKw_p_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKw_p.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtConstKw_p, False)
    End Sub

    Private Sub txtConstKwh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKwh.GotFocus
        txtConstKwh.SelectAll()
    End Sub

    Private Sub txtConstKwh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKwh.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtConstKwh, False)
    End Sub

#End Region

End Class
