' Edits rows of the `disjuntor` table in the database named when the form is built: a code typed
' in the code box loads a row, the description and active flag are saved back, and an admin-only
' button deletes the row. The hidden txtCodigoControle holds the id of the loaded row and decides
' between insert and update, while txtCodigo is what the user types. Limpar resets both, and
' LocalizarDisjuntor refills them from a query. Ctrl shortcuts are routed to the buttons through
' PerformClick.
Imports Modulos
Imports Modulos.classPrincipal

Public Class frmCadastroDisjuntor

    ''' <summary>
    ''' Database name put in front of every table reference; set only by the constructor.
    ''' </summary>
    Dim bd_medicao As String

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovo.Click

        Limpar(True)

    End Sub

    Public Sub New(ByVal pStrBD_Medicao As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bd_medicao = pStrBD_Medicao

    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        ' The description is the only required field; if it is empty, the save stops and focus
        ' goes back to it.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do disjuntor!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        Dim strSQL As String = ""

        ' An empty control code means no row is loaded, so the shared SET list becomes an INSERT;
        ' otherwise it is an UPDATE that the WHERE clause added below limits to that id.
        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO " & bd_medicao & ".`disjuntor` SET "
        Else
            strSQL = "UPDATE " & bd_medicao & ".`disjuntor` SET "
        End If

        ' Backslashes are doubled before quotes are doubled, so A\'B becomes A\\''B.
        strSQL &= "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        ' The Boolean is joined into the text as the word True or False.
        strSQL &= "`ativo` = " & chkAtivo.Checked & ", "
        strSQL &= "`id_usuario` = " & usuario.id & ", "
        ' The timestamp comes from the client clock at save time, in the yyyy-MM-dd HH:mm:ss
        ' layout of a MySQL datetime literal.
        strSQL &= "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "

        If txtCodigoControle.Text <> "" Then
            strSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        If classMySQL.Executar(strSQL, True, True, 0) = True Then

            ' After an insert, the new id is fetched and zero-padded, so 42 shows as 00042. Later
            ' saves on the same form then update that row instead of inserting again.
            If txtCodigoControle.Text = "" Then
                txtCodigoControle.Text = Format(GetLastInsertID(bd_medicao & ".`disjuntor`"), "00000")
            End If

            txtCodigo.Text = txtCodigoControle.Text
            lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"

            MsgBox("Disjuntor gravado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar o disjuntor!", MsgBoxStyle.Critical)
        End If

        ' Focus returns to the code box whether or not the save worked.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        ' There is nothing to delete until a row has been loaded or saved.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir o disjuntor selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then

            Dim strSQL As String = ""

            strSQL = "DELETE "
            strSQL &= "FROM " & bd_medicao & ".`disjuntor` "
            strSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "

            If classMySQL.Executar(strSQL, True, True, 0) = True Then

                'Limpa os campos
                Limpar(False)

                MsgBox("Disjuntor excluído com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir o disjuntor!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' The search is given this form, the name of LocalizarDisjuntor and the database name.
        Call PesquisarDisjuntor(Me, "LocalizarDisjuntor", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroDisjuntor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owning form forward as this one closes, then disposes it.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroDisjuntor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' SuppressKeyPress keeps each handled shortcut letter from also reaching the focused text
        ' box.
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
                    ' Excluir is clicked only while it is Available (Mono's PerformClick clicks a hidden button),
                    ' so Ctrl+E has no effect for users other than admin.
                    If btExcluir.Available Then btExcluir.PerformClick()

                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()

            End Select
        Else
            ' Escape without Ctrl closes the form.
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If

    End Sub

    Private Sub frmCadastroDisjuntor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Mostra o botão de excluir disjuntor somente se o usuário for Admin
        btExcluir.Visible = (usuario.login = "admin")

    End Sub

    ''' <summary>
    ''' Puts the form in a blank state with Ativo checked. pNovoRegistro picks the focus: the
    ''' description for a new entry, or the code box after a delete or before a lookup.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        txtDescricao.Clear()
        lbAlteracao.Text = ""

        If pNovoRegistro = True Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub

    'Lista os detalhes do Disjuntor referente ao ID (ID único do Disjuntor)
    Public Sub LocalizarDisjuntor(ByVal pIdDisjuntor As Integer)

        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        'Limpa os campos antes de mostrar as informações.
        Limpar(False)

        strSQL = "SELECT `descricao`, `ativo`, `data_hora_usuario` "
        strSQL &= "FROM " & bd_medicao & ".`disjuntor` "
        strSQL &= "WHERE `id` = " & pIdDisjuntor & " "

        ' If the query fails or finds no row, the fields stay as Limpar left them, so an unknown
        ' code gives a blank form.
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then

                ' The id is shown zero-padded, so 7 typed in the box displays as 00007.
                txtCodigoControle.Text = Format(pIdDisjuntor, "00000")
                txtCodigo.Text = txtCodigoControle.Text

                txtDescricao.Text = rs.Fields("descricao").Value.ToString
                chkAtivo.Checked = rs.Fields("ativo").Value

                ' A null timestamp leaves the label empty.
                If IsDBNull(rs.Fields("data_hora_usuario").Value) = False Then
                    lbAlteracao.Text = "Última alteração: " & Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a new code replace the old one as it is typed.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter triggers a lookup only when the text parses as an Integer; otherwise the key
            ' is not suppressed.
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                Call LocalizarDisjuntor(CInt(txtCodigo.Text))
            End If
        End If

        ' F3 opens the same search as the Pesquisar button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            Call PesquisarDisjuntor(Me, "LocalizarDisjuntor", bd_medicao, "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        Call SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

End Class
