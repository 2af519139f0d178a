Imports System.Windows.Forms
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports ADODB
Imports Apoio.UI

Public Class frmCadastroPotencia

	''' <summary>
	''' Schema name put in front of the `potencia` table in every SQL statement this form builds.
	''' The constructor sets it once, and insert, update, delete, select and search all use it.
	''' </summary>
	Dim bd_medicao As String


	''' <summary>
	''' Takes the schema that qualifies the `potencia` table for all of this form's queries.
	''' </summary>
	Public Sub New(ByVal pStrBD_Medicao As String)

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		bd_medicao = pStrBD_Medicao

	End Sub

	Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
		' Clears the form and puts focus on the minimum power field so a new record can be typed.
		Limpar(True)
	End Sub

	''' <summary>
	''' Checks run in order: minimum filled, maximum filled, minimum not above maximum, unit chosen.
	''' The first one that fails shows its message, focuses its field and stops, so nothing is
	''' written until all four pass.
	''' </summary>
	Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
		If txtPotenciaMinima.Text = "" Then
			MsgBox("Por favor, digite a potência mínima!", MsgBoxStyle.Exclamation)
			txtPotenciaMinima.Select()
		Else If txtPotenciaMaxima.Text = "" Then
			MsgBox("Por favor, digite a potência máxima!", MsgBoxStyle.Exclamation)
			txtPotenciaMaxima.Select()
		Else If Convert.ToDouble(txtPotenciaMinima.Text) > Convert.ToDouble(txtPotenciaMaxima.Text) Then
			MsgBox("A potência mínima não pode ser maior do que a potência máxima!", MsgBoxStyle.Exclamation)
			txtPotenciaMinima.Select()
		Else If cbUnidade.SelectedIndex = -1 Then
			MsgBox("Por favor, selecione a unidade de medida!", MsgBoxStyle.Exclamation)
			cbUnidade.Select()
		Else

			Dim lSql As String = ""
			' An empty hidden control code means the record has never been saved, so it is
			' inserted; otherwise that id is updated. MySQL's INSERT ... SET form lets both
			' statements share the column list below.
			If txtCodigoControle.Text = "" Then
				lSql = "INSERT INTO " & bd_medicao & ".`potencia` SET "
			Else
				lSql = "UPDATE " & bd_medicao & ".`potencia` SET "
			End If
			' The description goes in as parameter @p0, which ExecutarComParametros fills from
			' txtDescricao.Text. The other values are written straight into the statement text.
			lSql = lSql & "`descricao` = @p0, "
			lSql = lSql & "`potencia_minima` = " & SetDoubleMySql(txtPotenciaMinima.Text) & ", "
			lSql = lSql & "`potencia_maxima` = " & SetDoubleMySql(txtPotenciaMaxima.Text) & ", "
			lSql = lSql & "`unidade` = '" & cbUnidade.SelectedItem.ToString & "', "
			' The Boolean becomes the text True or False, which MySQL reads as 1 or 0.
			lSql = lSql & "`ativo` = " & chkAtivo.Checked & ", "
			lSql = lSql & "`id_usuario` = " & usuario.id & ", "
			lSql = lSql & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
			' Only an update gets the WHERE clause on the loaded id.
			If txtCodigoControle.Text <> "" Then
				lSql = lSql & "WHERE `id` = " & txtCodigoControle.Text & " "
			End If

			If ExecutarComParametros(lSql, True, 0, txtDescricao.Text) Then

				If txtCodigoControle.Text = "" Then
					' After an insert, the new id is stored as five digits (42 becomes "00042").
					' This makes the next save of the same record an UPDATE.
					txtCodigoControle.Text = Format(GetLastInsertID("potencia"), "00000")
				End If
				txtCodigo.Text = txtCodigoControle.Text
				' The label shows the local clock at save time; it is not read back from the
				' database.
				lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"

				MsgBox("Potência gravada com sucesso!", MsgBoxStyle.Information)

			Else
				MsgBox("Ocorreu um erro ao gravar a potência", MsgBoxStyle.Exclamation)
			End If

			' Whether or not the save worked, focus goes back to the code field with its text
			' selected.
			txtCodigo.Select()
			txtCodigo.SelectAll()
		End If
	End Sub

	Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

		' If no record is loaded, there is nothing to delete.
		If txtCodigoControle.Text = "" Then Exit Sub

		If MsgBox("Tem certeza de que deseja excluir a potência selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

			Dim lSql As String = ""
			lSql = "DELETE "
			lSql = lSql & "FROM " & bd_medicao & ".`potencia` "
			lSql = lSql & "WHERE `id` = " & txtCodigoControle.Text & " "
			If Executar(lSql, True, True, 0) Then
				' After a successful delete the form is cleared and focus goes to the code field,
				' ready for another lookup.
				Limpar(False)
				MsgBox("Potência excluída com sucesso!", MsgBoxStyle.Information)
			Else
				MsgBox("Ocorreu um erro ao excluir a potência!", MsgBoxStyle.Critical)
			End If


		End If

	End Sub

	Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
		' Opens the search, passing this form and the name of its public LocalizarPotencia method
		' as a string.
		PesquisarPotencia(Me, "LocalizarPotencia", bd_medicao, "")
	End Sub

	Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
		Me.Close()
	End Sub

	Private Sub cbUnidade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUnidade.SelectedIndexChanged
		MontaDescricao()
	End Sub

	Private Sub frmCadastroPotencia_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Brings the owning form back to the front before this one is disposed.
		Owner.BringToFront()
		Me.Dispose()
	End Sub

	Private Sub frmCadastroPotencia_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' Ctrl+N new, Ctrl+S save, Ctrl+E delete, Ctrl+L search; Escape with no Ctrl closes the
		' form. SuppressKeyPress keeps the letter out of whatever control has focus.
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
					' The button is hidden for non-admin users, so Available is false and the
					' shortcut does nothing for them.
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

	Private Sub frmCadastroPotencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		' Only the login "admin" sees the delete button.
		btExcluir.Visible = (usuario.login = "admin")
		' If there is only one unit, it is selected at once.
		If cbUnidade.Items.Count = 1 Then cbUnidade.SelectedIndex = 0
	End Sub

	Private Sub Limpar(ByVal pNovoRegistro As Boolean)
		txtCodigoControle.Clear()
		txtCodigo.Clear()
		txtDescricao.Clear()
		txtPotenciaMinima.Clear()
		txtPotenciaMaxima.Clear()
		' New or cleared records default to active.
		chkAtivo.Checked = True
		lbAlteracao.Text = ""
		' A single unit stays preselected; with several units the choice is left empty so the user
		' must pick one.
		If cbUnidade.Items.Count = 1 Then
			cbUnidade.SelectedIndex = 0
		Else
			cbUnidade.SelectedIndex = -1
		End If
		If pNovoRegistro Then
			txtPotenciaMinima.Select()
		Else
			txtCodigo.Select()
		End If
	End Sub

	''' <summary>
	''' Clears the form first, then fills it if the id exists. An unknown id therefore leaves an
	''' empty form with focus on the code field.
	''' </summary>
	Public Sub LocalizarPotencia(ByVal pIdPotencia As Integer)

		Dim lSql As String = ""
		Dim lRst As New Recordset

		Limpar(False)

		lSql = "SELECT `descricao`, `potencia_minima`, `potencia_maxima`, `unidade`, `ativo`, `id_usuario`, `data_hora_usuario` "
		lSql = lSql & "FROM " & bd_medicao & ".`potencia` "
		lSql = lSql & "WHERE `id` = " & pIdPotencia & " "

		If Consultar(lSql, lRst, True, True) Then

			If lRst.RecordCount > 0 Then
				txtCodigoControle.Text = Format(pIdPotencia, "00000")
				txtCodigo.Text = txtCodigoControle.Text
				txtDescricao.Text = lRst.Fields("descricao").Value.ToString
				' Setting these texts fires TextChanged, and selecting the unit fires
				' SelectedIndexChanged; each calls MontaDescricao. Once minimum, maximum and unit
				' are all set, the description shown is rebuilt from them in place of the stored
				' one.
				txtPotenciaMinima.Text = lRst.Fields("potencia_minima").Value
				txtPotenciaMaxima.Text = lRst.Fields("potencia_maxima").Value
				' FindStringExact returns -1 when the stored unit is not in the list, which leaves
				' no unit selected.
				cbUnidade.SelectedIndex = cbUnidade.FindStringExact(lRst.Fields("unidade").Value.ToString)
				chkAtivo.Checked = CBool(lRst.Fields("ativo").Value)

				' A null timestamp leaves the label blank, as Limpar left it.
				If Not IsDBNull(lRst.Fields("data_hora_usuario").Value) Then
					lbAlteracao.Text = "Última alteração: " & Format(lRst.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(lRst.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
				End If
			End If

		End If

		txtCodigo.Select()
		txtCodigo.SelectAll()

	End Sub

	''' <summary>
	''' Builds the description only when both powers and a unit are present. For example, 5 and 10
	''' with unit W gives "5/10W", and 5 and 5 gives "5W". The check compares text, which the
	''' LostFocus formatting keeps consistent.
	''' </summary>
	Private Sub MontaDescricao()
		If txtPotenciaMinima.Text <> "" And txtPotenciaMaxima.Text <> "" And cbUnidade.SelectedIndex >= 0 Then
			If txtPotenciaMinima.Text = txtPotenciaMaxima.Text Then
				txtDescricao.Text = txtPotenciaMinima.Text & cbUnidade.Text
			Else
				txtDescricao.Text = txtPotenciaMinima.Text & "/" & txtPotenciaMaxima.Text & cbUnidade.Text
			End If
		End If
	End Sub

	Private Sub txtCodigo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
		txtCodigo.SelectAll()
	End Sub

	Private Sub txtCodigo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

		If e.KeyCode = Keys.Enter Then
			' Enter loads the typed code only if it parses as an Integer; otherwise the key goes
			' through unchanged.
			If Integer.TryParse(txtCodigo.Text, Nothing) Then
				e.SuppressKeyPress = True
				LocalizarPotencia(CInt(txtCodigo.Text))
			End If
		End If

		' F3 opens the same search as the search button.
		If e.KeyCode = Keys.F3 Then
			e.SuppressKeyPress = True
			Call PesquisarPotencia(Me, "LocalizarPotencia", bd_medicao, "")
		End If

	End Sub

	Private Sub txtCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
		SomenteInteger(e.KeyChar, txtCodigo, False)
	End Sub

	Private Sub txtPotenciaMinima_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPotenciaMinima.GotFocus
		txtPotenciaMinima.SelectAll()
	End Sub

	Private Sub txtPotenciaMinima_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPotenciaMinima.KeyPress
		SomenteDouble(e.KeyChar, txtPotenciaMinima, False)
	End Sub

	Private Sub txtPotenciaMinima_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPotenciaMinima.LostFocus
		If txtPotenciaMinima.Text <> "" Then
			' Reformats to at most two decimals with no trailing zeros, using the current
			' culture's separator. For example, 2.456 becomes 2.46 and 7.50 becomes 7.5.
			txtPotenciaMinima.Text = Format(Convert.ToDouble(txtPotenciaMinima.Text), "####0.##")
		End If
		MontaDescricao()
	End Sub

	Private Sub txtPotenciaMinima_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPotenciaMinima.TextChanged
		' Rebuilds the description on every keystroke so it follows what is typed.
		MontaDescricao()
	End Sub

	Private Sub txtPotenciaMaxima_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPotenciaMaxima.GotFocus
		txtPotenciaMaxima.SelectAll()
	End Sub

	Private Sub txtPotenciaMaxima_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPotenciaMaxima.KeyPress
		SomenteDouble(e.KeyChar, txtPotenciaMaxima, False)
	End Sub

	Private Sub txtPotenciaMaxima_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPotenciaMaxima.LostFocus
		If txtPotenciaMaxima.Text <> "" Then
			' Same two-decimal formatting as the minimum, so equal values compare as equal text in
			' MontaDescricao.
			txtPotenciaMaxima.Text = Format(Convert.ToDouble(txtPotenciaMaxima.Text), "####0.##")
		End If
		MontaDescricao()
	End Sub

	Private Sub txtPotenciaMaxima_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPotenciaMaxima.TextChanged
		MontaDescricao()
	End Sub

	Private Sub txtDescricao_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
		txtDescricao.SelectAll()
	End Sub

End Class
