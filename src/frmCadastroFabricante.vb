' Maintains manufacturer records in the `fabricante` table of the database named at construction,
' letting the user create, load, edit and delete one record at a time. txtCodigoControle holds the
' id of the loaded record: when it is empty the next save inserts, and when it is filled the save
' updates and delete becomes possible. LocalizarFabricante fills the form either from an id typed
' in txtCodigo and confirmed with Enter, or through PesquisarFabricante, which receives this form
' and that method's name. Limpar resets every input between operations, and keyboard shortcuts go
' through the same button handlers.
Imports Modulos.classMySQL
Imports Modulos.classPrincipal
Imports System.Windows.Forms
Imports ADODB

Public Class frmCadastroFabricante
    ''' <summary>
    ''' Database name put before every table reference, so a value x yields x.`fabricante`; it is
    ''' set once by the constructor.
    ''' </summary>
    Private bd_medicao As String

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub

    Sub New(ByVal pStrBD_Medicao As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bd_medicao = pStrBD_Medicao
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim strSQL As String

        ' Only the description is required; an empty sigla is saved as an empty string.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do fabricante!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If


        strSQL = ""

        ' An empty txtCodigoControle means no record is loaded, so a new row is inserted;
        ' otherwise the loaded row is updated.
        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO " & bd_medicao & ".`fabricante` SET "
        Else
            strSQL = "UPDATE " & bd_medicao & ".`fabricante` SET "
        End If


        ' Backslashes are doubled and single quotes doubled inside the literal, so O'Neil is sent
        ' as 'O''Neil'.
        strSQL = strSQL & "`sigla` = '" & Replace(Replace(txtSigla.Text, "\", "\\"), "'", "''") & "', "
        strSQL = strSQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        ' Concatenating a Boolean produces the text True or False, which MySQL reads as boolean
        ' literals.
        strSQL = strSQL & "`croqui` = " & chk_Croqui.Checked & ", "
        strSQL = strSQL & "`ativo` = " & chkAtivo.Checked & ", "
        strSQL = strSQL & "`id_usuario` = " & usuario.id & ", "
        ' The timestamp uses MySQL's DATETIME text layout and the local clock.
        strSQL = strSQL & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        ' Only an update gets a WHERE clause; the INSERT ... SET form needs none.
        If txtCodigoControle.Text <> "" Then
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If


        If Executar(strSQL, True, True, 0) Then
            ' After an insert, the generated id is fetched and zero-padded, so id 42 becomes
            ' "00042"; later saves then take the update branch.
            If txtCodigoControle.Text = "" Then txtCodigoControle.Text = Format(GetLastInsertID(bd_medicao & ".fabricante"), "00000")

            ' Keeps the visible code in step with the id that was actually stored.
            txtCodigo.Text = txtCodigoControle.Text

            ' The label uses the current time, matching the timestamp just written.
            Me.lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"

            MsgBox("Fabricante gravado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar o fabricante", MsgBoxStyle.Exclamation)
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ' With no record loaded there is nothing to delete.
        If txtCodigoControle.Text = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o fabricante selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub


        Dim strSQL As String = ""

        strSQL = "DELETE "
        strSQL = strSQL & "FROM " & bd_medicao & ".`fabricante` "
        strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "


        If classMySQL.Executar(strSQL, True, True, 0) Then
            ' Clearing empties txtCodigoControle, so a later save inserts instead of updating the
            ' deleted id.
            Limpar(False)
            MsgBox("Fabricante excluído com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao excluir o fabricante!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        PesquisarFabricante(Me, "LocalizarFabricante", bd_medicao, "")
    End Sub


    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroFabricante_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form expects to have been shown with an Owner, which is brought forward when it
        ' closes.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroFabricante_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L reuse the button handlers; SuppressKeyPress keeps the
        ' letter from being typed into the focused box.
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

    Private Sub frmCadastroFabricante_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Mostra o botão de excluir fabricante somente se o usuário for Admin
        btExcluir.Visible = (usuario.login = "admin")
    End Sub

    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        ' A new or cleared record defaults to active with croqui checked.
        chkAtivo.Checked = True
        chk_Croqui.Checked = True
        txtDescricao.Clear()
        txtSigla.Clear()

        lbAlteracao.Text = ""

        ' A new record sends focus to the description for typing, while other cases return to the
        ' code for the next lookup.
        If pNovoRegistro = True Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub

    ''' <summary>
    ''' Public so code outside this form can load a record by id.
    ''' </summary>
    Sub LocalizarFabricante(ByVal pIdFabricante As Integer)
        Dim strSQL As String = ""
        Dim objDados As New Recordset


        ' Clears first, so an id with no matching row leaves an empty form, including txtCodigo.
        Call Limpar(False)


        strSQL = "SELECT `descricao`, `croqui`, `ativo`, `data_hora_usuario`, `sigla` "
        strSQL = strSQL & "FROM " & bd_medicao & ".`fabricante` "
        strSQL = strSQL & "WHERE `id` = " & pIdFabricante & " "

        If classMySQL.Consultar(strSQL, objDados, True, True) Then

            If objDados.RecordCount > 0 Then
                ' The id is zero-padded to five digits, e.g. 7 becomes "00007", which becomes the
                ' update and delete key.
                txtCodigoControle.Text = Format(pIdFabricante, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtSigla.Text = objDados.Fields("sigla").Value.ToString()
                txtDescricao.Text = objDados.Fields("descricao").Value.ToString()
                chk_Croqui.Checked = CBool(objDados.Fields("croqui").Value)
                chkAtivo.Checked = CBool(objDados.Fields("ativo").Value)

                ' When no change time is stored, the label stays blank from Limpar.
                If Not IsDBNull(objDados.Fields("data_hora_usuario").Value) Then
                    Me.lbAlteracao.Text = "Última alteração: " & Format(objDados.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(objDados.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If


        End If


        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Text that does not parse as an Integer, such as an overflowing "99999999999", is
            ' ignored and the Enter key is not suppressed.
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                Call LocalizarFabricante(CInt(txtCodigo.Text))
            End If
        End If

        ' F3 opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarFabricante(Me, "LocalizarFabricante", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, Me.txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

End Class
