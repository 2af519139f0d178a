' Windows Forms screen for adding, loading, editing and deleting rows of the `local_instalacao`
' table, in the database whose name is given to the constructor. txtCodigoControle holds the id of
' the loaded record, and an empty value means a new one. Saving and deleting read that id.
' LocalizarLocalInstalacao fills it, and Limpar empties it. Records are loaded by typing a code
' and pressing Enter, or through the modPesquisa search. Ctrl and Escape shortcuts click the
' matching buttons.
Imports Apoio.UI

Public Class frmCadastroLocalInstalacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Database name put before every table reference, so "medicao" gives
    ''' medicao.`local_instalacao`.
    ''' </summary>
    Private bd_medicao As String

    Public Sub New(ByVal pStrBD_Medicao As String)
        MyBase.New()

        'Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Stored after InitializeComponent; all SQL built later reads it.
        bd_medicao = pStrBD_Medicao
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim strSQL As String = ""

        ' An empty description stops the save before any SQL is built.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do Local de Instalação!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        ' MySQL's INSERT ... SET form lets insert and update share the same column list built
        ' below.
        If txtCodigoControle.Text = "" Then
            'Incluir
            strSQL = "INSERT INTO " & bd_medicao & ".`local_instalacao` SET "
        Else
            'Alterar
            strSQL = "UPDATE " & bd_medicao & ".`local_instalacao` SET "
        End If
        ' Backslashes and quotes are doubled, so a'b\ is sent as 'a''b\\'.
        strSQL = strSQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        ' The Boolean becomes the text True or False, which MySQL reads as 1 or 0.
        strSQL = strSQL & "`ativo` = " & chkAtivo.Checked & ", "
        strSQL = strSQL & "`id_usuario` = " & Modulos.classPrincipal.usuario.id & ", "
        ' Fixed pattern gives a MySQL datetime literal whatever the machine's culture.
        strSQL = strSQL & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        ' Only an update gets a WHERE clause; the insert has none.
        If txtCodigoControle.Text <> "" Then
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        If Modulos.classMySQL.Executar(strSQL, True, True, 0) Then
            If txtCodigoControle.Text = "" Then
                ' The new id is shown padded to five digits, for example 42 becomes "00042".
                ' Because txtCodigoControle is now filled, the next save updates this same row.
                txtCodigoControle.Text = Format(Modulos.classPrincipal.GetLastInsertID("local_instalacao"), "00000")
            End If
            txtCodigo.Text = txtCodigoControle.Text
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
            MsgBox("Local de Instalação gravado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar o Local de Instalação", MsgBoxStyle.Exclamation)
        End If
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub
    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ' With no record loaded there is nothing to delete.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir o Local de Instalação selecionado?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Dim strSQL As String = ""
            strSQL = "DELETE "
            strSQL = strSQL & "FROM " & bd_medicao & ".`local_instalacao` "
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "

            If Modulos.classMySQL.Executar(strSQL, True, True, 0) Then
                ' Resets the form and puts focus on the code box for the next lookup.
                Limpar(False)
                MsgBox("Local de Instalação excluído com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir o Local de Instalação!", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Passes this form and the name of its public LocalizarLocalInstalacao method as a string.
        modPesquisa.PesquisarLocalInstalacao(Me, "LocalizarLocalInstalacao", bd_medicao, "")
    End Sub
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroLocalInstalacao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Brings the form's Owner forward and then disposes this form.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroLocalInstalacao_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    ' SuppressKeyPress keeps the letter from being typed into the focused text
                    ' box.
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    ' The delete shortcut only acts when the button is available, which the Load
                    ' handler ties to the admin login.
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

    Private Sub frmCadastroLocalInstalacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the login "admin" sees the delete button.
        btExcluir.Visible = (Modulos.classPrincipal.usuario.login = "admin")
    End Sub
    ''' <summary>
    ''' Resets every field, and Ativo goes back to checked. pNovoRegistro chooses the focus: the
    ''' description for a new entry, or the code box for a lookup.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        txtDescricao.Clear()

        lbAlteracao.Text = ""

        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub
    Public Sub LocalizarLocalInstalacao(ByVal pIdLocalInstalacao As Integer)
        Dim strSQL As String = ""
        Dim rstTemp As New ADODB.Recordset

        ' Clearing first means an id with no matching row leaves an empty form, not stale data.
        Limpar(False)

        strSQL = "SELECT `descricao`, `ativo`, `data_hora_usuario` "
        strSQL = strSQL & "FROM " & bd_medicao & ".`local_instalacao` "
        strSQL = strSQL & "WHERE `id` = " & pIdLocalInstalacao & " "

        If Modulos.classMySQL.Consultar(strSQL, rstTemp, True, True) Then
            'Locais de Instalação
            If rstTemp.RecordCount > 0 Then
                ' The id is padded, so 7 becomes "00007". It is copied into both the control and
                ' the visible code box.
                txtCodigoControle.Text = Format(pIdLocalInstalacao, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rstTemp("descricao").Value.ToString
                chkAtivo.Checked = CBool(rstTemp("ativo").Value)

                ' A null timestamp leaves the label empty, as Limpar set it.
                If Not IsDBNull(rstTemp("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rstTemp("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rstTemp("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Selecting everything on focus lets a new code replace the old one.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter only starts a lookup when the text parses as an Integer; otherwise the key is
            ' left alone.
            If Integer.TryParse(txtCodigo.Text, Nothing) Then
                e.SuppressKeyPress = True
                LocalizarLocalInstalacao(CInt(txtCodigo.Text))
            End If
        End If
        ' F3 opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            modPesquisa.PesquisarLocalInstalacao(Me, "LocalizarLocalInstalacao", bd_medicao, "")
        End If
    End Sub
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Keystroke filtering is left to SomenteInteger.
        Modulos.classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Typing replaces the whole description at once.
        txtDescricao.SelectAll()
    End Sub
End Class
