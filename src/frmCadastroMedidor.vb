Imports Modulos
Imports Apoio.UI.frmPesquisa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadastroMedidor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is WithEvents so handlers declared with Handles attach to whatever
    ''' control the field holds. Assigning a different control moves those handlers to the new one
    ''' and detaches them from the old one.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Controls placed inside a GroupBox belong to its own Controls collection, so walking only the
    ''' form's Controls collection does not reach them; clearing or checking fields in a loop must
    ''' also go into each container.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The CheckBox Checked property is a Boolean and starts at whatever the designer set, so it
    ''' holds a value even when nothing was loaded into the form.
    ''' </summary>
    Friend WithEvents chkAtivo As System.Windows.Forms.CheckBox
    Friend WithEvents txtModelo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text returns an empty string rather than Nothing when the box is blank, so an empty
    ''' check on the text is enough to tell that no code is present.
    ''' </summary>
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lbAlteracao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ToolStrip items do not take focus when clicked, so the Validating and Leave events of the
    ''' text box being edited do not fire before this button's Click runs.
    ''' </summary>
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Text is a String, so turning it into a number needs a parse, and a blank or non-numeric
    ''' entry makes a strict conversion fail.
    ''' </summary>
    Friend WithEvents txtCodigoControle As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is always a DateTime and cannot be empty, so a missing date cannot be
    ''' read from it; Checked only carries meaning when ShowCheckBox is set.
    ''' </summary>
    Friend WithEvents dtpDataFabricacao As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' These four CheckBoxes are independent, unlike RadioButtons, so any combination can be
    ''' checked, including none or all four.
    ''' </summary>
    Friend WithEvents chkFaseN As System.Windows.Forms.CheckBox
    Friend WithEvents chkFaseC As System.Windows.Forms.CheckBox
    Friend WithEvents chkFaseB As System.Windows.Forms.CheckBox
    Friend WithEvents chkFaseA As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept within the control's Minimum and Maximum, so using it
    ''' as a whole digit count needs an explicit conversion.
    ''' </summary>
    Friend WithEvents nudDigitos As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The constants arrive as strings; parsing them with the current culture means the decimal
    ''' separator follows the machine's regional settings.
    ''' </summary>
    Friend WithEvents txtConstKvarh As System.Windows.Forms.TextBox
    Friend WithEvents txtConstKw As System.Windows.Forms.TextBox
    Friend WithEvents txtConstKwh As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtConstKvarh_p As System.Windows.Forms.TextBox
    Friend WithEvents txtConstKw_p As System.Windows.Forms.TextBox
    Friend WithEvents txtConstKwh_p As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtConstKvarh_fp As System.Windows.Forms.TextBox
    Friend WithEvents txtConstKw_fp As System.Windows.Forms.TextBox
    Friend WithEvents txtConstKwh_fp As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoTransformador As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When no item is chosen, SelectedIndex is -1 and SelectedItem is Nothing, so reading the
    ''' selection without checking first can fail on a blank combo.
    ''' </summary>
    Friend WithEvents cbSituacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cbDisjuntor As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoBobinaCorrente As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoBobinaCorrente As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoBobinaTensao As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoBobinaTensao As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoTipoFase As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoTipoFase As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoGrandezaMedida As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoTipoMedicao As System.Windows.Forms.TextBox
    Friend WithEvents lblSituacao As System.Windows.Forms.Label
    Friend WithEvents txtSituacao As System.Windows.Forms.TextBox
    Friend WithEvents btAtualizarComboTipoPadraoMedicao As System.Windows.Forms.Button
    ''' <summary>
    ''' Replacing the Items or the DataSource of a ComboBox clears the current selection, so a
    ''' refresh must restore any chosen value afterwards.
    ''' </summary>
    Friend WithEvents cbTipoPadraoMedicao As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Controls on a TabPage that is not selected still exist and keep their values, so saving
    ''' reads them whether or not that tab was ever shown.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The notes carry bold, italic and font size. To keep that formatting the content must go
    ''' through the Rtf property, because Text returns plain characters only.
    ''' </summary>
    Friend WithEvents txtObservacoes As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' The size arrives as the combo's Text string, so it must be parsed before building a Font,
    ''' and typed text may not be a number.
    ''' </summary>
    Friend WithEvents cbFontSize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' RichTextBox.SelectionFont is Nothing when the selection spans more than one font, so
    ''' toggling bold or italic must handle that case before reading its style.
    ''' </summary>
    Friend WithEvents btNegrito As System.Windows.Forms.ToolStripButton
    Friend WithEvents btItalico As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAddTransformador As System.Windows.Forms.Button
    ''' <summary>
    ''' This field is typed as ToolStrip, so only ToolStrip members are reachable through it.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other text boxes, this one yields an empty string when blank, never Nothing.
    ''' </summary>
    Friend WithEvents txtFaseUc As System.Windows.Forms.TextBox

End Class
