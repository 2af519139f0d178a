Imports Modulos
Public Class frmCadastroProprietario
    ''' <summary>
    ''' Schema name put in front of every table name in the SQL built here and passed to the search
    ''' routine. For example, "medicao" makes queries target medicao.`proprietario`.
    ''' </summary>
    Private bd_medicao As String

    Public Sub New(ByVal pStrBD_Medicao As String)
        InitializeComponent()
        bd_medicao = pStrBD_Medicao
    End Sub

    '/// clicar no botão NOVO
    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovo.Click
        ' Passing True puts focus on the description field. The hidden code field is now empty, so
        ' the next save becomes an INSERT.
        Limpar(True)
    End Sub

    '/// clicar no botão SALVAR (insert and update)
    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        '/// testar obrigatorios
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do proprietário!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            ' Nothing is sent to the database without a description, but the sigla may be left
            ' blank.
            Exit Sub
        End If

        Dim SQL As String = ""

        '/// verifica se é um novo registro
        If txtCodigoControle.Text = "" Then
            ' The hidden code field picks the statement. Empty means no record is loaded, so the
            ' MySQL INSERT ... SET form is used; any value means an UPDATE of that id.
            SQL = "INSERT INTO " & bd_medicao & ".`proprietario` SET "
        Else
            SQL = "UPDATE " & bd_medicao & ".`proprietario` SET "
        End If

        '/// dados gerais
        SQL = SQL & "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
        ' As with the description, backslashes are doubled before quotes, so a\'b becomes a\\''b
        ' and MySQL stores it as typed.
        SQL = SQL & "`sigla` = '" & txtSigla.Text.Replace("\", "\\").Replace("'", "''") & "', "
        ' Joining a Boolean to a string gives "True" or "False", which MySQL reads as TRUE or
        ' FALSE.
        SQL = SQL & "`ativo` = " & chkAtivo.Checked & ", "

        '/// gravar usuário logado
        SQL = SQL & "`id_usuario` = " & usuario.id & ", "
        ' Local clock time in a format MySQL reads as DATETIME. This is the last assignment, so it
        ' has no trailing comma before the WHERE or the end of the statement.
        SQL = SQL & "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "

        '/// verifica se é alteraçao
        If txtCodigoControle.Text <> "" Then
            ' Only updates get a WHERE. The code is stored zero-padded, e.g. "00007", which MySQL
            ' compares as the number 7.
            SQL = SQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        '/// persistência no banco
        If classMySQL.Executar(SQL, True, True, 0) Then
            If txtCodigoControle.Text = "" Then
                ' After an insert, the value returned by classPrincipal.GetLastInsertID is padded
                ' to five digits, e.g. 42 becomes "00042". Later saves then take the UPDATE path.
                txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("proprietario"), "00000")
            End If
            txtCodigo.Text = txtCodigoControle.Text

            ' The label shows the client's current time, not a value read back from the table.
            lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"

            MsgBox("Proprietário gravado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar o proprietário", MsgBoxStyle.Exclamation)
        End If

        ' Focus returns to the visible code field whether the save succeeded or failed.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    '/// clicar no botão EXCLUIR
    Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        '/// só executa se tiver código
        If txtCodigoControle.Text = "" Then Exit Sub

        ' The delete runs only on a Yes answer. No leaves the form unchanged.
        If MsgBox("Tem certeza de que deseja excluir o proprietário selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            '/// apaga o proprietario
            Dim strSQL As String = ""
            strSQL = "DELETE "
            strSQL = strSQL & "FROM " & bd_medicao & ".`proprietario` "
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "

            '/// persistência no banco
            If classMySQL.Executar(strSQL, True, True, 0) Then
                ' Passing False empties every field, so a later save inserts a new record instead
                ' of updating the deleted one.
                Limpar(False)
                MsgBox("Proprietário excluído com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir o proprietário!", MsgBoxStyle.Exclamation)
            End If

        End If
    End Sub

    '/// clicar no botão PESQUISAR
    Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' The string matches the name of the public LocalizarProprietario method below.
        PesquisarProprietario(Me, "LocalizarProprietario", bd_medicao, "")
    End Sub

    '/// clicar no botão FECHAR
    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    '/// fechar form
    Private Sub frmCadastroProprietario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner is read without a check, so the form must have been shown with an owner.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    '/// tecla de atalho
    Private Sub frmCadastroProprietario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl shortcuts are N new, S save, E delete and L search. SuppressKeyPress keeps the
        ' letter from reaching the focused text box.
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
                    ' Available follows the Visible value set in Load, so only the admin login can
                    ' delete with Ctrl+E.
                    If btExcluir.Available Then btExcluir.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select

        Else
            ' Without Ctrl, only Escape is handled, and it closes the form.
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If

    End Sub

    '/// iniciando o form
    Private Sub frmCadastroProprietario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btExcluir.Visible = usuario.login = "admin"

    End Sub

    '/// funções gerais do form

    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        ' Clearing the hidden code is what puts the form back in insert mode. Ativo defaults to
        ' checked.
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

    '/// rotinas de localizar
    Public Sub LocalizarProprietario(ByVal pIdProprietario As Integer)
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        ' Fields are cleared first, so an id with no row leaves an empty form in insert mode.
        Limpar(False)

        '/// buscando dados do proprietário
        strSQL = "SELECT `descricao`, `sigla`, `ativo`, `data_hora_usuario` "
        strSQL = strSQL & "FROM " & bd_medicao & ".`proprietario` "
        ' pIdProprietario is an Integer, so only a number reaches the WHERE.
        strSQL = strSQL & "WHERE `id` = " & pIdProprietario & " "

        '/// executar consulta sql
        If classMySQL.Consultar(strSQL, rs, True, True) Then

            ' Only the current (first) row is read.
            If rs.RecordCount > 0 Then
                txtCodigoControle.Text = Format(pIdProprietario, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rs.Fields("descricao").Value.ToString()
                txtSigla.Text = rs.Fields("sigla").Value.ToString()
                ' The ativo field value is converted implicitly to the checkbox's Boolean.
                chkAtivo.Checked = rs.Fields("ativo").Value

                ' When data_hora_usuario is NULL, the last-change label stays blank.
                If Not IsDBNull(rs.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If

        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    '/// onde estiver txtCodigo
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        '/// teclou enter
        If e.KeyCode = Keys.Enter Then
            ' Enter starts a lookup only when the text parses as an Integer. Empty or out-of-range
            ' text is ignored and the key is not suppressed.
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                ' Text such as "00042" is converted to 42 for the Integer parameter.
                LocalizarProprietario(txtCodigo.Text)
            End If

        End If

        '/// pressionou tecla F3
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' F3 opens the same search as the Pesquisar button.
            PesquisarProprietario(Me, "LocalizarProprietario", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Each typed character is handed to SomenteInteger together with the code box and False.
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Selecting everything on focus means typing replaces the whole description.
        txtDescricao.SelectAll()
    End Sub

    Private Sub txtSigla_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSigla.GotFocus
        ' Same as the description field: typing replaces the whole sigla.
        txtSigla.SelectAll()
    End Sub
End Class
