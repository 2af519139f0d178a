' Edits rows of the `grandeza_medida` table in the schema whose name is passed to the constructor.
' txtCodigoControle holds the id of the loaded row and is the form's only record state. When it is
' empty, saving inserts a new row. When it is filled, saving updates that row and deleting removes
' it. A row is loaded by LocalizarGrandezaMedida, from Enter in the code box or through the search
' helper. Limpar resets every field and the id.
Imports Apoio.UI
Imports ADODB
Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL

Public Class frmCadastroGrandezaMedida

    ''' <summary>
    ''' Schema name put in front of each table reference in the SQL built here; set only by the
    ''' constructor.
    ''' </summary>
    Dim bd_medicao As String

#Region " Barra de Ferramentas "

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        Call Limpar(True)

    End Sub
    ''' <summary>
    ''' Callers must supply the schema name, as the form has no other source for it.
    ''' </summary>
    Public Sub New(ByVal pStrBD_Medicao As String)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        bd_medicao = pStrBD_Medicao
    End Sub
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        ' A description is required; saving stops here with focus on the empty box.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição da grandeza de medida!", vbExclamation)
            txtDescricao.Focus()
            Exit Sub
        End If

        Dim strSQL As String = ""

        ' Both statements use MySQL's SET form, so the column list that follows serves insert and
        ' update alike.
        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO " & bd_medicao & ".`grandeza_medida` SET "
        Else
            strSQL = "UPDATE " & bd_medicao & ".`grandeza_medida` SET "
        End If

        ' Backslashes and single quotes are doubled so the text stays inside the quoted literal,
        ' e.g. it's becomes it''s.
        strSQL &= "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        ' Concatenating a Boolean gives the text True or False, which MySQL reads as the keywords
        ' TRUE and FALSE.
        strSQL &= "`croqui` = " & chk_Croqui.Checked & ", "
        strSQL &= "`ativo` = " & chkAtivo.Checked & ", "
        strSQL &= "`id_usuario` = " & usuario.id & ", "
        strSQL &= "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        If txtCodigoControle.Text <> "" Then
            ' The control text is zero-padded, e.g. 00012, which MySQL reads as the number 12.
            strSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        If classMySQL.Executar(strSQL, True, True, 0) Then
            If txtCodigoControle.Text = "" Then
                ' A new id is padded to five digits, e.g. 37 becomes 00037; filling it turns later
                ' saves into updates of this row.
                txtCodigoControle.Text = Format(GetLastInsertID("grandeza_medida"), "00000")
            End If

            txtCodigo.Text = txtCodigoControle.Text

            ' The label shows the local time of this save, not a value read back from the table.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"

            MsgBox("Grandeza de medida gravada com sucesso!", vbInformation)
        Else

            MsgBox("Ocorreu um erro ao gravar a grandeza de medida!", vbCritical)

        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub
   
    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        ' With no row loaded there is nothing to delete.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir a grandeza de medida selecionada?", vbYesNo + vbQuestion) = vbYes Then
            Dim strSQL As String = ""

            strSQL = "DELETE "
            strSQL &= "FROM " & bd_medicao & ".`grandeza_medida` "
            strSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "

            ' Clearing after success drops the deleted id, so the next save inserts instead of
            ' updating a missing row.
            If classMySQL.Executar(strSQL, True, True, 0) Then
                Call Limpar(False)
                MsgBox("Grandeza de medida excluída com sucesso!", vbInformation)
            Else
                MsgBox("Ocorreu um erro ao excluir a grandeza de medida selecionada!", vbCritical)
            End If
        End If

    End Sub
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        ' The search helper receives this form and the name of LocalizarGrandezaMedida as text.
        PesquisarGrandezaMedida(Me, "LocalizarGrandezaMedida", bd_medicao, "")

    End Sub
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub


#End Region

#Region " Form "

    Private Sub frmCadastroGrandezaMedida_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Requires the form to have been shown with an owner, which is brought forward on close.
        Me.Owner.BringToFront()
        MyBase.Dispose()

    End Sub

    Private Sub frmCadastroGrandezaMedida_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+N, S, E and L map to new, save, delete and search, and Esc closes; suppressing the
        ' key keeps the letter out of the focused box.
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    ' Matches the load-time rule, so non-admin users cannot delete through the
                    ' shortcut.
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
    Private Sub frmCadastroGrandezaMedida_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the login admin sees the delete button.
        btExcluir.Visible = usuario.login = "admin"

    End Sub

#End Region

#Region " Métodos Auxiliares "

    ''' <summary>
    ''' The flag picks focus: description for a new entry, code box otherwise; both checkboxes
    ''' default to checked.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        chk_Croqui.Checked = True
        txtDescricao.Clear()
        lbAlteracao.Text = ""

        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub
    Public Sub LocalizarGrandezaMedida(ByVal pIdGrandezaMedida As Integer)
        Dim strSQL As String = ""
        Dim rst As New Recordset

        ' Clearing first means an unknown id leaves a blank form with no control id, so the next
        ' save inserts.
        Call Limpar(False)

        strSQL = "SELECT `descricao`, `croqui`, `ativo`, `data_hora_usuario` "
        strSQL &= "FROM " & bd_medicao & ".`grandeza_medida` "
        strSQL &= "WHERE `id` = " & pIdGrandezaMedida & " "

        If classMySQL.Consultar(strSQL, rst, True, True) Then
            If rst.RecordCount > 0 Then
                txtCodigoControle.Text = Format(pIdGrandezaMedida, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rst.Fields("descricao").Value.ToString
                ' The column values are assigned straight to Checked and must convert to Boolean.
                chk_Croqui.Checked = rst.Fields("croqui").Value
                chkAtivo.Checked = rst.Fields("ativo").Value
                ' A null timestamp leaves the label blank.
                If Not IsDBNull(rst.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rst.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rst.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

#End Region

#Region " Form Principal "

    ''' <summary>
    ''' Selecting all on focus lets typing replace the whole code.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

        txtCodigo.SelectAll()

    End Sub
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty code, or on one that is not a whole number, does nothing.
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                LocalizarGrandezaMedida(CInt(txtCodigo.Text))
            End If
        End If

        ' F3 opens the same search as the toolbar button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarGrandezaMedida(Me, "LocalizarGrandezaMedida", bd_medicao, "")
        End If

    End Sub
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        SomenteInteger(e.KeyChar, txtCodigo, False)

    End Sub
    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus

        txtDescricao.SelectAll()

    End Sub

#End Region

End Class
