''' <summary>
''' Edits the rows of the `ramal_formacao` table in the database named at construction: the user can
''' create, load, save and delete a row, each with a description, an abbreviation and an active
''' flag. The control-code box is the form's only record state. When it is empty, Save inserts a
''' row. When it holds an id, Save updates that row and Delete removes it. Limpar empties the box
''' and LocalizarFormacao fills it. The search button and F3 pass this form and the name
''' "LocalizarFormacao" to PesquisarFormacaoRamal. Ctrl+N, Ctrl+S, Ctrl+E, Ctrl+L and Escape trigger
''' the matching buttons.
''' </summary>
Public Class frmCadastroFormacao
    ''' <summary>
    ''' Database name that is put before `ramal_formacao` in every statement this form builds; it is
    ''' set only by the constructor.
    ''' </summary>
    Private bd_medicao As String

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub

    Public Sub New(ByVal pStrBD_Medicao As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bd_medicao = pStrBD_Medicao
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim strSQL As String = ""
        Dim intRegistrosAfetados As Integer = 0

        ' A blank description stops the save before any SQL is built and puts focus back in that
        ' box.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição da formação!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        ' The INSERT ... SET form lets the insert and the update share the same column list that
        ' follows.
        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO " & bd_medicao & ".`ramal_formacao` SET "
        Else
            strSQL = "UPDATE " & bd_medicao & ".`ramal_formacao` SET "
        End If
        ' Backslashes are doubled before quotes, so a backslash typed by the user cannot escape
        ' the closing quote; O'Neil becomes O''Neil.
        strSQL += "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
        strSQL += "`sigla` = '" & txtSigla.Text.Replace("\", "\\").Replace("'", "''") & "', "
        ' A Boolean joined to a string gives True or False, which MySQL reads as 1 or 0.
        strSQL += "`ativo` = " & chkAtivo.Checked & ", "
        strSQL += "`id_usuario` = " & Modulos.classPrincipal.usuario.id & ", "
        strSQL += "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
        If txtCodigoControle.Text <> "" Then
            ' The control code may be zero-padded, as in 00042, and MySQL reads that as the number
            ' 42.
            strSQL += "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        If Modulos.classMySQL.Executar(strSQL, True, True, intRegistrosAfetados) Then
            If txtCodigoControle.Text = "" Then
                ' After an insert, the new id is read back and padded to five digits (7 becomes
                ' 00007), so the next save of the same entry becomes an update.
                txtCodigoControle.Text = Format(Modulos.classPrincipal.GetLastInsertID("ramal_formacao"), "00000")
            End If
            txtCodigo.Text = txtCodigoControle.Text
            ' Now is read again here, so the label can differ slightly from the stored timestamp.
            lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"
            MsgBox("Formação gravada com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar a formação!", MsgBoxStyle.Critical)
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Dim strSQL As String = ""
        Dim intRegistrosAfetados As Integer = 0

        ' Without a loaded id there is nothing to delete, so no prompt is shown.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir a formação selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            strSQL = "DELETE "
            strSQL += "FROM " & bd_medicao & ".`ramal_formacao` "
            strSQL += "WHERE `id` = " & txtCodigoControle.Text & " "
            If Modulos.classMySQL.Executar(strSQL, True, True, intRegistrosAfetados) Then
                ' Clearing the control code after a delete means a later Save inserts a new row
                ' instead of updating the deleted id.
                Limpar(False)
                MsgBox("Formação excluída com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir a formação!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        PesquisarFormacaoRamal(Me, "LocalizarFormacao", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub

    Private Sub frmCadastroFormacao_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owning form to the front and then releases this form's resources.
        Owner.BringToFront()
        Dispose()
    End Sub

    Private Sub frmCadastroFormacao_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    ' SuppressKeyPress keeps the shortcut letter from being typed into the focused
                    ' box.
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    ' Available is false while the button is hidden for users who are not admin,
                    ' so this shortcut cannot delete for them.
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

    Private Sub frmCadastroFormacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the login "admin" sees the delete button.
        btExcluir.Visible = (Modulos.classPrincipal.usuario.login = "admin")
    End Sub

    ''' <summary>
    ''' pNovoRegistro only picks the focus: the description box for a new entry, the code box
    ''' otherwise; the active box always returns to checked.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        txtDescricao.Clear()
        txtSigla.Clear()
        lbAlteracao.Text = ""
        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub

    Public Sub LocalizarFormacao(ByVal pIdFormacao As Integer)
        Dim strSQL As String = ""
        Dim rsFormacao As New ADODB.Recordset

        ' Clearing first means an unknown id, or a failed query, leaves an empty form with no id,
        ' so the next Save inserts.
        Limpar(False)

        strSQL = "SELECT `descricao`, `sigla`, `ativo`, `data_hora_usuario` "
        strSQL += "FROM " & bd_medicao & ".`ramal_formacao` "
        strSQL += "WHERE `id` = " & pIdFormacao & " "

        If Modulos.classMySQL.Consultar(strSQL, rsFormacao, True, True) Then
            If rsFormacao.RecordCount > 0 Then
                txtCodigoControle.Text = Format(pIdFormacao, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rsFormacao.Fields("descricao").Value.ToString
                txtSigla.Text = rsFormacao.Fields("sigla").Value.ToString
                chkAtivo.Checked = CBool(rsFormacao.Fields("ativo").Value)
                ' A NULL timestamp leaves the last-change label blank.
                If Not IsDBNull(rsFormacao.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rsFormacao.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rsFormacao.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Enter looks up a record only when the text parses as an Integer; otherwise the key
            ' is not suppressed.
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                LocalizarFormacao(CInt(txtCodigo.Text))
            End If
        End If

        If (e.KeyCode = Keys.F3) Then
            e.SuppressKeyPress = True
            PesquisarFormacaoRamal(Me, "LocalizarFormacao", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        Modulos.classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Selecting all on focus makes typing replace the old text.
        txtDescricao.SelectAll()
    End Sub

    Private Sub txtSigla_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigla.GotFocus
        txtSigla.SelectAll()
    End Sub
End Class
