Partial Class frmCadastroMedidor
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroMedidor))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btLimparTipoMedidorAlmox = New System.Windows.Forms.Button
        Me.btPesquisarTipoMedidorAlmox = New System.Windows.Forms.Button
        Me.txtDescricaoTipoMedidorAlmox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCodigoTipoMedidorAlmox = New System.Windows.Forms.TextBox
        Me.txtCodigoAlmox = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.nudDigitos = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNumero = New System.Windows.Forms.TextBox
        Me.chkFaseN = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkFaseC = New System.Windows.Forms.CheckBox
        Me.chkFaseB = New System.Windows.Forms.CheckBox
        Me.chkFaseA = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkAtivo = New System.Windows.Forms.CheckBox
        Me.txtModelo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpDataFabricacao = New System.Windows.Forms.DateTimePicker
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lbAlteracao = New System.Windows.Forms.ToolStripStatusLabel
        Me.txtCodigoControle = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtConstKvarh = New System.Windows.Forms.TextBox
        Me.txtConstKw = New System.Windows.Forms.TextBox
        Me.txtConstKwh = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtConstKvarh_p = New System.Windows.Forms.TextBox
        Me.txtConstKw_p = New System.Windows.Forms.TextBox
        Me.txtConstKwh_p = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtConstKvarh_fp = New System.Windows.Forms.TextBox
        Me.txtConstKw_fp = New System.Windows.Forms.TextBox
        Me.txtConstKwh_fp = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btAddTransformador = New System.Windows.Forms.Button
        Me.btAtualizarComboTipoPadraoMedicao = New System.Windows.Forms.Button
        Me.cbTipoPadraoMedicao = New System.Windows.Forms.ComboBox
        Me.txtDescricaoGrandezaMedida = New System.Windows.Forms.TextBox
        Me.txtDescricaoTipoMedicao = New System.Windows.Forms.TextBox
        Me.txtDescricaoTipoFase = New System.Windows.Forms.TextBox
        Me.txtCodigoTipoFase = New System.Windows.Forms.TextBox
        Me.txtDescricaoBobinaTensao = New System.Windows.Forms.TextBox
        Me.txtCodigoBobinaTensao = New System.Windows.Forms.TextBox
        Me.txtDescricaoBobinaCorrente = New System.Windows.Forms.TextBox
        Me.txtCodigoBobinaCorrente = New System.Windows.Forms.TextBox
        Me.txtDescricaoTipoMedidor = New System.Windows.Forms.TextBox
        Me.txtCodigoTipoMedidor = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.btAtualizarComboSituacao = New System.Windows.Forms.Button
        Me.btAtualizarComboDisjuntor = New System.Windows.Forms.Button
        Me.btAtualizarComboFabricante = New System.Windows.Forms.Button
        Me.btLimparTransformador = New System.Windows.Forms.Button
        Me.btPesquisarTransformador = New System.Windows.Forms.Button
        Me.txtDescricaoTransformador = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtCodigoTransformador = New System.Windows.Forms.TextBox
        Me.cbSituacao = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cbDisjuntor = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cbFabricante = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblSituacao = New System.Windows.Forms.Label
        Me.txtSituacao = New System.Windows.Forms.TextBox
        Me.txtUf = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtMunicipio = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtDistrito = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtBairro = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtComplemento = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.txtCep = New System.Windows.Forms.MaskedTextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtNumeroEndereco = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtEndereco = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtSubClasse = New System.Windows.Forms.TextBox
        Me.txtGrupo = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtSequencia = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtRota = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtClasse = New System.Windows.Forms.TextBox
        Me.txtZonaLivroConta = New System.Windows.Forms.TextBox
        Me.txtCodigoUnidadeConsumidora = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtUltimaLeituraForaPonta = New System.Windows.Forms.TextBox
        Me.labelLeituraKwhForaPonta = New System.Windows.Forms.Label
        Me.txtUltimaLeituraIntermediaria = New System.Windows.Forms.TextBox
        Me.labelLeituraKwhIntermediaria = New System.Windows.Forms.Label
        Me.txtUltimaLeituraPonta = New System.Windows.Forms.TextBox
        Me.labelLeituraKwhPonta = New System.Windows.Forms.Label
        Me.txtUltimaLeitura = New System.Windows.Forms.TextBox
        Me.labelLeituraKwh = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.dtpDataDesativacao = New System.Windows.Forms.DateTimePicker
        Me.dtpDataInstalacao = New System.Windows.Forms.DateTimePicker
        Me.dtpDataAquisicao = New System.Windows.Forms.DateTimePicker
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btNovo = New System.Windows.Forms.ToolStripButton
        Me.btSalvar = New System.Windows.Forms.ToolStripButton
        Me.btExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.cbFontSize = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btNegrito = New System.Windows.Forms.ToolStripButton
        Me.btItalico = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtObservacoes = New System.Windows.Forms.RichTextBox
        Me.txtFaseUc = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudDigitos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btLimparTipoMedidorAlmox)
        Me.GroupBox1.Controls.Add(Me.btPesquisarTipoMedidorAlmox)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoTipoMedidorAlmox)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtCodigoTipoMedidorAlmox)
        Me.GroupBox1.Controls.Add(Me.txtCodigoAlmox)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.nudDigitos)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtNumero)
        Me.GroupBox1.Controls.Add(Me.chkFaseN)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkFaseC)
        Me.GroupBox1.Controls.Add(Me.chkFaseB)
        Me.GroupBox1.Controls.Add(Me.chkFaseA)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkAtivo)
        Me.GroupBox1.Controls.Add(Me.txtModelo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(604, 137)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Medidor"
        '
        'btLimparTipoMedidorAlmox
        '
        Me.btLimparTipoMedidorAlmox.Image = CType(resources.GetObject("btLimparTipoMedidorAlmox.Image"), System.Drawing.Image)
        Me.btLimparTipoMedidorAlmox.Location = New System.Drawing.Point(222, 79)
        Me.btLimparTipoMedidorAlmox.Name = "btLimparTipoMedidorAlmox"
        Me.btLimparTipoMedidorAlmox.Size = New System.Drawing.Size(24, 25)
        Me.btLimparTipoMedidorAlmox.TabIndex = 12
        Me.btLimparTipoMedidorAlmox.UseVisualStyleBackColor = True
        '
        'btPesquisarTipoMedidorAlmox
        '
        Me.btPesquisarTipoMedidorAlmox.Image = CType(resources.GetObject("btPesquisarTipoMedidorAlmox.Image"), System.Drawing.Image)
        Me.btPesquisarTipoMedidorAlmox.Location = New System.Drawing.Point(199, 79)
        Me.btPesquisarTipoMedidorAlmox.Name = "btPesquisarTipoMedidorAlmox"
        Me.btPesquisarTipoMedidorAlmox.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarTipoMedidorAlmox.TabIndex = 11
        Me.btPesquisarTipoMedidorAlmox.UseVisualStyleBackColor = True
        '
        'txtDescricaoTipoMedidorAlmox
        '
        Me.txtDescricaoTipoMedidorAlmox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoTipoMedidorAlmox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricaoTipoMedidorAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoTipoMedidorAlmox.Location = New System.Drawing.Point(252, 80)
        Me.txtDescricaoTipoMedidorAlmox.Name = "txtDescricaoTipoMedidorAlmox"
        Me.txtDescricaoTipoMedidorAlmox.ReadOnly = True
        Me.txtDescricaoTipoMedidorAlmox.Size = New System.Drawing.Size(334, 23)
        Me.txtDescricaoTipoMedidorAlmox.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Tipo Medidor Almox:"
        '
        'txtCodigoTipoMedidorAlmox
        '
        Me.txtCodigoTipoMedidorAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTipoMedidorAlmox.Location = New System.Drawing.Point(143, 80)
        Me.txtCodigoTipoMedidorAlmox.Name = "txtCodigoTipoMedidorAlmox"
        Me.txtCodigoTipoMedidorAlmox.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoTipoMedidorAlmox.TabIndex = 10
        Me.txtCodigoTipoMedidorAlmox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCodigoAlmox
        '
        Me.txtCodigoAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAlmox.Location = New System.Drawing.Point(143, 109)
        Me.txtCodigoAlmox.Name = "txtCodigoAlmox"
        Me.txtCodigoAlmox.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoAlmox.TabIndex = 15
        Me.txtCodigoAlmox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(51, 112)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(86, 15)
        Me.Label42.TabIndex = 14
        Me.Label42.Text = "Código Almox:"
        '
        'nudDigitos
        '
        Me.nudDigitos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudDigitos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudDigitos.Location = New System.Drawing.Point(144, 51)
        Me.nudDigitos.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudDigitos.Name = "nudDigitos"
        Me.nudDigitos.Size = New System.Drawing.Size(50, 23)
        Me.nudDigitos.TabIndex = 6
        Me.nudDigitos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(91, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Dígitos:"
        '
        'txtNumero
        '
        Me.txtNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(270, 22)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(316, 23)
        Me.txtNumero.TabIndex = 4
        '
        'chkFaseN
        '
        Me.chkFaseN.AutoSize = True
        Me.chkFaseN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseN.Location = New System.Drawing.Point(551, 111)
        Me.chkFaseN.Name = "chkFaseN"
        Me.chkFaseN.Size = New System.Drawing.Size(35, 19)
        Me.chkFaseN.TabIndex = 20
        Me.chkFaseN.Text = "N"
        Me.chkFaseN.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(210, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Número:"
        '
        'chkFaseC
        '
        Me.chkFaseC.AutoSize = True
        Me.chkFaseC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseC.Location = New System.Drawing.Point(511, 111)
        Me.chkFaseC.Name = "chkFaseC"
        Me.chkFaseC.Size = New System.Drawing.Size(34, 19)
        Me.chkFaseC.TabIndex = 19
        Me.chkFaseC.Text = "C"
        Me.chkFaseC.UseVisualStyleBackColor = True
        '
        'chkFaseB
        '
        Me.chkFaseB.AutoSize = True
        Me.chkFaseB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseB.Location = New System.Drawing.Point(472, 111)
        Me.chkFaseB.Name = "chkFaseB"
        Me.chkFaseB.Size = New System.Drawing.Size(33, 19)
        Me.chkFaseB.TabIndex = 18
        Me.chkFaseB.Text = "B"
        Me.chkFaseB.UseVisualStyleBackColor = True
        '
        'chkFaseA
        '
        Me.chkFaseA.AutoSize = True
        Me.chkFaseA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseA.Location = New System.Drawing.Point(432, 111)
        Me.chkFaseA.Name = "chkFaseA"
        Me.chkFaseA.Size = New System.Drawing.Size(34, 19)
        Me.chkFaseA.TabIndex = 17
        Me.chkFaseA.Text = "A"
        Me.chkFaseA.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(333, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 15)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Fase de Ligação:"
        '
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivo.Location = New System.Drawing.Point(18, 24)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(54, 19)
        Me.chkAtivo.TabIndex = 0
        Me.chkAtivo.Text = "Ativo"
        Me.chkAtivo.UseVisualStyleBackColor = True
        '
        'txtModelo
        '
        Me.txtModelo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtModelo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelo.Location = New System.Drawing.Point(270, 51)
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.Size = New System.Drawing.Size(316, 23)
        Me.txtModelo.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(213, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Modelo:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(144, 22)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigo.TabIndex = 2
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(89, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Código:"
        '
        'dtpDataFabricacao
        '
        Me.dtpDataFabricacao.CustomFormat = "dd/MM/yyyy"
        Me.dtpDataFabricacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataFabricacao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataFabricacao.Location = New System.Drawing.Point(97, 80)
        Me.dtpDataFabricacao.Name = "dtpDataFabricacao"
        Me.dtpDataFabricacao.ShowCheckBox = True
        Me.dtpDataFabricacao.Size = New System.Drawing.Size(115, 23)
        Me.dtpDataFabricacao.TabIndex = 9
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbAlteracao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 658)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1040, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lbAlteracao
        '
        Me.lbAlteracao.Name = "lbAlteracao"
        Me.lbAlteracao.Size = New System.Drawing.Size(1025, 17)
        Me.lbAlteracao.Spring = True
        '
        'txtCodigoControle
        '
        Me.txtCodigoControle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoControle.Enabled = False
        Me.txtCodigoControle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoControle.Location = New System.Drawing.Point(978, 12)
        Me.txtCodigoControle.Name = "txtCodigoControle"
        Me.txtCodigoControle.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoControle.TabIndex = 9
        Me.txtCodigoControle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoControle.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtConstKvarh)
        Me.GroupBox2.Controls.Add(Me.txtConstKw)
        Me.GroupBox2.Controls.Add(Me.txtConstKwh)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 539)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(164, 113)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Constantes"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(33, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "kW:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "kVArh:"
        '
        'txtConstKvarh
        '
        Me.txtConstKvarh.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKvarh.Location = New System.Drawing.Point(66, 80)
        Me.txtConstKvarh.Name = "txtConstKvarh"
        Me.txtConstKvarh.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKvarh.TabIndex = 5
        Me.txtConstKvarh.Text = "0"
        Me.txtConstKvarh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConstKw
        '
        Me.txtConstKw.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKw.Location = New System.Drawing.Point(66, 51)
        Me.txtConstKw.Name = "txtConstKw"
        Me.txtConstKw.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKw.TabIndex = 3
        Me.txtConstKw.Text = "0"
        Me.txtConstKw.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConstKwh
        '
        Me.txtConstKwh.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKwh.Location = New System.Drawing.Point(66, 22)
        Me.txtConstKwh.Name = "txtConstKwh"
        Me.txtConstKwh.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKwh.TabIndex = 1
        Me.txtConstKwh.Text = "0"
        Me.txtConstKwh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(26, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "kWh:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtConstKvarh_p)
        Me.GroupBox3.Controls.Add(Me.txtConstKw_p)
        Me.GroupBox3.Controls.Add(Me.txtConstKwh_p)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtConstKvarh_fp)
        Me.GroupBox3.Controls.Add(Me.txtConstKw_fp)
        Me.GroupBox3.Controls.Add(Me.txtConstKwh_fp)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(182, 539)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(434, 113)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(33, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 15)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "kW na Ponta:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 15)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "kVArh na Ponta:"
        '
        'txtConstKvarh_p
        '
        Me.txtConstKvarh_p.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKvarh_p.Location = New System.Drawing.Point(116, 80)
        Me.txtConstKvarh_p.Name = "txtConstKvarh_p"
        Me.txtConstKvarh_p.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKvarh_p.TabIndex = 9
        Me.txtConstKvarh_p.Text = "0"
        Me.txtConstKvarh_p.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConstKw_p
        '
        Me.txtConstKw_p.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKw_p.Location = New System.Drawing.Point(116, 51)
        Me.txtConstKw_p.Name = "txtConstKw_p"
        Me.txtConstKw_p.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKw_p.TabIndex = 5
        Me.txtConstKw_p.Text = "0"
        Me.txtConstKw_p.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConstKwh_p
        '
        Me.txtConstKwh_p.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKwh_p.Location = New System.Drawing.Point(116, 22)
        Me.txtConstKwh_p.Name = "txtConstKwh_p"
        Me.txtConstKwh_p.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKwh_p.TabIndex = 1
        Me.txtConstKwh_p.Text = "0"
        Me.txtConstKwh_p.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(26, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "kWh na Ponta:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(227, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "kW Fora de Ponta:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(212, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 15)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "kVArh Fora de Ponta:"
        '
        'txtConstKvarh_fp
        '
        Me.txtConstKvarh_fp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKvarh_fp.Location = New System.Drawing.Point(336, 80)
        Me.txtConstKvarh_fp.Name = "txtConstKvarh_fp"
        Me.txtConstKvarh_fp.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKvarh_fp.TabIndex = 11
        Me.txtConstKvarh_fp.Text = "0"
        Me.txtConstKvarh_fp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConstKw_fp
        '
        Me.txtConstKw_fp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKw_fp.Location = New System.Drawing.Point(336, 51)
        Me.txtConstKw_fp.Name = "txtConstKw_fp"
        Me.txtConstKw_fp.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKw_fp.TabIndex = 7
        Me.txtConstKw_fp.Text = "0"
        Me.txtConstKw_fp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConstKwh_fp
        '
        Me.txtConstKwh_fp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstKwh_fp.Location = New System.Drawing.Point(336, 22)
        Me.txtConstKwh_fp.Name = "txtConstKwh_fp"
        Me.txtConstKwh_fp.Size = New System.Drawing.Size(80, 23)
        Me.txtConstKwh_fp.TabIndex = 3
        Me.txtConstKwh_fp.Text = "0"
        Me.txtConstKwh_fp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(220, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 15)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "kWh Fora de Ponta:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btAddTransformador)
        Me.GroupBox4.Controls.Add(Me.btAtualizarComboTipoPadraoMedicao)
        Me.GroupBox4.Controls.Add(Me.cbTipoPadraoMedicao)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoGrandezaMedida)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoTipoMedicao)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoTipoFase)
        Me.GroupBox4.Controls.Add(Me.txtCodigoTipoFase)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoBobinaTensao)
        Me.GroupBox4.Controls.Add(Me.txtCodigoBobinaTensao)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoBobinaCorrente)
        Me.GroupBox4.Controls.Add(Me.txtCodigoBobinaCorrente)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoTipoMedidor)
        Me.GroupBox4.Controls.Add(Me.txtCodigoTipoMedidor)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.btAtualizarComboSituacao)
        Me.GroupBox4.Controls.Add(Me.btAtualizarComboDisjuntor)
        Me.GroupBox4.Controls.Add(Me.btAtualizarComboFabricante)
        Me.GroupBox4.Controls.Add(Me.btLimparTransformador)
        Me.GroupBox4.Controls.Add(Me.btPesquisarTransformador)
        Me.GroupBox4.Controls.Add(Me.txtDescricaoTransformador)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.txtCodigoTransformador)
        Me.GroupBox4.Controls.Add(Me.cbSituacao)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.cbDisjuntor)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.cbFabricante)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 195)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox4.Size = New System.Drawing.Size(604, 342)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '
        'btAddTransformador
        '
        Me.btAddTransformador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddTransformador.Image = CType(resources.GetObject("btAddTransformador.Image"), System.Drawing.Image)
        Me.btAddTransformador.Location = New System.Drawing.Point(286, 254)
        Me.btAddTransformador.Name = "btAddTransformador"
        Me.btAddTransformador.Size = New System.Drawing.Size(23, 23)
        Me.btAddTransformador.TabIndex = 47
        Me.btAddTransformador.UseVisualStyleBackColor = True
        '
        'btAtualizarComboTipoPadraoMedicao
        '
        Me.btAtualizarComboTipoPadraoMedicao.Image = CType(resources.GetObject("btAtualizarComboTipoPadraoMedicao.Image"), System.Drawing.Image)
        Me.btAtualizarComboTipoPadraoMedicao.Location = New System.Drawing.Point(562, 166)
        Me.btAtualizarComboTipoPadraoMedicao.Name = "btAtualizarComboTipoPadraoMedicao"
        Me.btAtualizarComboTipoPadraoMedicao.Size = New System.Drawing.Size(24, 25)
        Me.btAtualizarComboTipoPadraoMedicao.TabIndex = 17
        Me.btAtualizarComboTipoPadraoMedicao.TabStop = False
        Me.btAtualizarComboTipoPadraoMedicao.UseVisualStyleBackColor = True
        '
        'cbTipoPadraoMedicao
        '
        Me.cbTipoPadraoMedicao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoPadraoMedicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTipoPadraoMedicao.FormattingEnabled = True
        Me.cbTipoPadraoMedicao.Location = New System.Drawing.Point(179, 167)
        Me.cbTipoPadraoMedicao.Name = "cbTipoPadraoMedicao"
        Me.cbTipoPadraoMedicao.Size = New System.Drawing.Size(383, 23)
        Me.cbTipoPadraoMedicao.TabIndex = 16
        '
        'txtDescricaoGrandezaMedida
        '
        Me.txtDescricaoGrandezaMedida.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoGrandezaMedida.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescricaoGrandezaMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoGrandezaMedida.Location = New System.Drawing.Point(179, 312)
        Me.txtDescricaoGrandezaMedida.Name = "txtDescricaoGrandezaMedida"
        Me.txtDescricaoGrandezaMedida.ReadOnly = True
        Me.txtDescricaoGrandezaMedida.Size = New System.Drawing.Size(407, 23)
        Me.txtDescricaoGrandezaMedida.TabIndex = 46
        Me.txtDescricaoGrandezaMedida.TabStop = False
        '
        'txtDescricaoTipoMedicao
        '
        Me.txtDescricaoTipoMedicao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoTipoMedicao.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescricaoTipoMedicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoTipoMedicao.Location = New System.Drawing.Point(179, 283)
        Me.txtDescricaoTipoMedicao.Name = "txtDescricaoTipoMedicao"
        Me.txtDescricaoTipoMedicao.ReadOnly = True
        Me.txtDescricaoTipoMedicao.Size = New System.Drawing.Size(407, 23)
        Me.txtDescricaoTipoMedicao.TabIndex = 44
        Me.txtDescricaoTipoMedicao.TabStop = False
        '
        'txtDescricaoTipoFase
        '
        Me.txtDescricaoTipoFase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoTipoFase.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescricaoTipoFase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoTipoFase.Location = New System.Drawing.Point(235, 138)
        Me.txtDescricaoTipoFase.Name = "txtDescricaoTipoFase"
        Me.txtDescricaoTipoFase.ReadOnly = True
        Me.txtDescricaoTipoFase.Size = New System.Drawing.Size(351, 23)
        Me.txtDescricaoTipoFase.TabIndex = 14
        Me.txtDescricaoTipoFase.TabStop = False
        '
        'txtCodigoTipoFase
        '
        Me.txtCodigoTipoFase.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodigoTipoFase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTipoFase.Location = New System.Drawing.Point(179, 138)
        Me.txtCodigoTipoFase.Name = "txtCodigoTipoFase"
        Me.txtCodigoTipoFase.ReadOnly = True
        Me.txtCodigoTipoFase.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoTipoFase.TabIndex = 13
        Me.txtCodigoTipoFase.TabStop = False
        Me.txtCodigoTipoFase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescricaoBobinaTensao
        '
        Me.txtDescricaoBobinaTensao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoBobinaTensao.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescricaoBobinaTensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoBobinaTensao.Location = New System.Drawing.Point(235, 109)
        Me.txtDescricaoBobinaTensao.Name = "txtDescricaoBobinaTensao"
        Me.txtDescricaoBobinaTensao.ReadOnly = True
        Me.txtDescricaoBobinaTensao.Size = New System.Drawing.Size(351, 23)
        Me.txtDescricaoBobinaTensao.TabIndex = 11
        Me.txtDescricaoBobinaTensao.TabStop = False
        '
        'txtCodigoBobinaTensao
        '
        Me.txtCodigoBobinaTensao.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodigoBobinaTensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBobinaTensao.Location = New System.Drawing.Point(179, 109)
        Me.txtCodigoBobinaTensao.Name = "txtCodigoBobinaTensao"
        Me.txtCodigoBobinaTensao.ReadOnly = True
        Me.txtCodigoBobinaTensao.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoBobinaTensao.TabIndex = 10
        Me.txtCodigoBobinaTensao.TabStop = False
        Me.txtCodigoBobinaTensao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescricaoBobinaCorrente
        '
        Me.txtDescricaoBobinaCorrente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoBobinaCorrente.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescricaoBobinaCorrente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoBobinaCorrente.Location = New System.Drawing.Point(235, 80)
        Me.txtDescricaoBobinaCorrente.Name = "txtDescricaoBobinaCorrente"
        Me.txtDescricaoBobinaCorrente.ReadOnly = True
        Me.txtDescricaoBobinaCorrente.Size = New System.Drawing.Size(351, 23)
        Me.txtDescricaoBobinaCorrente.TabIndex = 8
        Me.txtDescricaoBobinaCorrente.TabStop = False
        '
        'txtCodigoBobinaCorrente
        '
        Me.txtCodigoBobinaCorrente.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodigoBobinaCorrente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBobinaCorrente.Location = New System.Drawing.Point(179, 80)
        Me.txtCodigoBobinaCorrente.Name = "txtCodigoBobinaCorrente"
        Me.txtCodigoBobinaCorrente.ReadOnly = True
        Me.txtCodigoBobinaCorrente.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoBobinaCorrente.TabIndex = 7
        Me.txtCodigoBobinaCorrente.TabStop = False
        Me.txtCodigoBobinaCorrente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescricaoTipoMedidor
        '
        Me.txtDescricaoTipoMedidor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoTipoMedidor.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescricaoTipoMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoTipoMedidor.Location = New System.Drawing.Point(235, 22)
        Me.txtDescricaoTipoMedidor.Name = "txtDescricaoTipoMedidor"
        Me.txtDescricaoTipoMedidor.ReadOnly = True
        Me.txtDescricaoTipoMedidor.Size = New System.Drawing.Size(351, 23)
        Me.txtDescricaoTipoMedidor.TabIndex = 2
        Me.txtDescricaoTipoMedidor.TabStop = False
        '
        'txtCodigoTipoMedidor
        '
        Me.txtCodigoTipoMedidor.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodigoTipoMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTipoMedidor.Location = New System.Drawing.Point(179, 22)
        Me.txtCodigoTipoMedidor.Name = "txtCodigoTipoMedidor"
        Me.txtCodigoTipoMedidor.ReadOnly = True
        Me.txtCodigoTipoMedidor.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoTipoMedidor.TabIndex = 1
        Me.txtCodigoTipoMedidor.TabStop = False
        Me.txtCodigoTipoMedidor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(74, 286)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(99, 15)
        Me.Label43.TabIndex = 29
        Me.Label43.Text = "Tipo de Medição:"
        '
        'btAtualizarComboSituacao
        '
        Me.btAtualizarComboSituacao.Image = CType(resources.GetObject("btAtualizarComboSituacao.Image"), System.Drawing.Image)
        Me.btAtualizarComboSituacao.Location = New System.Drawing.Point(562, 224)
        Me.btAtualizarComboSituacao.Name = "btAtualizarComboSituacao"
        Me.btAtualizarComboSituacao.Size = New System.Drawing.Size(24, 25)
        Me.btAtualizarComboSituacao.TabIndex = 23
        Me.btAtualizarComboSituacao.TabStop = False
        Me.btAtualizarComboSituacao.UseVisualStyleBackColor = True
        '
        'btAtualizarComboDisjuntor
        '
        Me.btAtualizarComboDisjuntor.Image = CType(resources.GetObject("btAtualizarComboDisjuntor.Image"), System.Drawing.Image)
        Me.btAtualizarComboDisjuntor.Location = New System.Drawing.Point(562, 195)
        Me.btAtualizarComboDisjuntor.Name = "btAtualizarComboDisjuntor"
        Me.btAtualizarComboDisjuntor.Size = New System.Drawing.Size(24, 25)
        Me.btAtualizarComboDisjuntor.TabIndex = 20
        Me.btAtualizarComboDisjuntor.TabStop = False
        Me.btAtualizarComboDisjuntor.UseVisualStyleBackColor = True
        '
        'btAtualizarComboFabricante
        '
        Me.btAtualizarComboFabricante.Image = CType(resources.GetObject("btAtualizarComboFabricante.Image"), System.Drawing.Image)
        Me.btAtualizarComboFabricante.Location = New System.Drawing.Point(562, 50)
        Me.btAtualizarComboFabricante.Name = "btAtualizarComboFabricante"
        Me.btAtualizarComboFabricante.Size = New System.Drawing.Size(24, 25)
        Me.btAtualizarComboFabricante.TabIndex = 5
        Me.btAtualizarComboFabricante.TabStop = False
        Me.btAtualizarComboFabricante.UseVisualStyleBackColor = True
        '
        'btLimparTransformador
        '
        Me.btLimparTransformador.Image = CType(resources.GetObject("btLimparTransformador.Image"), System.Drawing.Image)
        Me.btLimparTransformador.Location = New System.Drawing.Point(258, 253)
        Me.btLimparTransformador.Name = "btLimparTransformador"
        Me.btLimparTransformador.Size = New System.Drawing.Size(24, 25)
        Me.btLimparTransformador.TabIndex = 27
        Me.btLimparTransformador.UseVisualStyleBackColor = True
        '
        'btPesquisarTransformador
        '
        Me.btPesquisarTransformador.Image = CType(resources.GetObject("btPesquisarTransformador.Image"), System.Drawing.Image)
        Me.btPesquisarTransformador.Location = New System.Drawing.Point(235, 253)
        Me.btPesquisarTransformador.Name = "btPesquisarTransformador"
        Me.btPesquisarTransformador.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarTransformador.TabIndex = 26
        Me.btPesquisarTransformador.UseVisualStyleBackColor = True
        '
        'txtDescricaoTransformador
        '
        Me.txtDescricaoTransformador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoTransformador.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricaoTransformador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoTransformador.Location = New System.Drawing.Point(321, 254)
        Me.txtDescricaoTransformador.Name = "txtDescricaoTransformador"
        Me.txtDescricaoTransformador.ReadOnly = True
        Me.txtDescricaoTransformador.Size = New System.Drawing.Size(265, 23)
        Me.txtDescricaoTransformador.TabIndex = 28
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(84, 257)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 15)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Transformador:"
        '
        'txtCodigoTransformador
        '
        Me.txtCodigoTransformador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTransformador.Location = New System.Drawing.Point(179, 254)
        Me.txtCodigoTransformador.Name = "txtCodigoTransformador"
        Me.txtCodigoTransformador.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoTransformador.TabIndex = 25
        Me.txtCodigoTransformador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbSituacao
        '
        Me.cbSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSituacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSituacao.FormattingEnabled = True
        Me.cbSituacao.Items.AddRange(New Object() {"A - Almox", "V - Em Curso", "I - Imobilizado", "R - Reparo", "S - Sucata"})
        Me.cbSituacao.Location = New System.Drawing.Point(179, 225)
        Me.cbSituacao.Name = "cbSituacao"
        Me.cbSituacao.Size = New System.Drawing.Size(383, 23)
        Me.cbSituacao.TabIndex = 22
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(118, 228)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 15)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "Situação:"
        '
        'cbDisjuntor
        '
        Me.cbDisjuntor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDisjuntor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDisjuntor.FormattingEnabled = True
        Me.cbDisjuntor.Location = New System.Drawing.Point(179, 196)
        Me.cbDisjuntor.Name = "cbDisjuntor"
        Me.cbDisjuntor.Size = New System.Drawing.Size(383, 23)
        Me.cbDisjuntor.TabIndex = 19
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(115, 199)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 15)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "Disjuntor:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(18, 170)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(155, 15)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "Tipo de Padrão de Medição:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(55, 315)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(118, 15)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Grandeza de Medida:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(97, 141)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 15)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Tipo de Fase:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(69, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 15)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Bobina de Tensão:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(61, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 15)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Bobina de Corrente:"
        '
        'cbFabricante
        '
        Me.cbFabricante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFabricante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFabricante.FormattingEnabled = True
        Me.cbFabricante.Location = New System.Drawing.Point(179, 51)
        Me.cbFabricante.Name = "cbFabricante"
        Me.cbFabricante.Size = New System.Drawing.Size(383, 23)
        Me.cbFabricante.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(108, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 15)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Fabricante:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(75, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Tipo de Medidor:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.txtFaseUc)
        Me.GroupBox5.Controls.Add(Me.lblSituacao)
        Me.GroupBox5.Controls.Add(Me.txtSituacao)
        Me.GroupBox5.Controls.Add(Me.txtUf)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.txtMunicipio)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.txtDistrito)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.txtBairro)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.txtComplemento)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.txtNome)
        Me.GroupBox5.Controls.Add(Me.txtCep)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.txtNumeroEndereco)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.txtEndereco)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.txtSubClasse)
        Me.GroupBox5.Controls.Add(Me.txtGrupo)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.txtSequencia)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.txtRota)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.txtClasse)
        Me.GroupBox5.Controls.Add(Me.txtZonaLivroConta)
        Me.GroupBox5.Controls.Add(Me.txtCodigoUnidadeConsumidora)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.MenuStrip1)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox5.Size = New System.Drawing.Size(386, 412)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Dados da Unidade Consumidora Vinculada"
        '
        'lblSituacao
        '
        Me.lblSituacao.AutoSize = True
        Me.lblSituacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSituacao.Location = New System.Drawing.Point(50, 373)
        Me.lblSituacao.Name = "lblSituacao"
        Me.lblSituacao.Size = New System.Drawing.Size(55, 15)
        Me.lblSituacao.TabIndex = 32
        Me.lblSituacao.Text = "Situação:"
        '
        'txtSituacao
        '
        Me.txtSituacao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSituacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSituacao.Location = New System.Drawing.Point(111, 370)
        Me.txtSituacao.Name = "txtSituacao"
        Me.txtSituacao.ReadOnly = True
        Me.txtSituacao.Size = New System.Drawing.Size(181, 23)
        Me.txtSituacao.TabIndex = 33
        '
        'txtUf
        '
        Me.txtUf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUf.Location = New System.Drawing.Point(338, 341)
        Me.txtUf.Name = "txtUf"
        Me.txtUf.ReadOnly = True
        Me.txtUf.Size = New System.Drawing.Size(30, 23)
        Me.txtUf.TabIndex = 31
        Me.txtUf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(308, 344)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(24, 15)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "UF:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(41, 344)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(64, 15)
        Me.Label40.TabIndex = 28
        Me.Label40.Text = "Município:"
        '
        'txtMunicipio
        '
        Me.txtMunicipio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMunicipio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMunicipio.Location = New System.Drawing.Point(111, 341)
        Me.txtMunicipio.Name = "txtMunicipio"
        Me.txtMunicipio.ReadOnly = True
        Me.txtMunicipio.Size = New System.Drawing.Size(181, 23)
        Me.txtMunicipio.TabIndex = 29
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(57, 315)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(48, 15)
        Me.Label39.TabIndex = 26
        Me.Label39.Text = "Distrito:"
        '
        'txtDistrito
        '
        Me.txtDistrito.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDistrito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistrito.Location = New System.Drawing.Point(111, 312)
        Me.txtDistrito.Name = "txtDistrito"
        Me.txtDistrito.ReadOnly = True
        Me.txtDistrito.Size = New System.Drawing.Size(257, 23)
        Me.txtDistrito.TabIndex = 27
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(64, 286)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(41, 15)
        Me.Label38.TabIndex = 24
        Me.Label38.Text = "Bairro:"
        '
        'txtBairro
        '
        Me.txtBairro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBairro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(111, 283)
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.ReadOnly = True
        Me.txtBairro.Size = New System.Drawing.Size(257, 23)
        Me.txtBairro.TabIndex = 25
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(18, 257)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(87, 15)
        Me.Label36.TabIndex = 22
        Me.Label36.Text = "Complemento:"
        '
        'txtComplemento
        '
        Me.txtComplemento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComplemento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(111, 254)
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.ReadOnly = True
        Me.txtComplemento.Size = New System.Drawing.Size(257, 23)
        Me.txtComplemento.TabIndex = 23
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(62, 170)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(43, 15)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "Nome:"
        '
        'txtNome
        '
        Me.txtNome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(111, 167)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(257, 23)
        Me.txtNome.TabIndex = 15
        '
        'txtCep
        '
        Me.txtCep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCep.Location = New System.Drawing.Point(214, 225)
        Me.txtCep.Mask = "#####-###"
        Me.txtCep.Name = "txtCep"
        Me.txtCep.ReadOnly = True
        Me.txtCep.Size = New System.Drawing.Size(70, 23)
        Me.txtCep.TabIndex = 21
        Me.txtCep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(177, 228)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(31, 15)
        Me.Label35.TabIndex = 20
        Me.Label35.Text = "CEP:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(51, 228)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(54, 15)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Número:"
        '
        'txtNumeroEndereco
        '
        Me.txtNumeroEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroEndereco.Location = New System.Drawing.Point(111, 225)
        Me.txtNumeroEndereco.Name = "txtNumeroEndereco"
        Me.txtNumeroEndereco.ReadOnly = True
        Me.txtNumeroEndereco.Size = New System.Drawing.Size(50, 23)
        Me.txtNumeroEndereco.TabIndex = 19
        Me.txtNumeroEndereco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(46, 199)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 15)
        Me.Label33.TabIndex = 16
        Me.Label33.Text = "Endereço:"
        '
        'txtEndereco
        '
        Me.txtEndereco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(111, 196)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.ReadOnly = True
        Me.txtEndereco.Size = New System.Drawing.Size(257, 23)
        Me.txtEndereco.TabIndex = 17
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(27, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(78, 15)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "Descr. Classe:"
        '
        'txtSubClasse
        '
        Me.txtSubClasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubClasse.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubClasse.Location = New System.Drawing.Point(111, 109)
        Me.txtSubClasse.Name = "txtSubClasse"
        Me.txtSubClasse.ReadOnly = True
        Me.txtSubClasse.Size = New System.Drawing.Size(257, 23)
        Me.txtSubClasse.TabIndex = 13
        '
        'txtGrupo
        '
        Me.txtGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrupo.Location = New System.Drawing.Point(342, 51)
        Me.txtGrupo.Name = "txtGrupo"
        Me.txtGrupo.ReadOnly = True
        Me.txtGrupo.Size = New System.Drawing.Size(26, 23)
        Me.txtGrupo.TabIndex = 9
        Me.txtGrupo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(293, 54)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 15)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Grupo:"
        '
        'txtSequencia
        '
        Me.txtSequencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSequencia.Location = New System.Drawing.Point(215, 51)
        Me.txtSequencia.Name = "txtSequencia"
        Me.txtSequencia.ReadOnly = True
        Me.txtSequencia.Size = New System.Drawing.Size(50, 23)
        Me.txtSequencia.TabIndex = 7
        Me.txtSequencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(177, 54)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 15)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Seq.:"
        '
        'txtRota
        '
        Me.txtRota.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRota.Location = New System.Drawing.Point(111, 51)
        Me.txtRota.Name = "txtRota"
        Me.txtRota.ReadOnly = True
        Me.txtRota.Size = New System.Drawing.Size(50, 23)
        Me.txtRota.TabIndex = 5
        Me.txtRota.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(71, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 15)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Rota:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(177, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(105, 15)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Zona/Livro/Conta:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(20, 83)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 15)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "Código Classe:"
        '
        'txtClasse
        '
        Me.txtClasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClasse.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClasse.Location = New System.Drawing.Point(111, 80)
        Me.txtClasse.Name = "txtClasse"
        Me.txtClasse.ReadOnly = True
        Me.txtClasse.Size = New System.Drawing.Size(257, 23)
        Me.txtClasse.TabIndex = 11
        '
        'txtZonaLivroConta
        '
        Me.txtZonaLivroConta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZonaLivroConta.Location = New System.Drawing.Point(288, 22)
        Me.txtZonaLivroConta.Name = "txtZonaLivroConta"
        Me.txtZonaLivroConta.ReadOnly = True
        Me.txtZonaLivroConta.Size = New System.Drawing.Size(80, 23)
        Me.txtZonaLivroConta.TabIndex = 3
        Me.txtZonaLivroConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCodigoUnidadeConsumidora
        '
        Me.txtCodigoUnidadeConsumidora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoUnidadeConsumidora.Location = New System.Drawing.Point(111, 22)
        Me.txtCodigoUnidadeConsumidora.Name = "txtCodigoUnidadeConsumidora"
        Me.txtCodigoUnidadeConsumidora.ReadOnly = True
        Me.txtCodigoUnidadeConsumidora.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoUnidadeConsumidora.TabIndex = 1
        Me.txtCodigoUnidadeConsumidora.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(56, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 15)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Código:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Location = New System.Drawing.Point(15, 19)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(356, 24)
        Me.MenuStrip1.TabIndex = 34
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.txtUltimaLeituraForaPonta)
        Me.GroupBox6.Controls.Add(Me.labelLeituraKwhForaPonta)
        Me.GroupBox6.Controls.Add(Me.txtUltimaLeituraIntermediaria)
        Me.GroupBox6.Controls.Add(Me.labelLeituraKwhIntermediaria)
        Me.GroupBox6.Controls.Add(Me.txtUltimaLeituraPonta)
        Me.GroupBox6.Controls.Add(Me.labelLeituraKwhPonta)
        Me.GroupBox6.Controls.Add(Me.txtUltimaLeitura)
        Me.GroupBox6.Controls.Add(Me.labelLeituraKwh)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(858, 57)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox6.Size = New System.Drawing.Size(170, 137)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Última Leitura"
        '
        'txtUltimaLeituraForaPonta
        '
        Me.txtUltimaLeituraForaPonta.Enabled = False
        Me.txtUltimaLeituraForaPonta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUltimaLeituraForaPonta.Location = New System.Drawing.Point(102, 109)
        Me.txtUltimaLeituraForaPonta.Name = "txtUltimaLeituraForaPonta"
        Me.txtUltimaLeituraForaPonta.ReadOnly = True
        Me.txtUltimaLeituraForaPonta.Size = New System.Drawing.Size(50, 23)
        Me.txtUltimaLeituraForaPonta.TabIndex = 14
        Me.txtUltimaLeituraForaPonta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelLeituraKwhForaPonta
        '
        Me.labelLeituraKwhForaPonta.AutoSize = True
        Me.labelLeituraKwhForaPonta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLeituraKwhForaPonta.Location = New System.Drawing.Point(16, 112)
        Me.labelLeituraKwhForaPonta.Name = "labelLeituraKwhForaPonta"
        Me.labelLeituraKwhForaPonta.Size = New System.Drawing.Size(80, 15)
        Me.labelLeituraKwhForaPonta.TabIndex = 13
        Me.labelLeituraKwhForaPonta.Text = "kWh F. Ponta:"
        '
        'txtUltimaLeituraIntermediaria
        '
        Me.txtUltimaLeituraIntermediaria.Enabled = False
        Me.txtUltimaLeituraIntermediaria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUltimaLeituraIntermediaria.Location = New System.Drawing.Point(102, 80)
        Me.txtUltimaLeituraIntermediaria.Name = "txtUltimaLeituraIntermediaria"
        Me.txtUltimaLeituraIntermediaria.ReadOnly = True
        Me.txtUltimaLeituraIntermediaria.Size = New System.Drawing.Size(50, 23)
        Me.txtUltimaLeituraIntermediaria.TabIndex = 11
        Me.txtUltimaLeituraIntermediaria.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelLeituraKwhIntermediaria
        '
        Me.labelLeituraKwhIntermediaria.AutoSize = True
        Me.labelLeituraKwhIntermediaria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLeituraKwhIntermediaria.Location = New System.Drawing.Point(21, 83)
        Me.labelLeituraKwhIntermediaria.Name = "labelLeituraKwhIntermediaria"
        Me.labelLeituraKwhIntermediaria.Size = New System.Drawing.Size(75, 15)
        Me.labelLeituraKwhIntermediaria.TabIndex = 10
        Me.labelLeituraKwhIntermediaria.Text = "kWh Interm.:"
        '
        'txtUltimaLeituraPonta
        '
        Me.txtUltimaLeituraPonta.Enabled = False
        Me.txtUltimaLeituraPonta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUltimaLeituraPonta.Location = New System.Drawing.Point(102, 51)
        Me.txtUltimaLeituraPonta.Name = "txtUltimaLeituraPonta"
        Me.txtUltimaLeituraPonta.ReadOnly = True
        Me.txtUltimaLeituraPonta.Size = New System.Drawing.Size(50, 23)
        Me.txtUltimaLeituraPonta.TabIndex = 9
        Me.txtUltimaLeituraPonta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelLeituraKwhPonta
        '
        Me.labelLeituraKwhPonta.AutoSize = True
        Me.labelLeituraKwhPonta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLeituraKwhPonta.Location = New System.Drawing.Point(28, 54)
        Me.labelLeituraKwhPonta.Name = "labelLeituraKwhPonta"
        Me.labelLeituraKwhPonta.Size = New System.Drawing.Size(68, 15)
        Me.labelLeituraKwhPonta.TabIndex = 7
        Me.labelLeituraKwhPonta.Text = "kWh Ponta:"
        '
        'txtUltimaLeitura
        '
        Me.txtUltimaLeitura.Enabled = False
        Me.txtUltimaLeitura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUltimaLeitura.Location = New System.Drawing.Point(102, 22)
        Me.txtUltimaLeitura.Name = "txtUltimaLeitura"
        Me.txtUltimaLeitura.ReadOnly = True
        Me.txtUltimaLeitura.Size = New System.Drawing.Size(50, 23)
        Me.txtUltimaLeitura.TabIndex = 8
        Me.txtUltimaLeitura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelLeituraKwh
        '
        Me.labelLeituraKwh.AutoSize = True
        Me.labelLeituraKwh.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLeituraKwh.Location = New System.Drawing.Point(62, 25)
        Me.labelLeituraKwh.Name = "labelLeituraKwh"
        Me.labelLeituraKwh.Size = New System.Drawing.Size(34, 15)
        Me.labelLeituraKwh.TabIndex = 12
        Me.labelLeituraKwh.Text = "kWh:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.dtpDataDesativacao)
        Me.GroupBox7.Controls.Add(Me.dtpDataInstalacao)
        Me.GroupBox7.Controls.Add(Me.dtpDataAquisicao)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.Label45)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.dtpDataFabricacao)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(622, 57)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox7.Size = New System.Drawing.Size(230, 137)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Datas"
        '
        'dtpDataDesativacao
        '
        Me.dtpDataDesativacao.Checked = False
        Me.dtpDataDesativacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataDesativacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataDesativacao.Location = New System.Drawing.Point(97, 109)
        Me.dtpDataDesativacao.Name = "dtpDataDesativacao"
        Me.dtpDataDesativacao.ShowCheckBox = True
        Me.dtpDataDesativacao.Size = New System.Drawing.Size(115, 23)
        Me.dtpDataDesativacao.TabIndex = 7
        '
        'dtpDataInstalacao
        '
        Me.dtpDataInstalacao.Checked = False
        Me.dtpDataInstalacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataInstalacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataInstalacao.Location = New System.Drawing.Point(97, 51)
        Me.dtpDataInstalacao.Name = "dtpDataInstalacao"
        Me.dtpDataInstalacao.ShowCheckBox = True
        Me.dtpDataInstalacao.Size = New System.Drawing.Size(115, 23)
        Me.dtpDataInstalacao.TabIndex = 3
        '
        'dtpDataAquisicao
        '
        Me.dtpDataAquisicao.Checked = False
        Me.dtpDataAquisicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataAquisicao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataAquisicao.Location = New System.Drawing.Point(97, 22)
        Me.dtpDataAquisicao.Name = "dtpDataAquisicao"
        Me.dtpDataAquisicao.ShowCheckBox = True
        Me.dtpDataAquisicao.Size = New System.Drawing.Size(115, 23)
        Me.dtpDataAquisicao.TabIndex = 1
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(29, 25)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(62, 15)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Aquisição:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(18, 112)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(73, 15)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "Desativação:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(28, 54)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(63, 15)
        Me.Label46.TabIndex = 2
        Me.Label46.Text = "Instalação:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(24, 83)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(67, 15)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = "Fabricação:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btPesquisar, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1040, 54)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(45, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExcluir.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(622, 200)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(406, 452)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(398, 424)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Unidade Consumidora"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ToolStrip2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(398, 424)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Observações"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cbFontSize, Me.ToolStripSeparator3, Me.btNegrito, Me.btItalico})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(392, 25)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cbFontSize
        '
        Me.cbFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontSize.DropDownWidth = 75
        Me.cbFontSize.IntegralHeight = False
        Me.cbFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.cbFontSize.Name = "cbFontSize"
        Me.cbFontSize.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btNegrito
        '
        Me.btNegrito.CheckOnClick = True
        Me.btNegrito.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btNegrito.Image = CType(resources.GetObject("btNegrito.Image"), System.Drawing.Image)
        Me.btNegrito.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNegrito.Name = "btNegrito"
        Me.btNegrito.Size = New System.Drawing.Size(23, 22)
        Me.btNegrito.ToolTipText = "Negrito"
        '
        'btItalico
        '
        Me.btItalico.CheckOnClick = True
        Me.btItalico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btItalico.Image = CType(resources.GetObject("btItalico.Image"), System.Drawing.Image)
        Me.btItalico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btItalico.Name = "btItalico"
        Me.btItalico.Size = New System.Drawing.Size(23, 22)
        Me.btItalico.ToolTipText = "Itálico"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtObservacoes)
        Me.Panel1.Location = New System.Drawing.Point(6, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(386, 387)
        Me.Panel1.TabIndex = 1
        '
        'txtObservacoes
        '
        Me.txtObservacoes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtObservacoes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservacoes.HideSelection = False
        Me.txtObservacoes.Location = New System.Drawing.Point(0, 0)
        Me.txtObservacoes.Name = "txtObservacoes"
        Me.txtObservacoes.Size = New System.Drawing.Size(384, 385)
        Me.txtObservacoes.TabIndex = 0
        Me.txtObservacoes.Text = ""
        '
        'txtFaseUc
        '
        Me.txtFaseUc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFaseUc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaseUc.Location = New System.Drawing.Point(338, 370)
        Me.txtFaseUc.Name = "txtFaseUc"
        Me.txtFaseUc.ReadOnly = True
        Me.txtFaseUc.Size = New System.Drawing.Size(30, 23)
        Me.txtFaseUc.TabIndex = 35
        Me.txtFaseUc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(298, 373)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(33, 15)
        Me.Label48.TabIndex = 34
        Me.Label48.Text = "Fase:"
        '
        'frmCadastroMedidor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1040, 680)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtCodigoControle)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmCadastroMedidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Medidor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudDigitos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
