<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuCadastros = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMedidor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCorrente = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisjuntor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFabricante = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGrandezaMedida = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIsolacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLocalInstalacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaterial = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPotencia = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProprietario = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTransformador = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntegracao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportaRamalSGD = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lbUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCadastros, Me.mnuIntegracao})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'mnuCadastros
        '
        Me.mnuCadastros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMedidor, Me.mnuCorrente, Me.mnuDisjuntor, Me.mnuFabricante, Me.mnuFormacao, Me.mnuGrandezaMedida, Me.mnuIsolacao, Me.mnuLocalInstalacao, Me.mnuMaterial, Me.mnuPotencia, Me.mnuProprietario, Me.mnuTransformador})
        Me.mnuCadastros.Name = "mnuCadastros"
        Me.mnuCadastros.Text = "&Cadastros"
        '
        'mnuMedidor
        '
        Me.mnuMedidor.Name = "mnuMedidor"
        Me.mnuMedidor.Text = "Medidor"
        '
        'mnuCorrente
        '
        Me.mnuCorrente.Name = "mnuCorrente"
        Me.mnuCorrente.Text = "Corrente"
        '
        'mnuDisjuntor
        '
        Me.mnuDisjuntor.Name = "mnuDisjuntor"
        Me.mnuDisjuntor.Text = "Disjuntor"
        '
        'mnuFabricante
        '
        Me.mnuFabricante.Name = "mnuFabricante"
        Me.mnuFabricante.Text = "Fabricante"
        '
        'mnuFormacao
        '
        Me.mnuFormacao.Name = "mnuFormacao"
        Me.mnuFormacao.Text = "Formação de Ramal"
        '
        'mnuGrandezaMedida
        '
        Me.mnuGrandezaMedida.Name = "mnuGrandezaMedida"
        Me.mnuGrandezaMedida.Text = "Grandeza de Medida"
        '
        'mnuIsolacao
        '
        Me.mnuIsolacao.Name = "mnuIsolacao"
        Me.mnuIsolacao.Text = "Isolação de Ramal"
        '
        'mnuLocalInstalacao
        '
        Me.mnuLocalInstalacao.Name = "mnuLocalInstalacao"
        Me.mnuLocalInstalacao.Text = "Local de Instalação"
        '
        'mnuMaterial
        '
        Me.mnuMaterial.Name = "mnuMaterial"
        Me.mnuMaterial.Text = "Material de Ramal"
        '
        'mnuPotencia
        '
        Me.mnuPotencia.Name = "mnuPotencia"
        Me.mnuPotencia.Text = "Potência"
        '
        'mnuProprietario
        '
        Me.mnuProprietario.Name = "mnuProprietario"
        Me.mnuProprietario.Text = "Proprietário"
        '
        'mnuTransformador
        '
        Me.mnuTransformador.Name = "mnuTransformador"
        Me.mnuTransformador.Text = "Transformador"
        '
        'mnuIntegracao
        '
        Me.mnuIntegracao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportaRamalSGD})
        Me.mnuIntegracao.Name = "mnuIntegracao"
        Me.mnuIntegracao.Text = "&Integração"
        '
        'mnuImportaRamalSGD
        '
        Me.mnuImportaRamalSGD.Name = "mnuImportaRamalSGD"
        Me.mnuImportaRamalSGD.Text = "Importar Ramal SGD"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbUsuario})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 1
        '
        'lbUsuario
        '
        Me.lbUsuario.Name = "lbUsuario"
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuCadastros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMedidor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCorrente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisjuntor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFabricante As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFormacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrandezaMedida As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIsolacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLocalInstalacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaterial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPotencia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProprietario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTransformador As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntegracao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportaRamalSGD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lbUsuario As System.Windows.Forms.ToolStripStatusLabel
End Class
