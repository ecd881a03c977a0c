Partial Class CadastroPensaoForm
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

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CadastroPensaoForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip
        Me.novoButton = New System.Windows.Forms.ToolStripButton
        Me.alterarButton = New System.Windows.Forms.ToolStripButton
        Me.salvarButton = New System.Windows.Forms.ToolStripButton
        Me.excluirButton = New System.Windows.Forms.ToolStripButton
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton
        Me.proximoButton = New System.Windows.Forms.ToolStripButton
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton
        Me.principalPanel = New System.Windows.Forms.Panel
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.dadosCadastraisTabPage = New System.Windows.Forms.TabPage
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.especificarTextBox = New System.Windows.Forms.TextBox
        Me.dataExpedicaoTextBox = New System.Windows.Forms.TextBox
        Me.orgaoTextBox = New System.Windows.Forms.TextBox
        Me.RGTextBox = New System.Windows.Forms.TextBox
        Me.dataInclusaoTextBox = New System.Windows.Forms.TextBox
        Me.qualificacaoComboBox = New System.Windows.Forms.ComboBox
        Me.CPFTextBox = New System.Windows.Forms.TextBox
        Me.dataNascimentoTextBox = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tipoLabel = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.eMailTextBox = New System.Windows.Forms.TextBox
        Me.DDDCelularTextBox = New System.Windows.Forms.TextBox
        Me.celularTextBox = New System.Windows.Forms.TextBox
        Me.CEPTextBox = New System.Windows.Forms.TextBox
        Me.extensaoCEPTextBox = New System.Windows.Forms.TextBox
        Me.DDDTextBox = New System.Windows.Forms.TextBox
        Me.descricaoCidadeTextBox = New System.Windows.Forms.TextBox
        Me.codigoCidadeTextBox = New System.Windows.Forms.TextBox
        Me.ufTextBox = New System.Windows.Forms.TextBox
        Me.numeroEnderecoTextBox = New System.Windows.Forms.TextBox
        Me.telefoneTextBox = New System.Windows.Forms.TextBox
        Me.bairroTextBox = New System.Windows.Forms.TextBox
        Me.complementoTextBox = New System.Windows.Forms.TextBox
        Me.enderecoTextBox = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.descricaoSecaoTextBox = New System.Windows.Forms.TextBox
        Me.codigoSecaoTextBox = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.desligamentoPensaoTextBox = New System.Windows.Forms.TextBox
        Me.descricaoProvedorTextBox = New System.Windows.Forms.TextBox
        Me.codigoProvedorTextBox = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.portalTransparenciaCheckBox = New System.Windows.Forms.CheckBox
        Me.pagamentoTabPage = New System.Windows.Forms.TabPage
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.contaGroupBox = New System.Windows.Forms.GroupBox
        Me.contaPesquisaButton = New System.Windows.Forms.Button
        Me.numeroContaTextBox = New System.Windows.Forms.TextBox
        Me.tipoContaComboBox = New System.Windows.Forms.ComboBox
        Me.descricaoCodAgenciaTextBox = New System.Windows.Forms.TextBox
        Me.codigoAgenciaTextBox = New System.Windows.Forms.TextBox
        Me.codigoContaTextBox = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.convenioPesquisaButton = New System.Windows.Forms.Button
        Me.contaDVTextBox = New System.Windows.Forms.TextBox
        Me.operacaoTextBox = New System.Windows.Forms.TextBox
        Me.nomeConvenioTextBoxTextBox = New System.Windows.Forms.TextBox
        Me.contaTextBox = New System.Windows.Forms.TextBox
        Me.agenciaTextBox = New System.Windows.Forms.TextBox
        Me.descricaoAgenciaTextBox = New System.Windows.Forms.TextBox
        Me.bancoTextBox = New System.Windows.Forms.TextBox
        Me.convenioTextBox = New System.Windows.Forms.TextBox
        Me.descricaoBancoTextBox = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.nomeTextBox = New System.Windows.Forms.TextBox
        Me.codigoTextBox = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.dadosCadastraisTabPage.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.pagamentoTabPage.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.contaGroupBox.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(847, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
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
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.TabControl)
        Me.principalPanel.Controls.Add(Me.Label44)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.GroupBox7)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(13, 29)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(820, 544)
        Me.principalPanel.TabIndex = 1
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.dadosCadastraisTabPage)
        Me.TabControl.Controls.Add(Me.pagamentoTabPage)
        Me.TabControl.Location = New System.Drawing.Point(10, 81)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(800, 440)
        Me.TabControl.TabIndex = 2
        '
        'dadosCadastraisTabPage
        '
        Me.dadosCadastraisTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dadosCadastraisTabPage.Controls.Add(Me.ShapeContainer2)
        Me.dadosCadastraisTabPage.Controls.Add(Me.GroupBox1)
        Me.dadosCadastraisTabPage.Controls.Add(Me.GroupBox5)
        Me.dadosCadastraisTabPage.Controls.Add(Me.GroupBox4)
        Me.dadosCadastraisTabPage.Controls.Add(Me.GroupBox3)
        Me.dadosCadastraisTabPage.Controls.Add(Me.GroupBox6)
        Me.dadosCadastraisTabPage.Location = New System.Drawing.Point(4, 22)
        Me.dadosCadastraisTabPage.Name = "dadosCadastraisTabPage"
        Me.dadosCadastraisTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.dadosCadastraisTabPage.Size = New System.Drawing.Size(792, 414)
        Me.dadosCadastraisTabPage.TabIndex = 0
        Me.dadosCadastraisTabPage.Text = "Dados Cadastrais"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(784, 406)
        Me.ShapeContainer2.TabIndex = 6
        Me.ShapeContainer2.TabStop = False
        '
        'principalFrame1
        '
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(0, 0)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Size = New System.Drawing.Size(785, 407)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.especificarTextBox)
        Me.GroupBox1.Controls.Add(Me.dataExpedicaoTextBox)
        Me.GroupBox1.Controls.Add(Me.orgaoTextBox)
        Me.GroupBox1.Controls.Add(Me.RGTextBox)
        Me.GroupBox1.Controls.Add(Me.dataInclusaoTextBox)
        Me.GroupBox1.Controls.Add(Me.qualificacaoComboBox)
        Me.GroupBox1.Controls.Add(Me.CPFTextBox)
        Me.GroupBox1.Controls.Add(Me.dataNascimentoTextBox)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.tipoLabel)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(773, 62)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Características"
        '
        'especificarTextBox
        '
        Me.especificarTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.especificarTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.especificarTextBox.Location = New System.Drawing.Point(638, 34)
        Me.especificarTextBox.MaxLength = 10
        Me.especificarTextBox.Name = "especificarTextBox"
        Me.especificarTextBox.Size = New System.Drawing.Size(123, 21)
        Me.especificarTextBox.TabIndex = 0
        '
        'dataExpedicaoTextBox
        '
        Me.dataExpedicaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataExpedicaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataExpedicaoTextBox.Location = New System.Drawing.Point(419, 34)
        Me.dataExpedicaoTextBox.MaxLength = 10
        Me.dataExpedicaoTextBox.Name = "dataExpedicaoTextBox"
        Me.dataExpedicaoTextBox.Size = New System.Drawing.Size(91, 21)
        Me.dataExpedicaoTextBox.TabIndex = 12
        '
        'orgaoTextBox
        '
        Me.orgaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.orgaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.orgaoTextBox.Location = New System.Drawing.Point(385, 34)
        Me.orgaoTextBox.MaxLength = 3
        Me.orgaoTextBox.Name = "orgaoTextBox"
        Me.orgaoTextBox.Size = New System.Drawing.Size(28, 21)
        Me.orgaoTextBox.TabIndex = 10
        '
        'RGTextBox
        '
        Me.RGTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.RGTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RGTextBox.Location = New System.Drawing.Point(288, 34)
        Me.RGTextBox.MaxLength = 10
        Me.RGTextBox.Name = "RGTextBox"
        Me.RGTextBox.Size = New System.Drawing.Size(91, 21)
        Me.RGTextBox.TabIndex = 7
        '
        'dataInclusaoTextBox
        '
        Me.dataInclusaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataInclusaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInclusaoTextBox.Location = New System.Drawing.Point(107, 34)
        Me.dataInclusaoTextBox.MaxLength = 10
        Me.dataInclusaoTextBox.Name = "dataInclusaoTextBox"
        Me.dataInclusaoTextBox.Size = New System.Drawing.Size(91, 21)
        Me.dataInclusaoTextBox.TabIndex = 3
        '
        'qualificacaoComboBox
        '
        Me.qualificacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qualificacaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qualificacaoComboBox.FormattingEnabled = True
        Me.qualificacaoComboBox.Items.AddRange(New Object() {"01 - Companheiro ", "02 - Cônjuge", "03 - Filho", "04 - Mãe", "05 - Pai", "06 - Outros"})
        Me.qualificacaoComboBox.Location = New System.Drawing.Point(516, 34)
        Me.qualificacaoComboBox.Name = "qualificacaoComboBox"
        Me.qualificacaoComboBox.Size = New System.Drawing.Size(116, 21)
        Me.qualificacaoComboBox.TabIndex = 14
        '
        'CPFTextBox
        '
        Me.CPFTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CPFTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CPFTextBox.Location = New System.Drawing.Point(204, 34)
        Me.CPFTextBox.MaxLength = 11
        Me.CPFTextBox.Name = "CPFTextBox"
        Me.CPFTextBox.Size = New System.Drawing.Size(78, 21)
        Me.CPFTextBox.TabIndex = 5
        '
        'dataNascimentoTextBox
        '
        Me.dataNascimentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataNascimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataNascimentoTextBox.Location = New System.Drawing.Point(10, 34)
        Me.dataNascimentoTextBox.MaxLength = 10
        Me.dataNascimentoTextBox.Name = "dataNascimentoTextBox"
        Me.dataNascimentoTextBox.Size = New System.Drawing.Size(91, 21)
        Me.dataNascimentoTextBox.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(635, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Especificar"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(416, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Data Expedição"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(382, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Org"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(285, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Número RG"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(104, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data Inclusão"
        '
        'tipoLabel
        '
        Me.tipoLabel.AutoSize = True
        Me.tipoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoLabel.Location = New System.Drawing.Point(513, 17)
        Me.tipoLabel.Name = "tipoLabel"
        Me.tipoLabel.Size = New System.Drawing.Size(71, 13)
        Me.tipoLabel.TabIndex = 13
        Me.tipoLabel.Text = "Qualificação*"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(94, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Data Nascimento*"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(201, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "CPF*"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.eMailTextBox)
        Me.GroupBox5.Controls.Add(Me.DDDCelularTextBox)
        Me.GroupBox5.Controls.Add(Me.celularTextBox)
        Me.GroupBox5.Controls.Add(Me.CEPTextBox)
        Me.GroupBox5.Controls.Add(Me.extensaoCEPTextBox)
        Me.GroupBox5.Controls.Add(Me.DDDTextBox)
        Me.GroupBox5.Controls.Add(Me.descricaoCidadeTextBox)
        Me.GroupBox5.Controls.Add(Me.codigoCidadeTextBox)
        Me.GroupBox5.Controls.Add(Me.ufTextBox)
        Me.GroupBox5.Controls.Add(Me.numeroEnderecoTextBox)
        Me.GroupBox5.Controls.Add(Me.telefoneTextBox)
        Me.GroupBox5.Controls.Add(Me.bairroTextBox)
        Me.GroupBox5.Controls.Add(Me.complementoTextBox)
        Me.GroupBox5.Controls.Add(Me.enderecoTextBox)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 72)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(773, 153)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Endereço"
        '
        'eMailTextBox
        '
        Me.eMailTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eMailTextBox.Location = New System.Drawing.Point(208, 124)
        Me.eMailTextBox.MaxLength = 50
        Me.eMailTextBox.Name = "eMailTextBox"
        Me.eMailTextBox.Size = New System.Drawing.Size(553, 21)
        Me.eMailTextBox.TabIndex = 23
        '
        'DDDCelularTextBox
        '
        Me.DDDCelularTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DDDCelularTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDDCelularTextBox.Location = New System.Drawing.Point(109, 124)
        Me.DDDCelularTextBox.MaxLength = 2
        Me.DDDCelularTextBox.Name = "DDDCelularTextBox"
        Me.DDDCelularTextBox.Size = New System.Drawing.Size(21, 21)
        Me.DDDCelularTextBox.TabIndex = 20
        '
        'celularTextBox
        '
        Me.celularTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.celularTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.celularTextBox.Location = New System.Drawing.Point(133, 124)
        Me.celularTextBox.MaxLength = 8
        Me.celularTextBox.Name = "celularTextBox"
        Me.celularTextBox.Size = New System.Drawing.Size(69, 21)
        Me.celularTextBox.TabIndex = 21
        '
        'CEPTextBox
        '
        Me.CEPTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CEPTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEPTextBox.Location = New System.Drawing.Point(672, 80)
        Me.CEPTextBox.MaxLength = 5
        Me.CEPTextBox.Name = "CEPTextBox"
        Me.CEPTextBox.Size = New System.Drawing.Size(52, 21)
        Me.CEPTextBox.TabIndex = 14
        '
        'extensaoCEPTextBox
        '
        Me.extensaoCEPTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.extensaoCEPTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.extensaoCEPTextBox.Location = New System.Drawing.Point(727, 80)
        Me.extensaoCEPTextBox.MaxLength = 3
        Me.extensaoCEPTextBox.Name = "extensaoCEPTextBox"
        Me.extensaoCEPTextBox.Size = New System.Drawing.Size(34, 21)
        Me.extensaoCEPTextBox.TabIndex = 15
        '
        'DDDTextBox
        '
        Me.DDDTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DDDTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDDTextBox.Location = New System.Drawing.Point(10, 124)
        Me.DDDTextBox.MaxLength = 2
        Me.DDDTextBox.Name = "DDDTextBox"
        Me.DDDTextBox.Size = New System.Drawing.Size(21, 21)
        Me.DDDTextBox.TabIndex = 17
        '
        'descricaoCidadeTextBox
        '
        Me.descricaoCidadeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCidadeTextBox.Location = New System.Drawing.Point(347, 80)
        Me.descricaoCidadeTextBox.MaxLength = 14
        Me.descricaoCidadeTextBox.Name = "descricaoCidadeTextBox"
        Me.descricaoCidadeTextBox.ReadOnly = True
        Me.descricaoCidadeTextBox.Size = New System.Drawing.Size(284, 21)
        Me.descricaoCidadeTextBox.TabIndex = 10
        '
        'codigoCidadeTextBox
        '
        Me.codigoCidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCidadeTextBox.Location = New System.Drawing.Point(293, 80)
        Me.codigoCidadeTextBox.MaxLength = 10
        Me.codigoCidadeTextBox.Name = "codigoCidadeTextBox"
        Me.codigoCidadeTextBox.Size = New System.Drawing.Size(51, 21)
        Me.codigoCidadeTextBox.TabIndex = 9
        '
        'ufTextBox
        '
        Me.ufTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ufTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ufTextBox.Location = New System.Drawing.Point(634, 80)
        Me.ufTextBox.MaxLength = 8
        Me.ufTextBox.Name = "ufTextBox"
        Me.ufTextBox.ReadOnly = True
        Me.ufTextBox.Size = New System.Drawing.Size(32, 21)
        Me.ufTextBox.TabIndex = 12
        '
        'numeroEnderecoTextBox
        '
        Me.numeroEnderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroEnderecoTextBox.Location = New System.Drawing.Point(442, 36)
        Me.numeroEnderecoTextBox.MaxLength = 10
        Me.numeroEnderecoTextBox.Name = "numeroEnderecoTextBox"
        Me.numeroEnderecoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.numeroEnderecoTextBox.TabIndex = 3
        '
        'telefoneTextBox
        '
        Me.telefoneTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.telefoneTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.telefoneTextBox.Location = New System.Drawing.Point(34, 124)
        Me.telefoneTextBox.MaxLength = 8
        Me.telefoneTextBox.Name = "telefoneTextBox"
        Me.telefoneTextBox.Size = New System.Drawing.Size(69, 21)
        Me.telefoneTextBox.TabIndex = 18
        '
        'bairroTextBox
        '
        Me.bairroTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.bairroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bairroTextBox.Location = New System.Drawing.Point(10, 80)
        Me.bairroTextBox.MaxLength = 20
        Me.bairroTextBox.Name = "bairroTextBox"
        Me.bairroTextBox.Size = New System.Drawing.Size(277, 21)
        Me.bairroTextBox.TabIndex = 7
        '
        'complementoTextBox
        '
        Me.complementoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.complementoTextBox.Location = New System.Drawing.Point(517, 36)
        Me.complementoTextBox.MaxLength = 255
        Me.complementoTextBox.Name = "complementoTextBox"
        Me.complementoTextBox.Size = New System.Drawing.Size(244, 21)
        Me.complementoTextBox.TabIndex = 5
        '
        'enderecoTextBox
        '
        Me.enderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enderecoTextBox.Location = New System.Drawing.Point(10, 36)
        Me.enderecoTextBox.MaxLength = 50
        Me.enderecoTextBox.Name = "enderecoTextBox"
        Me.enderecoTextBox.Size = New System.Drawing.Size(426, 21)
        Me.enderecoTextBox.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(205, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "E-mail"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(106, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "DDD/ Celular"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(7, 107)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 13)
        Me.Label37.TabIndex = 16
        Me.Label37.Text = "DDD/ Telefone"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(669, 63)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(26, 13)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "CEP"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(631, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(20, 13)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "UF"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(290, 63)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Cidade"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(439, 19)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Número"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(7, 63)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Bairro"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(514, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(72, 13)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "Complemento"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(7, 19)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(58, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Endereço  "
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.descricaoSecaoTextBox)
        Me.GroupBox4.Controls.Add(Me.codigoSecaoTextBox)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(9, 226)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(773, 65)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lotação"
        '
        'descricaoSecaoTextBox
        '
        Me.descricaoSecaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoTextBox.Location = New System.Drawing.Point(67, 36)
        Me.descricaoSecaoTextBox.MaxLength = 14
        Me.descricaoSecaoTextBox.Name = "descricaoSecaoTextBox"
        Me.descricaoSecaoTextBox.ReadOnly = True
        Me.descricaoSecaoTextBox.Size = New System.Drawing.Size(691, 21)
        Me.descricaoSecaoTextBox.TabIndex = 2
        '
        'codigoSecaoTextBox
        '
        Me.codigoSecaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoSecaoTextBox.Location = New System.Drawing.Point(10, 36)
        Me.codigoSecaoTextBox.MaxLength = 10
        Me.codigoSecaoTextBox.Name = "codigoSecaoTextBox"
        Me.codigoSecaoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.codigoSecaoTextBox.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Seção*"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.desligamentoPensaoTextBox)
        Me.GroupBox3.Controls.Add(Me.descricaoProvedorTextBox)
        Me.GroupBox3.Controls.Add(Me.codigoProvedorTextBox)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 292)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(773, 65)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Provedor da Pensão"
        '
        'desligamentoPensaoTextBox
        '
        Me.desligamentoPensaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.desligamentoPensaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desligamentoPensaoTextBox.Location = New System.Drawing.Point(655, 36)
        Me.desligamentoPensaoTextBox.MaxLength = 10
        Me.desligamentoPensaoTextBox.Name = "desligamentoPensaoTextBox"
        Me.desligamentoPensaoTextBox.Size = New System.Drawing.Size(106, 21)
        Me.desligamentoPensaoTextBox.TabIndex = 5
        '
        'descricaoProvedorTextBox
        '
        Me.descricaoProvedorTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoProvedorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoProvedorTextBox.Location = New System.Drawing.Point(67, 36)
        Me.descricaoProvedorTextBox.MaxLength = 14
        Me.descricaoProvedorTextBox.Name = "descricaoProvedorTextBox"
        Me.descricaoProvedorTextBox.ReadOnly = True
        Me.descricaoProvedorTextBox.Size = New System.Drawing.Size(582, 21)
        Me.descricaoProvedorTextBox.TabIndex = 3
        '
        'codigoProvedorTextBox
        '
        Me.codigoProvedorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoProvedorTextBox.Location = New System.Drawing.Point(10, 36)
        Me.codigoProvedorTextBox.MaxLength = 10
        Me.codigoProvedorTextBox.Name = "codigoProvedorTextBox"
        Me.codigoProvedorTextBox.Size = New System.Drawing.Size(54, 21)
        Me.codigoProvedorTextBox.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(652, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 13)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Desligamento Pensão"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(61, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Funcionário"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Código*"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.portalTransparenciaCheckBox)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(9, 358)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(773, 48)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Integrações"
        '
        'portalTransparenciaCheckBox
        '
        Me.portalTransparenciaCheckBox.AutoSize = True
        Me.portalTransparenciaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.portalTransparenciaCheckBox.Location = New System.Drawing.Point(10, 22)
        Me.portalTransparenciaCheckBox.Name = "portalTransparenciaCheckBox"
        Me.portalTransparenciaCheckBox.Size = New System.Drawing.Size(223, 17)
        Me.portalTransparenciaCheckBox.TabIndex = 0
        Me.portalTransparenciaCheckBox.Text = "Informar para o Portal da Transparência."
        Me.portalTransparenciaCheckBox.UseVisualStyleBackColor = True
        '
        'pagamentoTabPage
        '
        Me.pagamentoTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.pagamentoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pagamentoTabPage.Controls.Add(Me.ShapeContainer3)
        Me.pagamentoTabPage.Controls.Add(Me.GroupBox2)
        Me.pagamentoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.pagamentoTabPage.Name = "pagamentoTabPage"
        Me.pagamentoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.pagamentoTabPage.Size = New System.Drawing.Size(792, 414)
        Me.pagamentoTabPage.TabIndex = 1
        Me.pagamentoTabPage.Text = "Pagamento "
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(784, 406)
        Me.ShapeContainer3.TabIndex = 1
        Me.ShapeContainer3.TabStop = False
        '
        'principalFrame2
        '
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(0, 0)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Size = New System.Drawing.Size(785, 407)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.contaGroupBox)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(773, 301)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados Contratuais"
        '
        'contaGroupBox
        '
        Me.contaGroupBox.Controls.Add(Me.contaPesquisaButton)
        Me.contaGroupBox.Controls.Add(Me.numeroContaTextBox)
        Me.contaGroupBox.Controls.Add(Me.tipoContaComboBox)
        Me.contaGroupBox.Controls.Add(Me.descricaoCodAgenciaTextBox)
        Me.contaGroupBox.Controls.Add(Me.codigoAgenciaTextBox)
        Me.contaGroupBox.Controls.Add(Me.codigoContaTextBox)
        Me.contaGroupBox.Controls.Add(Me.Label17)
        Me.contaGroupBox.Controls.Add(Me.Label19)
        Me.contaGroupBox.Controls.Add(Me.Label14)
        Me.contaGroupBox.Controls.Add(Me.Label8)
        Me.contaGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contaGroupBox.Location = New System.Drawing.Point(8, 182)
        Me.contaGroupBox.Name = "contaGroupBox"
        Me.contaGroupBox.Size = New System.Drawing.Size(756, 111)
        Me.contaGroupBox.TabIndex = 1
        Me.contaGroupBox.TabStop = False
        Me.contaGroupBox.Text = "Conta"
        '
        'contaPesquisaButton
        '
        Me.contaPesquisaButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contaPesquisaButton.Image = My.Resources.Resources.pesquisarButton
        Me.contaPesquisaButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.contaPesquisaButton.Location = New System.Drawing.Point(69, 36)
        Me.contaPesquisaButton.Name = "contaPesquisaButton"
        Me.contaPesquisaButton.Size = New System.Drawing.Size(25, 23)
        Me.contaPesquisaButton.TabIndex = 2
        Me.contaPesquisaButton.UseVisualStyleBackColor = True
        '
        'numeroContaTextBox
        '
        Me.numeroContaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.numeroContaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroContaTextBox.Location = New System.Drawing.Point(457, 81)
        Me.numeroContaTextBox.MaxLength = 15
        Me.numeroContaTextBox.Name = "numeroContaTextBox"
        Me.numeroContaTextBox.Size = New System.Drawing.Size(136, 21)
        Me.numeroContaTextBox.TabIndex = 7
        '
        'tipoContaComboBox
        '
        Me.tipoContaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoContaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoContaComboBox.FormattingEnabled = True
        Me.tipoContaComboBox.Items.AddRange(New Object() {"01 - Conta Corrente", "02 - Poupança"})
        Me.tipoContaComboBox.Location = New System.Drawing.Point(599, 81)
        Me.tipoContaComboBox.Name = "tipoContaComboBox"
        Me.tipoContaComboBox.Size = New System.Drawing.Size(143, 21)
        Me.tipoContaComboBox.TabIndex = 8
        '
        'descricaoCodAgenciaTextBox
        '
        Me.descricaoCodAgenciaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCodAgenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCodAgenciaTextBox.Location = New System.Drawing.Point(70, 81)
        Me.descricaoCodAgenciaTextBox.MaxLength = 14
        Me.descricaoCodAgenciaTextBox.Name = "descricaoCodAgenciaTextBox"
        Me.descricaoCodAgenciaTextBox.ReadOnly = True
        Me.descricaoCodAgenciaTextBox.Size = New System.Drawing.Size(381, 21)
        Me.descricaoCodAgenciaTextBox.TabIndex = 5
        '
        'codigoAgenciaTextBox
        '
        Me.codigoAgenciaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoAgenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoAgenciaTextBox.Location = New System.Drawing.Point(12, 81)
        Me.codigoAgenciaTextBox.MaxLength = 14
        Me.codigoAgenciaTextBox.Name = "codigoAgenciaTextBox"
        Me.codigoAgenciaTextBox.ReadOnly = True
        Me.codigoAgenciaTextBox.Size = New System.Drawing.Size(55, 21)
        Me.codigoAgenciaTextBox.TabIndex = 4
        '
        'codigoContaTextBox
        '
        Me.codigoContaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoContaTextBox.Location = New System.Drawing.Point(12, 37)
        Me.codigoContaTextBox.MaxLength = 10
        Me.codigoContaTextBox.Name = "codigoContaTextBox"
        Me.codigoContaTextBox.Size = New System.Drawing.Size(54, 21)
        Me.codigoContaTextBox.TabIndex = 1
        Me.codigoContaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(454, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Conta"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(596, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Tipo de Conta"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Agência"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Código"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.convenioPesquisaButton)
        Me.GroupBox8.Controls.Add(Me.contaDVTextBox)
        Me.GroupBox8.Controls.Add(Me.operacaoTextBox)
        Me.GroupBox8.Controls.Add(Me.nomeConvenioTextBoxTextBox)
        Me.GroupBox8.Controls.Add(Me.contaTextBox)
        Me.GroupBox8.Controls.Add(Me.agenciaTextBox)
        Me.GroupBox8.Controls.Add(Me.descricaoAgenciaTextBox)
        Me.GroupBox8.Controls.Add(Me.bancoTextBox)
        Me.GroupBox8.Controls.Add(Me.convenioTextBox)
        Me.GroupBox8.Controls.Add(Me.descricaoBancoTextBox)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 20)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(756, 156)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Convênio"
        '
        'convenioPesquisaButton
        '
        Me.convenioPesquisaButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.convenioPesquisaButton.Image = My.Resources.Resources.pesquisarButton
        Me.convenioPesquisaButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.convenioPesquisaButton.Location = New System.Drawing.Point(69, 36)
        Me.convenioPesquisaButton.Name = "convenioPesquisaButton"
        Me.convenioPesquisaButton.Size = New System.Drawing.Size(25, 23)
        Me.convenioPesquisaButton.TabIndex = 2
        Me.convenioPesquisaButton.UseVisualStyleBackColor = True
        '
        'contaDVTextBox
        '
        Me.contaDVTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.contaDVTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contaDVTextBox.Location = New System.Drawing.Point(712, 81)
        Me.contaDVTextBox.MaxLength = 14
        Me.contaDVTextBox.Name = "contaDVTextBox"
        Me.contaDVTextBox.ReadOnly = True
        Me.contaDVTextBox.Size = New System.Drawing.Size(30, 21)
        Me.contaDVTextBox.TabIndex = 12
        Me.contaDVTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'operacaoTextBox
        '
        Me.operacaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.operacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.operacaoTextBox.Location = New System.Drawing.Point(556, 81)
        Me.operacaoTextBox.MaxLength = 14
        Me.operacaoTextBox.Name = "operacaoTextBox"
        Me.operacaoTextBox.ReadOnly = True
        Me.operacaoTextBox.Size = New System.Drawing.Size(30, 21)
        Me.operacaoTextBox.TabIndex = 10
        Me.operacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nomeConvenioTextBoxTextBox
        '
        Me.nomeConvenioTextBoxTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeConvenioTextBoxTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeConvenioTextBoxTextBox.Location = New System.Drawing.Point(12, 125)
        Me.nomeConvenioTextBoxTextBox.MaxLength = 14
        Me.nomeConvenioTextBoxTextBox.Name = "nomeConvenioTextBoxTextBox"
        Me.nomeConvenioTextBoxTextBox.ReadOnly = True
        Me.nomeConvenioTextBoxTextBox.Size = New System.Drawing.Size(730, 21)
        Me.nomeConvenioTextBoxTextBox.TabIndex = 14
        '
        'contaTextBox
        '
        Me.contaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.contaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contaTextBox.Location = New System.Drawing.Point(589, 81)
        Me.contaTextBox.MaxLength = 14
        Me.contaTextBox.Name = "contaTextBox"
        Me.contaTextBox.ReadOnly = True
        Me.contaTextBox.Size = New System.Drawing.Size(120, 21)
        Me.contaTextBox.TabIndex = 11
        Me.contaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'agenciaTextBox
        '
        Me.agenciaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.agenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.agenciaTextBox.Location = New System.Drawing.Point(278, 81)
        Me.agenciaTextBox.MaxLength = 14
        Me.agenciaTextBox.Name = "agenciaTextBox"
        Me.agenciaTextBox.ReadOnly = True
        Me.agenciaTextBox.Size = New System.Drawing.Size(41, 21)
        Me.agenciaTextBox.TabIndex = 6
        '
        'descricaoAgenciaTextBox
        '
        Me.descricaoAgenciaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoAgenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoAgenciaTextBox.Location = New System.Drawing.Point(322, 81)
        Me.descricaoAgenciaTextBox.MaxLength = 14
        Me.descricaoAgenciaTextBox.Name = "descricaoAgenciaTextBox"
        Me.descricaoAgenciaTextBox.ReadOnly = True
        Me.descricaoAgenciaTextBox.Size = New System.Drawing.Size(228, 21)
        Me.descricaoAgenciaTextBox.TabIndex = 8
        '
        'bancoTextBox
        '
        Me.bancoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.bancoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bancoTextBox.Location = New System.Drawing.Point(12, 81)
        Me.bancoTextBox.MaxLength = 14
        Me.bancoTextBox.Name = "bancoTextBox"
        Me.bancoTextBox.ReadOnly = True
        Me.bancoTextBox.Size = New System.Drawing.Size(41, 21)
        Me.bancoTextBox.TabIndex = 4
        '
        'convenioTextBox
        '
        Me.convenioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.convenioTextBox.Location = New System.Drawing.Point(12, 37)
        Me.convenioTextBox.MaxLength = 10
        Me.convenioTextBox.Name = "convenioTextBox"
        Me.convenioTextBox.Size = New System.Drawing.Size(54, 21)
        Me.convenioTextBox.TabIndex = 1
        Me.convenioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'descricaoBancoTextBox
        '
        Me.descricaoBancoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoBancoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoBancoTextBox.Location = New System.Drawing.Point(56, 81)
        Me.descricaoBancoTextBox.MaxLength = 14
        Me.descricaoBancoTextBox.Name = "descricaoBancoTextBox"
        Me.descricaoBancoTextBox.ReadOnly = True
        Me.descricaoBancoTextBox.Size = New System.Drawing.Size(216, 21)
        Me.descricaoBancoTextBox.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Nome do Convênio"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(553, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Conta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(275, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Agência  "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Convênio*"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Banco"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(701, 524)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(109, 13)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "* Campos obrigatórios"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(818, 542)
        Me.ShapeContainer1.TabIndex = 3
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(813, 68)
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.nomeTextBox)
        Me.GroupBox7.Controls.Add(Me.codigoTextBox)
        Me.GroupBox7.Controls.Add(Me.label3)
        Me.GroupBox7.Controls.Add(Me.label1)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(14, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(792, 69)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Pensionista"
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.nomeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTextBox.Location = New System.Drawing.Point(64, 37)
        Me.nomeTextBox.MaxLength = 50
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(718, 21)
        Me.nomeTextBox.TabIndex = 1
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.codigoTextBox.MaxLength = 6
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(46, 21)
        Me.codigoTextBox.TabIndex = 3
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(61, 20)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(40, 13)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Nome*"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(9, 20)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(46, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Código*"
        '
        'CadastroPensaoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 586)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CadastroPensaoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Pensão Alimentícia  [CadastroPensaoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.dadosCadastraisTabPage.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.pagamentoTabPage.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.contaGroupBox.ResumeLayout(False)
        Me.contaGroupBox.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
