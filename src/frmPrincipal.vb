Imports System.Configuration

''' <summary>
''' The program's main window: one menu item per screen. Sub Main reads App.config, opens the
''' shared connection and signs in before the window opens.
''' </summary>
Public Class frmPrincipal

    ''' <summary>
    ''' WinForms needs the entry thread to be single-threaded apartment.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main(ByVal pArgumentos As String())

        Application.EnableVisualStyles()

        ' The login comes from the first argument, else from the setting.
        Dim strLogin As String = ConfigurationManager.AppSettings("LoginPadrao")
        ' Only the first argument is used, and it overrides the LoginPadrao setting.
        If pArgumentos.Length > 0 Then strLogin = pArgumentos(0)

        ' AndAlso runs Entrar only after Conectar succeeds. If either one fails, Main returns and
        ' the program ends without opening a window.
        If Conectar() AndAlso Entrar(strLogin) Then
            Application.Run(New frmPrincipal)
        End If

    End Sub

    ''' <summary>
    ''' Reads the settings of App.config and opens the shared connection.
    ''' </summary>
    Public Shared Function Conectar() As Boolean

        ' These shared values, strBD_Medicao above all, are read by every form, so Conectar must
        ' run before any form opens. CInt gives 0 when IdEmpresa is missing and throws when it is
        ' not a number.
        strBD_Medicao = ConfigurationManager.AppSettings("BancoMedicao")
        strTituloMensagem = nomeSistema
        intIdEmpresa = CInt(ConfigurationManager.AppSettings("IdEmpresa"))

        ' The "medicao" connection string must exist; if it is missing, ConnectionStrings returns
        ' Nothing and reading ConnectionString throws.
        Return classMySQL.Conectar(ConfigurationManager.ConnectionStrings("medicao").ConnectionString)

    End Function

    ''' <summary>
    ''' Stands in for the sign-in of the whole system: the login must be a row of `nss`.`usuarios`.
    ''' </summary>
    Public Shared Function Entrar(ByVal pLogin As String) As Boolean

        Dim rs As New ADODB.Recordset
        Dim strSQL As String = ""

        strSQL = "SELECT `id`, `login` "
        strSQL &= "FROM `nss`.`usuarios` "
        strSQL &= "WHERE `login` = @p0 "

        ' AndAlso keeps RecordCount from being read after a failed query. The id and login stored
        ' here are read later, for example by frmCadastroTransformador for id_usuario and for its
        ' admin check.
        If classMySQL.ConsultarComParametros(strSQL, rs, True, pLogin) AndAlso rs.RecordCount > 0 Then
            usuario.id = rs.Fields("id").Value
            ' The login is taken from the database row rather than from the argument, so the
            ' "admin" comparison sees the stored spelling.
            usuario.login = rs.Fields("login").Value.ToString
            Return True
        End If

        ' The same message appears whether the query failed or found no row.
        MsgBox("O usuário `" & pLogin & "` não está cadastrado!", MsgBoxStyle.Critical, strTituloMensagem)
        Return False

    End Function

    Private Sub frmPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = nomeSistema
        lbUsuario.Text = "Usuário: " & usuario.login
    End Sub

    Private Sub mnuMedidor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMedidor.Click
        ' Each click creates a new form, so several copies can be open at once. Show(Me) makes
        ' this window the Owner, which frmCadastroTransformador relies on when it closes.
        Dim frm As New frmCadastroMedidor(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuCorrente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCorrente.Click
        Dim frm As New frmCadastroCorrente(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuDisjuntor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDisjuntor.Click
        Dim frm As New frmCadastroDisjuntor(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuFabricante_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFabricante.Click
        Dim frm As New frmCadastroFabricante(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuFormacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFormacao.Click
        Dim frm As New frmCadastroFormacao(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuGrandezaMedida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGrandezaMedida.Click
        Dim frm As New frmCadastroGrandezaMedida(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuIsolacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIsolacao.Click
        Dim frm As New frmCadastroIsolacao(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuLocalInstalacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLocalInstalacao.Click
        Dim frm As New frmCadastroLocalInstalacao(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMaterial.Click
        Dim frm As New frmCadastroMaterial(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuPotencia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPotencia.Click
        Dim frm As New frmCadastroPotencia(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuProprietario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProprietario.Click
        Dim frm As New frmCadastroProprietario(strBD_Medicao)
        frm.Show(Me)
    End Sub

    Private Sub mnuTransformador_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTransformador.Click
        ' This form takes a transformer id rather than the database name; 0 opens it empty, and it
        ' reads strBD_Medicao itself through classPrincipal.
        Dim frm As New frmCadastroTransformador(0)
        frm.Show(Me)
    End Sub

    Private Sub mnuImportaRamalSGD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImportaRamalSGD.Click
        ' Unlike the other screens, this one is given no argument.
        Dim frm As New frmImportaRamalSGD
        frm.Show(Me)
    End Sub

End Class
