<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabalhadorEstagioForm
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
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.pesquisaFuncionarioButton = New System.Windows.Forms.Button()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.naturezaLabel = New System.Windows.Forms.Label()
        Me.naturezaComboBox = New System.Windows.Forms.ComboBox()
        Me.nivelLabel = New System.Windows.Forms.Label()
        Me.nivelComboBox = New System.Windows.Forms.ComboBox()
        Me.areaLabel = New System.Windows.Forms.Label()
        Me.areaTextBox = New System.Windows.Forms.TextBox()
        Me.apoliceLabel = New System.Windows.Forms.Label()
        Me.apoliceTextBox = New System.Windows.Forms.TextBox()
        Me.dataPrevTermLabel = New System.Windows.Forms.Label()
        Me.dataPrevTermTextBox = New System.Windows.Forms.TextBox()
        Me.ensinoLabel = New System.Windows.Forms.Label()
        Me.cnpjEnsLabel = New System.Windows.Forms.Label()
        Me.cnpjEnsTextBox = New System.Windows.Forms.TextBox()
        Me.razaoEnsLabel = New System.Windows.Forms.Label()
        Me.razaoEnsTextBox = New System.Windows.Forms.TextBox()
        Me.codMunEnsLabel = New System.Windows.Forms.Label()
        Me.codMunEnsTextBox = New System.Windows.Forms.TextBox()
        Me.ufEnsLabel = New System.Windows.Forms.Label()
        Me.ufEnsTextBox = New System.Windows.Forms.TextBox()
        Me.enderecoEnsLabel = New System.Windows.Forms.Label()
        Me.enderecoEnsTextBox = New System.Windows.Forms.TextBox()
        Me.numeroEnsLabel = New System.Windows.Forms.Label()
        Me.numeroEnsTextBox = New System.Windows.Forms.TextBox()
        Me.bairroEnsLabel = New System.Windows.Forms.Label()
        Me.bairroEnsTextBox = New System.Windows.Forms.TextBox()
        Me.cepEnsLabel = New System.Windows.Forms.Label()
        Me.cepEnsTextBox = New System.Windows.Forms.TextBox()
        Me.agenteLabel = New System.Windows.Forms.Label()
        Me.cnpjAgLabel = New System.Windows.Forms.Label()
        Me.cnpjAgTextBox = New System.Windows.Forms.TextBox()
        Me.razaoAgLabel = New System.Windows.Forms.Label()
        Me.razaoAgTextBox = New System.Windows.Forms.TextBox()
        Me.codMunAgLabel = New System.Windows.Forms.Label()
        Me.codMunAgTextBox = New System.Windows.Forms.TextBox()
        Me.ufAgLabel = New System.Windows.Forms.Label()
        Me.ufAgTextBox = New System.Windows.Forms.TextBox()
        Me.enderecoAgLabel = New System.Windows.Forms.Label()
        Me.enderecoAgTextBox = New System.Windows.Forms.TextBox()
        Me.numeroAgLabel = New System.Windows.Forms.Label()
        Me.numeroAgTextBox = New System.Windows.Forms.TextBox()
        Me.bairroAgLabel = New System.Windows.Forms.Label()
        Me.bairroAgTextBox = New System.Windows.Forms.TextBox()
        Me.cepAgLabel = New System.Windows.Forms.Label()
        Me.cepAgTextBox = New System.Windows.Forms.TextBox()
        Me.supervisorLabel = New System.Windows.Forms.Label()
        Me.cpfSupLabel = New System.Windows.Forms.Label()
        Me.cpfSupTextBox = New System.Windows.Forms.TextBox()
        Me.nomeSupLabel = New System.Windows.Forms.Label()
        Me.nomeSupTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        'novoButton
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        'alterarButton
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        'salvarButton
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        'cancelarButton
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'pesquisarButton
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.cancelarButton, Me.toolStripSeparator1, Me.pesquisarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.botoesToolStrip.TabIndex = 0
        'funcionarioLabel
        Me.funcionarioLabel.AutoSize = True
        Me.funcionarioLabel.Location = New System.Drawing.Point(4, 4)
        Me.funcionarioLabel.Name = "funcionarioLabel"
        Me.funcionarioLabel.Text = "Funcionário*"
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.MaxLength = 8
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoTextBox.TabIndex = 2
        'pesquisaFuncionarioButton
        Me.pesquisaFuncionarioButton.Location = New System.Drawing.Point(80, 19)
        Me.pesquisaFuncionarioButton.Name = "pesquisaFuncionarioButton"
        Me.pesquisaFuncionarioButton.Size = New System.Drawing.Size(25, 23)
        Me.pesquisaFuncionarioButton.TabIndex = 3
        Me.pesquisaFuncionarioButton.Text = "..."
        Me.pesquisaFuncionarioButton.UseVisualStyleBackColor = True
        'nomeTextBox
        Me.nomeTextBox.Location = New System.Drawing.Point(110, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Size = New System.Drawing.Size(505, 21)
        Me.nomeTextBox.TabIndex = 4
        'naturezaLabel
        Me.naturezaLabel.AutoSize = True
        Me.naturezaLabel.Location = New System.Drawing.Point(4, 44)
        Me.naturezaLabel.Name = "naturezaLabel"
        Me.naturezaLabel.Text = "Natureza*"
        'naturezaComboBox
        Me.naturezaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.naturezaComboBox.FormattingEnabled = True
        Me.naturezaComboBox.Items.AddRange(New Object() {"O - Obrigatório", "N - Não obrigatório"})
        Me.naturezaComboBox.Location = New System.Drawing.Point(7, 60)
        Me.naturezaComboBox.Name = "naturezaComboBox"
        Me.naturezaComboBox.Size = New System.Drawing.Size(150, 21)
        Me.naturezaComboBox.TabIndex = 6
        'nivelLabel
        Me.nivelLabel.AutoSize = True
        Me.nivelLabel.Location = New System.Drawing.Point(160, 44)
        Me.nivelLabel.Name = "nivelLabel"
        Me.nivelLabel.Text = "Nível*"
        'nivelComboBox
        Me.nivelComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.nivelComboBox.FormattingEnabled = True
        Me.nivelComboBox.Items.AddRange(New Object() {"1 - Fundamental", "2 - Médio", "3 - Formação profissional", "4 - Superior", "8 - Especial", "9 - Mãe social"})
        Me.nivelComboBox.Location = New System.Drawing.Point(163, 60)
        Me.nivelComboBox.Name = "nivelComboBox"
        Me.nivelComboBox.Size = New System.Drawing.Size(200, 21)
        Me.nivelComboBox.TabIndex = 8
        'areaLabel
        Me.areaLabel.AutoSize = True
        Me.areaLabel.Location = New System.Drawing.Point(366, 44)
        Me.areaLabel.Name = "areaLabel"
        Me.areaLabel.Text = "Área de Atuação"
        'areaTextBox
        Me.areaTextBox.Location = New System.Drawing.Point(369, 60)
        Me.areaTextBox.MaxLength = 50
        Me.areaTextBox.Name = "areaTextBox"
        Me.areaTextBox.Size = New System.Drawing.Size(246, 21)
        Me.areaTextBox.TabIndex = 10
        'apoliceLabel
        Me.apoliceLabel.AutoSize = True
        Me.apoliceLabel.Location = New System.Drawing.Point(4, 84)
        Me.apoliceLabel.Name = "apoliceLabel"
        Me.apoliceLabel.Text = "Nº Apólice"
        'apoliceTextBox
        Me.apoliceTextBox.Location = New System.Drawing.Point(7, 100)
        Me.apoliceTextBox.MaxLength = 30
        Me.apoliceTextBox.Name = "apoliceTextBox"
        Me.apoliceTextBox.Size = New System.Drawing.Size(150, 21)
        Me.apoliceTextBox.TabIndex = 12
        'dataPrevTermLabel
        Me.dataPrevTermLabel.AutoSize = True
        Me.dataPrevTermLabel.Location = New System.Drawing.Point(160, 84)
        Me.dataPrevTermLabel.Name = "dataPrevTermLabel"
        Me.dataPrevTermLabel.Text = "Previsão Término*"
        'dataPrevTermTextBox
        Me.dataPrevTermTextBox.Location = New System.Drawing.Point(163, 100)
        Me.dataPrevTermTextBox.MaxLength = 10
        Me.dataPrevTermTextBox.Name = "dataPrevTermTextBox"
        Me.dataPrevTermTextBox.Size = New System.Drawing.Size(90, 21)
        Me.dataPrevTermTextBox.TabIndex = 14
        'ensinoLabel
        Me.ensinoLabel.AutoSize = True
        Me.ensinoLabel.Location = New System.Drawing.Point(4, 128)
        Me.ensinoLabel.Name = "ensinoLabel"
        Me.ensinoLabel.Text = "Instituição de Ensino"
        'cnpjEnsLabel
        Me.cnpjEnsLabel.AutoSize = True
        Me.cnpjEnsLabel.Location = New System.Drawing.Point(4, 144)
        Me.cnpjEnsLabel.Name = "cnpjEnsLabel"
        Me.cnpjEnsLabel.Text = "CNPJ"
        'cnpjEnsTextBox
        Me.cnpjEnsTextBox.Location = New System.Drawing.Point(7, 160)
        Me.cnpjEnsTextBox.MaxLength = 14
        Me.cnpjEnsTextBox.Name = "cnpjEnsTextBox"
        Me.cnpjEnsTextBox.Size = New System.Drawing.Size(110, 21)
        Me.cnpjEnsTextBox.TabIndex = 17
        'razaoEnsLabel
        Me.razaoEnsLabel.AutoSize = True
        Me.razaoEnsLabel.Location = New System.Drawing.Point(120, 144)
        Me.razaoEnsLabel.Name = "razaoEnsLabel"
        Me.razaoEnsLabel.Text = "Razão Social*"
        'razaoEnsTextBox
        Me.razaoEnsTextBox.Location = New System.Drawing.Point(123, 160)
        Me.razaoEnsTextBox.MaxLength = 100
        Me.razaoEnsTextBox.Name = "razaoEnsTextBox"
        Me.razaoEnsTextBox.Size = New System.Drawing.Size(300, 21)
        Me.razaoEnsTextBox.TabIndex = 19
        'codMunEnsLabel
        Me.codMunEnsLabel.AutoSize = True
        Me.codMunEnsLabel.Location = New System.Drawing.Point(426, 144)
        Me.codMunEnsLabel.Name = "codMunEnsLabel"
        Me.codMunEnsLabel.Text = "Cód. Município"
        'codMunEnsTextBox
        Me.codMunEnsTextBox.Location = New System.Drawing.Point(429, 160)
        Me.codMunEnsTextBox.MaxLength = 7
        Me.codMunEnsTextBox.Name = "codMunEnsTextBox"
        Me.codMunEnsTextBox.Size = New System.Drawing.Size(80, 21)
        Me.codMunEnsTextBox.TabIndex = 21
        'ufEnsLabel
        Me.ufEnsLabel.AutoSize = True
        Me.ufEnsLabel.Location = New System.Drawing.Point(512, 144)
        Me.ufEnsLabel.Name = "ufEnsLabel"
        Me.ufEnsLabel.Text = "UF"
        'ufEnsTextBox
        Me.ufEnsTextBox.Location = New System.Drawing.Point(515, 160)
        Me.ufEnsTextBox.MaxLength = 2
        Me.ufEnsTextBox.Name = "ufEnsTextBox"
        Me.ufEnsTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ufEnsTextBox.TabIndex = 23
        'enderecoEnsLabel
        Me.enderecoEnsLabel.AutoSize = True
        Me.enderecoEnsLabel.Location = New System.Drawing.Point(4, 184)
        Me.enderecoEnsLabel.Name = "enderecoEnsLabel"
        Me.enderecoEnsLabel.Text = "Endereço"
        'enderecoEnsTextBox
        Me.enderecoEnsTextBox.Location = New System.Drawing.Point(7, 200)
        Me.enderecoEnsTextBox.MaxLength = 100
        Me.enderecoEnsTextBox.Name = "enderecoEnsTextBox"
        Me.enderecoEnsTextBox.Size = New System.Drawing.Size(300, 21)
        Me.enderecoEnsTextBox.TabIndex = 25
        'numeroEnsLabel
        Me.numeroEnsLabel.AutoSize = True
        Me.numeroEnsLabel.Location = New System.Drawing.Point(310, 184)
        Me.numeroEnsLabel.Name = "numeroEnsLabel"
        Me.numeroEnsLabel.Text = "Número"
        'numeroEnsTextBox
        Me.numeroEnsTextBox.Location = New System.Drawing.Point(313, 200)
        Me.numeroEnsTextBox.MaxLength = 10
        Me.numeroEnsTextBox.Name = "numeroEnsTextBox"
        Me.numeroEnsTextBox.Size = New System.Drawing.Size(60, 21)
        Me.numeroEnsTextBox.TabIndex = 27
        'bairroEnsLabel
        Me.bairroEnsLabel.AutoSize = True
        Me.bairroEnsLabel.Location = New System.Drawing.Point(376, 184)
        Me.bairroEnsLabel.Name = "bairroEnsLabel"
        Me.bairroEnsLabel.Text = "Bairro"
        'bairroEnsTextBox
        Me.bairroEnsTextBox.Location = New System.Drawing.Point(379, 200)
        Me.bairroEnsTextBox.MaxLength = 90
        Me.bairroEnsTextBox.Name = "bairroEnsTextBox"
        Me.bairroEnsTextBox.Size = New System.Drawing.Size(150, 21)
        Me.bairroEnsTextBox.TabIndex = 29
        'cepEnsLabel
        Me.cepEnsLabel.AutoSize = True
        Me.cepEnsLabel.Location = New System.Drawing.Point(532, 184)
        Me.cepEnsLabel.Name = "cepEnsLabel"
        Me.cepEnsLabel.Text = "CEP"
        'cepEnsTextBox
        Me.cepEnsTextBox.Location = New System.Drawing.Point(535, 200)
        Me.cepEnsTextBox.MaxLength = 8
        Me.cepEnsTextBox.Name = "cepEnsTextBox"
        Me.cepEnsTextBox.Size = New System.Drawing.Size(80, 21)
        Me.cepEnsTextBox.TabIndex = 31
        'agenteLabel
        Me.agenteLabel.AutoSize = True
        Me.agenteLabel.Location = New System.Drawing.Point(4, 226)
        Me.agenteLabel.Name = "agenteLabel"
        Me.agenteLabel.Text = "Agente de Integração"
        'cnpjAgLabel
        Me.cnpjAgLabel.AutoSize = True
        Me.cnpjAgLabel.Location = New System.Drawing.Point(4, 242)
        Me.cnpjAgLabel.Name = "cnpjAgLabel"
        Me.cnpjAgLabel.Text = "CNPJ"
        'cnpjAgTextBox
        Me.cnpjAgTextBox.Location = New System.Drawing.Point(7, 258)
        Me.cnpjAgTextBox.MaxLength = 14
        Me.cnpjAgTextBox.Name = "cnpjAgTextBox"
        Me.cnpjAgTextBox.Size = New System.Drawing.Size(110, 21)
        Me.cnpjAgTextBox.TabIndex = 34
        'razaoAgLabel
        Me.razaoAgLabel.AutoSize = True
        Me.razaoAgLabel.Location = New System.Drawing.Point(120, 242)
        Me.razaoAgLabel.Name = "razaoAgLabel"
        Me.razaoAgLabel.Text = "Razão Social"
        'razaoAgTextBox
        Me.razaoAgTextBox.Location = New System.Drawing.Point(123, 258)
        Me.razaoAgTextBox.MaxLength = 100
        Me.razaoAgTextBox.Name = "razaoAgTextBox"
        Me.razaoAgTextBox.Size = New System.Drawing.Size(300, 21)
        Me.razaoAgTextBox.TabIndex = 36
        'codMunAgLabel
        Me.codMunAgLabel.AutoSize = True
        Me.codMunAgLabel.Location = New System.Drawing.Point(426, 242)
        Me.codMunAgLabel.Name = "codMunAgLabel"
        Me.codMunAgLabel.Text = "Cód. Município"
        'codMunAgTextBox
        Me.codMunAgTextBox.Location = New System.Drawing.Point(429, 258)
        Me.codMunAgTextBox.MaxLength = 7
        Me.codMunAgTextBox.Name = "codMunAgTextBox"
        Me.codMunAgTextBox.Size = New System.Drawing.Size(80, 21)
        Me.codMunAgTextBox.TabIndex = 38
        'ufAgLabel
        Me.ufAgLabel.AutoSize = True
        Me.ufAgLabel.Location = New System.Drawing.Point(512, 242)
        Me.ufAgLabel.Name = "ufAgLabel"
        Me.ufAgLabel.Text = "UF"
        'ufAgTextBox
        Me.ufAgTextBox.Location = New System.Drawing.Point(515, 258)
        Me.ufAgTextBox.MaxLength = 2
        Me.ufAgTextBox.Name = "ufAgTextBox"
        Me.ufAgTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ufAgTextBox.TabIndex = 40
        'enderecoAgLabel
        Me.enderecoAgLabel.AutoSize = True
        Me.enderecoAgLabel.Location = New System.Drawing.Point(4, 282)
        Me.enderecoAgLabel.Name = "enderecoAgLabel"
        Me.enderecoAgLabel.Text = "Endereço"
        'enderecoAgTextBox
        Me.enderecoAgTextBox.Location = New System.Drawing.Point(7, 298)
        Me.enderecoAgTextBox.MaxLength = 100
        Me.enderecoAgTextBox.Name = "enderecoAgTextBox"
        Me.enderecoAgTextBox.Size = New System.Drawing.Size(300, 21)
        Me.enderecoAgTextBox.TabIndex = 42
        'numeroAgLabel
        Me.numeroAgLabel.AutoSize = True
        Me.numeroAgLabel.Location = New System.Drawing.Point(310, 282)
        Me.numeroAgLabel.Name = "numeroAgLabel"
        Me.numeroAgLabel.Text = "Número"
        'numeroAgTextBox
        Me.numeroAgTextBox.Location = New System.Drawing.Point(313, 298)
        Me.numeroAgTextBox.MaxLength = 10
        Me.numeroAgTextBox.Name = "numeroAgTextBox"
        Me.numeroAgTextBox.Size = New System.Drawing.Size(60, 21)
        Me.numeroAgTextBox.TabIndex = 44
        'bairroAgLabel
        Me.bairroAgLabel.AutoSize = True
        Me.bairroAgLabel.Location = New System.Drawing.Point(376, 282)
        Me.bairroAgLabel.Name = "bairroAgLabel"
        Me.bairroAgLabel.Text = "Bairro"
        'bairroAgTextBox
        Me.bairroAgTextBox.Location = New System.Drawing.Point(379, 298)
        Me.bairroAgTextBox.MaxLength = 90
        Me.bairroAgTextBox.Name = "bairroAgTextBox"
        Me.bairroAgTextBox.Size = New System.Drawing.Size(150, 21)
        Me.bairroAgTextBox.TabIndex = 46
        'cepAgLabel
        Me.cepAgLabel.AutoSize = True
        Me.cepAgLabel.Location = New System.Drawing.Point(532, 282)
        Me.cepAgLabel.Name = "cepAgLabel"
        Me.cepAgLabel.Text = "CEP"
        'cepAgTextBox
        Me.cepAgTextBox.Location = New System.Drawing.Point(535, 298)
        Me.cepAgTextBox.MaxLength = 8
        Me.cepAgTextBox.Name = "cepAgTextBox"
        Me.cepAgTextBox.Size = New System.Drawing.Size(80, 21)
        Me.cepAgTextBox.TabIndex = 48
        'supervisorLabel
        Me.supervisorLabel.AutoSize = True
        Me.supervisorLabel.Location = New System.Drawing.Point(4, 324)
        Me.supervisorLabel.Name = "supervisorLabel"
        Me.supervisorLabel.Text = "Supervisor"
        'cpfSupLabel
        Me.cpfSupLabel.AutoSize = True
        Me.cpfSupLabel.Location = New System.Drawing.Point(4, 340)
        Me.cpfSupLabel.Name = "cpfSupLabel"
        Me.cpfSupLabel.Text = "CPF"
        'cpfSupTextBox
        Me.cpfSupTextBox.Location = New System.Drawing.Point(7, 356)
        Me.cpfSupTextBox.MaxLength = 11
        Me.cpfSupTextBox.Name = "cpfSupTextBox"
        Me.cpfSupTextBox.Size = New System.Drawing.Size(110, 21)
        Me.cpfSupTextBox.TabIndex = 51
        'nomeSupLabel
        Me.nomeSupLabel.AutoSize = True
        Me.nomeSupLabel.Location = New System.Drawing.Point(120, 340)
        Me.nomeSupLabel.Name = "nomeSupLabel"
        Me.nomeSupLabel.Text = "Nome"
        'nomeSupTextBox
        Me.nomeSupTextBox.Location = New System.Drawing.Point(123, 356)
        Me.nomeSupTextBox.MaxLength = 70
        Me.nomeSupTextBox.Name = "nomeSupTextBox"
        Me.nomeSupTextBox.Size = New System.Drawing.Size(360, 21)
        Me.nomeSupTextBox.TabIndex = 53
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(500, 370)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.pesquisaFuncionarioButton)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.naturezaLabel)
        Me.principalPanel.Controls.Add(Me.naturezaComboBox)
        Me.principalPanel.Controls.Add(Me.nivelLabel)
        Me.principalPanel.Controls.Add(Me.nivelComboBox)
        Me.principalPanel.Controls.Add(Me.areaLabel)
        Me.principalPanel.Controls.Add(Me.areaTextBox)
        Me.principalPanel.Controls.Add(Me.apoliceLabel)
        Me.principalPanel.Controls.Add(Me.apoliceTextBox)
        Me.principalPanel.Controls.Add(Me.dataPrevTermLabel)
        Me.principalPanel.Controls.Add(Me.dataPrevTermTextBox)
        Me.principalPanel.Controls.Add(Me.ensinoLabel)
        Me.principalPanel.Controls.Add(Me.cnpjEnsLabel)
        Me.principalPanel.Controls.Add(Me.cnpjEnsTextBox)
        Me.principalPanel.Controls.Add(Me.razaoEnsLabel)
        Me.principalPanel.Controls.Add(Me.razaoEnsTextBox)
        Me.principalPanel.Controls.Add(Me.codMunEnsLabel)
        Me.principalPanel.Controls.Add(Me.codMunEnsTextBox)
        Me.principalPanel.Controls.Add(Me.ufEnsLabel)
        Me.principalPanel.Controls.Add(Me.ufEnsTextBox)
        Me.principalPanel.Controls.Add(Me.enderecoEnsLabel)
        Me.principalPanel.Controls.Add(Me.enderecoEnsTextBox)
        Me.principalPanel.Controls.Add(Me.numeroEnsLabel)
        Me.principalPanel.Controls.Add(Me.numeroEnsTextBox)
        Me.principalPanel.Controls.Add(Me.bairroEnsLabel)
        Me.principalPanel.Controls.Add(Me.bairroEnsTextBox)
        Me.principalPanel.Controls.Add(Me.cepEnsLabel)
        Me.principalPanel.Controls.Add(Me.cepEnsTextBox)
        Me.principalPanel.Controls.Add(Me.agenteLabel)
        Me.principalPanel.Controls.Add(Me.cnpjAgLabel)
        Me.principalPanel.Controls.Add(Me.cnpjAgTextBox)
        Me.principalPanel.Controls.Add(Me.razaoAgLabel)
        Me.principalPanel.Controls.Add(Me.razaoAgTextBox)
        Me.principalPanel.Controls.Add(Me.codMunAgLabel)
        Me.principalPanel.Controls.Add(Me.codMunAgTextBox)
        Me.principalPanel.Controls.Add(Me.ufAgLabel)
        Me.principalPanel.Controls.Add(Me.ufAgTextBox)
        Me.principalPanel.Controls.Add(Me.enderecoAgLabel)
        Me.principalPanel.Controls.Add(Me.enderecoAgTextBox)
        Me.principalPanel.Controls.Add(Me.numeroAgLabel)
        Me.principalPanel.Controls.Add(Me.numeroAgTextBox)
        Me.principalPanel.Controls.Add(Me.bairroAgLabel)
        Me.principalPanel.Controls.Add(Me.bairroAgTextBox)
        Me.principalPanel.Controls.Add(Me.cepAgLabel)
        Me.principalPanel.Controls.Add(Me.cepAgTextBox)
        Me.principalPanel.Controls.Add(Me.supervisorLabel)
        Me.principalPanel.Controls.Add(Me.cpfSupLabel)
        Me.principalPanel.Controls.Add(Me.cpfSupTextBox)
        Me.principalPanel.Controls.Add(Me.nomeSupLabel)
        Me.principalPanel.Controls.Add(Me.nomeSupTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 390)
        Me.principalPanel.TabIndex = 55
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 388)
        Me.ShapeContainer1.TabIndex = 56
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 383)
        'TrabalhadorEstagioForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 426)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "TrabalhadorEstagioForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trabalhador Estagiário [TrabalhadorEstagioForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pesquisaFuncionarioButton As System.Windows.Forms.Button
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents naturezaLabel As System.Windows.Forms.Label
    Friend WithEvents naturezaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents nivelLabel As System.Windows.Forms.Label
    Friend WithEvents nivelComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents areaLabel As System.Windows.Forms.Label
    Friend WithEvents areaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents apoliceLabel As System.Windows.Forms.Label
    Friend WithEvents apoliceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataPrevTermLabel As System.Windows.Forms.Label
    Friend WithEvents dataPrevTermTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ensinoLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjEnsLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjEnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents razaoEnsLabel As System.Windows.Forms.Label
    Friend WithEvents razaoEnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codMunEnsLabel As System.Windows.Forms.Label
    Friend WithEvents codMunEnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ufEnsLabel As System.Windows.Forms.Label
    Friend WithEvents ufEnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents enderecoEnsLabel As System.Windows.Forms.Label
    Friend WithEvents enderecoEnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents numeroEnsLabel As System.Windows.Forms.Label
    Friend WithEvents numeroEnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents bairroEnsLabel As System.Windows.Forms.Label
    Friend WithEvents bairroEnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cepEnsLabel As System.Windows.Forms.Label
    Friend WithEvents cepEnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents agenteLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjAgLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjAgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents razaoAgLabel As System.Windows.Forms.Label
    Friend WithEvents razaoAgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codMunAgLabel As System.Windows.Forms.Label
    Friend WithEvents codMunAgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ufAgLabel As System.Windows.Forms.Label
    Friend WithEvents ufAgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents enderecoAgLabel As System.Windows.Forms.Label
    Friend WithEvents enderecoAgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents numeroAgLabel As System.Windows.Forms.Label
    Friend WithEvents numeroAgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents bairroAgLabel As System.Windows.Forms.Label
    Friend WithEvents bairroAgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cepAgLabel As System.Windows.Forms.Label
    Friend WithEvents cepAgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents supervisorLabel As System.Windows.Forms.Label
    Friend WithEvents cpfSupLabel As System.Windows.Forms.Label
    Friend WithEvents cpfSupTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeSupLabel As System.Windows.Forms.Label
    Friend WithEvents nomeSupTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class
