<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AudespForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AudespForm))
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.geraCargoFirmaCheckBox = New System.Windows.Forms.CheckBox()
        Me.geraVerbaFirmaCheckBox = New System.Windows.Forms.CheckBox()
        Me.buscarCodigoButton = New System.Windows.Forms.Button()
        Me.buscarCaminhoButton = New System.Windows.Forms.Button()
        Me.tipoEntidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.cadastroEntidadeAudespTextBox = New System.Windows.Forms.TextBox()
        Me.codigoMunicipioTextBox = New System.Windows.Forms.TextBox()
        Me.nomeEntidadeTextBox = New System.Windows.Forms.TextBox()
        Me.caminhoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.historicoLotacaoLancamentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.historicoLotacaoAtivoCheckBox = New System.Windows.Forms.CheckBox()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(544, 25)
        Me.botoesToolStrip.TabIndex = 41
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "Novo"
        Me.novoButton.Visible = False
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "Excluir"
        Me.excluirButton.Visible = False
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "Cancelar"
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = CType(resources.GetObject("ultimoButton.Image"), System.Drawing.Image)
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "toolStripButton6"
        Me.ultimoButton.Visible = False
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = CType(resources.GetObject("proximoButton.Image"), System.Drawing.Image)
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "toolStripButton7"
        Me.proximoButton.Visible = False
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = CType(resources.GetObject("anteriorButton.Image"), System.Drawing.Image)
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "toolStripButton8"
        Me.anteriorButton.Visible = False
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = CType(resources.GetObject("primeiroButton.Image"), System.Drawing.Image)
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "toolStripButton9"
        Me.primeiroButton.Visible = False
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "Pesquisar"
        Me.pesquisarButton.Visible = False
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "Imprimir"
        Me.imprimirButton.Visible = False
        '
        'geraCargoFirmaCheckBox
        '
        Me.geraCargoFirmaCheckBox.AutoSize = True
        Me.geraCargoFirmaCheckBox.Location = New System.Drawing.Point(7, 138)
        Me.geraCargoFirmaCheckBox.Name = "geraCargoFirmaCheckBox"
        Me.geraCargoFirmaCheckBox.Size = New System.Drawing.Size(226, 17)
        Me.geraCargoFirmaCheckBox.TabIndex = 12
        Me.geraCargoFirmaCheckBox.Text = "Gera Cargo e Função com código de firma"
        Me.geraCargoFirmaCheckBox.UseVisualStyleBackColor = True
        '
        'geraVerbaFirmaCheckBox
        '
        Me.geraVerbaFirmaCheckBox.AutoSize = True
        Me.geraVerbaFirmaCheckBox.Location = New System.Drawing.Point(7, 161)
        Me.geraVerbaFirmaCheckBox.Name = "geraVerbaFirmaCheckBox"
        Me.geraVerbaFirmaCheckBox.Size = New System.Drawing.Size(252, 17)
        Me.geraVerbaFirmaCheckBox.TabIndex = 13
        Me.geraVerbaFirmaCheckBox.Text = "Gera Verba Remuneratoria com código de firma"
        Me.geraVerbaFirmaCheckBox.UseVisualStyleBackColor = True
        '
        'buscarCodigoButton
        '
        Me.buscarCodigoButton.Image = My.Resources.Resources.browser
        Me.buscarCodigoButton.Location = New System.Drawing.Point(482, 21)
        Me.buscarCodigoButton.Name = "buscarCodigoButton"
        Me.buscarCodigoButton.Size = New System.Drawing.Size(27, 23)
        Me.buscarCodigoButton.TabIndex = 5
        Me.buscarCodigoButton.UseVisualStyleBackColor = True
        '
        'buscarCaminhoButton
        '
        Me.buscarCaminhoButton.Image = My.Resources.Resources.yellowFolder
        Me.buscarCaminhoButton.Location = New System.Drawing.Point(482, 107)
        Me.buscarCaminhoButton.Name = "buscarCaminhoButton"
        Me.buscarCaminhoButton.Size = New System.Drawing.Size(27, 23)
        Me.buscarCaminhoButton.TabIndex = 11
        Me.buscarCaminhoButton.UseVisualStyleBackColor = True
        '
        'tipoEntidadeComboBox
        '
        Me.tipoEntidadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoEntidadeComboBox.FormattingEnabled = True
        Me.tipoEntidadeComboBox.Items.AddRange(New Object() {"1- Prefeitura Municipal", "2- Câmara Municipal", "3- Autarquia"})
        Me.tipoEntidadeComboBox.Location = New System.Drawing.Point(7, 22)
        Me.tipoEntidadeComboBox.Name = "tipoEntidadeComboBox"
        Me.tipoEntidadeComboBox.Size = New System.Drawing.Size(331, 21)
        Me.tipoEntidadeComboBox.TabIndex = 2
        '
        'cadastroEntidadeAudespTextBox
        '
        Me.cadastroEntidadeAudespTextBox.Location = New System.Drawing.Point(7, 65)
        Me.cadastroEntidadeAudespTextBox.MaxLength = 5
        Me.cadastroEntidadeAudespTextBox.Name = "cadastroEntidadeAudespTextBox"
        Me.cadastroEntidadeAudespTextBox.Size = New System.Drawing.Size(50, 21)
        Me.cadastroEntidadeAudespTextBox.TabIndex = 7
        '
        'codigoMunicipioTextBox
        '
        Me.codigoMunicipioTextBox.Location = New System.Drawing.Point(344, 22)
        Me.codigoMunicipioTextBox.MaxLength = 4
        Me.codigoMunicipioTextBox.Name = "codigoMunicipioTextBox"
        Me.codigoMunicipioTextBox.Size = New System.Drawing.Size(136, 21)
        Me.codigoMunicipioTextBox.TabIndex = 4
        '
        'nomeEntidadeTextBox
        '
        Me.nomeEntidadeTextBox.Location = New System.Drawing.Point(60, 65)
        Me.nomeEntidadeTextBox.MaxLength = 100
        Me.nomeEntidadeTextBox.Name = "nomeEntidadeTextBox"
        Me.nomeEntidadeTextBox.Size = New System.Drawing.Size(449, 21)
        Me.nomeEntidadeTextBox.TabIndex = 8
        '
        'caminhoTextBox
        '
        Me.caminhoTextBox.Location = New System.Drawing.Point(7, 108)
        Me.caminhoTextBox.MaxLength = 32767
        Me.caminhoTextBox.Name = "caminhoTextBox"
        Me.caminhoTextBox.Size = New System.Drawing.Size(473, 21)
        Me.caminhoTextBox.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tipo de Entidade*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Cadastro da Entidade no Audesp*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(341, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Código do Município*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Caminho XSD Coletor"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(399, 258)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.buscarCodigoButton)
        Me.principalPanel.Controls.Add(Me.caminhoTextBox)
        Me.principalPanel.Controls.Add(Me.nomeEntidadeTextBox)
        Me.principalPanel.Controls.Add(Me.codigoMunicipioTextBox)
        Me.principalPanel.Controls.Add(Me.cadastroEntidadeAudespTextBox)
        Me.principalPanel.Controls.Add(Me.tipoEntidadeComboBox)
        Me.principalPanel.Controls.Add(Me.buscarCaminhoButton)
        Me.principalPanel.Controls.Add(Me.geraVerbaFirmaCheckBox)
        Me.principalPanel.Controls.Add(Me.geraCargoFirmaCheckBox)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(518, 277)
        Me.principalPanel.TabIndex = 42
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(516, 275)
        Me.ShapeContainer1.TabIndex = 17
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(511, 270)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.historicoLotacaoLancamentoCheckBox)
        Me.GroupBox1.Controls.Add(Me.historicoLotacaoAtivoCheckBox)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 184)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(502, 71)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Histórico Lotação"
        '
        'historicoLotacaoLancamentoCheckBox
        '
        Me.historicoLotacaoLancamentoCheckBox.AutoSize = True
        Me.historicoLotacaoLancamentoCheckBox.Location = New System.Drawing.Point(6, 43)
        Me.historicoLotacaoLancamentoCheckBox.Name = "historicoLotacaoLancamentoCheckBox"
        Me.historicoLotacaoLancamentoCheckBox.Size = New System.Drawing.Size(290, 17)
        Me.historicoLotacaoLancamentoCheckBox.TabIndex = 18
        Me.historicoLotacaoLancamentoCheckBox.Text = "Criar Histórico de Lotação Lançamento do Afastamento"
        Me.historicoLotacaoLancamentoCheckBox.UseVisualStyleBackColor = True
        '
        'historicoLotacaoAtivoCheckBox
        '
        Me.historicoLotacaoAtivoCheckBox.AutoSize = True
        Me.historicoLotacaoAtivoCheckBox.Location = New System.Drawing.Point(6, 20)
        Me.historicoLotacaoAtivoCheckBox.Name = "historicoLotacaoAtivoCheckBox"
        Me.historicoLotacaoAtivoCheckBox.Size = New System.Drawing.Size(314, 17)
        Me.historicoLotacaoAtivoCheckBox.TabIndex = 17
        Me.historicoLotacaoAtivoCheckBox.Text = "Criar Histórico de Lotação Ativo no Retorno do Afastamento"
        Me.historicoLotacaoAtivoCheckBox.UseVisualStyleBackColor = True
        '
        'AudespForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 318)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AudespForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parâmetros Audesp [AudespForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents geraCargoFirmaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents geraVerbaFirmaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents buscarCodigoButton As System.Windows.Forms.Button
    Friend WithEvents buscarCaminhoButton As System.Windows.Forms.Button
    Friend WithEvents tipoEntidadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cadastroEntidadeAudespTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoMunicipioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeEntidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents caminhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents historicoLotacaoAtivoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents historicoLotacaoLancamentoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
