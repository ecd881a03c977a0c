Partial Class CalculoForm
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer. 
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
   Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalculoForm))
   Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
   Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
   Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
   Me.calcularButton = New System.Windows.Forms.ToolStripButton()
   Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
   Me.consultarButton = New System.Windows.Forms.ToolStripButton()
   Me.informacaoButton = New System.Windows.Forms.ToolStripButton()
   Me.Label6 = New System.Windows.Forms.Label()
   Me.principalPanel = New System.Windows.Forms.Panel()
   Me.pagamentosRetroativoCheckBox = New System.Windows.Forms.CheckBox()
   Me.GroupBox2 = New System.Windows.Forms.GroupBox()
   Me.baseINSSOutosMovCheckBox = New System.Windows.Forms.CheckBox()
   Me.pensaoOutrosMovCheckBox = New System.Windows.Forms.CheckBox()
   Me.calcularPrevidenciaCheckBox = New System.Windows.Forms.CheckBox()
   Me.lancamentosVariaveisCheckBox = New System.Windows.Forms.CheckBox()
   Me.obrigacoesPatronaisCheckBox = New System.Windows.Forms.CheckBox()
   Me.todosCheckBox = New System.Windows.Forms.CheckBox()
   Me.GroupBox7 = New System.Windows.Forms.GroupBox()
   Me.MovtoIncorpTextBox = New System.Windows.Forms.TextBox()
   Me.MesIncorpTextBox = New System.Windows.Forms.TextBox()
   Me.AnoIncorpTextBox = New System.Windows.Forms.TextBox()
   Me.MvtoIncorpLabel = New System.Windows.Forms.Label()
   Me.Label9 = New System.Windows.Forms.Label()
   Me.Label8 = New System.Windows.Forms.Label()
   Me.Label7 = New System.Windows.Forms.Label()
   Me.GroupBox6 = New System.Windows.Forms.GroupBox()
   Me.baseCheckBox = New System.Windows.Forms.CheckBox()
   Me.TipoCalculoComboBox = New System.Windows.Forms.ComboBox()
   Me.funcionarioProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
   Me.GroupBox5 = New System.Windows.Forms.GroupBox()
   Me.dataFechamentoTextBox = New System.Windows.Forms.TextBox()
   Me.GroupBox4 = New System.Windows.Forms.GroupBox()
   Me.dataPagamentoTextBox = New System.Windows.Forms.TextBox()
   Me.TabControl = New System.Windows.Forms.TabControl()
   Me.TabPage1 = New System.Windows.Forms.TabPage()
   Me.itemAdiantamentoDescricaoTextBox = New System.Windows.Forms.TextBox()
   Me.itemAdiantamentoTextBox = New System.Windows.Forms.TextBox()
   Me.Label4 = New System.Windows.Forms.Label()
   Me.adiantamentoSalarialButton = New System.Windows.Forms.Button()
   Me.TabPage2 = New System.Windows.Forms.TabPage()
   Me.GroupBox3 = New System.Windows.Forms.GroupBox()
   Me.Label5 = New System.Windows.Forms.Label()
   Me.mesDissidioTextBox = New System.Windows.Forms.TextBox()
   Me.diferencaDissidioCheckBox = New System.Windows.Forms.CheckBox()
   Me.TabPage3 = New System.Windows.Forms.TabPage()
   Me.inssEmpenhadoCheckBox = New System.Windows.Forms.CheckBox()
   Me.aniversariantesCheckBox = New System.Windows.Forms.CheckBox()
   Me.rppsEmpenhadoCheckBox = New System.Windows.Forms.CheckBox()
   Me.mesComboBox = New System.Windows.Forms.ComboBox()
   Me.irrfAdiantadoCheckBox = New System.Windows.Forms.CheckBox()
   Me.Label3 = New System.Windows.Forms.Label()
   Me.inssAdiantadoCheckBox = New System.Windows.Forms.CheckBox()
   Me.Label2 = New System.Windows.Forms.Label()
   Me.rppsAdiantadoCheckBox = New System.Windows.Forms.CheckBox()
   Me.porcentagemTextBox = New System.Windows.Forms.TextBox()
   Me.mesTextBox = New System.Windows.Forms.TextBox()
   Me.imprimirButton = New System.Windows.Forms.Button()
   Me.tempoLabel = New System.Windows.Forms.Label()
   Me.calculoTextBox = New System.Windows.Forms.TextBox()
   Me.calculandoLabel = New System.Windows.Forms.Label()
   Me.lblF = New System.Windows.Forms.Label()
   Me.GroupBox1 = New System.Windows.Forms.GroupBox()
   Me.tipoCalculoButton = New System.Windows.Forms.Button()
   Me.tipoCalculoDescricaoTextBox = New System.Windows.Forms.TextBox()
   Me.tipoCalculoTextBox = New System.Windows.Forms.TextBox()
   Me.decimoTerceiroRadioButton = New System.Windows.Forms.RadioButton()
   Me.folhaMensalRadioButton = New System.Windows.Forms.RadioButton()
   Me.nomeTextBox = New System.Windows.Forms.TextBox()
   Me.Label1 = New System.Windows.Forms.Label()
   Me.funcionarioTextBox = New System.Windows.Forms.TextBox()
   Me.botoesToolStrip.SuspendLayout()
   Me.principalPanel.SuspendLayout()
   Me.GroupBox2.SuspendLayout()
   Me.GroupBox7.SuspendLayout()
   Me.GroupBox6.SuspendLayout()
   CType(Me.funcionarioProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   Me.GroupBox5.SuspendLayout()
   Me.GroupBox4.SuspendLayout()
   Me.TabControl.SuspendLayout()
   Me.TabPage1.SuspendLayout()
   Me.TabPage2.SuspendLayout()
   Me.GroupBox3.SuspendLayout()
   Me.TabPage3.SuspendLayout()
   Me.GroupBox1.SuspendLayout()
   Me.SuspendLayout()
   '
   'OpenFileDialog1
   '
   Me.OpenFileDialog1.FileName = "OpenFileDialog1"
   '
   'toolStripSeparator1
   '
   Me.toolStripSeparator1.Name = "toolStripSeparator1"
   Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
   '
   'botoesToolStrip
   '
   Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.calcularButton, Me.toolStripSeparator1, Me.selecaoButton, Me.consultarButton, Me.informacaoButton})
   Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
   Me.botoesToolStrip.Name = "botoesToolStrip"
   Me.botoesToolStrip.Size = New System.Drawing.Size(834, 25)
   Me.botoesToolStrip.TabIndex = 0
   '
   'calcularButton
   '
   Me.calcularButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.calcularButton.Image = CType(resources.GetObject("calcularButton.Image"), System.Drawing.Image)
   Me.calcularButton.ImageTransparentColor = System.Drawing.Color.Magenta
   Me.calcularButton.Name = "calcularButton"
   Me.calcularButton.Size = New System.Drawing.Size(65, 22)
   Me.calcularButton.Text = "&Calcular"
   '
   'selecaoButton
   '
   Me.selecaoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
   Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
   Me.selecaoButton.Name = "selecaoButton"
   Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
   Me.selecaoButton.Text = "&Seleção"
   '
   'consultarButton
   '
   Me.consultarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.consultarButton.Image = My.Resources.Resources.pesquisarButton
   Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
   Me.consultarButton.Name = "consultarButton"
   Me.consultarButton.Size = New System.Drawing.Size(73, 22)
   Me.consultarButton.Text = "&Consultar"
   '
   'informacaoButton
   '
   Me.informacaoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
   Me.informacaoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
   Me.informacaoButton.Image = My.Resources.Resources.info
   Me.informacaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
   Me.informacaoButton.Name = "informacaoButton"
   Me.informacaoButton.Size = New System.Drawing.Size(23, 22)
   Me.informacaoButton.Text = "Informação"
   Me.informacaoButton.ToolTipText = "Informação sobre parametrização dos caminhos"
   Me.informacaoButton.Visible = False
   '
   'Label6
   '
   Me.Label6.AutoSize = True
   Me.Label6.Location = New System.Drawing.Point(4, 4)
   Me.Label6.Name = "Label6"
   Me.Label6.Size = New System.Drawing.Size(46, 13)
   Me.Label6.TabIndex = 43
   Me.Label6.Text = "Código*"
   '
   'principalPanel
   '
   Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
   Me.principalPanel.Controls.Add(Me.pagamentosRetroativoCheckBox)
   Me.principalPanel.Controls.Add(Me.GroupBox2)
   Me.principalPanel.Controls.Add(Me.GroupBox7)
   Me.principalPanel.Controls.Add(Me.GroupBox6)
   Me.principalPanel.Controls.Add(Me.funcionarioProgressBar)
   Me.principalPanel.Controls.Add(Me.GroupBox5)
   Me.principalPanel.Controls.Add(Me.GroupBox4)
   Me.principalPanel.Controls.Add(Me.TabControl)
   Me.principalPanel.Controls.Add(Me.imprimirButton)
   Me.principalPanel.Controls.Add(Me.tempoLabel)
   Me.principalPanel.Controls.Add(Me.calculoTextBox)
   Me.principalPanel.Controls.Add(Me.calculandoLabel)
   Me.principalPanel.Controls.Add(Me.lblF)
   Me.principalPanel.Controls.Add(Me.GroupBox1)
   Me.principalPanel.Controls.Add(Me.nomeTextBox)
   Me.principalPanel.Controls.Add(Me.Label1)
   Me.principalPanel.Controls.Add(Me.funcionarioTextBox)
   Me.principalPanel.Controls.Add(Me.Label6)
   Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.principalPanel.Location = New System.Drawing.Point(8, 28)
   Me.principalPanel.Name = "principalPanel"
   Me.principalPanel.Size = New System.Drawing.Size(818, 461)
   Me.principalPanel.TabIndex = 40
   '
   'pagamentosRetroativoCheckBox
   '
   Me.pagamentosRetroativoCheckBox.AutoSize = True
   Me.pagamentosRetroativoCheckBox.Enabled = False
   Me.pagamentosRetroativoCheckBox.Location = New System.Drawing.Point(633, 22)
   Me.pagamentosRetroativoCheckBox.Name = "pagamentosRetroativoCheckBox"
   Me.pagamentosRetroativoCheckBox.Size = New System.Drawing.Size(144, 17)
   Me.pagamentosRetroativoCheckBox.TabIndex = 60
   Me.pagamentosRetroativoCheckBox.Text = "Pagamentos Retroativos"
   Me.pagamentosRetroativoCheckBox.UseVisualStyleBackColor = True
   '
   'GroupBox2
   '
   Me.GroupBox2.Controls.Add(Me.baseINSSOutosMovCheckBox)
   Me.GroupBox2.Controls.Add(Me.pensaoOutrosMovCheckBox)
   Me.GroupBox2.Controls.Add(Me.calcularPrevidenciaCheckBox)
   Me.GroupBox2.Controls.Add(Me.lancamentosVariaveisCheckBox)
   Me.GroupBox2.Controls.Add(Me.obrigacoesPatronaisCheckBox)
   Me.GroupBox2.Controls.Add(Me.todosCheckBox)
   Me.GroupBox2.Location = New System.Drawing.Point(426, 97)
   Me.GroupBox2.Name = "GroupBox2"
   Me.GroupBox2.Size = New System.Drawing.Size(160, 122)
   Me.GroupBox2.TabIndex = 48
   Me.GroupBox2.TabStop = False
   Me.GroupBox2.Text = "Opções de Cálculo"
   '
   'baseINSSOutosMovCheckBox
   '
   Me.baseINSSOutosMovCheckBox.AutoSize = True
   Me.baseINSSOutosMovCheckBox.Location = New System.Drawing.Point(6, 153)
   Me.baseINSSOutosMovCheckBox.Name = "baseINSSOutosMovCheckBox"
   Me.baseINSSOutosMovCheckBox.Size = New System.Drawing.Size(218, 17)
   Me.baseINSSOutosMovCheckBox.TabIndex = 6
   Me.baseINSSOutosMovCheckBox.Text = "INSS com base em todos os movimentos"
   Me.baseINSSOutosMovCheckBox.UseVisualStyleBackColor = True
   Me.baseINSSOutosMovCheckBox.Visible = False
   '
   'pensaoOutrosMovCheckBox
   '
   Me.pensaoOutrosMovCheckBox.AutoSize = True
   Me.pensaoOutrosMovCheckBox.Location = New System.Drawing.Point(6, 137)
   Me.pensaoOutrosMovCheckBox.Name = "pensaoOutrosMovCheckBox"
   Me.pensaoOutrosMovCheckBox.Size = New System.Drawing.Size(211, 17)
   Me.pensaoOutrosMovCheckBox.TabIndex = 5
   Me.pensaoOutrosMovCheckBox.Text = "Calcular Pensão de outros movimentos"
   Me.pensaoOutrosMovCheckBox.UseVisualStyleBackColor = True
   Me.pensaoOutrosMovCheckBox.Visible = False
   '
   'calcularPrevidenciaCheckBox
   '
   Me.calcularPrevidenciaCheckBox.AutoSize = True
   Me.calcularPrevidenciaCheckBox.Enabled = False
   Me.calcularPrevidenciaCheckBox.Location = New System.Drawing.Point(6, 97)
   Me.calcularPrevidenciaCheckBox.Name = "calcularPrevidenciaCheckBox"
   Me.calcularPrevidenciaCheckBox.Size = New System.Drawing.Size(145, 17)
   Me.calcularPrevidenciaCheckBox.TabIndex = 4
   Me.calcularPrevidenciaCheckBox.Text = "Calcular Previdência e IR"
   Me.calcularPrevidenciaCheckBox.UseVisualStyleBackColor = True
   '
   'lancamentosVariaveisCheckBox
   '
   Me.lancamentosVariaveisCheckBox.AutoSize = True
   Me.lancamentosVariaveisCheckBox.Location = New System.Drawing.Point(6, 74)
   Me.lancamentosVariaveisCheckBox.Name = "lancamentosVariaveisCheckBox"
   Me.lancamentosVariaveisCheckBox.Size = New System.Drawing.Size(135, 17)
   Me.lancamentosVariaveisCheckBox.TabIndex = 3
   Me.lancamentosVariaveisCheckBox.Text = "Lançamentos Variáveis"
   Me.lancamentosVariaveisCheckBox.UseVisualStyleBackColor = True
   '
   'obrigacoesPatronaisCheckBox
   '
   Me.obrigacoesPatronaisCheckBox.AutoSize = True
   Me.obrigacoesPatronaisCheckBox.Location = New System.Drawing.Point(6, 53)
   Me.obrigacoesPatronaisCheckBox.Name = "obrigacoesPatronaisCheckBox"
   Me.obrigacoesPatronaisCheckBox.Size = New System.Drawing.Size(128, 17)
   Me.obrigacoesPatronaisCheckBox.TabIndex = 1
   Me.obrigacoesPatronaisCheckBox.Text = "Obrigações Patronais"
   Me.obrigacoesPatronaisCheckBox.UseVisualStyleBackColor = True
   '
   'todosCheckBox
   '
   Me.todosCheckBox.Checked = True
   Me.todosCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
   Me.todosCheckBox.Location = New System.Drawing.Point(6, 16)
   Me.todosCheckBox.Name = "todosCheckBox"
   Me.todosCheckBox.Size = New System.Drawing.Size(148, 33)
   Me.todosCheckBox.TabIndex = 0
   Me.todosCheckBox.Text = "Todos os Funcionários"
   Me.todosCheckBox.UseVisualStyleBackColor = True
   '
   'GroupBox7
   '
   Me.GroupBox7.Controls.Add(Me.MovtoIncorpTextBox)
   Me.GroupBox7.Controls.Add(Me.MesIncorpTextBox)
   Me.GroupBox7.Controls.Add(Me.AnoIncorpTextBox)
   Me.GroupBox7.Controls.Add(Me.MvtoIncorpLabel)
   Me.GroupBox7.Controls.Add(Me.Label9)
   Me.GroupBox7.Controls.Add(Me.Label8)
   Me.GroupBox7.Controls.Add(Me.Label7)
   Me.GroupBox7.Location = New System.Drawing.Point(592, 97)
   Me.GroupBox7.Name = "GroupBox7"
   Me.GroupBox7.Size = New System.Drawing.Size(214, 122)
   Me.GroupBox7.TabIndex = 59
   Me.GroupBox7.TabStop = False
   Me.GroupBox7.Text = "Incorporação"
   '
   'MovtoIncorpTextBox
   '
   Me.MovtoIncorpTextBox.Location = New System.Drawing.Point(90, 91)
   Me.MovtoIncorpTextBox.MaxLength = 2
   Me.MovtoIncorpTextBox.Name = "MovtoIncorpTextBox"
   Me.MovtoIncorpTextBox.Size = New System.Drawing.Size(53, 21)
   Me.MovtoIncorpTextBox.TabIndex = 6
   Me.MovtoIncorpTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
   '
   'MesIncorpTextBox
   '
   Me.MesIncorpTextBox.Location = New System.Drawing.Point(53, 91)
   Me.MesIncorpTextBox.MaxLength = 2
   Me.MesIncorpTextBox.Name = "MesIncorpTextBox"
   Me.MesIncorpTextBox.Size = New System.Drawing.Size(26, 21)
   Me.MesIncorpTextBox.TabIndex = 5
   Me.MesIncorpTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
   '
   'AnoIncorpTextBox
   '
   Me.AnoIncorpTextBox.Location = New System.Drawing.Point(6, 91)
   Me.AnoIncorpTextBox.MaxLength = 4
   Me.AnoIncorpTextBox.Name = "AnoIncorpTextBox"
   Me.AnoIncorpTextBox.Size = New System.Drawing.Size(38, 21)
   Me.AnoIncorpTextBox.TabIndex = 4
   Me.AnoIncorpTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
   '
   'MvtoIncorpLabel
   '
   Me.MvtoIncorpLabel.AutoSize = True
   Me.MvtoIncorpLabel.Location = New System.Drawing.Point(87, 77)
   Me.MvtoIncorpLabel.Name = "MvtoIncorpLabel"
   Me.MvtoIncorpLabel.Size = New System.Drawing.Size(59, 13)
   Me.MvtoIncorpLabel.TabIndex = 3
   Me.MvtoIncorpLabel.Text = "Movimento"
   '
   'Label9
   '
   Me.Label9.AutoSize = True
   Me.Label9.Location = New System.Drawing.Point(50, 77)
   Me.Label9.Name = "Label9"
   Me.Label9.Size = New System.Drawing.Size(26, 13)
   Me.Label9.TabIndex = 2
   Me.Label9.Text = "Mês"
   '
   'Label8
   '
   Me.Label8.AutoSize = True
   Me.Label8.Location = New System.Drawing.Point(6, 75)
   Me.Label8.Name = "Label8"
   Me.Label8.Size = New System.Drawing.Size(29, 13)
   Me.Label8.TabIndex = 1
   Me.Label8.Text = "Ano "
   '
   'Label7
   '
   Me.Label7.AutoEllipsis = True
   Me.Label7.Location = New System.Drawing.Point(6, 17)
   Me.Label7.Name = "Label7"
   Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
   Me.Label7.Size = New System.Drawing.Size(202, 58)
   Me.Label7.TabIndex = 0
   Me.Label7.Text = "Campos alimentados automaticamente. Altere somente se for incorporar folha refere" & _
       "nte à outra competência"
   '
   'GroupBox6
   '
   Me.GroupBox6.Controls.Add(Me.baseCheckBox)
   Me.GroupBox6.Controls.Add(Me.TipoCalculoComboBox)
   Me.GroupBox6.Location = New System.Drawing.Point(426, 217)
   Me.GroupBox6.Name = "GroupBox6"
   Me.GroupBox6.Size = New System.Drawing.Size(380, 59)
   Me.GroupBox6.TabIndex = 58
   Me.GroupBox6.TabStop = False
   '
   'baseCheckBox
   '
   Me.baseCheckBox.Location = New System.Drawing.Point(6, 12)
   Me.baseCheckBox.Name = "baseCheckBox"
   Me.baseCheckBox.Size = New System.Drawing.Size(363, 17)
   Me.baseCheckBox.TabIndex = 2
   Me.baseCheckBox.Text = "Usar base de cálculo de outros movimentos desta competência"
   Me.baseCheckBox.UseVisualStyleBackColor = True
   '
   'TipoCalculoComboBox
   '
   Me.TipoCalculoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
   Me.TipoCalculoComboBox.Enabled = False
   Me.TipoCalculoComboBox.FormattingEnabled = True
   Me.TipoCalculoComboBox.Location = New System.Drawing.Point(6, 32)
   Me.TipoCalculoComboBox.Name = "TipoCalculoComboBox"
   Me.TipoCalculoComboBox.Size = New System.Drawing.Size(327, 21)
   Me.TipoCalculoComboBox.TabIndex = 8
   '
   'funcionarioProgressBar
   '
   Me.funcionarioProgressBar.Location = New System.Drawing.Point(7, 299)
   Me.funcionarioProgressBar.Name = "funcionarioProgressBar"
   Me.funcionarioProgressBar.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
   Me.funcionarioProgressBar.Properties.EndColor = System.Drawing.Color.ForestGreen
   Me.funcionarioProgressBar.Properties.FlowAnimationEnabled = True
   Me.funcionarioProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
   Me.funcionarioProgressBar.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
   Me.funcionarioProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
   Me.funcionarioProgressBar.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
   Me.funcionarioProgressBar.Properties.ReadOnly = True
   Me.funcionarioProgressBar.Properties.ShowTitle = True
   Me.funcionarioProgressBar.Properties.StartColor = System.Drawing.Color.LimeGreen
   Me.funcionarioProgressBar.Properties.Step = 1
   Me.funcionarioProgressBar.Size = New System.Drawing.Size(799, 21)
   Me.funcionarioProgressBar.TabIndex = 57
   '
   'GroupBox5
   '
   Me.GroupBox5.Controls.Add(Me.dataFechamentoTextBox)
   Me.GroupBox5.Location = New System.Drawing.Point(722, 47)
   Me.GroupBox5.Name = "GroupBox5"
   Me.GroupBox5.Size = New System.Drawing.Size(84, 44)
   Me.GroupBox5.TabIndex = 49
   Me.GroupBox5.TabStop = False
   Me.GroupBox5.Text = "Fechamento"
   '
   'dataFechamentoTextBox
   '
   Me.dataFechamentoTextBox.Location = New System.Drawing.Point(8, 16)
   Me.dataFechamentoTextBox.MaxLength = 10
   Me.dataFechamentoTextBox.Name = "dataFechamentoTextBox"
   Me.dataFechamentoTextBox.Size = New System.Drawing.Size(69, 21)
   Me.dataFechamentoTextBox.TabIndex = 45
   '
   'GroupBox4
   '
   Me.GroupBox4.Controls.Add(Me.dataPagamentoTextBox)
   Me.GroupBox4.Location = New System.Drawing.Point(632, 47)
   Me.GroupBox4.Name = "GroupBox4"
   Me.GroupBox4.Size = New System.Drawing.Size(84, 44)
   Me.GroupBox4.TabIndex = 48
   Me.GroupBox4.TabStop = False
   Me.GroupBox4.Text = "Pagamento"
   '
   'dataPagamentoTextBox
   '
   Me.dataPagamentoTextBox.Location = New System.Drawing.Point(8, 16)
   Me.dataPagamentoTextBox.MaxLength = 10
   Me.dataPagamentoTextBox.Name = "dataPagamentoTextBox"
   Me.dataPagamentoTextBox.Size = New System.Drawing.Size(69, 21)
   Me.dataPagamentoTextBox.TabIndex = 45
   '
   'TabControl
   '
   Me.TabControl.Controls.Add(Me.TabPage1)
   Me.TabControl.Controls.Add(Me.TabPage2)
   Me.TabControl.Controls.Add(Me.TabPage3)
   Me.TabControl.Location = New System.Drawing.Point(7, 97)
   Me.TabControl.Multiline = True
   Me.TabControl.Name = "TabControl"
   Me.TabControl.SelectedIndex = 0
   Me.TabControl.Size = New System.Drawing.Size(413, 179)
   Me.TabControl.TabIndex = 56
   '
   'TabPage1
   '
   Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
   Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
   Me.TabPage1.Controls.Add(Me.itemAdiantamentoDescricaoTextBox)
   Me.TabPage1.Controls.Add(Me.itemAdiantamentoTextBox)
   Me.TabPage1.Controls.Add(Me.Label4)
   Me.TabPage1.Controls.Add(Me.adiantamentoSalarialButton)
   Me.TabPage1.Location = New System.Drawing.Point(4, 40)
   Me.TabPage1.Name = "TabPage1"
   Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
   Me.TabPage1.Size = New System.Drawing.Size(405, 135)
   Me.TabPage1.TabIndex = 0
   Me.TabPage1.Text = "11. Folha Mensal - Adiantamento"
   '
   'itemAdiantamentoDescricaoTextBox
   '
   Me.itemAdiantamentoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
   Me.itemAdiantamentoDescricaoTextBox.Location = New System.Drawing.Point(56, 74)
   Me.itemAdiantamentoDescricaoTextBox.Name = "itemAdiantamentoDescricaoTextBox"
   Me.itemAdiantamentoDescricaoTextBox.ReadOnly = True
   Me.itemAdiantamentoDescricaoTextBox.Size = New System.Drawing.Size(336, 21)
   Me.itemAdiantamentoDescricaoTextBox.TabIndex = 49
   Me.itemAdiantamentoDescricaoTextBox.TabStop = False
   '
   'itemAdiantamentoTextBox
   '
   Me.itemAdiantamentoTextBox.Location = New System.Drawing.Point(13, 74)
   Me.itemAdiantamentoTextBox.MaxLength = 4
   Me.itemAdiantamentoTextBox.Name = "itemAdiantamentoTextBox"
   Me.itemAdiantamentoTextBox.Size = New System.Drawing.Size(40, 21)
   Me.itemAdiantamentoTextBox.TabIndex = 48
   '
   'Label4
   '
   Me.Label4.AutoSize = True
   Me.Label4.Location = New System.Drawing.Point(10, 58)
   Me.Label4.Name = "Label4"
   Me.Label4.Size = New System.Drawing.Size(120, 13)
   Me.Label4.TabIndex = 47
   Me.Label4.Text = "Item de Adiantamento*"
   '
   'adiantamentoSalarialButton
   '
   Me.adiantamentoSalarialButton.Location = New System.Drawing.Point(13, 14)
   Me.adiantamentoSalarialButton.Name = "adiantamentoSalarialButton"
   Me.adiantamentoSalarialButton.Size = New System.Drawing.Size(137, 23)
   Me.adiantamentoSalarialButton.TabIndex = 0
   Me.adiantamentoSalarialButton.Text = "&Adiantamento Salarial"
   Me.adiantamentoSalarialButton.UseVisualStyleBackColor = True
   '
   'TabPage2
   '
   Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
   Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
   Me.TabPage2.Controls.Add(Me.GroupBox3)
   Me.TabPage2.Location = New System.Drawing.Point(4, 40)
   Me.TabPage2.Name = "TabPage2"
   Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
   Me.TabPage2.Size = New System.Drawing.Size(405, 135)
   Me.TabPage2.TabIndex = 1
   Me.TabPage2.Text = "12. Folha Mensal - Complementar"
   '
   'GroupBox3
   '
   Me.GroupBox3.Controls.Add(Me.Label5)
   Me.GroupBox3.Controls.Add(Me.mesDissidioTextBox)
   Me.GroupBox3.Controls.Add(Me.diferencaDissidioCheckBox)
   Me.GroupBox3.Location = New System.Drawing.Point(10, 8)
   Me.GroupBox3.Name = "GroupBox3"
   Me.GroupBox3.Size = New System.Drawing.Size(230, 62)
   Me.GroupBox3.TabIndex = 48
   Me.GroupBox3.TabStop = False
   Me.GroupBox3.Text = "Dissídio Salarial"
   '
   'Label5
   '
   Me.Label5.AutoSize = True
   Me.Label5.Location = New System.Drawing.Point(186, 11)
   Me.Label5.Name = "Label5"
   Me.Label5.Size = New System.Drawing.Size(26, 13)
   Me.Label5.TabIndex = 50
   Me.Label5.Text = "Mês"
   '
   'mesDissidioTextBox
   '
   Me.mesDissidioTextBox.Location = New System.Drawing.Point(189, 27)
   Me.mesDissidioTextBox.MaxLength = 2
   Me.mesDissidioTextBox.Name = "mesDissidioTextBox"
   Me.mesDissidioTextBox.Size = New System.Drawing.Size(23, 21)
   Me.mesDissidioTextBox.TabIndex = 49
   '
   'diferencaDissidioCheckBox
   '
   Me.diferencaDissidioCheckBox.AutoSize = True
   Me.diferencaDissidioCheckBox.Location = New System.Drawing.Point(6, 31)
   Me.diferencaDissidioCheckBox.Name = "diferencaDissidioCheckBox"
   Me.diferencaDissidioCheckBox.Size = New System.Drawing.Size(177, 17)
   Me.diferencaDissidioCheckBox.TabIndex = 0
   Me.diferencaDissidioCheckBox.Text = "Diferença de valor após dissidio"
   Me.diferencaDissidioCheckBox.UseVisualStyleBackColor = True
   '
   'TabPage3
   '
   Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
   Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
   Me.TabPage3.Controls.Add(Me.inssEmpenhadoCheckBox)
   Me.TabPage3.Controls.Add(Me.aniversariantesCheckBox)
   Me.TabPage3.Controls.Add(Me.rppsEmpenhadoCheckBox)
   Me.TabPage3.Controls.Add(Me.mesComboBox)
   Me.TabPage3.Controls.Add(Me.irrfAdiantadoCheckBox)
   Me.TabPage3.Controls.Add(Me.Label3)
   Me.TabPage3.Controls.Add(Me.inssAdiantadoCheckBox)
   Me.TabPage3.Controls.Add(Me.Label2)
   Me.TabPage3.Controls.Add(Me.rppsAdiantadoCheckBox)
   Me.TabPage3.Controls.Add(Me.porcentagemTextBox)
   Me.TabPage3.Controls.Add(Me.mesTextBox)
   Me.TabPage3.Location = New System.Drawing.Point(4, 40)
   Me.TabPage3.Name = "TabPage3"
   Me.TabPage3.Size = New System.Drawing.Size(405, 135)
   Me.TabPage3.TabIndex = 2
   Me.TabPage3.Text = "20.21.22. 13º Salário (Adiantamento, Fechamento e Complementar)"
   '
   'inssEmpenhadoCheckBox
   '
   Me.inssEmpenhadoCheckBox.AutoSize = True
   Me.inssEmpenhadoCheckBox.Location = New System.Drawing.Point(9, 110)
   Me.inssEmpenhadoCheckBox.Name = "inssEmpenhadoCheckBox"
   Me.inssEmpenhadoCheckBox.Size = New System.Drawing.Size(171, 17)
   Me.inssEmpenhadoCheckBox.TabIndex = 50
   Me.inssEmpenhadoCheckBox.Text = "INSS adiantado já empenhado"
   Me.inssEmpenhadoCheckBox.UseVisualStyleBackColor = True
   '
   'aniversariantesCheckBox
   '
   Me.aniversariantesCheckBox.AutoSize = True
   Me.aniversariantesCheckBox.Location = New System.Drawing.Point(9, 12)
   Me.aniversariantesCheckBox.Name = "aniversariantesCheckBox"
   Me.aniversariantesCheckBox.Size = New System.Drawing.Size(138, 17)
   Me.aniversariantesCheckBox.TabIndex = 0
   Me.aniversariantesCheckBox.Text = "Aniversariantes do Mês"
   Me.aniversariantesCheckBox.UseVisualStyleBackColor = True
   '
   'rppsEmpenhadoCheckBox
   '
   Me.rppsEmpenhadoCheckBox.AutoSize = True
   Me.rppsEmpenhadoCheckBox.Location = New System.Drawing.Point(9, 87)
   Me.rppsEmpenhadoCheckBox.Name = "rppsEmpenhadoCheckBox"
   Me.rppsEmpenhadoCheckBox.Size = New System.Drawing.Size(173, 17)
   Me.rppsEmpenhadoCheckBox.TabIndex = 49
   Me.rppsEmpenhadoCheckBox.Text = "RPPS adiantado já empenhado"
   Me.rppsEmpenhadoCheckBox.UseVisualStyleBackColor = True
   '
   'mesComboBox
   '
   Me.mesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
   Me.mesComboBox.Enabled = False
   Me.mesComboBox.FormattingEnabled = True
   Me.mesComboBox.Items.AddRange(New Object() {"01 - Janeiro", "02 - Fevereiro", "03 - Março", "04 - Abril", "05 - Maio", "06 - Junho", "07 - Julho", "08 - Agosto", "09 - Setembro", "10 - Outubro", "11 - Novembro", "12 - Dezembro"})
   Me.mesComboBox.Location = New System.Drawing.Point(152, 10)
   Me.mesComboBox.Name = "mesComboBox"
   Me.mesComboBox.Size = New System.Drawing.Size(148, 21)
   Me.mesComboBox.TabIndex = 7
   '
   'irrfAdiantadoCheckBox
   '
   Me.irrfAdiantadoCheckBox.AutoSize = True
   Me.irrfAdiantadoCheckBox.Checked = True
   Me.irrfAdiantadoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
   Me.irrfAdiantadoCheckBox.Location = New System.Drawing.Point(207, 110)
   Me.irrfAdiantadoCheckBox.Name = "irrfAdiantadoCheckBox"
   Me.irrfAdiantadoCheckBox.Size = New System.Drawing.Size(191, 17)
   Me.irrfAdiantadoCheckBox.TabIndex = 6
   Me.irrfAdiantadoCheckBox.Text = "Desconta IRRF adiantado do atual"
   Me.irrfAdiantadoCheckBox.UseVisualStyleBackColor = True
   '
   'Label3
   '
   Me.Label3.AutoSize = True
   Me.Label3.Location = New System.Drawing.Point(51, 64)
   Me.Label3.Name = "Label3"
   Me.Label3.Size = New System.Drawing.Size(92, 13)
   Me.Label3.TabIndex = 48
   Me.Label3.Text = "Porcentagem (%)"
   '
   'inssAdiantadoCheckBox
   '
   Me.inssAdiantadoCheckBox.AutoSize = True
   Me.inssAdiantadoCheckBox.Checked = True
   Me.inssAdiantadoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
   Me.inssAdiantadoCheckBox.Location = New System.Drawing.Point(207, 87)
   Me.inssAdiantadoCheckBox.Name = "inssAdiantadoCheckBox"
   Me.inssAdiantadoCheckBox.Size = New System.Drawing.Size(190, 17)
   Me.inssAdiantadoCheckBox.TabIndex = 5
   Me.inssAdiantadoCheckBox.Text = "Desconta INSS adiantado do atual"
   Me.inssAdiantadoCheckBox.UseVisualStyleBackColor = True
   '
   'Label2
   '
   Me.Label2.AutoSize = True
   Me.Label2.Location = New System.Drawing.Point(51, 36)
   Me.Label2.Name = "Label2"
   Me.Label2.Size = New System.Drawing.Size(196, 13)
   Me.Label2.TabIndex = 46
   Me.Label2.Text = "Quantidade de Mês(es) (Qtd. absoluta)"
   '
   'rppsAdiantadoCheckBox
   '
   Me.rppsAdiantadoCheckBox.AutoSize = True
   Me.rppsAdiantadoCheckBox.Checked = True
   Me.rppsAdiantadoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
   Me.rppsAdiantadoCheckBox.Location = New System.Drawing.Point(207, 64)
   Me.rppsAdiantadoCheckBox.Name = "rppsAdiantadoCheckBox"
   Me.rppsAdiantadoCheckBox.Size = New System.Drawing.Size(192, 17)
   Me.rppsAdiantadoCheckBox.TabIndex = 4
   Me.rppsAdiantadoCheckBox.Text = "Desconta RPPS adiantado do atual"
   Me.rppsAdiantadoCheckBox.UseVisualStyleBackColor = True
   '
   'porcentagemTextBox
   '
   Me.porcentagemTextBox.Location = New System.Drawing.Point(9, 60)
   Me.porcentagemTextBox.MaxLength = 5
   Me.porcentagemTextBox.Name = "porcentagemTextBox"
   Me.porcentagemTextBox.Size = New System.Drawing.Size(36, 21)
   Me.porcentagemTextBox.TabIndex = 47
   '
   'mesTextBox
   '
   Me.mesTextBox.Location = New System.Drawing.Point(9, 33)
   Me.mesTextBox.MaxLength = 2
   Me.mesTextBox.Name = "mesTextBox"
   Me.mesTextBox.Size = New System.Drawing.Size(36, 21)
   Me.mesTextBox.TabIndex = 45
   '
   'imprimirButton
   '
   Me.imprimirButton.BackColor = System.Drawing.Color.PowderBlue
   Me.imprimirButton.FlatAppearance.BorderColor = System.Drawing.Color.SlateGray
   Me.imprimirButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
   Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
   Me.imprimirButton.Location = New System.Drawing.Point(709, 425)
   Me.imprimirButton.Name = "imprimirButton"
   Me.imprimirButton.Size = New System.Drawing.Size(75, 24)
   Me.imprimirButton.TabIndex = 55
   Me.imprimirButton.Text = "Imprimir"
   Me.imprimirButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
   Me.imprimirButton.UseVisualStyleBackColor = False
   '
   'tempoLabel
   '
   Me.tempoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.tempoLabel.Location = New System.Drawing.Point(631, 279)
   Me.tempoLabel.Name = "tempoLabel"
   Me.tempoLabel.Size = New System.Drawing.Size(175, 13)
   Me.tempoLabel.TabIndex = 54
   Me.tempoLabel.Text = "Tempo Estimado: 00:00:00"
   Me.tempoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
   Me.tempoLabel.Visible = False
   '
   'calculoTextBox
   '
   Me.calculoTextBox.BackColor = System.Drawing.Color.AliceBlue
   Me.calculoTextBox.Location = New System.Drawing.Point(7, 325)
   Me.calculoTextBox.Multiline = True
   Me.calculoTextBox.Name = "calculoTextBox"
   Me.calculoTextBox.ReadOnly = True
   Me.calculoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
   Me.calculoTextBox.Size = New System.Drawing.Size(799, 128)
   Me.calculoTextBox.TabIndex = 53
   '
   'calculandoLabel
   '
   Me.calculandoLabel.AutoSize = True
   Me.calculandoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.calculandoLabel.Location = New System.Drawing.Point(79, 279)
   Me.calculandoLabel.Name = "calculandoLabel"
   Me.calculandoLabel.Size = New System.Drawing.Size(0, 13)
   Me.calculandoLabel.TabIndex = 52
   Me.calculandoLabel.Visible = False
   '
   'lblF
   '
   Me.lblF.AutoSize = True
   Me.lblF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.lblF.Location = New System.Drawing.Point(4, 279)
   Me.lblF.Name = "lblF"
   Me.lblF.Size = New System.Drawing.Size(78, 13)
   Me.lblF.TabIndex = 51
   Me.lblF.Text = "Funcionário: "
   Me.lblF.Visible = False
   '
   'GroupBox1
   '
   Me.GroupBox1.Controls.Add(Me.tipoCalculoButton)
   Me.GroupBox1.Controls.Add(Me.tipoCalculoDescricaoTextBox)
   Me.GroupBox1.Controls.Add(Me.tipoCalculoTextBox)
   Me.GroupBox1.Controls.Add(Me.decimoTerceiroRadioButton)
   Me.GroupBox1.Controls.Add(Me.folhaMensalRadioButton)
   Me.GroupBox1.Location = New System.Drawing.Point(7, 47)
   Me.GroupBox1.Name = "GroupBox1"
   Me.GroupBox1.Size = New System.Drawing.Size(619, 44)
   Me.GroupBox1.TabIndex = 47
   Me.GroupBox1.TabStop = False
   Me.GroupBox1.Text = "Tipo de Cálculo"
   '
   'tipoCalculoButton
   '
   Me.tipoCalculoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.tipoCalculoButton.Image = My.Resources.Resources.pesquisarButton
   Me.tipoCalculoButton.Location = New System.Drawing.Point(50, 15)
   Me.tipoCalculoButton.Name = "tipoCalculoButton"
   Me.tipoCalculoButton.Size = New System.Drawing.Size(29, 23)
   Me.tipoCalculoButton.TabIndex = 608
   Me.tipoCalculoButton.UseVisualStyleBackColor = True
   '
   'tipoCalculoDescricaoTextBox
   '
   Me.tipoCalculoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
   Me.tipoCalculoDescricaoTextBox.Location = New System.Drawing.Point(82, 16)
   Me.tipoCalculoDescricaoTextBox.Name = "tipoCalculoDescricaoTextBox"
   Me.tipoCalculoDescricaoTextBox.ReadOnly = True
   Me.tipoCalculoDescricaoTextBox.Size = New System.Drawing.Size(528, 21)
   Me.tipoCalculoDescricaoTextBox.TabIndex = 48
   Me.tipoCalculoDescricaoTextBox.TabStop = False
   '
   'tipoCalculoTextBox
   '
   Me.tipoCalculoTextBox.Location = New System.Drawing.Point(7, 16)
   Me.tipoCalculoTextBox.MaxLength = 2
   Me.tipoCalculoTextBox.Name = "tipoCalculoTextBox"
   Me.tipoCalculoTextBox.Size = New System.Drawing.Size(40, 21)
   Me.tipoCalculoTextBox.TabIndex = 0
   '
   'decimoTerceiroRadioButton
   '
   Me.decimoTerceiroRadioButton.AutoSize = True
   Me.decimoTerceiroRadioButton.Location = New System.Drawing.Point(382, 20)
   Me.decimoTerceiroRadioButton.Name = "decimoTerceiroRadioButton"
   Me.decimoTerceiroRadioButton.Size = New System.Drawing.Size(77, 17)
   Me.decimoTerceiroRadioButton.TabIndex = 1
   Me.decimoTerceiroRadioButton.Text = "13º Salário"
   Me.decimoTerceiroRadioButton.UseVisualStyleBackColor = False
   '
   'folhaMensalRadioButton
   '
   Me.folhaMensalRadioButton.AutoSize = True
   Me.folhaMensalRadioButton.Checked = True
   Me.folhaMensalRadioButton.Location = New System.Drawing.Point(289, 20)
   Me.folhaMensalRadioButton.Name = "folhaMensalRadioButton"
   Me.folhaMensalRadioButton.Size = New System.Drawing.Size(87, 17)
   Me.folhaMensalRadioButton.TabIndex = 0
   Me.folhaMensalRadioButton.TabStop = True
   Me.folhaMensalRadioButton.Text = "Folha Mensal"
   Me.folhaMensalRadioButton.UseVisualStyleBackColor = False
   '
   'nomeTextBox
   '
   Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
   Me.nomeTextBox.Location = New System.Drawing.Point(75, 20)
   Me.nomeTextBox.Name = "nomeTextBox"
   Me.nomeTextBox.ReadOnly = True
   Me.nomeTextBox.Size = New System.Drawing.Size(552, 21)
   Me.nomeTextBox.TabIndex = 46
   Me.nomeTextBox.TabStop = False
   '
   'Label1
   '
   Me.Label1.AutoSize = True
   Me.Label1.Location = New System.Drawing.Point(75, 4)
   Me.Label1.Name = "Label1"
   Me.Label1.Size = New System.Drawing.Size(121, 13)
   Me.Label1.TabIndex = 45
   Me.Label1.Text = "Nome do Funcionário(a)"
   '
   'funcionarioTextBox
   '
   Me.funcionarioTextBox.Location = New System.Drawing.Point(7, 20)
   Me.funcionarioTextBox.MaxLength = 9
   Me.funcionarioTextBox.Name = "funcionarioTextBox"
   Me.funcionarioTextBox.Size = New System.Drawing.Size(65, 21)
   Me.funcionarioTextBox.TabIndex = 0
   '
   'CalculoForm
   '
   Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
   Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
   Me.ClientSize = New System.Drawing.Size(834, 498)
   Me.Controls.Add(Me.botoesToolStrip)
   Me.Controls.Add(Me.principalPanel)
   Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
   Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
   Me.MaximizeBox = False
   Me.Name = "CalculoForm"
   Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
   Me.Text = "Cálculo da Folha de Pagamento [CalculoForm]"
   Me.botoesToolStrip.ResumeLayout(False)
   Me.botoesToolStrip.PerformLayout()
   Me.principalPanel.ResumeLayout(False)
   Me.principalPanel.PerformLayout()
   Me.GroupBox2.ResumeLayout(False)
   Me.GroupBox2.PerformLayout()
   Me.GroupBox7.ResumeLayout(False)
   Me.GroupBox7.PerformLayout()
   Me.GroupBox6.ResumeLayout(False)
   CType(Me.funcionarioProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   Me.GroupBox5.ResumeLayout(False)
   Me.GroupBox5.PerformLayout()
   Me.GroupBox4.ResumeLayout(False)
   Me.GroupBox4.PerformLayout()
   Me.TabControl.ResumeLayout(False)
   Me.TabPage1.ResumeLayout(False)
   Me.TabPage1.PerformLayout()
   Me.TabPage2.ResumeLayout(False)
   Me.GroupBox3.ResumeLayout(False)
   Me.GroupBox3.PerformLayout()
   Me.TabPage3.ResumeLayout(False)
   Me.TabPage3.PerformLayout()
   Me.GroupBox1.ResumeLayout(False)
   Me.GroupBox1.PerformLayout()
   Me.ResumeLayout(False)
   Me.PerformLayout()

  End Sub
 End Class
