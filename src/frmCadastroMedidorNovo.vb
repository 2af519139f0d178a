''' <summary>
''' Collects either a single meter registration or a numbered range given as a prefix, initial and
''' final numbers and a zero-padding digit count. RadioButton1 switches between the two modes by
''' disabling or enabling the range inputs. The number boxes are re-padded when they lose focus or
''' when the digit count changes, and a preview joins the prefix to the initial number. Confirming
''' reads every control, validates range mode, hands the values to the owner form's
''' GetFaixaNumeracao through late binding and closes the form.
''' </summary>
Public Class frmCadastroMedidorNovo

    ''' <summary>
    ''' The constructor seeds these fields, but btConfirmar_Click overwrites all five from the
    ''' controls before passing them to the owner.
    ''' </summary>
    Private cadastroIndividual As Boolean = False
    Private numeroMedidorPrefixo As String = ""
    Private numeroMedidorInicial As Long = 0
    Private numeroMedidorFinal As Long = 0
    Private numeroDigitosFormat As Long = 0

    Public Sub New(ByVal pCadastroIndividual As Boolean, _
                   ByVal pNumeroMedidorPrefixo As String, _
                   ByVal pNumeroMedidorInicial As Long, _
                   ByVal pNumeroMedidorFinal As Long, _
                   ByVal pNumeroDigitosFormat As Integer)

        Me.InitializeComponent()

        cadastroIndividual = pCadastroIndividual
        numeroMedidorPrefixo = pNumeroMedidorPrefixo
        numeroMedidorInicial = pNumeroMedidorInicial
        numeroMedidorFinal = pNumeroMedidorFinal
        numeroDigitosFormat = pNumeroDigitosFormat

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        ' sender is typed Object, so Checked is resolved at run time. When the individual option
        ' is checked, every range label and input is disabled; unchecking it enables them again.
        Me.Label1.Enabled = Not sender.Checked
        Me.txtPrefixo.Enabled = Not sender.Checked
        Me.Label2.Enabled = Not sender.Checked
        Me.txtNumeroInicial.Enabled = Not sender.Checked
        Me.Label3.Enabled = Not sender.Checked
        Me.txtNumeroFinal.Enabled = Not sender.Checked
        Me.Label4.Enabled = Not sender.Checked
        Me.nudDigitosFormat.Enabled = Not sender.Checked

    End Sub

    Private Sub MontaPreview()

        ' Only the initial number is shown, so the preview is the first meter of the range: prefix
        ' "AB" with "007" gives "AB007". Typing in the final box also calls this method, but it
        ' leaves the result unchanged.
        Me.txtPreview.Text = Me.txtPrefixo.Text & Me.txtNumeroInicial.Text

    End Sub

    Private Sub txtNumeroInicial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroInicial.GotFocus

        sender.SelectAll()

    End Sub

    Private Sub txtNumeroInicial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumeroInicial.KeyPress

        Modulos.classPrincipal.SomenteInteger(e.KeyChar, sender, False)

    End Sub

    Private Sub txtNumeroInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroInicial.LostFocus

        Try

            ' Empty or non-numeric text makes the conversion throw, and the empty Catch then
            ' leaves the box as typed. With 4 digits the format is "0000", so 42 becomes "0042".
            ' Longer numbers are not cut: 12345 stays "12345".
            Dim numero As Long = Convert.ToInt64(sender.Text)
            sender.Text = Format(numero, New String("0", Convert.ToInt32(nudDigitosFormat.Value)))

        Catch
        End Try

    End Sub

    Private Sub txtNumeroInicial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroInicial.TextChanged

        MontaPreview()

    End Sub

    Private Sub txtNumeroFinal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroFinal.GotFocus

        sender.SelectAll()

    End Sub

    Private Sub txtNumeroFinal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumeroFinal.KeyPress

        Modulos.classPrincipal.SomenteInteger(e.KeyChar, sender, False)

    End Sub

    Private Sub txtNumeroFinal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroFinal.LostFocus

        Try

            ' This is the same padding as for the initial box, with the same silent skip on text
            ' that cannot be converted.
            Dim numero As Long = Convert.ToInt64(sender.Text)
            sender.Text = Format(numero, New String("0", Convert.ToInt32(nudDigitosFormat.Value)))

        Catch
        End Try

    End Sub

    Private Sub txtNumeroFinal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroFinal.TextChanged

        MontaPreview()

    End Sub

    Private Sub nudDigitosFormat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDigitosFormat.ValueChanged

        ' Empty boxes are skipped. A change from 3 to 5 digits turns "042" into "00042", and
        ' setting Text fires TextChanged, which rebuilds the preview.
        If txtNumeroInicial.Text <> "" Then
            txtNumeroInicial.Text = Format(Convert.ToInt64(txtNumeroInicial.Text), New String("0", Convert.ToInt32(nudDigitosFormat.Value)))
        End If
        If txtNumeroFinal.Text <> "" Then
            txtNumeroFinal.Text = Format(Convert.ToInt64(txtNumeroFinal.Text), New String("0", Convert.ToInt32(nudDigitosFormat.Value)))
        End If
        ' This refreshes the preview even when both boxes were empty and no TextChanged fired.
        MontaPreview()

    End Sub

    Private Sub txtPrefixo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrefixo.GotFocus

        sender.SelectAll()

    End Sub

    Private Sub txtPrefixo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrefixo.TextChanged

        MontaPreview()

    End Sub

    Private Sub btConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfirmar.Click

        cadastroIndividual = RadioButton1.Checked
        numeroMedidorPrefixo = Trim(txtPrefixo.Text)
        ' An empty box becomes 0, which the range checks below reject.
        numeroMedidorInicial = Convert.ToInt64(IIf(txtNumeroInicial.Text = "", 0, txtNumeroInicial.Text))
        numeroMedidorFinal = Convert.ToInt64(IIf(txtNumeroFinal.Text = "", 0, txtNumeroFinal.Text))
        ' Read from the text: Mono's NumericUpDown.Value can miss a count just typed.
        numeroDigitosFormat = Val(nudDigitosFormat.Text)

        ' These checks apply only in range mode, so individual mode passes with zeros. They run in
        ' order: zero initial, zero final, then initial above final. For example, 10 to 5 reaches
        ' the third message.
        If Not cadastroIndividual And numeroMedidorInicial = 0 Then
            MessageBox.Show("O número inicial não pode ser zero!", "Cadastro de Medidores", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNumeroInicial.Select()
            txtNumeroInicial.SelectAll()
        ElseIf Not cadastroIndividual And numeroMedidorFinal = 0 Then
            MessageBox.Show("O número final não pode ser zero!", "Cadastro de Medidores", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNumeroFinal.Select()
            txtNumeroFinal.SelectAll()
        ElseIf Not cadastroIndividual And numeroMedidorInicial > numeroMedidorFinal Then
            MessageBox.Show("O número inicial não pode ser maior do que o número final!", "Cadastro de Medidores", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNumeroInicial.Select()
            txtNumeroInicial.SelectAll()
        Else
            ' GetFaixaNumeracao is looked up on the owner by name at run time and receives the
            ' five values in this order. The form closes only after that call returns.
            CallByName(Me.Owner, "GetFaixaNumeracao", CallType.Method, cadastroIndividual, numeroMedidorPrefixo, numeroMedidorInicial, numeroMedidorFinal, numeroDigitosFormat)
            Me.Close()
        End If

    End Sub

    Private Sub frmCadastroMedidorNovo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The owner is brought forward and this form is then disposed, so an instance cannot be
        ' shown again after closing.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmCadastroMedidorNovo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click

        ' Cancel closes the form without calling the owner, so no range is reported.
        Me.Close()

    End Sub

End Class
