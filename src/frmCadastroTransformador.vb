Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Cadastro of the transformers that a meter names, in the database of classPrincipal.strBD_Medicao.
''' </summary>
Public Class frmCadastroTransformador

    ''' <summary>
    ''' Id handed in by the constructor and read only once, in Load; a value of 0 or less opens the
    ''' form empty.
    ''' </summary>
    Dim intIdTransformador As Integer

    ''' <summary>
    ''' pIdTransformador is the transformer shown on opening; 0 opens on a new one.
    ''' </summary>
    Public Sub New(ByVal pIdTransformador As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        intIdTransformador = pIdTransformador

    End Sub

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovo.Click
        ' Clearing also empties txtCodigoControle, so the next Save inserts a new row instead of
        ' updating the one that was shown.
        Limpar(True)
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        ' The installation is the only field the form requires; the Almox code and description may
        ' stay empty.
        If txtInstalacao.Text = "" Then
            MsgBox("Por favor, digite a instalação do transformador!", MsgBoxStyle.Exclamation)
            txtInstalacao.Select()
            Exit Sub
        End If

        Dim strSQL As String = ""

        ' An empty txtCodigoControle means no record is loaded, so the row is inserted. The box is
        ' filled only by a successful load or insert and emptied by Limpar. MySQL accepts the
        ' INSERT ... SET form, which lets both statements share the SET list built below.
        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO `" & strBD_Medicao & "`.`transformador` SET "
        Else
            strSQL = "UPDATE `" & strBD_Medicao & "`.`transformador` SET "
        End If

        strSQL &= "`instalacao` = @p0, "
        strSQL &= "`id_almox` = @p1, "
        strSQL &= "`descricao_almox` = @p2, "
        strSQL &= "`id_usuario` = @p3, "
        strSQL &= "`data_hora_usuario` = NOW() "

        ' Only an update gets the WHERE clause. The values @p0 to @p4 are taken in the order they
        ' are passed to ExecutarComParametros.
        If txtCodigoControle.Text <> "" Then
            strSQL &= "WHERE `id` = @p4 "
        End If

        ' An empty Almox code is stored as NULL rather than as an empty string, while an empty
        ' description is stored as typed. usuario.id is the user that Entrar signed in.
        If classMySQL.ExecutarComParametros(strSQL, True, 0, txtInstalacao.Text, IIf(txtCodigoAlmox.Text = "", DBNull.Value, txtCodigoAlmox.Text), txtDescricaoAlmox.Text, usuario.id, txtCodigoControle.Text) Then

            If txtCodigoControle.Text = "" Then
                ' The new row's id is read right after the insert and padded to five digits; for
                ' example, 42 becomes "00042". From then on, later saves of this form update that
                ' row.
                txtCodigoControle.Text = Format(GetLastInsertID(strBD_Medicao & ".`transformador`"), "00000")
            End If

            ' txtCodigo is the box the user types into to look up a record, while
            ' txtCodigoControle holds the id actually loaded; both show the same id after a save.
            txtCodigo.Text = txtCodigoControle.Text
            ' The label uses the local clock, while the stored time comes from the server's NOW(),
            ' so the two can differ.
            lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"

            MsgBox("Transformador gravado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar o transformador!", MsgBoxStyle.Critical)
        End If

        ' Focus returns to the code box whether or not the save succeeded.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        ' Nothing can be deleted unless a record is loaded.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir o transformador selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then

            Dim strSQL As String = ""

            strSQL = "DELETE "
            strSQL &= "FROM `" & strBD_Medicao & "`.`transformador` "
            strSQL &= "WHERE `id` = @p0 "

            If classMySQL.ExecutarComParametros(strSQL, True, 0, txtCodigoControle.Text) Then
                ' Clearing after the delete empties the control id, so a later Save inserts
                ' instead of updating the row that no longer exists.
                Limpar(False)
                MsgBox("Transformador excluído com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir o transformador!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' The method is named by a string, so renaming the public LocalizarTransformador is not
        ' caught by the compiler here or in txtCodigo_KeyDown.
        Call PesquisarTransformador(Me, "LocalizarTransformador", "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroTransformador_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner is set only when the form is shown with an owner, as frmPrincipal does with
        ' Show(Me); without one, Owner is Nothing here.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroTransformador_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L press the matching buttons, and Esc closes the form.
        ' SuppressKeyPress keeps the key from reaching the focused text box.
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
                    ' Available is false while the button is hidden, which Load does for any login
                    ' other than "admin", so the shortcut stays limited to users who can see the
                    ' button.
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

    Private Sub frmCadastroTransformador_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Mostra o botão de excluir transformador somente se o usuário for Admin
        btExcluir.Visible = (usuario.login = "admin")

        ' An id of 0 opens the form empty; any positive id loads that row.
        If intIdTransformador > 0 Then
            LocalizarTransformador(intIdTransformador)
        End If

    End Sub

    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        ' Every field is cleared, the control id included, so the form is left in the "new record"
        ' state; pNovoRegistro only chooses where focus goes.
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        txtInstalacao.Clear()
        txtCodigoAlmox.Clear()
        txtDescricaoAlmox.Clear()
        lbAlteracao.Text = ""

        If pNovoRegistro = True Then
            txtInstalacao.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub

    'Lista os detalhes do Transformador referente ao ID (ID único do Transformador)
    Public Sub LocalizarTransformador(ByVal pIdTransformador As Integer)

        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        ' Clearing first means an id with no row leaves an empty form, with no message, rather
        ' than the fields of the previous record.
        Limpar(False)

        strSQL = "SELECT `instalacao`, `id_almox`, `descricao_almox`, `data_hora_usuario` "
        strSQL &= "FROM `" & strBD_Medicao & "`.`transformador` "
        strSQL &= "WHERE `id` = @p0 "

        If classMySQL.ConsultarComParametros(strSQL, rs, True, pIdTransformador) Then
            If rs.RecordCount > 0 Then

                ' The id is padded to five digits, so 7 becomes "00007".
                txtCodigoControle.Text = Format(pIdTransformador, "00000")
                txtCodigo.Text = txtCodigoControle.Text

                ' ToString turns a NULL column into an empty string, so NULL values show as empty
                ' boxes.
                txtInstalacao.Text = rs.Fields("instalacao").Value.ToString
                txtCodigoAlmox.Text = rs.Fields("id_almox").Value.ToString
                txtDescricaoAlmox.Text = rs.Fields("descricao_almox").Value.ToString

                ' A NULL timestamp leaves the label blank.
                If IsDBNull(rs.Fields("data_hora_usuario").Value) = False Then
                    lbAlteracao.Text = "Última alteração: " & Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        ' Selecting all on focus makes a typed code replace the old one.
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' TryParse guards CInt. For example, "00042" loads id 42, while an empty or
            ' overflowing text fails the check and the Enter key is left alone.
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                Call LocalizarTransformador(CInt(txtCodigo.Text))
            End If
        End If

        ' F3 opens the same search as the Search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            Call PesquisarTransformador(Me, "LocalizarTransformador", "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        Call SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtCodigoAlmox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoAlmox.KeyPress
        Call SomenteInteger(e.KeyChar, txtCodigoAlmox, False)
    End Sub

End Class
