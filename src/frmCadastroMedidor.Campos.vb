' Drives the input fields of a meter record form: boxes select their text on focus, filter
' keystrokes through SomenteDouble or SomenteInteger, and fall back to "0" or an empty code when
' left blank or unresolved. The transformer and almox meter type code boxes resolve a typed code
' on Enter, or open a search on F3 or a button. LocalizarTipoMedidorAlmox copies one
' tipo_medidor_almox row into many dependent fields. Refresh buttons reload combo boxes from
' lookup tables through FillComboBox. The observations box gets bold, italic and font-size
' controls that read and write the font of its current selection.
Imports Modulos
Imports Modulos.classPrincipal
Partial Public Class frmCadastroMedidor
    Inherits System.Windows.Forms.Form


#Region "CONSTANTES"

#End Region

#Region "ENUM"

#End Region

#Region "ESTRUTURAS"

#End Region

#Region "MÉTODOS E FUNÇÕES (PRIVADAS E PÚBLICAS)"

#Region "GOTFOCUS"

    ''' <summary>
    ''' Selecting the whole text on entry lets the first keystroke replace the old value instead of
    ''' appending to it.
    ''' </summary>
    Private Sub txtConstKwh_fp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKwh_fp.GotFocus
        txtConstKwh_fp.SelectAll()
    End Sub

    Private Sub txtConstKwh_p_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKwh_p.GotFocus
        txtConstKwh_p.SelectAll()
    End Sub

#End Region

#Region "KEYPRESS"

    ''' <summary>
    ''' Every keystroke is passed with its target box to SomenteDouble, which decides whether the
    ''' character is kept.
    ''' </summary>
    Private Sub txtConstKwh_fp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKwh_fp.KeyPress
        Call SomenteDouble(e.KeyChar, txtConstKwh_fp, False)
    End Sub

    Private Sub txtConstKwh_p_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKwh_p.KeyPress
        Call SomenteDouble(e.KeyChar, txtConstKwh_p, False)
    End Sub

#End Region

#Region "KEYDOWN"

#End Region

#Region "COMBOBOX"

    ''' <summary>
    ''' Rebuilds the list from the id and descricao columns of pTabela in the strBD_Medicao schema.
    ''' The items are cleared before the query runs, so a failed query or an empty table leaves the
    ''' list empty rather than stale. The query has no ORDER BY, so rows appear in the order the
    ''' server returns them.
    ''' </summary>
    Private Sub FillComboBox(ByRef pComboBox As System.Windows.Forms.ComboBox, ByVal pTabela As String)
        Dim strSQL As String = ""
        Dim rsTemp As ADODB.Recordset = New ADODB.Recordset

        pComboBox.Items.Clear()
        strSQL = "SELECT `id`, `descricao` "
        strSQL = strSQL & "FROM `" & strBD_Medicao & "`.`" & pTabela & "` "

        ' The loop runs only when the query succeeded and returned at least one row, and it then
        ' stops at EOF.
        If classMySQL.Consultar(strSQL, rsTemp, True, True) = True Then
            If rsTemp.RecordCount > 0 Then
                While rsTemp.EOF = False
                    ' For example, id 42 with descricao "TRIFÁSICO" becomes "00042 - TRIFÁSICO".
                    ' Format pads ids to five digits but does not cut longer ones, so 123456 stays
                    ' whole. The id is carried only inside the item text, before " - ".
                    pComboBox.Items.Add(Format(rsTemp.Fields("id").Value, "00000") & " - " & rsTemp.Fields("descricao").Value.ToString())

                    ' Without MoveNext the recordset would never reach EOF and the loop would not
                    ' end.
                    rsTemp.MoveNext()
                End While
            End If
        End If
    End Sub

#End Region

#End Region

#Region "BOTÕES"

    ''' <summary>
    ''' Each refresh button reloads its combo from the matching lookup table. Because FillComboBox
    ''' clears the items, any selection made before the refresh is lost.
    ''' </summary>
    Private Sub btAtualizarComboFabricante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAtualizarComboFabricante.Click
        Call FillComboBox(cbFabricante, "fabricante")
    End Sub

    Private Sub btAtualizarComboDisjuntor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAtualizarComboDisjuntor.Click
        Call FillComboBox(cbDisjuntor, "disjuntor")
    End Sub

    Private Sub btAtualizarComboSituacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAtualizarComboSituacao.Click
    End Sub

    Private Sub btPesquisarTransformador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarTransformador.Click
        ' The search receives this form and the name of one of its methods as a string. Renaming
        ' LocalizarTransformador must therefore be matched here and in the F3 branch of
        ' txtCodigoTransformador_KeyDown.
        Call PesquisarTransformador(Me, "LocalizarTransformador", "")
    End Sub

    Private Sub btLimparTransformador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparTransformador.Click
        txtCodigoTransformador.Clear()
        txtDescricaoTransformador.Clear()
    End Sub

