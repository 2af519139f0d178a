<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportaRamalSGD
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportaRamalSGD))
        Me.pnlSuperior = New System.Windows.Forms.Panel()
        Me.gbxOracle = New System.Windows.Forms.GroupBox()
        Me.btnCarregaDadosOracle = New System.Windows.Forms.Button()
        Me.components = New System.ComponentModel.Container()
        Me.imlAuxiliar = New System.Windows.Forms.ImageList(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.txtTnsNames = New System.Windows.Forms.TextBox()
        Me.txtDrive = New System.Windows.Forms.TextBox()
        Me.cmbServico = New System.Windows.Forms.ComboBox()
        Me.sspAuxiliar = New System.Windows.Forms.StatusStrip()
        Me.tssInformacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsbProgresso = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsslblPerc = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlSuperior.SuspendLayout()
        Me.gbxOracle.SuspendLayout()
        Me.sspAuxiliar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSuperior
        '
        Me.pnlSuperior.Controls.Add(Me.gbxOracle)
        Me.pnlSuperior.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSuperior.Location = New System.Drawing.Point(0, 0)
        Me.pnlSuperior.Margin = New System.Windows.Forms.Padding(100)
        Me.pnlSuperior.Name = "pnlSuperior"
        Me.pnlSuperior.Size = New System.Drawing.Size(586, 118)
        Me.pnlSuperior.TabIndex = 11
        '
        'gbxOracle
        '
        Me.gbxOracle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxOracle.Controls.Add(Me.btnCarregaDadosOracle)
        Me.gbxOracle.Controls.Add(Me.Label5)
        Me.gbxOracle.Controls.Add(Me.Label4)
        Me.gbxOracle.Controls.Add(Me.Label3)
        Me.gbxOracle.Controls.Add(Me.Label2)
        Me.gbxOracle.Controls.Add(Me.Label1)
        Me.gbxOracle.Controls.Add(Me.txtUser)
        Me.gbxOracle.Controls.Add(Me.txtPass)
        Me.gbxOracle.Controls.Add(Me.txtTnsNames)
        Me.gbxOracle.Controls.Add(Me.txtDrive)
        Me.gbxOracle.Controls.Add(Me.cmbServico)
        Me.gbxOracle.Location = New System.Drawing.Point(12, 5)
        Me.gbxOracle.Name = "gbxOracle"
        Me.gbxOracle.Size = New System.Drawing.Size(562, 104)
        Me.gbxOracle.TabIndex = 4
        Me.gbxOracle.TabStop = False
        Me.gbxOracle.Text = "Dados Conexão Oracle"
        '
        'btnCarregaDadosOracle
        '
        Me.btnCarregaDadosOracle.ImageIndex = 0
        Me.btnCarregaDadosOracle.ImageList = Me.imlAuxiliar
        Me.btnCarregaDadosOracle.Location = New System.Drawing.Point(490, 17)
        Me.btnCarregaDadosOracle.Name = "btnCarregaDadosOracle"
        Me.btnCarregaDadosOracle.Size = New System.Drawing.Size(57, 56)
        Me.btnCarregaDadosOracle.TabIndex = 23
        Me.btnCarregaDadosOracle.Text = "Importa"
        Me.btnCarregaDadosOracle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCarregaDadosOracle.UseVisualStyleBackColor = True
        '
        'imlAuxiliar
        '
        Me.imlAuxiliar.ImageStream = CType(resources.GetObject("imlAuxiliar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlAuxiliar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlAuxiliar.Images.SetKeyName(0, "Oracle-DB_32x32.png")
        Me.imlAuxiliar.Images.SetKeyName(1, "MySql_32x32.png")
        Me.imlAuxiliar.Images.SetKeyName(2, "mariadb_32x32.png")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "TNS:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Path:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Driver:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(420, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Pwd:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(287, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "User:"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(329, 76)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(85, 22)
        Me.txtUser.TabIndex = 20
        Me.txtUser.Text = "demoflx_sgd"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(462, 76)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(85, 22)
        Me.txtPass.TabIndex = 22
        Me.txtPass.Text = "<SENHA>"
        Me.txtPass.UseSystemPasswordChar = True
        '
        'txtTnsNames
        '
        Me.txtTnsNames.Location = New System.Drawing.Point(55, 49)
        Me.txtTnsNames.Name = "txtTnsNames"
        Me.txtTnsNames.Size = New System.Drawing.Size(429, 22)
        Me.txtTnsNames.TabIndex = 16
        '
        'txtDrive
        '
        Me.txtDrive.Location = New System.Drawing.Point(55, 21)
        Me.txtDrive.Name = "txtDrive"
        Me.txtDrive.Size = New System.Drawing.Size(429, 22)
        Me.txtDrive.TabIndex = 14
        '
        'cmbServico
        '
        Me.cmbServico.FormattingEnabled = True
        Me.cmbServico.Location = New System.Drawing.Point(55, 77)
        Me.cmbServico.Name = "cmbServico"
        Me.cmbServico.Size = New System.Drawing.Size(226, 21)
        Me.cmbServico.TabIndex = 18
        '
        'sspAuxiliar
        '
        Me.sspAuxiliar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProgresso, Me.tsslblPerc, Me.tssInformacao})
        Me.sspAuxiliar.Location = New System.Drawing.Point(0, 119)
        Me.sspAuxiliar.Name = "sspAuxiliar"
        Me.sspAuxiliar.Size = New System.Drawing.Size(586, 22)
        Me.sspAuxiliar.TabIndex = 10
        Me.sspAuxiliar.Text = "StatusStrip1"
        '
        'tssInformacao
        '
        Me.tssInformacao.AutoSize = False
        Me.tssInformacao.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tssInformacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssInformacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tssInformacao.Name = "tssInformacao"
        Me.tssInformacao.Size = New System.Drawing.Size(428, 17)
        Me.tssInformacao.Spring = True
        '
        'tsbProgresso
        '
        Me.tsbProgresso.Name = "tsbProgresso"
        Me.tsbProgresso.Size = New System.Drawing.Size(200, 16)
        '
        'tsslblPerc
        '
        Me.tsslblPerc.AutoSize = False
        Me.tsslblPerc.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslblPerc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslblPerc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslblPerc.Margin = New System.Windows.Forms.Padding(2, 3, 0, 2)
        Me.tsslblPerc.Name = "tsslblPerc"
        Me.tsslblPerc.Size = New System.Drawing.Size(50, 17)
        Me.tsslblPerc.Text = "100%"
        '
        'frmImportaRamalSGD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 141)
        Me.Controls.Add(Me.pnlSuperior)
        Me.Controls.Add(Me.sspAuxiliar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmImportaRamalSGD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Ramal SGD"
        Me.pnlSuperior.ResumeLayout(False)
        Me.gbxOracle.ResumeLayout(False)
        Me.gbxOracle.PerformLayout()
        Me.sspAuxiliar.ResumeLayout(False)
        Me.sspAuxiliar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlSuperior As System.Windows.Forms.Panel
    Friend WithEvents gbxOracle As System.Windows.Forms.GroupBox
    Friend WithEvents btnCarregaDadosOracle As System.Windows.Forms.Button
    Friend WithEvents imlAuxiliar As System.Windows.Forms.ImageList
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents txtTnsNames As System.Windows.Forms.TextBox
    Friend WithEvents txtDrive As System.Windows.Forms.TextBox
    Friend WithEvents cmbServico As System.Windows.Forms.ComboBox
    Friend WithEvents sspAuxiliar As System.Windows.Forms.StatusStrip
    Friend WithEvents tssInformacao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbProgresso As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tsslblPerc As System.Windows.Forms.ToolStripStatusLabel
End Class
