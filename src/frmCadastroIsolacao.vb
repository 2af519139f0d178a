Imports Modulos

''' <summary>
''' Edits one row of the `ramal_isolacao` table in the database named at construction.
''' txtCodigoControle holds the id of the loaded row: when it is empty, saving inserts a new row,
''' and when it is filled, saving updates that row. Limpar empties it, and LocalizarIsolacao fills
''' it. Rows are loaded by typing a code and pressing Enter, or through modPesquisa, which receives
''' this form and the method name "LocalizarIsolacao". Ctrl+N/S/E/L and Esc trigger the buttons.
''' Deleting is offered only to the "admin" login.
''' </summary>
Public Class frmCadastroIsolacao

#Region ":: VARIÁVEIS"

	''' <summary>
	''' Database name placed before every table reference, so a value of medicao yields
	''' medicao.`ramal_isolacao`.
	''' </summary>
	Private bd_medicao As String

#End Region

#Region ":: CONSTRUTORES"

	Public Sub New(ByVal pStrBD_Medicao As String)

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call. 
		bd_medicao = pStrBD_Medicao

	End Sub

#End Region

#Region ":: BOTÕES"

	Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
		Limpar(True)
	End Sub

	Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
		Dim strSql As String

		' Only the description is required; the sigla may be saved empty.
		If txtDescricao.Text = "" Then
			MsgBox("Por favor, digite a descrição da isolação!", MsgBoxStyle.Exclamation)
			txtDescricao.Select()
			Exit Sub
		End If

		strSql = ""
		' MySQL's INSERT ... SET syntax lets inserts and updates share the same column list built
		' below.
		If txtCodigoControle.Text = "" Then
			strSql = "INSERT INTO " & bd_medicao & ".`ramal_isolacao` SET "
		Else
			strSql = "UPDATE " & bd_medicao & ".`ramal_isolacao` SET "
		End If
		' Backslashes and single quotes are doubled inside the literal, so a'b\ is written as
		' 'a''b\\'.
		strSql = strSql & "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
		strSql = strSql & "`sigla` = '" & txtSigla.Text.Replace("\", "\\").Replace("'", "''") & "', "
		' The Boolean is concatenated as the text True or False, which MySQL reads as 1 or 0.
		strSql = strSql & "`ativo` = " & chkAtivo.Checked & ", "
		strSql = strSql & "`id_usuario` = " & classPrincipal.usuario.id & ", "
		' Timestamp comes from the local clock in MySQL's datetime literal layout.
		strSql = strSql & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
		If txtCodigoControle.Text <> "" Then
			strSql = strSql & "WHERE `id` = " & txtCodigoControle.Text & " "
		End If

		If classMySQL.Executar(strSql, True, True, 0) Then
			If txtCodigoControle.Text = "" Then
				' Only after an insert is the new id fetched and padded to five digits, so 42
				' becomes "00042". A later save on the same screen then updates this row instead
				' of inserting a second one.
				txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("ramal_isolacao"), "00000")
			End If
			txtCodigo.Text = txtCodigoControle.Text
			' Uses the local clock rather than re-reading the stored value, in the same layout as
			' LocalizarIsolacao.
			lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
			MsgBox("Isolação gravada com sucesso!", MsgBoxStyle.Information)
		Else
			MsgBox("Ocorreu um erro ao gravar a isolação!", MsgBoxStyle.Critical)
		End If

		txtCodigo.Select()
		txtCodigo.SelectAll()

	End Sub

	Private Sub btExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btExcluir.Click
		Dim strSql As String

		' With no row loaded, there is nothing to delete.
		If txtCodigoControle.Text = "" Then
			Exit Sub
		End If

		If MsgBox("Tem certeza de que deseja excluir a isolação selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
			Exit Sub
		End If

		strSql = ""
		strSql = "DELETE "
		strSql = strSql & "FROM " & bd_medicao & ".`ramal_isolacao` "
		strSql = strSql & "WHERE `id` = " & txtCodigoControle.Text & " "

		If classMySQL.Executar(strSql, True, True, 0) Then
			' Clearing also empties the control id, so the next save inserts a new row.
			Limpar(False)
			MsgBox("Isolação excluída com sucesso!", MsgBoxStyle.Information)
		Else
			MsgBox("Ocorreu um erro ao excluir a isolação!", MsgBoxStyle.Critical)
		End If

	End Sub

	Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
		' The callback is named by a string, so renaming LocalizarIsolacao requires changing this
		' text as well as the copy in txtCodigo_KeyDown.
		modPesquisa.PesquisarIsolacaoRamal(Me, "LocalizarIsolacao", bd_medicao, "")
	End Sub

	Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
		Me.Close()
	End Sub

#End Region

#Region ":: FORMULÁRIOS"

	Private Sub frmCadastroIsolacao_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Assumes the form was shown with an Owner set; with none, this line cannot run.
		Owner.BringToFront()
		Me.Dispose()
	End Sub

	Private Sub frmCadastroIsolacao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
					' Checking Available keeps the shortcut from deleting when the button is
					' hidden for users other than admin.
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

	Private Sub frmCadastroIsolacao_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		btExcluir.Visible = (classPrincipal.usuario.login = "admin")
	End Sub

#End Region

#Region ":: FUNÇÕES"

	''' <summary>
	''' pNovoRegistro only chooses focus: description for typing a new row, code field for looking
	''' one up. Ativo defaults to checked.
	''' </summary>
	Private Sub Limpar(ByVal pNovoRegistro As Boolean)

		txtCodigoControle.Clear()
		txtCodigo.Clear()
		chkAtivo.Checked = True
		txtDescricao.Clear()
		txtSigla.Clear()
		lbAlteracao.Text = ""

		If pNovoRegistro = True Then
			txtDescricao.Select()
		Else
			txtCodigo.Select()
		End If

	End Sub

	Public Sub LocalizarIsolacao(ByVal pIdIsolacao As Integer)
		Dim strSql As String
		Dim RS As New ADODB.Recordset

		' Clearing first means an id with no matching row leaves a blank form with no control id.
		Limpar(False)

		strSql = "SELECT `descricao`, `sigla`, `ativo`, `data_hora_usuario` "
		strSql = strSql & "FROM " & bd_medicao & ".`ramal_isolacao` "
		strSql = strSql & "WHERE `id` = " & pIdIsolacao & " "
		If classMySQL.Consultar(strSql, RS, True, True) Then

			If RS.RecordCount > 0 Then

				' The id is padded again, so 7 shows as "00007".
				txtCodigoControle.Text = Format(pIdIsolacao, "00000")
				txtCodigo.Text = txtCodigoControle.Text
				txtDescricao.Text = RS.Fields("descricao").Value.ToString
				txtSigla.Text = RS.Fields("sigla").Value.ToString
				' The stored value is assigned to Checked through implicit conversion.
				chkAtivo.Checked = RS.Fields("ativo").Value
				' A NULL timestamp leaves the label blank.
				If IsDBNull(RS.Fields("data_hora_usuario").Value) = False Then
					lbAlteracao.Text = "Última alteração: " & Format(RS.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(RS.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
				End If

			End If

		End If

		txtCodigo.Select()
		txtCodigo.SelectAll()

	End Sub

#End Region


#Region ":: CAMPOS DO FORMULÁRIO"

	Private Sub txtCodigo_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo.GotFocus
		txtCodigo.SelectAll()
	End Sub

	Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
		If e.KeyCode = Keys.Enter Then
			' TryParse blocks empty or non-numeric text. The string is then converted implicitly,
			' so "00042" looks up id 42.
			If Integer.TryParse(txtCodigo.Text, Nothing) Then
				e.SuppressKeyPress = True
				LocalizarIsolacao(txtCodigo.Text)
			End If
		End If

		If e.KeyCode = Keys.F3 Then
			e.SuppressKeyPress = True
			modPesquisa.PesquisarIsolacaoRamal(Me, "LocalizarIsolacao", bd_medicao, "")
		End If
	End Sub

	Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
		classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
	End Sub

	Private Sub txtDescricao_GotFocus(sender As Object, e As System.EventArgs) Handles txtDescricao.GotFocus
		txtDescricao.SelectAll()
	End Sub

	Private Sub txtSigla_GotFocus(sender As Object, e As System.EventArgs) Handles txtSigla.GotFocus
		txtSigla.SelectAll()
	End Sub

#End Region

End Class