#End Region

#Region "CHECKBOX"
#End Region

#Region "TEXTBOX"

    Private Sub txtCodigoTransformador_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoTransformador.GotFocus
        txtCodigoTransformador.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter does nothing when the text is not an Integer, for example when it is empty or too
    ''' large such as "99999999999", and in that case the key is not suppressed. F3 opens the search
    ''' whatever the box holds.
    ''' </summary>
    Private Sub txtCodigoTransformador_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoTransformador.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If Integer.TryParse(txtCodigoTransformador.Text, Nothing) Then
                e.SuppressKeyPress = True
                Call LocalizarTransformador(CInt(txtCodigoTransformador.Text))
            End If
        ElseIf (e.KeyCode = Keys.F3) Then
            e.SuppressKeyPress = True
            Call PesquisarTransformador(Me, "LocalizarTransformador", "")
        End If
    End Sub

    Private Sub txtCodigoTransformador_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoTransformador.KeyPress
        Call SomenteInteger(e.KeyChar, txtCodigoTransformador, False)
    End Sub

    ''' <summary>
    ''' A code is kept only while a description sits beside it, so a typed code that was never
    ''' resolved is wiped when focus leaves the box.
    ''' </summary>
    Private Sub txtCodigoTransformador_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoTransformador.LostFocus
        If txtDescricaoTransformador.Text = "" Then
            txtCodigoTransformador.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Each of these constant fields falls back to "0" when it is left empty, so none of them stays
    ''' an empty string after focus leaves it. Text that is present is left untouched.
    ''' </summary>
    Private Sub txtConstKvarh_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKvarh.LostFocus
        If txtConstKvarh.Text = "" Then txtConstKvarh.Text = "0"
    End Sub

    Private Sub txtConstKvarh_fp_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKvarh_fp.LostFocus
        If txtConstKvarh_fp.Text = "" Then txtConstKvarh_fp.Text = "0"
    End Sub

    Private Sub txtConstKvarh_p_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKvarh_p.LostFocus
        If txtConstKvarh_p.Text = "" Then txtConstKvarh_p.Text = "0"
    End Sub

    Private Sub txtConstKw_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKw.LostFocus
        If txtConstKw.Text = "" Then txtConstKw.Text = "0"
    End Sub

    Private Sub txtConstKw_fp_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKw_fp.LostFocus
        If txtConstKw_fp.Text = "" Then txtConstKw_fp.Text = "0"
    End Sub

    Private Sub txtConstKw_p_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKw_p.LostFocus
        If txtConstKw_p.Text = "" Then txtConstKw_p.Text = "0"
    End Sub

    Private Sub txtConstKwh_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKwh.LostFocus
        If txtConstKwh.Text = "" Then txtConstKwh.Text = "0"
    End Sub

    Private Sub txtConstKwh_fp_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKwh_fp.LostFocus
        If txtConstKwh_fp.Text = "" Then txtConstKwh_fp.Text = "0"
    End Sub

    Private Sub txtConstKwh_p_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConstKwh_p.LostFocus
        If txtConstKwh_p.Text = "" Then txtConstKwh_p.Text = "0"
    End Sub

#Region "TEXTBOX TIPO_MEDIDOR_ALMOX"

    ''' <summary>
    ''' Same search call as for the transformer, plus strBD_Medicao, the schema also used by the
    ''' queries in this form.
    ''' </summary>
    Private Sub btPesquisarTipoMedidorAlmox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarTipoMedidorAlmox.Click
        Call PesquisarTipoMedidorAlmox(Me, "LocalizarTipoMedidorAlmox", strBD_Medicao, "")
    End Sub

    Private Sub btAddTransformador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddTransformador.Click
        ' IIf evaluates both branches and returns an Object. A non-numeric or empty code passes 0,
        ' while a numeric one passes the text itself, unconverted. Show(Me) opens the new form
        ' without blocking and makes this form its owner.
        Dim frmCadastroTransformador As New frmCadastroTransformador(IIf(IsNumeric(txtCodigoTransformador.Text), txtCodigoTransformador.Text, 0))
        frmCadastroTransformador.Show(Me)
    End Sub

    ''' <summary>
    ''' Looks up one tipo_medidor_almox row by id and spreads its values over the type, phase, coil,
    ''' almox, digit and measurement fields. It is Public, unlike the other members here, and its
    ''' name is passed as a string to PesquisarTipoMedidorAlmox.
    ''' </summary>
    Public Sub LocalizarTipoMedidorAlmox(ByVal pIdTipoMedidorAlmox As Integer)
        Dim strSQL As String = ""
        Dim rsTemp As ADODB.Recordset = New ADODB.Recordset

        ' Clearing first means a failed query or a missing id leaves this code and description
        ' pair empty, while the other dependent fields keep their previous values.
        txtCodigoTipoMedidorAlmox.Clear()
        txtDescricaoTipoMedidorAlmox.Clear()

        strSQL = "SELECT id, descricao_tipo_medidor, fase_ligacao, numero_digitos, id_tipo_medidor, descricao_tipo_medidor, "
        strSQL = strSQL & "id_tipo_fase, descricao_tipo_fase, descricao_tipo_grandeza_medida, id_tensao, descricao_tensao, id_almox, "
        strSQL = strSQL & "id_corrente, descricao_corrente, tipo_medicao, id_tipo_padrao_medicao, descricao_tipo_padrao_medicao "
        strSQL = strSQL & "FROM `" & strBD_Medicao & "`.`tipo_medidor_almox` "
        ' The id is an Integer, so the WHERE clause can only receive digits and a sign.
        strSQL = strSQL & "WHERE `id` = " & pIdTipoMedidorAlmox & " "

        If classMySQL.Consultar(strSQL, rsTemp, True, True) = True Then
            If rsTemp.RecordCount > 0 Then
                txtCodigoTipoMedidorAlmox.Text = pIdTipoMedidorAlmox
                txtDescricaoTipoMedidorAlmox.Text = rsTemp.Fields("descricao_tipo_fase").Value.ToString & " " & rsTemp.Fields("descricao_tipo_medidor").Value.ToString

                ' For example, "ABN" checks A, B and N and unchecks C. Contains is case-sensitive,
                ' so "abn" would check none of them.
                chkFaseA.Checked = rsTemp.Fields("fase_ligacao").Value.ToString.Contains("A")
                chkFaseB.Checked = rsTemp.Fields("fase_ligacao").Value.ToString.Contains("B")
                chkFaseC.Checked = rsTemp.Fields("fase_ligacao").Value.ToString.Contains("C")
                chkFaseN.Checked = rsTemp.Fields("fase_ligacao").Value.ToString.Contains("N")
                ' DBNull.ToString yields "", so a null id becomes 0. For example, a null id_almox
                ' shows "0" and 15 shows "15". Both IIf branches are evaluated, which does no harm
                ' here because both are plain ToString calls.
                txtCodigoAlmox.Text = CInt(IIf(String.IsNullOrEmpty(rsTemp.Fields("id_almox").Value.ToString), 0, rsTemp.Fields("id_almox").Value.ToString))
                ' The string is converted implicitly to a Decimal. A digit count outside the
                ' control's Minimum to Maximum range makes NumericUpDown throw, and nothing here
                ' catches that exception.
                nudDigitos.Value = IIf(String.IsNullOrEmpty(rsTemp.Fields("numero_digitos").Value.ToString), 0, rsTemp.Fields("numero_digitos").Value.ToString)

                txtCodigoTipoMedidor.Text = CInt(IIf(String.IsNullOrEmpty(rsTemp.Fields("id_tipo_medidor").Value.ToString), 0, rsTemp.Fields("id_tipo_medidor").Value.ToString))
                txtDescricaoTipoMedidor.Text = IIf(String.IsNullOrEmpty(rsTemp.Fields("descricao_tipo_medidor").Value.ToString), "", rsTemp.Fields("descricao_tipo_medidor").Value.ToString)

                txtCodigoBobinaCorrente.Text = CInt(IIf(String.IsNullOrEmpty(rsTemp.Fields("id_corrente").Value.ToString), 0, rsTemp.Fields("id_corrente").Value.ToString))
                txtDescricaoBobinaCorrente.Text = IIf(String.IsNullOrEmpty(rsTemp.Fields("descricao_corrente").Value.ToString), "", rsTemp.Fields("descricao_corrente").Value.ToString)

                txtCodigoBobinaTensao.Text = CInt(IIf(String.IsNullOrEmpty(rsTemp.Fields("id_tensao").Value.ToString), 0, rsTemp.Fields("id_tensao").Value.ToString))
                txtDescricaoBobinaTensao.Text = IIf(String.IsNullOrEmpty(rsTemp.Fields("descricao_tensao").Value.ToString), "", rsTemp.Fields("descricao_tensao").Value.ToString)

                txtCodigoTipoFase.Text = CInt(IIf(String.IsNullOrEmpty(rsTemp.Fields("id_tipo_fase").Value.ToString), 0, rsTemp.Fields("id_tipo_fase").Value.ToString))
                txtDescricaoTipoFase.Text = IIf(String.IsNullOrEmpty(rsTemp.Fields("descricao_tipo_fase").Value.ToString), "", rsTemp.Fields("descricao_tipo_fase").Value.ToString)

                txtDescricaoTipoMedicao.Text = IIf(String.IsNullOrEmpty(rsTemp.Fields("tipo_medicao").Value.ToString), "", rsTemp.Fields("tipo_medicao").Value.ToString)
                ' Maps the stored code to a label: "N" becomes NORMAL, "E" becomes ELETRÔNICA, and
                ' any other value, null included, leaves the label blank.
                If (rsTemp.Fields("tipo_medicao").Value.ToString = "N") Then
                    txtDescricaoTipoMedicao.Text = "NORMAL"
                ElseIf (rsTemp.Fields("tipo_medicao").Value.ToString = "E") Then
                    txtDescricaoTipoMedicao.Text = "ELETRÔNICA"
                Else
                    txtDescricaoTipoMedicao.Text = ""
                End If

                txtDescricaoGrandezaMedida.Text = IIf(String.IsNullOrEmpty(rsTemp.Fields("descricao_tipo_grandeza_medida").Value.ToString), "", rsTemp.Fields("descricao_tipo_grandeza_medida").Value.ToString)
            End If
        End If

        ' Runs whether or not a row was found. Select moves focus to the code box, whose GotFocus
        ' handler then selects its text. SelectAll marks the description text without moving
        ' focus.
        txtCodigoTipoMedidorAlmox.Select()
        txtDescricaoTipoMedidorAlmox.SelectAll()
    End Sub

    Private Sub btLimparTipoMedidorAlmox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparTipoMedidorAlmox.Click
        txtCodigoTipoMedidorAlmox.Clear()
        txtDescricaoTipoMedidorAlmox.Clear()
    End Sub

    Private Sub txtCodigoTipoMedidorAlmox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoTipoMedidorAlmox.GotFocus
        txtCodigoTipoMedidorAlmox.SelectAll()
    End Sub

    Private Sub txtCodigoTipoMedidorAlmox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoTipoMedidorAlmox.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Enter triggers a lookup only when a whole-number code was typed. Suppressing the key keeps the
            ' Enter from reaching KeyPress.
            If Integer.TryParse(txtCodigoTipoMedidorAlmox.Text, Nothing) Then
                e.SuppressKeyPress = True
                ' CInt relies on the check above having found a whole number (a paste skips the KeyPress filter).
                Call LocalizarTipoMedidorAlmox(CInt(txtCodigoTipoMedidorAlmox.Text))
            End If
        ElseIf (e.KeyCode = Keys.F3) Then
            ' Suppressing F3 stops the key from reaching the box's other handlers after the search
            ' opens.
            e.SuppressKeyPress = True
            Call PesquisarTipoMedidorAlmox(Me, "LocalizarTipoMedidorAlmox", strBD_Medicao, "")
        End If
    End Sub

    Private Sub txtCodigoTipoMedidorAlmox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoTipoMedidorAlmox.KeyPress
        Call SomenteInteger(e.KeyChar, txtCodigoTipoMedidorAlmox, False)
    End Sub

    ''' <summary>
    ''' Same rule as for the transformer: a code with no description beside it is discarded when
    ''' focus leaves the box.
    ''' </summary>
    Private Sub txtCodigoTipoMedidorAlmox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoTipoMedidorAlmox.LostFocus
        If txtDescricaoTipoMedidorAlmox.Text = "" Then
            txtCodigoTipoMedidorAlmox.Clear()
        End If
    End Sub

