Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Edits one row of the `ramal_material` table. txtCodigoControle holds the key of the loaded row,
''' and an empty value means the next save inserts a new row. txtCodigo is the field where the user
''' types or sees that key.
''' </summary>
Public Class frmCadastroMaterial
    ' *** VARIÁVEIS DE ESCOPO GLOBAL ***

    ' * DADOS DE CONEXÃO ***
    Dim bd_medicao As String

#Region "CONSTRUTORES"
    ''' <summary>
    ''' The database name is kept because every query prefixes it to the table name, so the same
    ''' form can work against whichever schema the caller passes.
    ''' </summary>
    Public Sub New(ByVal pStrBD_Medicao As String)
        Me.InitializeComponent()

        ' Salvando dados de acesso.
        Me.bd_medicao = pStrBD_Medicao

    End Sub

#End Region

#Region "EVENTOS"
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Call Limpar(True)
    End Sub

    ''' <summary>
    ''' Saving requires a description. The statement is built with MySQL's SET syntax for both
    ''' INSERT and UPDATE, so one column list serves both, and only the verb and the WHERE clause
    ''' depend on whether a record is loaded.
    ''' </summary>
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim pStrSql As String

        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do material!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        pStrSql = ""
        If txtCodigoControle.Text = "" Then
            pStrSql = "INSERT INTO " & Me.bd_medicao & ".`ramal_material` SET "
        Else
            pStrSql = "UPDATE " & Me.bd_medicao & ".`ramal_material` SET "
        End If
        ' Gravando dados.
        pStrSql &= "`descricao` = '" & Me.txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
        pStrSql &= "`sigla` = '" & Me.txtSigla.Text.Replace("\", "\\").Replace("'", "''") & "', "
        ' A Boolean concatenated into a string in VB becomes "True" or "False", which MySQL reads
        ' as the keywords TRUE and FALSE (1 and 0).
        pStrSql &= "`ativo` = " & Me.chkAtivo.Checked & ", "
        pStrSql &= "`id_usuario` = " & classPrincipal.usuario.id & ", "
        ' The timestamp is written in MySQL's datetime literal form, while the label below shows
        ' the same moment in day/month/year form.
        pStrSql &= "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
        ' WHERE.
        If txtCodigoControle.Text <> "" Then pStrSql &= "WHERE `id` = " & Me.txtCodigoControle.Text & " "

        ' After an insert succeeds, the new key is fetched and stored in txtCodigoControle. A
        ' second save then takes the UPDATE branch instead of inserting a duplicate row.
        If classMySQL.Executar(pStrSql, True, True, 0) Then
            ' Gravou com sucesso, então retorna o valor da chave primária do registro.
            If Me.txtCodigoControle.Text = "" Then Me.txtCodigoControle.Text = classPrincipal.GetLastInsertID("ramal_material")
            Me.txtCodigo.Text = Me.txtCodigoControle.Text
            Me.lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"
            MsgBox("Material gravado com sucesso!", MsgBoxStyle.Information)
        Else
            ' Ocorreu um erro ao gravar.
            MsgBox("Ocorreu um erro ao gravar o material!", MsgBoxStyle.Critical)
        End If

        ' Focus returns to the code field with its text selected, ready for the next lookup.
        Me.txtCodigo.Select()
        Me.txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Deletion does nothing unless a record is loaded, and it runs only after the user confirms.
    ''' </summary>
    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Dim pStrSql As String

        If txtCodigoControle.Text = "" Then Exit Sub

        If MsgBox("Tem certeza de que deseja excluir o material selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            pStrSql = ""
            ' DELETE
            pStrSql &= "DELETE "
            ' FROM
            pStrSql &= "FROM " & Me.bd_medicao & ".`ramal_material` "
            ' WHERE
            pStrSql &= "WHERE `id` = " & Me.txtCodigoControle.Text & " "

            ' On success the form is cleared with focus on the code field rather than the
            ' description, since no new record is being started.
            If classMySQL.Executar(pStrSql, True, True, 0) Then
                ' Limpando dados.
                Call Limpar(False)
                ' Informando ao usuário.
                MsgBox("Material excluído com sucesso!", MsgBoxStyle.Information)
            Else
                ' Ocorreu um erro ao excluir.
                MsgBox("Ocorreu um erro ao excluir o material!", MsgBoxStyle.Critical)
            End If

        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Passes this form, the name of the public LocalizarMaterial method and the database name
        ' to PesquisarMaterialRamal.
        Call PesquisarMaterialRamal(Me, "LocalizarMaterial", Me.bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Me.Owner is dereferenced here, so the form must be shown with an owner set.
    ''' </summary>
    Private Sub frmCadastroMaterial_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L map to the New, Save, Delete and Search buttons, and
    ''' Escape closes the form. SuppressKeyPress stops the keystroke from also reaching the focused
    ''' text box.
    ''' </summary>
    Private Sub frmCadastroMaterial_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
                    ' Delete is hidden for non-admin users at load, so the shortcut checks
                    ' Available before clicking.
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

    Private Sub frmCadastroMaterial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the user whose login equals "admin" sees the delete button.
        btExcluir.Visible = classPrincipal.usuario.login = "admin"
    End Sub

#End Region

#Region "MÉTODOS"
    ''' <summary>
    ''' Resets every field to the empty new-record state, with Ativo checked by default. The flag
    ''' only chooses focus: description when starting a new record, code after a delete or before a
    ''' lookup.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        Me.txtCodigoControle.Clear()
        Me.txtCodigo.Clear()
        Me.chkAtivo.Checked = True
        Me.txtDescricao.Clear()
        Me.txtSigla.Clear()
        Me.lbAlteracao.Text = ""
        If pNovoRegistro Then
            Me.txtDescricao.Select()
        Else
            Me.txtCodigo.Select()
        End If
    End Sub

    ''' <summary>
    ''' Clearing first means an id with no matching row leaves the form empty, and therefore in
    ''' insert mode.
    ''' </summary>
    Public Sub LocalizarMaterial(ByVal pIdMaterial As Integer)
        Dim rResultado As New ADODB.Recordset
        Dim pStrSql As String

        ' Zerando campos.
        Call Limpar(False)

        pStrSql = ""
        ' SELECT
        pStrSql &= "SELECT `descricao`, `sigla`, `ativo`, `data_hora_usuario` "
        ' FROM
        pStrSql &= "FROM " & Me.bd_medicao & ".`ramal_material` "
        ' WHERE
        pStrSql &= "WHERE `id` = " & pIdMaterial & " "

        If classMySQL.Consultar(pStrSql, rResultado, True, True) Then
            If rResultado.RecordCount > 0 Then
                ' The control key is set only when a row is found, which is what makes a later
                ' save update that row.
                Me.txtCodigoControle.Text = pIdMaterial
                Me.txtCodigo.Text = Me.txtCodigoControle.Text
                Me.txtDescricao.Text = rResultado.Fields("descricao").Value.ToString
                Me.txtSigla.Text = rResultado.Fields("sigla").Value.ToString
                Me.chkAtivo.Checked = rResultado.Fields("ativo").Value
                ' The modification label stays empty when the stored timestamp is NULL, because
                ' Limpar already blanked it.
                If Not IsDBNull(rResultado.Fields("data_hora_usuario").Value) Then
                    Me.lbAlteracao.Text = "Última alteração: " & Format(rResultado.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rResultado.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        Me.txtCodigo.Select()
        Me.txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typing replace the current value instead of appending to it; the
    ''' description and sigla fields below do the same.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        Me.txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter loads a record only when the text parses as an Integer. For example, "12"
            ' loads id 12, while an empty or out-of-range value does nothing and the key is not
            ' suppressed.
            If Integer.TryParse(Me.txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                LocalizarMaterial(Me.txtCodigo.Text)
            End If
        End If
        ' F3 opens the same search as the Search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarMaterialRamal(Me, "LocalizarMaterial", Me.bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, Me.txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        Me.txtDescricao.SelectAll()
    End Sub

    Private Sub txtSigla_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigla.GotFocus
        Me.txtSigla.SelectAll()
    End Sub

#End Region


End Class
