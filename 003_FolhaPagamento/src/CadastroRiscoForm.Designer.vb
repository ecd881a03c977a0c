<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CadastroRiscoForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CadastroRiscoForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.PrincipalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ObsTextBox = New System.Windows.Forms.TextBox()
        Me.MedidasTextBox = New System.Windows.Forms.TextBox()
        Me.DanosTextBox = New System.Windows.Forms.TextBox()
        Me.TrajetoriaTextBox = New System.Windows.Forms.TextBox()
        Me.FonteTextBox = New System.Windows.Forms.TextBox()
        Me.TipoComboBox = New System.Windows.Forms.ComboBox()
        Me.DescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.CodigoTextBox = New System.Windows.Forms.TextBox()
        Me.AtuacaoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.CodigoAtuacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AtuacaoLabel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FuncionarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.FuncaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.LocalDeTrabalhoRadioButton = New System.Windows.Forms.RadioButton()
        Me.SecaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.SecretariaRadioButton = New System.Windows.Forms.RadioButton()
        Me.botoesToolStrip.SuspendLayout()
        Me.PrincipalPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(510, 25)
        Me.botoesToolStrip.TabIndex = 8
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        Me.novoButton.ToolTipText = "Novo (Alt+N)"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        Me.alterarButton.ToolTipText = "Alterar (Alt+A)"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.salvarButton.ToolTipText = "Salvar (Alt+S)"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        Me.excluirButton.ToolTipText = "Excluir (Alt+E)"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        Me.cancelarButton.ToolTipText = "Cancelar (Alt+C)"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        Me.pesquisarButton.ToolTipText = "Pesquisar (Alt+P)"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 20)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.ToolTipText = "Imprimir (Alt+I)"
        '
        'PrincipalPanel
        '
        Me.PrincipalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrincipalPanel.Controls.Add(Me.ShapeContainer1)
        Me.PrincipalPanel.Controls.Add(Me.ObsTextBox)
        Me.PrincipalPanel.Controls.Add(Me.MedidasTextBox)
        Me.PrincipalPanel.Controls.Add(Me.DanosTextBox)
        Me.PrincipalPanel.Controls.Add(Me.TrajetoriaTextBox)
        Me.PrincipalPanel.Controls.Add(Me.FonteTextBox)
        Me.PrincipalPanel.Controls.Add(Me.TipoComboBox)
        Me.PrincipalPanel.Controls.Add(Me.DescricaoTextBox)
        Me.PrincipalPanel.Controls.Add(Me.CodigoTextBox)
        Me.PrincipalPanel.Controls.Add(Me.AtuacaoDescricaoTextBox)
        Me.PrincipalPanel.Controls.Add(Me.CodigoAtuacaoTextBox)
        Me.PrincipalPanel.Controls.Add(Me.Label8)
        Me.PrincipalPanel.Controls.Add(Me.Label7)
        Me.PrincipalPanel.Controls.Add(Me.Label6)
        Me.PrincipalPanel.Controls.Add(Me.Label5)
        Me.PrincipalPanel.Controls.Add(Me.Label4)
        Me.PrincipalPanel.Controls.Add(Me.Label3)
        Me.PrincipalPanel.Controls.Add(Me.Label2)
        Me.PrincipalPanel.Controls.Add(Me.Label1)
        Me.PrincipalPanel.Controls.Add(Me.AtuacaoLabel)
        Me.PrincipalPanel.Controls.Add(Me.GroupBox1)
        Me.PrincipalPanel.Location = New System.Drawing.Point(13, 29)
        Me.PrincipalPanel.Name = "PrincipalPanel"
        Me.PrincipalPanel.Size = New System.Drawing.Size(485, 378)
        Me.PrincipalPanel.TabIndex = 9
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(483, 376)
        Me.ShapeContainer1.TabIndex = 20
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(478, 371)
        '
        'ObsTextBox
        '
        Me.ObsTextBox.Location = New System.Drawing.Point(18, 334)
        Me.ObsTextBox.Name = "ObsTextBox"
        Me.ObsTextBox.Size = New System.Drawing.Size(449, 21)
        Me.ObsTextBox.TabIndex = 11
        '
        'MedidasTextBox
        '
        Me.MedidasTextBox.Location = New System.Drawing.Point(18, 292)
        Me.MedidasTextBox.Name = "MedidasTextBox"
        Me.MedidasTextBox.Size = New System.Drawing.Size(449, 21)
        Me.MedidasTextBox.TabIndex = 10
        '
        'DanosTextBox
        '
        Me.DanosTextBox.Location = New System.Drawing.Point(18, 250)
        Me.DanosTextBox.Name = "DanosTextBox"
        Me.DanosTextBox.Size = New System.Drawing.Size(449, 21)
        Me.DanosTextBox.TabIndex = 9
        '
        'TrajetoriaTextBox
        '
        Me.TrajetoriaTextBox.Location = New System.Drawing.Point(18, 208)
        Me.TrajetoriaTextBox.Name = "TrajetoriaTextBox"
        Me.TrajetoriaTextBox.Size = New System.Drawing.Size(449, 21)
        Me.TrajetoriaTextBox.TabIndex = 8
        '
        'FonteTextBox
        '
        Me.FonteTextBox.Location = New System.Drawing.Point(18, 166)
        Me.FonteTextBox.Name = "FonteTextBox"
        Me.FonteTextBox.Size = New System.Drawing.Size(449, 21)
        Me.FonteTextBox.TabIndex = 7
        '
        'TipoComboBox
        '
        Me.TipoComboBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoComboBox.FormattingEnabled = True
        Me.TipoComboBox.Items.AddRange(New Object() {"0. Químico", "1. Físico", "2. Biológico", "3. Ergonômico", "4. Mecânico"})
        Me.TipoComboBox.Location = New System.Drawing.Point(373, 124)
        Me.TipoComboBox.Name = "TipoComboBox"
        Me.TipoComboBox.Size = New System.Drawing.Size(94, 21)
        Me.TipoComboBox.TabIndex = 6
        '
        'DescricaoTextBox
        '
        Me.DescricaoTextBox.BackColor = System.Drawing.Color.White
        Me.DescricaoTextBox.Location = New System.Drawing.Point(52, 124)
        Me.DescricaoTextBox.Name = "DescricaoTextBox"
        Me.DescricaoTextBox.Size = New System.Drawing.Size(315, 21)
        Me.DescricaoTextBox.TabIndex = 5
        '
        'CodigoTextBox
        '
        Me.CodigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CodigoTextBox.Location = New System.Drawing.Point(18, 124)
        Me.CodigoTextBox.Name = "CodigoTextBox"
        Me.CodigoTextBox.ReadOnly = True
        Me.CodigoTextBox.Size = New System.Drawing.Size(31, 21)
        Me.CodigoTextBox.TabIndex = 4
        '
        'AtuacaoDescricaoTextBox
        '
        Me.AtuacaoDescricaoTextBox.Location = New System.Drawing.Point(73, 82)
        Me.AtuacaoDescricaoTextBox.Name = "AtuacaoDescricaoTextBox"
        Me.AtuacaoDescricaoTextBox.ReadOnly = True
        Me.AtuacaoDescricaoTextBox.Size = New System.Drawing.Size(394, 21)
        Me.AtuacaoDescricaoTextBox.TabIndex = 3
        '
        'CodigoAtuacaoTextBox
        '
        Me.CodigoAtuacaoTextBox.Location = New System.Drawing.Point(18, 82)
        Me.CodigoAtuacaoTextBox.Name = "CodigoAtuacaoTextBox"
        Me.CodigoAtuacaoTextBox.Size = New System.Drawing.Size(52, 21)
        Me.CodigoAtuacaoTextBox.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(351, 360)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "* Campos Obrigatórios"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 318)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Observações"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 276)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Medidas de controle existentes"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 234)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Possíveis danos a saúde"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(173, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Trajetórias e meios de propagação"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Fontes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(370, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Tipo de Risco*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Risco*"
        '
        'AtuacaoLabel
        '
        Me.AtuacaoLabel.AutoSize = True
        Me.AtuacaoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AtuacaoLabel.Location = New System.Drawing.Point(15, 65)
        Me.AtuacaoLabel.Name = "AtuacaoLabel"
        Me.AtuacaoLabel.Size = New System.Drawing.Size(56, 13)
        Me.AtuacaoLabel.TabIndex = 1
        Me.AtuacaoLabel.Text = "Secretaria"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FuncionarioRadioButton)
        Me.GroupBox1.Controls.Add(Me.FuncaoRadioButton)
        Me.GroupBox1.Controls.Add(Me.LocalDeTrabalhoRadioButton)
        Me.GroupBox1.Controls.Add(Me.SecaoRadioButton)
        Me.GroupBox1.Controls.Add(Me.SecretariaRadioButton)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(467, 50)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gravar para"
        '
        'FuncionarioRadioButton
        '
        Me.FuncionarioRadioButton.AutoSize = True
        Me.FuncionarioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuncionarioRadioButton.Location = New System.Drawing.Point(379, 20)
        Me.FuncionarioRadioButton.Name = "FuncionarioRadioButton"
        Me.FuncionarioRadioButton.Size = New System.Drawing.Size(80, 17)
        Me.FuncionarioRadioButton.TabIndex = 4
        Me.FuncionarioRadioButton.Text = "Funcionário"
        Me.FuncionarioRadioButton.UseVisualStyleBackColor = True
        '
        'FuncaoRadioButton
        '
        Me.FuncaoRadioButton.AutoSize = True
        Me.FuncaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuncaoRadioButton.Location = New System.Drawing.Point(305, 20)
        Me.FuncaoRadioButton.Name = "FuncaoRadioButton"
        Me.FuncaoRadioButton.Size = New System.Drawing.Size(60, 17)
        Me.FuncaoRadioButton.TabIndex = 3
        Me.FuncaoRadioButton.Text = "Função"
        Me.FuncaoRadioButton.UseVisualStyleBackColor = True
        '
        'LocalDeTrabalhoRadioButton
        '
        Me.LocalDeTrabalhoRadioButton.AutoSize = True
        Me.LocalDeTrabalhoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocalDeTrabalhoRadioButton.Location = New System.Drawing.Point(178, 20)
        Me.LocalDeTrabalhoRadioButton.Name = "LocalDeTrabalhoRadioButton"
        Me.LocalDeTrabalhoRadioButton.Size = New System.Drawing.Size(109, 17)
        Me.LocalDeTrabalhoRadioButton.TabIndex = 2
        Me.LocalDeTrabalhoRadioButton.Text = "Local de Trabalho"
        Me.LocalDeTrabalhoRadioButton.UseVisualStyleBackColor = True
        '
        'SecaoRadioButton
        '
        Me.SecaoRadioButton.AutoSize = True
        Me.SecaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecaoRadioButton.Location = New System.Drawing.Point(103, 20)
        Me.SecaoRadioButton.Name = "SecaoRadioButton"
        Me.SecaoRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.SecaoRadioButton.TabIndex = 1
        Me.SecaoRadioButton.Text = "Seção"
        Me.SecaoRadioButton.UseVisualStyleBackColor = True
        '
        'SecretariaRadioButton
        '
        Me.SecretariaRadioButton.AutoSize = True
        Me.SecretariaRadioButton.Checked = True
        Me.SecretariaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecretariaRadioButton.Location = New System.Drawing.Point(15, 19)
        Me.SecretariaRadioButton.Name = "SecretariaRadioButton"
        Me.SecretariaRadioButton.Size = New System.Drawing.Size(74, 17)
        Me.SecretariaRadioButton.TabIndex = 0
        Me.SecretariaRadioButton.TabStop = True
        Me.SecretariaRadioButton.Text = "Secretaria"
        Me.SecretariaRadioButton.UseVisualStyleBackColor = True
        '
        'CadastroRiscoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 418)
        Me.Controls.Add(Me.PrincipalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CadastroRiscoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Risco [CadastroRiscoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.PrincipalPanel.ResumeLayout(False)
        Me.PrincipalPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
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
    Friend WithEvents PrincipalPanel As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ObsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MedidasTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DanosTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TrajetoriaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FonteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AtuacaoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodigoAtuacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AtuacaoLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FuncionarioRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FuncaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents LocalDeTrabalhoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SecaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SecretariaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
