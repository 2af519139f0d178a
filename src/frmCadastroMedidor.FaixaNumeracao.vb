' Registers meters either one at a time or as a prefixed, zero-padded numeric range, from a blank
' form. btNovo_Click clears the form and opens frmCadastroMedidorNovo modally, then reads the
' range fields once the dialog closes. GetFaixaNumeracao is the public setter for those fields.
' btSalvar_Click checks the required inputs and the status rule, then calls Salvar once for the
' typed number or once for each number in the range.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Modulos

Partial Public Class frmCadastroMedidor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by the constructor from its argument.
    ''' </summary>
    Private strBD_Medicao As String = ""

#Region "Variaveis faixa de numeração"
    ''' <summary>
    ''' Starts as True, so saving uses the typed number until a range is chosen.
    ''' </summary>
    Private cadastroIndividual As Boolean = True
    Private numeroMedidorPrefixo As String = ""
    Private numeroMedidorInicial As Long = 0
    Private numeroMedidorFinal As Long = 0
    ''' <summary>
    ''' Zero-padding width for the numeric part; with 4, Format(7, "0000") gives "0007".
    ''' </summary>
    Private numeroDigitosFormat As Long = 0
#End Region

    Public Sub New(ByVal pstrBD_Medicao As String)

        ' This call is required by the designer.
        InitializeComponent()

        strBD_Medicao = pstrBD_Medicao

    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)

        '-- Exibir tela para escolher a faixa de numeração e demais ações
        Dim frmNovo As New frmCadastroMedidorNovo(Me.cadastroIndividual, Me.numeroMedidorPrefixo, Me.numeroMedidorInicial, Me.numeroMedidorFinal, Me.numeroDigitosFormat)
        ' ShowDialog blocks, so the fields read below hold whatever was set while the dialog was
        ' open.
        frmNovo.ShowDialog(Me)

        If cadastroIndividual Then
            txtNumero.Enabled = True
            txtNumero.Clear()
        Else
            txtNumero.Enabled = False
            ' With prefix "M", range 1 to 50 and 4 digits this shows "De M0001 até M0050"; the box
            ' is disabled but not empty, so btSalvar_Click's number check still passes.
            txtNumero.Text = "De " & numeroMedidorPrefixo & Format(numeroMedidorInicial, New String("0", numeroDigitosFormat)) & " até " & numeroMedidorPrefixo & Format(numeroMedidorFinal, New String("0", numeroDigitosFormat))
        End If

    End Sub

    ''' <summary>
    ''' The Integer digit count is widened into the Long field.
    ''' </summary>
    Public Sub GetFaixaNumeracao(ByVal pCadastroIndividual As Boolean, ByVal pNumeroMedidorPrefixo As String, ByVal pNumeroMedidorInicial As Long, ByVal pNumeroMedidorFinal As Long, ByVal pNumeroDigitosFormat As Integer)
        Me.cadastroIndividual = pCadastroIndividual
        Me.numeroMedidorPrefixo = pNumeroMedidorPrefixo
        Me.numeroMedidorInicial = pNumeroMedidorInicial
        Me.numeroMedidorFinal = pNumeroMedidorFinal
        Me.numeroDigitosFormat = pNumeroDigitosFormat
    End Sub

    ''' <summary>
    ''' Each check focuses the offending control and leaves without saving, so nothing is written
    ''' until all of them pass.
    ''' </summary>
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        If txtCodigoAlmox.Text = "" Then
            MessageBox.Show("Por favor, digite o código do medidor no Almox!", "Cadastro de Medidores", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtCodigoAlmox.Select()
            Exit Sub
        End If

        If txtNumero.Text = "" Then
            MsgBox("Por favor, digite o número do medidor!", MsgBoxStyle.Exclamation)
            txtNumero.Select()
            Exit Sub
        End If

        If txtCodigoTipoMedidorAlmox.Text = "" Then
            MsgBox("Por favor, digite o tipo de medidor do Almox!", MsgBoxStyle.Exclamation)
            txtCodigoTipoMedidorAlmox.Select()
            Exit Sub
        End If


        If cbSituacao.SelectedItem Is Nothing Then
            MsgBox("É necessário preencher o a Situação.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            cbSituacao.Select()
            Exit Sub
        End If

        If txtCodigoUnidadeConsumidora.Text <> "" Then
            ' Only the first character of the selected status text is compared; a meter linked to
            ' a consumer unit must keep a status starting with "I", and an unlinked one must not
            ' take it.
            If Strings.Left(cbSituacao.SelectedItem.ToString, 1) <> "I" Then
                ' um medidor vinculado deve estar como imobilizado, bloqueando para gravar outro estado diferente
                MsgBox("Este medidor esta vinculado a uma unidade consumidora, e não pode ser modificado a situação." & vbNewLine & _
                        "Por favor faça o procedimento correto por ordens de serviços no atendimento comercial.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
                Exit Sub
            End If
        Else
            If Strings.Left(cbSituacao.SelectedItem.ToString, 1) = "I" Then
                ' nao se pode jogar para imobilizado direto qdo nao tem unidade consumidora
                MsgBox("Este medidor não esta vinculado a nenhuma unidade consumidora, e não pode ser modificado a situação para imobilizado." & vbNewLine & _
                        "Por favor faça o procedimento correto por ordens de serviços no atendimento comercial.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
                Exit Sub
            End If
        End If

        If cadastroIndividual Then
            Salvar(txtNumero.Text)
            MsgBox("Medidor gravado com sucesso!", MsgBoxStyle.Information)
        Else
            ' Count is inclusive, so a range of 10 to 25 asks about 16 meters; answering No skips
            ' straight to refocusing txtCodigo.
            If MessageBox.Show("Tem certeza de que deseja adicionar " & (numeroMedidorFinal - numeroMedidorInicial + 1) & " medidores?", "Cadastro de Medidores", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                Dim indicador As New Apoio.UI.frmIndicadorProgresso()
                indicador.Show(Me)

                indicador.SetText("Cadastrando medidores...")
                indicador.SetTextLabel1("0 de " & (numeroMedidorFinal - numeroMedidorInicial + 1))
                indicador.SetTextLabel2("-")
                indicador.SetProgressBarValues(0, (numeroMedidorFinal - numeroMedidorInicial + 1), 0)

                ' The number saved on each pass is built exactly like the label text above, prefix
                ' plus padded value.
                For i As Long = numeroMedidorInicial To numeroMedidorFinal
                    indicador.SetTextLabel1(i - numeroMedidorInicial + 1 & " de " & (numeroMedidorFinal - numeroMedidorInicial + 1))
                    indicador.SetTextLabel2(numeroMedidorPrefixo & Format(i, New String("0", numeroDigitosFormat)))

                    ' Fazer gravação da entidade 
                    Salvar(numeroMedidorPrefixo & Format(i, New String("0", numeroDigitosFormat)))
                    ' Cleared after every save so its value does not carry into the next Salvar
                    ' call.
                    txtCodigoControle.Clear()

                    ' Lets the progress window repaint during the loop; other queued UI events can
                    ' also run between saves.
                    Application.DoEvents()
                    indicador.PerformStep()
                Next

                'Limpar
                Limpar(True)

                indicador.Close()

                MsgBox("Medidores gravados com sucesso!", MsgBoxStyle.Information)

            End If
        End If

        ' Runs after a single save, a range save, or a declined confirmation.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

End Class
