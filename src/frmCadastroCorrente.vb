' A Windows Forms editor for single rows of the `corrente` table (minimum and maximum current,
' unit, description, active flag, last user and time) in the database named by the constructor
' argument. The hidden txtCodigoControle holds the id of the loaded row: empty means Salvar
' inserts, filled means Salvar updates and Excluir can delete. LocalizarCorrente loads a row by id
' and is public, and its name is passed to PesquisarCorrente together with this form.
' MontaDescricao rebuilds the description whenever the minimum, the maximum or the unit changes,
' so a typed description is overwritten by those edits.
Imports System.Windows.Forms
Imports ADODB
Imports Modulos


Public Class frmCadastroCorrente
    ''' <summary>
    ''' Database name put in front of every table reference in the SQL built here; set only by the
    ''' constructor.
    ''' </summary>
    Private bd_medicao As String

#Region "Botões"

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovo.Click
        ' Clearing the hidden id makes the next save an INSERT; True moves focus to the minimum
        ' current field.
        Limpar(True)

    End Sub


    Public Sub New(ByVal pStrBD_Medicao As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bd_medicao = pStrBD_Medicao

    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        Dim strSQL As String = ""

        ' Checks run in this order, and each failure shows a message, focuses the offending
        ' control and returns before any SQL is built.
        If txtCorrenteMinima.Text = "" Then
            MsgBox("Por favor, digite a corrente mínima!", vbExclamation)
            txtCorrenteMinima.Select()
            Exit Sub

        ElseIf txtCorrenteMaxima.Text = "" Then
            MsgBox("Por favor, digite a corrente máxima!", vbExclamation)
            txtCorrenteMaxima.Select()
            Exit Sub

        ElseIf Convert.ToDouble(txtCorrenteMinima.Text) > Convert.ToDouble(txtCorrenteMaxima.Text) Then
            MsgBox("A corrente mínima não pode ser maior do que a corrente máxima!", vbExclamation)
            txtCorrenteMinima.Select()
            Exit Sub

        ElseIf cbUnidade.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione a unidade de medida!", vbExclamation)
            cbUnidade.Select()
            Exit Sub

        End If

        ' MySQL accepts INSERT ... SET, so both statements share the same SET list built below.
        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO " & bd_medicao & ".`corrente` SET "
        Else
            strSQL = "UPDATE " & bd_medicao & ".`corrente` SET "
        End If

        ' Each backslash and each single quote is doubled so the description stays one quoted
        ' MySQL literal; O'Neil becomes O''Neil.
        strSQL &= "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        strSQL &= "`corrente_minima` = " & classPrincipal.SetDoubleMySql(CDbl(txtCorrenteMinima.Text)) & ", "
        strSQL &= "`corrente_maxima` = " & classPrincipal.SetDoubleMySql(CDbl(txtCorrenteMaxima.Text)) & ", "
        strSQL &= "`unidade` = '" & cbUnidade.SelectedItem.ToString & "', "
        ' The Boolean is concatenated as "True" or "False", which MySQL reads as its TRUE/FALSE
        ' keywords.
        strSQL &= "`ativo` = " & chkAtivo.Checked & ", "
        strSQL &= "`id_usuario` = " & classPrincipal.usuario.id & ", "
        ' The stored time is the client clock, written in the yyyy-MM-dd HH:mm:ss form MySQL takes
        ' for date-time literals.
        strSQL &= "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        ' The id text is zero-padded, e.g. "00012", which MySQL compares numerically as 12.
        If txtCodigoControle.Text <> "" Then
            strSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        If classMySQL.Executar(strSQL, True, True, 0) = True Then
            ' After an insert the new id is fetched and shown with five digits (7 becomes
            ' "00007"), so further saves of this form update that row instead of inserting again.
            If txtCodigoControle.Text = "" Then
                txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("corrente"), "00000")
            End If
            txtCodigo.Text = txtCodigoControle.Text
            ' The label shows the local save time, not a value read back from the table.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", " & _
                "às " & Format(Now, "HH:mm") & "hs"
            MsgBox("Corrente gravada com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar a corrente", MsgBoxStyle.Exclamation)
        End If

        ' Focus returns to the code field whether or not the save succeeded.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Dim strSQL As String = ""

        ' Nothing is loaded, so there is no row to delete.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir a corrente selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            strSQL = "DELETE "
            strSQL &= "FROM " & bd_medicao & ".`corrente` "
            strSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "

            If classMySQL.Executar(strSQL, True, True, 0) = True Then
                ' Clearing removes the deleted row's id, so a following save inserts a new row.
                Call Limpar(False)
                MsgBox("Corrente excluída com sucesso!", MsgBoxStyle.Information)
                Exit Sub
            Else
                MsgBox("Ocorreu um erro ao excluir a corrente!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
    End Sub


    Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Passes this form, the public method name and the database name used for the lookup.
        Call PesquisarCorrente(Me, "LocalizarCorrente", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub cbUnidade_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbUnidade.SelectedIndexChanged
        Call MontaDescricao()

    End Sub

#End Region

#Region "Form"

    Private Sub frmCadastroCorrente_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Me.Owner is dereferenced here, so the code that opens this form must set an owner.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmCadastroCorrente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L mirror the buttons; SuppressKeyPress keeps the letter
        ' from reaching the focused text box.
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
                    ' Load hides the delete button for non-admin logins, and this check keeps the
                    ' shortcut from deleting in that case.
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

    Private Sub frmCadastroCorrente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the login "admin" sees the delete button.
        btExcluir.Visible = (classPrincipal.usuario.login = "admin")

        ' With exactly one unit in the list it is preselected, matching what Limpar does.
        If cbUnidade.Items.Count = 1 Then
            cbUnidade.SelectedIndex = 0
        End If

    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Resets every field and the hidden id; pNovoRegistro only chooses whether focus goes to the
    ''' minimum current or to the code field.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        txtDescricao.Clear()
        txtCorrenteMinima.Clear()
        txtCorrenteMaxima.Clear()
        chkAtivo.Checked = True
        lbAlteracao.Text = ""
        If cbUnidade.Items.Count = 1 Then
            cbUnidade.SelectedIndex = 0
        Else
            cbUnidade.SelectedIndex = -1
        End If

        If pNovoRegistro = True Then
            txtCorrenteMinima.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub

    Public Sub LocalizarCorrente(ByVal pIdCorrente As Integer)

        Dim strSQL As String = ""
        Dim rs As New Recordset

        ' Clearing first means an id with no row leaves an empty form rather than the previous
        ' record.
        Call Limpar(False)

        strSQL = "SELECT `descricao`, `corrente_minima`, `corrente_maxima`, `unidade`, `ativo`, `id_usuario`, `data_hora_usuario` "
        strSQL &= "FROM " & bd_medicao & ".`corrente` "
        strSQL &= "WHERE `id` = " & pIdCorrente & " "

        If classMySQL.Consultar(strSQL, rs, True, True) = True Then
            If rs.RecordCount > 0 Then
                txtCodigoControle.Text = Format(pIdCorrente, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rs.Fields("descricao").Value.ToString
                ' Concatenating with "" turns a NULL value into an empty string instead of
                ' failing.
                txtCorrenteMinima.Text = rs.Fields("corrente_minima").Value & ""
                txtCorrenteMaxima.Text = rs.Fields("corrente_maxima").Value & ""
                ' FindStringExact returns -1 for a unit missing from the list, which leaves no
                ' unit selected.
                cbUnidade.SelectedIndex = cbUnidade.FindStringExact(rs.Fields("unidade").Value.ToString)
                chkAtivo.Checked = CBool(rs.Fields("ativo").Value)

                ' A NULL timestamp leaves the label blank as Limpar set it.
                If Not IsDBNull(rs.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", " & _
                        "às " & Format(rs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If

        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub MontaDescricao()

        ' The description is built only when all three parts are present: minimum 10, maximum 20
        ' and unit "A" give "10/20A", while equal values 10 and 10 give "10A". The equality test
        ' compares text, so it relies on LostFocus having normalised both numbers.
        If txtCorrenteMinima.Text <> "" And txtCorrenteMaxima.Text <> "" And cbUnidade.SelectedIndex >= 0 Then
            If txtCorrenteMinima.Text = txtCorrenteMaxima.Text Then
                txtDescricao.Text = txtCorrenteMinima.Text & cbUnidade.Text
            Else
                txtDescricao.Text = txtCorrenteMinima.Text & "/" & txtCorrenteMaxima.Text & cbUnidade.Text
            End If
        End If
    End Sub

#End Region

#Region "TextBox"

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter loads only when the text parses as an Integer; the text is then converted
            ' implicitly to the Integer parameter.
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                Call LocalizarCorrente(txtCodigo.Text)
            End If
        End If

        ' F3 opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            Call PesquisarCorrente(Me, "LocalizarCorrente", bd_medicao, "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        Call classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtCorrenteMinima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMinima.GotFocus
        txtCorrenteMinima.SelectAll()
    End Sub

    Private Sub txtCorrenteMinima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCorrenteMinima.KeyPress
        Call classPrincipal.SomenteDouble(e.KeyChar, txtCorrenteMinima, False)
    End Sub

    Private Sub txtCorrenteMinima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMinima.LostFocus
        If txtCorrenteMinima.Text <> "" Then
            ' "####0.##" keeps at most two decimals and drops trailing zeros, so 12.50 becomes
            ' 12.5 and 3.00 becomes 3, using the current culture's separator. Setting Text also
            ' raises TextChanged, which rebuilds the description once more.
            txtCorrenteMinima.Text = Format(Convert.ToDouble(txtCorrenteMinima.Text), "####0.##")
        End If
        Call MontaDescricao()
    End Sub

    Private Sub txtCorrenteMinima_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMinima.TextChanged
        ' The description follows every keystroke, not only the final value.
        Call MontaDescricao()
    End Sub

    Private Sub txtCorrenteMaxima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMaxima.GotFocus
        txtCorrenteMaxima.SelectAll()
    End Sub

    Private Sub txtCorrenteMaxima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCorrenteMaxima.KeyPress
        Call classPrincipal.SomenteDouble(e.KeyChar, txtCorrenteMaxima, False)
    End Sub

    Private Sub txtCorrenteMaxima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMaxima.LostFocus
        If txtCorrenteMaxima.Text <> "" Then
            ' Same normalisation as the minimum field, so equal values produce identical text for
            ' MontaDescricao's comparison.
            txtCorrenteMaxima.Text = Format(Convert.ToDouble(txtCorrenteMaxima.Text), "####0.##")
        End If
        Call MontaDescricao()
    End Sub

    Private Sub txtCorrenteMaxima_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMaxima.TextChanged
        Call MontaDescricao()
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

#End Region

End Class