#End Region


#End Region


    ''' <summary>
    ''' Although its name is Button1_Click, the Handles clause wires this handler to
    ''' btAtualizarComboTipoPadraoMedicao.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAtualizarComboTipoPadraoMedicao.Click
        Call FillComboBox(cbTipoPadraoMedicao, "tipo_padrao_medicao")
    End Sub

    ''' <summary>
    ''' Toggles bold on the selection and keeps its other styles. The FontStyle flags are Regular 0,
    ''' Bold 1, Italic 2, Underline 4 and Strikeout 8, and each is added at most once, so + acts
    ''' like Or. For example, an italic selection without bold gives 0+1+2 = 3 (Bold and Italic),
    ''' and a bold-only selection gives 0 (Regular).
    ''' </summary>
    Private Sub btNegrito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNegrito.Click

        ' When SelectionFont is Nothing, each failing statement is skipped and the selection keeps
        ' its fonts.
        On Error Resume Next
        Dim MyFont As Font
        Dim MyStyle As FontStyle
        MyFont = txtObservacoes.SelectionFont
        MyStyle = Nothing

        With MyFont

            MyStyle = MyStyle + IIf(.Bold = False, FontStyle.Bold, FontStyle.Regular)
            MyStyle = MyStyle + IIf(.Italic = True, FontStyle.Italic, FontStyle.Regular)
            MyStyle = MyStyle + IIf(.Underline = True, FontStyle.Underline, FontStyle.Regular)
            MyStyle = MyStyle + IIf(.Strikeout = True, FontStyle.Strikeout, FontStyle.Regular)

            ' This Font constructor keeps the family and size of MyFont and changes only the
            ' style.
            txtObservacoes.SelectionFont = New Font(MyFont, MyStyle)


        End With

    End Sub

    ''' <summary>
    ''' Same composition as the bold button, with the Italic test inverted. For example, a bold and
    ''' underlined selection gives 1+2+4 = 7.
    ''' </summary>
    Private Sub btItalico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btItalico.Click
        On Error Resume Next
        Dim MyFont As Font
        Dim MyStyle As FontStyle
        MyFont = txtObservacoes.SelectionFont
        MyStyle = Nothing

        With MyFont

            MyStyle = MyStyle + IIf(.Bold = True, FontStyle.Bold, FontStyle.Regular)
            MyStyle = MyStyle + IIf(.Italic = False, FontStyle.Italic, FontStyle.Regular)
            MyStyle = MyStyle + IIf(.Underline = True, FontStyle.Underline, FontStyle.Regular)
            MyStyle = MyStyle + IIf(.Strikeout = True, FontStyle.Strikeout, FontStyle.Regular)

            txtObservacoes.SelectionFont = New Font(MyFont, MyStyle)


        End With
    End Sub

    ''' <summary>
    ''' Keeps the toolbar in step with the font at the caret or selection. Size is a Single turned
    ''' into text, so 8.25 only matches an item reading "8.25". With no match, the index becomes -1
    ''' and the combo shows no size. A change of index raises cbFontSize_SelectedIndexChanged, which
    ''' writes that same size back to the selection.
    ''' </summary>
    Private Sub txtObservacoes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObservacoes.SelectionChanged
        On Error Resume Next

        ' Style is compared with =, so a button is checked only when the style is exactly that one
        ' flag. A bold and italic selection (3) leaves both buttons unchecked.
        If txtObservacoes.SelectionFont.Style = FontStyle.Bold Then
            btNegrito.Checked = True
        Else
            btNegrito.Checked = False
        End If

        If txtObservacoes.SelectionFont.Style = FontStyle.Italic Then
            btItalico.Checked = True
        Else
            btItalico.Checked = False
        End If

        'SELECIONA O TAMANHO DA FONTE NA CMBFONT
        cbFontSize.SelectedIndex = cbFontSize.FindStringExact(txtObservacoes.SelectionFont.Size)

    End Sub

    Private Sub cbFontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFontSize.SelectedIndexChanged
        On Error Resume Next

        ' Index -1 (no match) is skipped; every listed size, the first included, is applied.
        If cbFontSize.SelectedIndex >= 0 Then
            ' SelectedItem is converted implicitly to the Single size, so an item "12" gives 12
            ' points. The family and style of the selection are kept. Because SelectionChanged
            ' also sets the index, this runs as the caret moves, not only when the user picks a
            ' size.
            txtObservacoes.SelectionFont = New Font(txtObservacoes.SelectionFont.FontFamily, cbFontSize.SelectedItem, txtObservacoes.SelectionFont.Style)
        End If

    End Sub
End Class
