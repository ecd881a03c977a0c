Partial Class CATForm
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CATForm))
        Me.ArquivosToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.InstrucoesDePreenchimentoDoFormularioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualDeInstrucoesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPrincipal = New System.Windows.Forms.TabControl()
        Me.InicialPage = New System.Windows.Forms.TabPage()
        Me.InicialPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.InicialFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComunicacaoObitoRadioButton = New System.Windows.Forms.RadioButton()
        Me.ReaberturaRadioButton = New System.Windows.Forms.RadioButton()
        Me.InicialRadioButton = New System.Windows.Forms.RadioButton()
        Me.DataCatTextBox = New System.Windows.Forms.TextBox()
        Me.CatOrigemTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.EmpregadorDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.EmpregadorTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.AutoridadeRadioButton = New System.Windows.Forms.RadioButton()
        Me.SeguradoDependenteRadioButton = New System.Windows.Forms.RadioButton()
        Me.MedicoRadioButton = New System.Windows.Forms.RadioButton()
        Me.SindicatoRadioButton = New System.Windows.Forms.RadioButton()
        Me.EmpregadorRadioButton = New System.Windows.Forms.RadioButton()
        Me.CGCTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CodigoTextBox = New System.Windows.Forms.TextBox()
        Me.ResponsavelTextBox = New System.Windows.Forms.TextBox()
        Me.DataEmissaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.EmissaoComboBox = New System.Windows.Forms.ComboBox()
        Me.DadosAcidentePage = New System.Windows.Forms.TabPage()
        Me.TabDadosAcidente = New System.Windows.Forms.TabControl()
        Me.DadosDoAcidentePage = New System.Windows.Forms.TabPage()
        Me.DadosAcidentePanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.DadosAcidenteFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.SituacaoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.SituacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.RegistroPolicialComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TipoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.TipoESocialTextBox = New System.Windows.Forms.TextBox()
        Me.TipoAcidenteComboBox = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.AfastamentoComboBox = New System.Windows.Forms.ComboBox()
        Me.UltimoDiaTextBox = New System.Windows.Forms.TextBox()
        Me.HorasTrabalhadasTextBox = New System.Windows.Forms.TextBox()
        Me.HoraTextBox = New System.Windows.Forms.TextBox()
        Me.DataAcidenteTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DataObitoTextBox = New System.Windows.Forms.TextBox()
        Me.MorteComboBox = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LocalAcidentePage = New System.Windows.Forms.TabPage()
        Me.LocalAcidentePanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LocalAcidenteFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.NumeroTextBox = New System.Windows.Forms.TextBox()
        Me.TipoLocalComboBox = New System.Windows.Forms.ComboBox()
        Me.MunicipioDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.MunicipioTextBox = New System.Windows.Forms.TextBox()
        Me.MunicipioCEPTextBox = New System.Windows.Forms.TextBox()
        Me.MunicipioUFTextBox = New System.Windows.Forms.TextBox()
        Me.LogradouroTextBox = New System.Windows.Forms.TextBox()
        Me.CNPJTextBox = New System.Windows.Forms.TextBox()
        Me.EspecificacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PartesAtingidasPage = New System.Windows.Forms.TabPage()
        Me.PartesCorpoPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ParteCorpoFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.PartesCorpoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.CATPartesCorpoBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.PartesCorpoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colImagemDelete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colCodigoCAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodParteAtingida = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLateralidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDeletado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaquina = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUsuario = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataHora = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLateralidadeDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IncluirParteCorpoButton = New System.Windows.Forms.Button()
        Me.LateralidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.ParteCorpoTextBox = New System.Windows.Forms.TextBox()
        Me.ParteCorpoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.AgenteCausadorPage = New System.Windows.Forms.TabPage()
        Me.AgenteCausadorPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.AgenteCausadorFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.AgenteCausadorGridControl = New DevExpress.XtraGrid.GridControl()
        Me.CATAgentesCausadoresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AgenteCausadorGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colImagemDelete2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colCodigoCAT1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodAgenteCausador = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDeletado1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaquina1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUsuario1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataHora1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TipoAgenteCausadorTextBox = New System.Windows.Forms.TextBox()
        Me.IncluirAgenteCausadorButton = New System.Windows.Forms.Button()
        Me.AgenteCausadorTextBox = New System.Windows.Forms.TextBox()
        Me.AgenteCausadorDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TestemunhasPage = New System.Windows.Forms.TabPage()
        Me.TabTestemunha = New System.Windows.Forms.TabControl()
        Me.Testemunha1Page = New System.Windows.Forms.TabPage()
        Me.Testemunha1Panel = New System.Windows.Forms.Panel()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Testemunha1Frame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Importar1Button = New System.Windows.Forms.Button()
        Me.Telefone1TextBox = New System.Windows.Forms.TextBox()
        Me.UF1TextBox = New System.Windows.Forms.TextBox()
        Me.Cidade1TextBox = New System.Windows.Forms.TextBox()
        Me.CEP1TextBox = New System.Windows.Forms.TextBox()
        Me.Bairro1TextBox = New System.Windows.Forms.TextBox()
        Me.Endereco1TextBox = New System.Windows.Forms.TextBox()
        Me.Testemunha1TextBox = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Testemunha2Page = New System.Windows.Forms.TabPage()
        Me.Testemunha2Panel = New System.Windows.Forms.Panel()
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Testemunha2Frame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Telefone2TextBox = New System.Windows.Forms.TextBox()
        Me.UF2TextBox = New System.Windows.Forms.TextBox()
        Me.Cidade2TextBox = New System.Windows.Forms.TextBox()
        Me.CEP2TextBox = New System.Windows.Forms.TextBox()
        Me.Bairro2TextBox = New System.Windows.Forms.TextBox()
        Me.Endereco2TextBox = New System.Windows.Forms.TextBox()
        Me.Testemunha2TextBox = New System.Windows.Forms.TextBox()
        Me.Importar2Button = New System.Windows.Forms.Button()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AcidentadoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.AcidentadoTextBox = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.colImagemDelete1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArquivosToolStrip.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.InicialPage.SuspendLayout()
        Me.InicialPanel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.DadosAcidentePage.SuspendLayout()
        Me.TabDadosAcidente.SuspendLayout()
        Me.DadosDoAcidentePage.SuspendLayout()
        Me.DadosAcidentePanel.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.LocalAcidentePage.SuspendLayout()
        Me.LocalAcidentePanel.SuspendLayout()
        Me.PartesAtingidasPage.SuspendLayout()
        Me.PartesCorpoPanel.SuspendLayout()
        CType(Me.PartesCorpoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CATPartesCorpoBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartesCorpoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AgenteCausadorPage.SuspendLayout()
        Me.AgenteCausadorPanel.SuspendLayout()
        CType(Me.AgenteCausadorGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CATAgentesCausadoresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AgenteCausadorGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TestemunhasPage.SuspendLayout()
        Me.TabTestemunha.SuspendLayout()
        Me.Testemunha1Page.SuspendLayout()
        Me.Testemunha1Panel.SuspendLayout()
        Me.Testemunha2Page.SuspendLayout()
        Me.Testemunha2Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ArquivosToolStrip
        '
        Me.ArquivosToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1})
        Me.ArquivosToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ArquivosToolStrip.Name = "ArquivosToolStrip"
        Me.ArquivosToolStrip.Size = New System.Drawing.Size(794, 25)
        Me.ArquivosToolStrip.TabIndex = 0
        Me.ArquivosToolStrip.Text = "ToolStrip1"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InstrucoesDePreenchimentoDoFormularioToolStripMenuItem, Me.ManualDeInstrucoesToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripSplitButton1.Text = "1. Arquivos"
        '
        'InstrucoesDePreenchimentoDoFormularioToolStripMenuItem
        '
        Me.InstrucoesDePreenchimentoDoFormularioToolStripMenuItem.Name = "InstrucoesDePreenchimentoDoFormularioToolStripMenuItem"
        Me.InstrucoesDePreenchimentoDoFormularioToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.InstrucoesDePreenchimentoDoFormularioToolStripMenuItem.Text = "1.1 Instruções de Preenchimento do Formulário"
        '
        'ManualDeInstrucoesToolStripMenuItem
        '
        Me.ManualDeInstrucoesToolStripMenuItem.Name = "ManualDeInstrucoesToolStripMenuItem"
        Me.ManualDeInstrucoesToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.ManualDeInstrucoesToolStripMenuItem.Text = "1.2 Manual de Instruções para Preenchimento da CAT"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 25)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(794, 25)
        Me.botoesToolStrip.TabIndex = 14
        '
        'novoButton
        '
        Me.novoButton.Image = CType(resources.GetObject("novoButton.Image"), System.Drawing.Image)
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = CType(resources.GetObject("salvarButton.Image"), System.Drawing.Image)
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = CType(resources.GetObject("excluirButton.Image"), System.Drawing.Image)
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = CType(resources.GetObject("cancelarButton.Image"), System.Drawing.Image)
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
        Me.ultimoButton.Image = CType(resources.GetObject("ultimoButton.Image"), System.Drawing.Image)
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = CType(resources.GetObject("proximoButton.Image"), System.Drawing.Image)
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = CType(resources.GetObject("anteriorButton.Image"), System.Drawing.Image)
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = CType(resources.GetObject("primeiroButton.Image"), System.Drawing.Image)
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = CType(resources.GetObject("pesquisarButton.Image"), System.Drawing.Image)
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = CType(resources.GetObject("imprimirButton.Image"), System.Drawing.Image)
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label21)
        Me.principalPanel.Controls.Add(Me.TabPrincipal)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 53)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(771, 419)
        Me.principalPanel.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(648, 398)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "*Campos Obrigatórios"
        '
        'TabPrincipal
        '
        Me.TabPrincipal.Controls.Add(Me.InicialPage)
        Me.TabPrincipal.Controls.Add(Me.DadosAcidentePage)
        Me.TabPrincipal.Controls.Add(Me.TestemunhasPage)
        Me.TabPrincipal.Location = New System.Drawing.Point(5, 57)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.SelectedIndex = 0
        Me.TabPrincipal.Size = New System.Drawing.Size(760, 339)
        Me.TabPrincipal.TabIndex = 0
        '
        'InicialPage
        '
        Me.InicialPage.BackColor = System.Drawing.SystemColors.Control
        Me.InicialPage.Controls.Add(Me.InicialPanel)
        Me.InicialPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InicialPage.Location = New System.Drawing.Point(4, 22)
        Me.InicialPage.Name = "InicialPage"
        Me.InicialPage.Padding = New System.Windows.Forms.Padding(3)
        Me.InicialPage.Size = New System.Drawing.Size(752, 313)
        Me.InicialPage.TabIndex = 0
        Me.InicialPage.Text = "Inicial"
        '
        'InicialPanel
        '
        Me.InicialPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InicialPanel.Controls.Add(Me.ShapeContainer2)
        Me.InicialPanel.Controls.Add(Me.GroupBox2)
        Me.InicialPanel.Controls.Add(Me.GroupBox5)
        Me.InicialPanel.Controls.Add(Me.GroupBox4)
        Me.InicialPanel.Controls.Add(Me.CodigoTextBox)
        Me.InicialPanel.Controls.Add(Me.ResponsavelTextBox)
        Me.InicialPanel.Controls.Add(Me.DataEmissaoTextBox)
        Me.InicialPanel.Controls.Add(Me.Label1)
        Me.InicialPanel.Controls.Add(Me.Label2)
        Me.InicialPanel.Controls.Add(Me.Label3)
        Me.InicialPanel.Controls.Add(Me.GroupBox3)
        Me.InicialPanel.Location = New System.Drawing.Point(0, 0)
        Me.InicialPanel.Name = "InicialPanel"
        Me.InicialPanel.Size = New System.Drawing.Size(752, 313)
        Me.InicialPanel.TabIndex = 10
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.InicialFrame})
        Me.ShapeContainer2.Size = New System.Drawing.Size(750, 311)
        Me.ShapeContainer2.TabIndex = 10
        Me.ShapeContainer2.TabStop = False
        '
        'InicialFrame
        '
        Me.InicialFrame.BorderColor = System.Drawing.Color.Transparent
        Me.InicialFrame.Location = New System.Drawing.Point(2, 2)
        Me.InicialFrame.Name = "InicialFrame"
        Me.InicialFrame.Size = New System.Drawing.Size(745, 306)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComunicacaoObitoRadioButton)
        Me.GroupBox2.Controls.Add(Me.ReaberturaRadioButton)
        Me.GroupBox2.Controls.Add(Me.InicialRadioButton)
        Me.GroupBox2.Controls.Add(Me.DataCatTextBox)
        Me.GroupBox2.Controls.Add(Me.CatOrigemTextBox)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 53)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(468, 59)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tipo de CAT*"
        '
        'ComunicacaoObitoRadioButton
        '
        Me.ComunicacaoObitoRadioButton.AutoSize = True
        Me.ComunicacaoObitoRadioButton.Location = New System.Drawing.Point(155, 28)
        Me.ComunicacaoObitoRadioButton.Name = "ComunicacaoObitoRadioButton"
        Me.ComunicacaoObitoRadioButton.Size = New System.Drawing.Size(132, 17)
        Me.ComunicacaoObitoRadioButton.TabIndex = 2
        Me.ComunicacaoObitoRadioButton.TabStop = True
        Me.ComunicacaoObitoRadioButton.Text = "Comunicação de Óbito"
        Me.ComunicacaoObitoRadioButton.UseVisualStyleBackColor = True
        '
        'ReaberturaRadioButton
        '
        Me.ReaberturaRadioButton.AutoSize = True
        Me.ReaberturaRadioButton.Location = New System.Drawing.Point(69, 28)
        Me.ReaberturaRadioButton.Name = "ReaberturaRadioButton"
        Me.ReaberturaRadioButton.Size = New System.Drawing.Size(80, 17)
        Me.ReaberturaRadioButton.TabIndex = 1
        Me.ReaberturaRadioButton.TabStop = True
        Me.ReaberturaRadioButton.Text = "Reabertura"
        Me.ReaberturaRadioButton.UseVisualStyleBackColor = True
        '
        'InicialRadioButton
        '
        Me.InicialRadioButton.AutoSize = True
        Me.InicialRadioButton.Location = New System.Drawing.Point(11, 28)
        Me.InicialRadioButton.Name = "InicialRadioButton"
        Me.InicialRadioButton.Size = New System.Drawing.Size(52, 17)
        Me.InicialRadioButton.TabIndex = 0
        Me.InicialRadioButton.TabStop = True
        Me.InicialRadioButton.Text = "Inicial"
        Me.InicialRadioButton.UseVisualStyleBackColor = True
        '
        'DataCatTextBox
        '
        Me.DataCatTextBox.Location = New System.Drawing.Point(360, 28)
        Me.DataCatTextBox.MaxLength = 10
        Me.DataCatTextBox.Name = "DataCatTextBox"
        Me.DataCatTextBox.Size = New System.Drawing.Size(100, 21)
        Me.DataCatTextBox.TabIndex = 4
        Me.DataCatTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CatOrigemTextBox
        '
        Me.CatOrigemTextBox.Location = New System.Drawing.Point(293, 28)
        Me.CatOrigemTextBox.MaxLength = 40
        Me.CatOrigemTextBox.Name = "CatOrigemTextBox"
        Me.CatOrigemTextBox.Size = New System.Drawing.Size(61, 21)
        Me.CatOrigemTextBox.TabIndex = 3
        Me.CatOrigemTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(357, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Data da CAT"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(290, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "CAT Origem"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.EmpregadorDescricaoTextBox)
        Me.GroupBox5.Controls.Add(Me.EmpregadorTextBox)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 173)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(740, 52)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Empregador *"
        '
        'EmpregadorDescricaoTextBox
        '
        Me.EmpregadorDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.EmpregadorDescricaoTextBox.Enabled = False
        Me.EmpregadorDescricaoTextBox.Location = New System.Drawing.Point(60, 21)
        Me.EmpregadorDescricaoTextBox.Name = "EmpregadorDescricaoTextBox"
        Me.EmpregadorDescricaoTextBox.ReadOnly = True
        Me.EmpregadorDescricaoTextBox.Size = New System.Drawing.Size(671, 21)
        Me.EmpregadorDescricaoTextBox.TabIndex = 1
        '
        'EmpregadorTextBox
        '
        Me.EmpregadorTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.EmpregadorTextBox.Enabled = False
        Me.EmpregadorTextBox.Location = New System.Drawing.Point(11, 21)
        Me.EmpregadorTextBox.Name = "EmpregadorTextBox"
        Me.EmpregadorTextBox.ReadOnly = True
        Me.EmpregadorTextBox.Size = New System.Drawing.Size(46, 21)
        Me.EmpregadorTextBox.TabIndex = 0
        Me.EmpregadorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.AutoridadeRadioButton)
        Me.GroupBox4.Controls.Add(Me.SeguradoDependenteRadioButton)
        Me.GroupBox4.Controls.Add(Me.MedicoRadioButton)
        Me.GroupBox4.Controls.Add(Me.SindicatoRadioButton)
        Me.GroupBox4.Controls.Add(Me.EmpregadorRadioButton)
        Me.GroupBox4.Controls.Add(Me.CGCTextBox)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 113)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(740, 59)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo de Emitente*"
        '
        'AutoridadeRadioButton
        '
        Me.AutoridadeRadioButton.AutoSize = True
        Me.AutoridadeRadioButton.Location = New System.Drawing.Point(392, 28)
        Me.AutoridadeRadioButton.Name = "AutoridadeRadioButton"
        Me.AutoridadeRadioButton.Size = New System.Drawing.Size(114, 17)
        Me.AutoridadeRadioButton.TabIndex = 4
        Me.AutoridadeRadioButton.TabStop = True
        Me.AutoridadeRadioButton.Text = "Autoridade Pública"
        Me.AutoridadeRadioButton.UseVisualStyleBackColor = True
        '
        'SeguradoDependenteRadioButton
        '
        Me.SeguradoDependenteRadioButton.AutoSize = True
        Me.SeguradoDependenteRadioButton.Location = New System.Drawing.Point(238, 28)
        Me.SeguradoDependenteRadioButton.Name = "SeguradoDependenteRadioButton"
        Me.SeguradoDependenteRadioButton.Size = New System.Drawing.Size(148, 17)
        Me.SeguradoDependenteRadioButton.TabIndex = 3
        Me.SeguradoDependenteRadioButton.TabStop = True
        Me.SeguradoDependenteRadioButton.Text = "Segurado ou Dependente"
        Me.SeguradoDependenteRadioButton.UseVisualStyleBackColor = True
        '
        'MedicoRadioButton
        '
        Me.MedicoRadioButton.AutoSize = True
        Me.MedicoRadioButton.Location = New System.Drawing.Point(174, 28)
        Me.MedicoRadioButton.Name = "MedicoRadioButton"
        Me.MedicoRadioButton.Size = New System.Drawing.Size(58, 17)
        Me.MedicoRadioButton.TabIndex = 2
        Me.MedicoRadioButton.TabStop = True
        Me.MedicoRadioButton.Text = "Médico"
        Me.MedicoRadioButton.UseVisualStyleBackColor = True
        '
        'SindicatoRadioButton
        '
        Me.SindicatoRadioButton.AutoSize = True
        Me.SindicatoRadioButton.Location = New System.Drawing.Point(100, 28)
        Me.SindicatoRadioButton.Name = "SindicatoRadioButton"
        Me.SindicatoRadioButton.Size = New System.Drawing.Size(68, 17)
        Me.SindicatoRadioButton.TabIndex = 1
        Me.SindicatoRadioButton.TabStop = True
        Me.SindicatoRadioButton.Text = "Sindicato"
        Me.SindicatoRadioButton.UseVisualStyleBackColor = True
        '
        'EmpregadorRadioButton
        '
        Me.EmpregadorRadioButton.AutoSize = True
        Me.EmpregadorRadioButton.Location = New System.Drawing.Point(9, 28)
        Me.EmpregadorRadioButton.Name = "EmpregadorRadioButton"
        Me.EmpregadorRadioButton.Size = New System.Drawing.Size(83, 17)
        Me.EmpregadorRadioButton.TabIndex = 0
        Me.EmpregadorRadioButton.TabStop = True
        Me.EmpregadorRadioButton.Text = "Empregador"
        Me.EmpregadorRadioButton.UseVisualStyleBackColor = True
        '
        'CGCTextBox
        '
        Me.CGCTextBox.Location = New System.Drawing.Point(512, 28)
        Me.CGCTextBox.MaxLength = 15
        Me.CGCTextBox.Name = "CGCTextBox"
        Me.CGCTextBox.Size = New System.Drawing.Size(219, 21)
        Me.CGCTextBox.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(513, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "CGC / CNPJ"
        '
        'CodigoTextBox
        '
        Me.CodigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CodigoTextBox.Location = New System.Drawing.Point(9, 25)
        Me.CodigoTextBox.Name = "CodigoTextBox"
        Me.CodigoTextBox.ReadOnly = True
        Me.CodigoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.CodigoTextBox.TabIndex = 0
        Me.CodigoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResponsavelTextBox
        '
        Me.ResponsavelTextBox.Location = New System.Drawing.Point(149, 25)
        Me.ResponsavelTextBox.MaxLength = 255
        Me.ResponsavelTextBox.Name = "ResponsavelTextBox"
        Me.ResponsavelTextBox.Size = New System.Drawing.Size(596, 21)
        Me.ResponsavelTextBox.TabIndex = 2
        '
        'DataEmissaoTextBox
        '
        Me.DataEmissaoTextBox.Location = New System.Drawing.Point(75, 25)
        Me.DataEmissaoTextBox.MaxLength = 10
        Me.DataEmissaoTextBox.Name = "DataEmissaoTextBox"
        Me.DataEmissaoTextBox.Size = New System.Drawing.Size(68, 21)
        Me.DataEmissaoTextBox.TabIndex = 1
        Me.DataEmissaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código CAT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(72, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Data Emissão"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(146, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Responsável Emissão"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.EmissaoComboBox)
        Me.GroupBox3.Location = New System.Drawing.Point(479, 53)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(266, 59)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "A CAT foi emitida por *"
        '
        'EmissaoComboBox
        '
        Me.EmissaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmissaoComboBox.FormattingEnabled = True
        Me.EmissaoComboBox.Items.AddRange(New Object() {"1. Iniciativa do Registrador", "2. Ordem Judicial", "3. Determinação de Orgão Fiscalizador"})
        Me.EmissaoComboBox.Location = New System.Drawing.Point(9, 28)
        Me.EmissaoComboBox.Name = "EmissaoComboBox"
        Me.EmissaoComboBox.Size = New System.Drawing.Size(246, 21)
        Me.EmissaoComboBox.TabIndex = 0
        '
        'DadosAcidentePage
        '
        Me.DadosAcidentePage.BackColor = System.Drawing.SystemColors.Control
        Me.DadosAcidentePage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DadosAcidentePage.Controls.Add(Me.TabDadosAcidente)
        Me.DadosAcidentePage.Location = New System.Drawing.Point(4, 22)
        Me.DadosAcidentePage.Name = "DadosAcidentePage"
        Me.DadosAcidentePage.Padding = New System.Windows.Forms.Padding(3)
        Me.DadosAcidentePage.Size = New System.Drawing.Size(752, 313)
        Me.DadosAcidentePage.TabIndex = 1
        Me.DadosAcidentePage.Text = "Dados do Acidente"
        '
        'TabDadosAcidente
        '
        Me.TabDadosAcidente.Controls.Add(Me.DadosDoAcidentePage)
        Me.TabDadosAcidente.Controls.Add(Me.LocalAcidentePage)
        Me.TabDadosAcidente.Controls.Add(Me.PartesAtingidasPage)
        Me.TabDadosAcidente.Controls.Add(Me.AgenteCausadorPage)
        Me.TabDadosAcidente.Location = New System.Drawing.Point(6, 6)
        Me.TabDadosAcidente.Name = "TabDadosAcidente"
        Me.TabDadosAcidente.SelectedIndex = 0
        Me.TabDadosAcidente.Size = New System.Drawing.Size(739, 301)
        Me.TabDadosAcidente.TabIndex = 0
        '
        'DadosDoAcidentePage
        '
        Me.DadosDoAcidentePage.BackColor = System.Drawing.SystemColors.Control
        Me.DadosDoAcidentePage.Controls.Add(Me.DadosAcidentePanel)
        Me.DadosDoAcidentePage.Location = New System.Drawing.Point(4, 22)
        Me.DadosDoAcidentePage.Name = "DadosDoAcidentePage"
        Me.DadosDoAcidentePage.Padding = New System.Windows.Forms.Padding(3)
        Me.DadosDoAcidentePage.Size = New System.Drawing.Size(731, 275)
        Me.DadosDoAcidentePage.TabIndex = 0
        Me.DadosDoAcidentePage.Text = "Dados do Acidente"
        '
        'DadosAcidentePanel
        '
        Me.DadosAcidentePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DadosAcidentePanel.Controls.Add(Me.ShapeContainer3)
        Me.DadosAcidentePanel.Controls.Add(Me.GroupBox8)
        Me.DadosAcidentePanel.Controls.Add(Me.RegistroPolicialComboBox)
        Me.DadosAcidentePanel.Controls.Add(Me.GroupBox7)
        Me.DadosAcidentePanel.Controls.Add(Me.AfastamentoComboBox)
        Me.DadosAcidentePanel.Controls.Add(Me.UltimoDiaTextBox)
        Me.DadosAcidentePanel.Controls.Add(Me.HorasTrabalhadasTextBox)
        Me.DadosAcidentePanel.Controls.Add(Me.HoraTextBox)
        Me.DadosAcidentePanel.Controls.Add(Me.DataAcidenteTextBox)
        Me.DadosAcidentePanel.Controls.Add(Me.GroupBox6)
        Me.DadosAcidentePanel.Controls.Add(Me.Label7)
        Me.DadosAcidentePanel.Controls.Add(Me.Label8)
        Me.DadosAcidentePanel.Controls.Add(Me.Label9)
        Me.DadosAcidentePanel.Controls.Add(Me.Label10)
        Me.DadosAcidentePanel.Controls.Add(Me.Label11)
        Me.DadosAcidentePanel.Controls.Add(Me.Label12)
        Me.DadosAcidentePanel.Location = New System.Drawing.Point(0, 0)
        Me.DadosAcidentePanel.Name = "DadosAcidentePanel"
        Me.DadosAcidentePanel.Size = New System.Drawing.Size(731, 275)
        Me.DadosAcidentePanel.TabIndex = 15
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.DadosAcidenteFrame})
        Me.ShapeContainer3.Size = New System.Drawing.Size(729, 273)
        Me.ShapeContainer3.TabIndex = 15
        Me.ShapeContainer3.TabStop = False
        '
        'DadosAcidenteFrame
        '
        Me.DadosAcidenteFrame.BorderColor = System.Drawing.Color.Transparent
        Me.DadosAcidenteFrame.Location = New System.Drawing.Point(2, 2)
        Me.DadosAcidenteFrame.Name = "DadosAcidenteFrame"
        Me.DadosAcidenteFrame.Size = New System.Drawing.Size(724, 268)
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.SituacaoDescricaoTextBox)
        Me.GroupBox8.Controls.Add(Me.SituacaoTextBox)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(5, 159)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(719, 66)
        Me.GroupBox8.TabIndex = 14
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Situação Geradora do Acidente*"
        '
        'SituacaoDescricaoTextBox
        '
        Me.SituacaoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SituacaoDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SituacaoDescricaoTextBox.Location = New System.Drawing.Point(123, 37)
        Me.SituacaoDescricaoTextBox.Name = "SituacaoDescricaoTextBox"
        Me.SituacaoDescricaoTextBox.ReadOnly = True
        Me.SituacaoDescricaoTextBox.Size = New System.Drawing.Size(586, 21)
        Me.SituacaoDescricaoTextBox.TabIndex = 1
        '
        'SituacaoTextBox
        '
        Me.SituacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SituacaoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.SituacaoTextBox.Name = "SituacaoTextBox"
        Me.SituacaoTextBox.Size = New System.Drawing.Size(108, 21)
        Me.SituacaoTextBox.TabIndex = 0
        Me.SituacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(197, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Código da Situação Geradora (eSocial)*"
        '
        'RegistroPolicialComboBox
        '
        Me.RegistroPolicialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RegistroPolicialComboBox.FormattingEnabled = True
        Me.RegistroPolicialComboBox.Items.AddRange(New Object() {"0. Não", "1. Sim"})
        Me.RegistroPolicialComboBox.Location = New System.Drawing.Point(436, 36)
        Me.RegistroPolicialComboBox.Name = "RegistroPolicialComboBox"
        Me.RegistroPolicialComboBox.Size = New System.Drawing.Size(82, 21)
        Me.RegistroPolicialComboBox.TabIndex = 5
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TipoDescricaoTextBox)
        Me.GroupBox7.Controls.Add(Me.TipoESocialTextBox)
        Me.GroupBox7.Controls.Add(Me.TipoAcidenteComboBox)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(5, 65)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(719, 91)
        Me.GroupBox7.TabIndex = 13
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Tipo de Acidente"
        '
        'TipoDescricaoTextBox
        '
        Me.TipoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TipoDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDescricaoTextBox.Location = New System.Drawing.Point(173, 37)
        Me.TipoDescricaoTextBox.Multiline = True
        Me.TipoDescricaoTextBox.Name = "TipoDescricaoTextBox"
        Me.TipoDescricaoTextBox.ReadOnly = True
        Me.TipoDescricaoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TipoDescricaoTextBox.Size = New System.Drawing.Size(536, 45)
        Me.TipoDescricaoTextBox.TabIndex = 2
        '
        'TipoESocialTextBox
        '
        Me.TipoESocialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoESocialTextBox.Location = New System.Drawing.Point(96, 37)
        Me.TipoESocialTextBox.Name = "TipoESocialTextBox"
        Me.TipoESocialTextBox.Size = New System.Drawing.Size(74, 21)
        Me.TipoESocialTextBox.TabIndex = 1
        Me.TipoESocialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TipoAcidenteComboBox
        '
        Me.TipoAcidenteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoAcidenteComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoAcidenteComboBox.FormattingEnabled = True
        Me.TipoAcidenteComboBox.Items.AddRange(New Object() {"0. Típico", "1. Doença", "2. Trajeto"})
        Me.TipoAcidenteComboBox.Location = New System.Drawing.Point(12, 37)
        Me.TipoAcidenteComboBox.Name = "TipoAcidenteComboBox"
        Me.TipoAcidenteComboBox.Size = New System.Drawing.Size(78, 21)
        Me.TipoAcidenteComboBox.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Tipo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(170, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Descrição"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(93, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Tipo (eSocial)*"
        '
        'AfastamentoComboBox
        '
        Me.AfastamentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AfastamentoComboBox.FormattingEnabled = True
        Me.AfastamentoComboBox.Items.AddRange(New Object() {"0. Não", "1. Sim"})
        Me.AfastamentoComboBox.Location = New System.Drawing.Point(245, 36)
        Me.AfastamentoComboBox.Name = "AfastamentoComboBox"
        Me.AfastamentoComboBox.Size = New System.Drawing.Size(71, 21)
        Me.AfastamentoComboBox.TabIndex = 3
        '
        'UltimoDiaTextBox
        '
        Me.UltimoDiaTextBox.Location = New System.Drawing.Point(322, 36)
        Me.UltimoDiaTextBox.MaxLength = 10
        Me.UltimoDiaTextBox.Name = "UltimoDiaTextBox"
        Me.UltimoDiaTextBox.Size = New System.Drawing.Size(108, 21)
        Me.UltimoDiaTextBox.TabIndex = 4
        Me.UltimoDiaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HorasTrabalhadasTextBox
        '
        Me.HorasTrabalhadasTextBox.Location = New System.Drawing.Point(167, 36)
        Me.HorasTrabalhadasTextBox.MaxLength = 5
        Me.HorasTrabalhadasTextBox.Name = "HorasTrabalhadasTextBox"
        Me.HorasTrabalhadasTextBox.Size = New System.Drawing.Size(36, 21)
        Me.HorasTrabalhadasTextBox.TabIndex = 2
        Me.HorasTrabalhadasTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HoraTextBox
        '
        Me.HoraTextBox.Location = New System.Drawing.Point(95, 36)
        Me.HoraTextBox.MaxLength = 5
        Me.HoraTextBox.Name = "HoraTextBox"
        Me.HoraTextBox.Size = New System.Drawing.Size(36, 21)
        Me.HoraTextBox.TabIndex = 1
        '
        'DataAcidenteTextBox
        '
        Me.DataAcidenteTextBox.Location = New System.Drawing.Point(11, 36)
        Me.DataAcidenteTextBox.MaxLength = 10
        Me.DataAcidenteTextBox.Name = "DataAcidenteTextBox"
        Me.DataAcidenteTextBox.Size = New System.Drawing.Size(78, 21)
        Me.DataAcidenteTextBox.TabIndex = 0
        Me.DataAcidenteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.DataObitoTextBox)
        Me.GroupBox6.Controls.Add(Me.MorteComboBox)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(524, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(200, 58)
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Houve Morte?"
        '
        'DataObitoTextBox
        '
        Me.DataObitoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataObitoTextBox.Location = New System.Drawing.Point(99, 30)
        Me.DataObitoTextBox.MaxLength = 10
        Me.DataObitoTextBox.Name = "DataObitoTextBox"
        Me.DataObitoTextBox.Size = New System.Drawing.Size(83, 21)
        Me.DataObitoTextBox.TabIndex = 1
        Me.DataObitoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MorteComboBox
        '
        Me.MorteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MorteComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MorteComboBox.FormattingEnabled = True
        Me.MorteComboBox.Items.AddRange(New Object() {"0. Não", "1. Sim"})
        Me.MorteComboBox.Location = New System.Drawing.Point(11, 30)
        Me.MorteComboBox.Name = "MorteComboBox"
        Me.MorteComboBox.Size = New System.Drawing.Size(82, 21)
        Me.MorteComboBox.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(96, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Data do Óbito*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Data Acidente*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(92, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Hora*"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(134, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 26)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Horas Trabalhadas Antes do Acidente*"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(242, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 27)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Houve Afastamento?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(319, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Último Dia Trabalhado"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(433, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 26)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Houve Registro Policial?"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'LocalAcidentePage
        '
        Me.LocalAcidentePage.BackColor = System.Drawing.SystemColors.Control
        Me.LocalAcidentePage.Controls.Add(Me.LocalAcidentePanel)
        Me.LocalAcidentePage.Location = New System.Drawing.Point(4, 22)
        Me.LocalAcidentePage.Name = "LocalAcidentePage"
        Me.LocalAcidentePage.Padding = New System.Windows.Forms.Padding(3)
        Me.LocalAcidentePage.Size = New System.Drawing.Size(731, 275)
        Me.LocalAcidentePage.TabIndex = 1
        Me.LocalAcidentePage.Text = "Local do Acidente"
        '
        'LocalAcidentePanel
        '
        Me.LocalAcidentePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LocalAcidentePanel.Controls.Add(Me.ShapeContainer4)
        Me.LocalAcidentePanel.Controls.Add(Me.NumeroTextBox)
        Me.LocalAcidentePanel.Controls.Add(Me.TipoLocalComboBox)
        Me.LocalAcidentePanel.Controls.Add(Me.MunicipioDescricaoTextBox)
        Me.LocalAcidentePanel.Controls.Add(Me.MunicipioTextBox)
        Me.LocalAcidentePanel.Controls.Add(Me.MunicipioCEPTextBox)
        Me.LocalAcidentePanel.Controls.Add(Me.MunicipioUFTextBox)
        Me.LocalAcidentePanel.Controls.Add(Me.LogradouroTextBox)
        Me.LocalAcidentePanel.Controls.Add(Me.CNPJTextBox)
        Me.LocalAcidentePanel.Controls.Add(Me.EspecificacaoTextBox)
        Me.LocalAcidentePanel.Controls.Add(Me.Label26)
        Me.LocalAcidentePanel.Controls.Add(Me.Label18)
        Me.LocalAcidentePanel.Controls.Add(Me.Label19)
        Me.LocalAcidentePanel.Controls.Add(Me.Label20)
        Me.LocalAcidentePanel.Controls.Add(Me.Label22)
        Me.LocalAcidentePanel.Controls.Add(Me.Label23)
        Me.LocalAcidentePanel.Controls.Add(Me.Label24)
        Me.LocalAcidentePanel.Controls.Add(Me.Label25)
        Me.LocalAcidentePanel.Location = New System.Drawing.Point(0, 0)
        Me.LocalAcidentePanel.Name = "LocalAcidentePanel"
        Me.LocalAcidentePanel.Size = New System.Drawing.Size(731, 275)
        Me.LocalAcidentePanel.TabIndex = 19
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LocalAcidenteFrame})
        Me.ShapeContainer4.Size = New System.Drawing.Size(729, 273)
        Me.ShapeContainer4.TabIndex = 19
        Me.ShapeContainer4.TabStop = False
        '
        'LocalAcidenteFrame
        '
        Me.LocalAcidenteFrame.BorderColor = System.Drawing.Color.Transparent
        Me.LocalAcidenteFrame.Location = New System.Drawing.Point(3, 2)
        Me.LocalAcidenteFrame.Name = "LocalAcidenteFrame"
        Me.LocalAcidenteFrame.Size = New System.Drawing.Size(724, 268)
        '
        'NumeroTextBox
        '
        Me.NumeroTextBox.Location = New System.Drawing.Point(678, 24)
        Me.NumeroTextBox.MaxLength = 10
        Me.NumeroTextBox.Name = "NumeroTextBox"
        Me.NumeroTextBox.Size = New System.Drawing.Size(41, 21)
        Me.NumeroTextBox.TabIndex = 2
        Me.NumeroTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TipoLocalComboBox
        '
        Me.TipoLocalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoLocalComboBox.FormattingEnabled = True
        Me.TipoLocalComboBox.Items.AddRange(New Object() {"1. Estabelecimento do Empregador no Brasil", "2. Estabelecimento do Empregador no Exterior", "3. Estabelecimento de terceiros onde o empregador presta serviços", "4. Via Pública", "5. Área Rural", "6. Embarcação", "9. Outros"})
        Me.TipoLocalComboBox.Location = New System.Drawing.Point(11, 24)
        Me.TipoLocalComboBox.Name = "TipoLocalComboBox"
        Me.TipoLocalComboBox.Size = New System.Drawing.Size(342, 21)
        Me.TipoLocalComboBox.TabIndex = 0
        '
        'MunicipioDescricaoTextBox
        '
        Me.MunicipioDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MunicipioDescricaoTextBox.Location = New System.Drawing.Point(86, 114)
        Me.MunicipioDescricaoTextBox.Name = "MunicipioDescricaoTextBox"
        Me.MunicipioDescricaoTextBox.ReadOnly = True
        Me.MunicipioDescricaoTextBox.Size = New System.Drawing.Size(473, 21)
        Me.MunicipioDescricaoTextBox.TabIndex = 6
        '
        'MunicipioTextBox
        '
        Me.MunicipioTextBox.Location = New System.Drawing.Point(11, 114)
        Me.MunicipioTextBox.MaxLength = 7
        Me.MunicipioTextBox.Name = "MunicipioTextBox"
        Me.MunicipioTextBox.Size = New System.Drawing.Size(72, 21)
        Me.MunicipioTextBox.TabIndex = 5
        Me.MunicipioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MunicipioCEPTextBox
        '
        Me.MunicipioCEPTextBox.Location = New System.Drawing.Point(598, 114)
        Me.MunicipioCEPTextBox.MaxLength = 12
        Me.MunicipioCEPTextBox.Name = "MunicipioCEPTextBox"
        Me.MunicipioCEPTextBox.Size = New System.Drawing.Size(121, 21)
        Me.MunicipioCEPTextBox.TabIndex = 8
        '
        'MunicipioUFTextBox
        '
        Me.MunicipioUFTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MunicipioUFTextBox.Location = New System.Drawing.Point(562, 114)
        Me.MunicipioUFTextBox.Name = "MunicipioUFTextBox"
        Me.MunicipioUFTextBox.ReadOnly = True
        Me.MunicipioUFTextBox.Size = New System.Drawing.Size(30, 21)
        Me.MunicipioUFTextBox.TabIndex = 7
        Me.MunicipioUFTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LogradouroTextBox
        '
        Me.LogradouroTextBox.Location = New System.Drawing.Point(359, 24)
        Me.LogradouroTextBox.MaxLength = 80
        Me.LogradouroTextBox.Name = "LogradouroTextBox"
        Me.LogradouroTextBox.Size = New System.Drawing.Size(313, 21)
        Me.LogradouroTextBox.TabIndex = 1
        '
        'CNPJTextBox
        '
        Me.CNPJTextBox.Location = New System.Drawing.Point(588, 70)
        Me.CNPJTextBox.Name = "CNPJTextBox"
        Me.CNPJTextBox.Size = New System.Drawing.Size(131, 21)
        Me.CNPJTextBox.TabIndex = 4
        '
        'EspecificacaoTextBox
        '
        Me.EspecificacaoTextBox.Location = New System.Drawing.Point(11, 70)
        Me.EspecificacaoTextBox.MaxLength = 50
        Me.EspecificacaoTextBox.Name = "EspecificacaoTextBox"
        Me.EspecificacaoTextBox.Size = New System.Drawing.Size(571, 21)
        Me.EspecificacaoTextBox.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(595, 97)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(26, 13)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "CEP"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Tipo de Local*"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(179, 13)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Especificação do Local do Acidente*"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(585, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "CGC / CNPJ"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(675, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 13)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Número"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 97)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(158, 13)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Município do Local do Acidente*"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(356, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(126, 13)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Descrição do Logradouro"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(559, 97)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(26, 13)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "UF*"
        '
        'PartesAtingidasPage
        '
        Me.PartesAtingidasPage.BackColor = System.Drawing.SystemColors.Control
        Me.PartesAtingidasPage.Controls.Add(Me.PartesCorpoPanel)
        Me.PartesAtingidasPage.Location = New System.Drawing.Point(4, 22)
        Me.PartesAtingidasPage.Name = "PartesAtingidasPage"
        Me.PartesAtingidasPage.Size = New System.Drawing.Size(731, 275)
        Me.PartesAtingidasPage.TabIndex = 2
        Me.PartesAtingidasPage.Text = "Partes do Corpo Atingidas pelo Acidente"
        '
        'PartesCorpoPanel
        '
        Me.PartesCorpoPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PartesCorpoPanel.Controls.Add(Me.ShapeContainer5)
        Me.PartesCorpoPanel.Controls.Add(Me.PartesCorpoGridControl)
        Me.PartesCorpoPanel.Controls.Add(Me.IncluirParteCorpoButton)
        Me.PartesCorpoPanel.Controls.Add(Me.LateralidadeComboBox)
        Me.PartesCorpoPanel.Controls.Add(Me.ParteCorpoTextBox)
        Me.PartesCorpoPanel.Controls.Add(Me.ParteCorpoDescricaoTextBox)
        Me.PartesCorpoPanel.Controls.Add(Me.Label27)
        Me.PartesCorpoPanel.Controls.Add(Me.Label28)
        Me.PartesCorpoPanel.Controls.Add(Me.Label29)
        Me.PartesCorpoPanel.Location = New System.Drawing.Point(0, 0)
        Me.PartesCorpoPanel.Name = "PartesCorpoPanel"
        Me.PartesCorpoPanel.Size = New System.Drawing.Size(731, 275)
        Me.PartesCorpoPanel.TabIndex = 5
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ParteCorpoFrame})
        Me.ShapeContainer5.Size = New System.Drawing.Size(729, 273)
        Me.ShapeContainer5.TabIndex = 5
        Me.ShapeContainer5.TabStop = False
        '
        'ParteCorpoFrame
        '
        Me.ParteCorpoFrame.BorderColor = System.Drawing.Color.Transparent
        Me.ParteCorpoFrame.Location = New System.Drawing.Point(2, 2)
        Me.ParteCorpoFrame.Name = "ParteCorpoFrame"
        Me.ParteCorpoFrame.Size = New System.Drawing.Size(724, 268)
        '
        'PartesCorpoGridControl
        '
        Me.PartesCorpoGridControl.DataSource = Me.CATPartesCorpoBindingSource1
        Me.PartesCorpoGridControl.Location = New System.Drawing.Point(9, 93)
        Me.PartesCorpoGridControl.MainView = Me.PartesCorpoGridView
        Me.PartesCorpoGridControl.Name = "PartesCorpoGridControl"
        Me.PartesCorpoGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit2})
        Me.PartesCorpoGridControl.Size = New System.Drawing.Size(711, 172)
        Me.PartesCorpoGridControl.TabIndex = 4
        Me.PartesCorpoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PartesCorpoGridView})
        '
        'CATPartesCorpoBindingSource1
        '
        Me.CATPartesCorpoBindingSource1.DataSource = GetType(Business.CATPartesCorpo)
        '
        'PartesCorpoGridView
        '
        Me.PartesCorpoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colImagemDelete, Me.colCodigoCAT, Me.colID, Me.colCodParteAtingida, Me.colLateralidade, Me.colDeletado, Me.colMaquina, Me.colUsuario, Me.colDataHora, Me.colDescricao, Me.colLateralidadeDescricao})
        Me.PartesCorpoGridView.GridControl = Me.PartesCorpoGridControl
        Me.PartesCorpoGridView.Name = "PartesCorpoGridView"
        Me.PartesCorpoGridView.OptionsCustomization.AllowColumnMoving = False
        Me.PartesCorpoGridView.OptionsCustomization.AllowColumnResizing = False
        Me.PartesCorpoGridView.OptionsCustomization.AllowFilter = False
        Me.PartesCorpoGridView.OptionsCustomization.AllowGroup = False
        Me.PartesCorpoGridView.OptionsCustomization.AllowSort = False
        Me.PartesCorpoGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.PartesCorpoGridView.OptionsView.ShowGroupPanel = False
        Me.PartesCorpoGridView.OptionsView.ShowIndicator = False
        '
        'colImagemDelete
        '
        Me.colImagemDelete.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.colImagemDelete.Name = "colImagemDelete"
        Me.colImagemDelete.OptionsColumn.AllowEdit = False
        Me.colImagemDelete.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImagemDelete.OptionsColumn.AllowIncrementalSearch = False
        Me.colImagemDelete.OptionsColumn.AllowMove = False
        Me.colImagemDelete.OptionsColumn.AllowShowHide = False
        Me.colImagemDelete.OptionsColumn.AllowSize = False
        Me.colImagemDelete.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImagemDelete.OptionsColumn.FixedWidth = True
        Me.colImagemDelete.OptionsColumn.ReadOnly = True
        Me.colImagemDelete.OptionsFilter.AllowAutoFilter = False
        Me.colImagemDelete.OptionsFilter.AllowFilter = False
        Me.colImagemDelete.Visible = True
        Me.colImagemDelete.VisibleIndex = 0
        Me.colImagemDelete.Width = 21
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style16
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        Me.RepositoryItemCheckEdit2.PictureChecked = CType(resources.GetObject("RepositoryItemCheckEdit2.PictureChecked"), System.Drawing.Image)
        Me.RepositoryItemCheckEdit2.PictureGrayed = CType(resources.GetObject("RepositoryItemCheckEdit2.PictureGrayed"), System.Drawing.Image)
        Me.RepositoryItemCheckEdit2.PictureUnchecked = CType(resources.GetObject("RepositoryItemCheckEdit2.PictureUnchecked"), System.Drawing.Image)
        '
        'colCodigoCAT
        '
        Me.colCodigoCAT.FieldName = "CodigoCAT"
        Me.colCodigoCAT.Name = "colCodigoCAT"
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'colCodParteAtingida
        '
        Me.colCodParteAtingida.FieldName = "CodParteAtingida"
        Me.colCodParteAtingida.Name = "colCodParteAtingida"
        '
        'colLateralidade
        '
        Me.colLateralidade.FieldName = "Lateralidade"
        Me.colLateralidade.Name = "colLateralidade"
        '
        'colDeletado
        '
        Me.colDeletado.FieldName = "Deletado"
        Me.colDeletado.Name = "colDeletado"
        '
        'colMaquina
        '
        Me.colMaquina.FieldName = "Maquina"
        Me.colMaquina.Name = "colMaquina"
        '
        'colUsuario
        '
        Me.colUsuario.FieldName = "Usuario"
        Me.colUsuario.Name = "colUsuario"
        '
        'colDataHora
        '
        Me.colDataHora.FieldName = "DataHora"
        Me.colDataHora.Name = "colDataHora"
        '
        'colDescricao
        '
        Me.colDescricao.Caption = "Código - Partes do Corpo Atingidas"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.OptionsColumn.AllowEdit = False
        Me.colDescricao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricao.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricao.OptionsColumn.AllowMove = False
        Me.colDescricao.OptionsColumn.AllowShowHide = False
        Me.colDescricao.OptionsColumn.AllowSize = False
        Me.colDescricao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricao.OptionsColumn.FixedWidth = True
        Me.colDescricao.OptionsColumn.ReadOnly = True
        Me.colDescricao.OptionsFilter.AllowAutoFilter = False
        Me.colDescricao.OptionsFilter.AllowFilter = False
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 1
        Me.colDescricao.Width = 482
        '
        'colLateralidadeDescricao
        '
        Me.colLateralidadeDescricao.Caption = "Lateralidade"
        Me.colLateralidadeDescricao.FieldName = "LateralidadeDescricao"
        Me.colLateralidadeDescricao.Name = "colLateralidadeDescricao"
        Me.colLateralidadeDescricao.OptionsColumn.AllowEdit = False
        Me.colLateralidadeDescricao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLateralidadeDescricao.OptionsColumn.AllowIncrementalSearch = False
        Me.colLateralidadeDescricao.OptionsColumn.AllowMove = False
        Me.colLateralidadeDescricao.OptionsColumn.AllowShowHide = False
        Me.colLateralidadeDescricao.OptionsColumn.AllowSize = False
        Me.colLateralidadeDescricao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLateralidadeDescricao.OptionsColumn.FixedWidth = True
        Me.colLateralidadeDescricao.OptionsColumn.ReadOnly = True
        Me.colLateralidadeDescricao.OptionsFilter.AllowAutoFilter = False
        Me.colLateralidadeDescricao.OptionsFilter.AllowFilter = False
        Me.colLateralidadeDescricao.Visible = True
        Me.colLateralidadeDescricao.VisibleIndex = 2
        '
        'IncluirParteCorpoButton
        '
        Me.IncluirParteCorpoButton.BackColor = System.Drawing.Color.Transparent
        Me.IncluirParteCorpoButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IncluirParteCorpoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IncluirParteCorpoButton.Image = CType(resources.GetObject("IncluirParteCorpoButton.Image"), System.Drawing.Image)
        Me.IncluirParteCorpoButton.Location = New System.Drawing.Point(615, 49)
        Me.IncluirParteCorpoButton.Name = "IncluirParteCorpoButton"
        Me.IncluirParteCorpoButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IncluirParteCorpoButton.Size = New System.Drawing.Size(105, 38)
        Me.IncluirParteCorpoButton.TabIndex = 3
        Me.IncluirParteCorpoButton.Text = "Incluir"
        Me.IncluirParteCorpoButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IncluirParteCorpoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IncluirParteCorpoButton.UseVisualStyleBackColor = False
        '
        'LateralidadeComboBox
        '
        Me.LateralidadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LateralidadeComboBox.FormattingEnabled = True
        Me.LateralidadeComboBox.Items.AddRange(New Object() {"0. Não Aplicável", "1. Esquerda", "2. Direita", "3. Ambas"})
        Me.LateralidadeComboBox.Location = New System.Drawing.Point(615, 22)
        Me.LateralidadeComboBox.Name = "LateralidadeComboBox"
        Me.LateralidadeComboBox.Size = New System.Drawing.Size(105, 21)
        Me.LateralidadeComboBox.TabIndex = 2
        '
        'ParteCorpoTextBox
        '
        Me.ParteCorpoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.ParteCorpoTextBox.MaxLength = 9
        Me.ParteCorpoTextBox.Name = "ParteCorpoTextBox"
        Me.ParteCorpoTextBox.Size = New System.Drawing.Size(83, 21)
        Me.ParteCorpoTextBox.TabIndex = 0
        Me.ParteCorpoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ParteCorpoDescricaoTextBox
        '
        Me.ParteCorpoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ParteCorpoDescricaoTextBox.Location = New System.Drawing.Point(95, 24)
        Me.ParteCorpoDescricaoTextBox.Multiline = True
        Me.ParteCorpoDescricaoTextBox.Name = "ParteCorpoDescricaoTextBox"
        Me.ParteCorpoDescricaoTextBox.ReadOnly = True
        Me.ParteCorpoDescricaoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ParteCorpoDescricaoTextBox.Size = New System.Drawing.Size(514, 65)
        Me.ParteCorpoDescricaoTextBox.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 7)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(86, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Parte do Corpo*"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(92, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 13)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Descrição"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(612, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 13)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Lateralidade*"
        '
        'AgenteCausadorPage
        '
        Me.AgenteCausadorPage.BackColor = System.Drawing.SystemColors.Control
        Me.AgenteCausadorPage.Controls.Add(Me.AgenteCausadorPanel)
        Me.AgenteCausadorPage.Location = New System.Drawing.Point(4, 22)
        Me.AgenteCausadorPage.Name = "AgenteCausadorPage"
        Me.AgenteCausadorPage.Size = New System.Drawing.Size(731, 275)
        Me.AgenteCausadorPage.TabIndex = 3
        Me.AgenteCausadorPage.Text = "Agente Causador"
        '
        'AgenteCausadorPanel
        '
        Me.AgenteCausadorPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AgenteCausadorPanel.Controls.Add(Me.ShapeContainer6)
        Me.AgenteCausadorPanel.Controls.Add(Me.AgenteCausadorGridControl)
        Me.AgenteCausadorPanel.Controls.Add(Me.TipoAgenteCausadorTextBox)
        Me.AgenteCausadorPanel.Controls.Add(Me.IncluirAgenteCausadorButton)
        Me.AgenteCausadorPanel.Controls.Add(Me.AgenteCausadorTextBox)
        Me.AgenteCausadorPanel.Controls.Add(Me.AgenteCausadorDescricaoTextBox)
        Me.AgenteCausadorPanel.Controls.Add(Me.Label32)
        Me.AgenteCausadorPanel.Controls.Add(Me.Label31)
        Me.AgenteCausadorPanel.Controls.Add(Me.Label30)
        Me.AgenteCausadorPanel.Location = New System.Drawing.Point(0, 0)
        Me.AgenteCausadorPanel.Name = "AgenteCausadorPanel"
        Me.AgenteCausadorPanel.Size = New System.Drawing.Size(731, 275)
        Me.AgenteCausadorPanel.TabIndex = 12
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.AgenteCausadorFrame})
        Me.ShapeContainer6.Size = New System.Drawing.Size(729, 273)
        Me.ShapeContainer6.TabIndex = 12
        Me.ShapeContainer6.TabStop = False
        '
        'AgenteCausadorFrame
        '
        Me.AgenteCausadorFrame.BorderColor = System.Drawing.Color.Transparent
        Me.AgenteCausadorFrame.Location = New System.Drawing.Point(2, 2)
        Me.AgenteCausadorFrame.Name = "AgenteCausadorFrame"
        Me.AgenteCausadorFrame.Size = New System.Drawing.Size(724, 268)
        '
        'AgenteCausadorGridControl
        '
        Me.AgenteCausadorGridControl.DataSource = Me.CATAgentesCausadoresBindingSource
        Me.AgenteCausadorGridControl.Location = New System.Drawing.Point(9, 95)
        Me.AgenteCausadorGridControl.MainView = Me.AgenteCausadorGridView
        Me.AgenteCausadorGridControl.Name = "AgenteCausadorGridControl"
        Me.AgenteCausadorGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.AgenteCausadorGridControl.Size = New System.Drawing.Size(711, 170)
        Me.AgenteCausadorGridControl.TabIndex = 4
        Me.AgenteCausadorGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.AgenteCausadorGridView})
        '
        'CATAgentesCausadoresBindingSource
        '
        Me.CATAgentesCausadoresBindingSource.DataSource = GetType(Business.CATAgentesCausadores)
        '
        'AgenteCausadorGridView
        '
        Me.AgenteCausadorGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colImagemDelete2, Me.colCodigoCAT1, Me.colID1, Me.colCodAgenteCausador, Me.colDeletado1, Me.colMaquina1, Me.colUsuario1, Me.colDataHora1, Me.colTipo, Me.colDescricao1})
        Me.AgenteCausadorGridView.GridControl = Me.AgenteCausadorGridControl
        Me.AgenteCausadorGridView.Name = "AgenteCausadorGridView"
        Me.AgenteCausadorGridView.OptionsCustomization.AllowColumnMoving = False
        Me.AgenteCausadorGridView.OptionsCustomization.AllowColumnResizing = False
        Me.AgenteCausadorGridView.OptionsCustomization.AllowFilter = False
        Me.AgenteCausadorGridView.OptionsCustomization.AllowGroup = False
        Me.AgenteCausadorGridView.OptionsCustomization.AllowSort = False
        Me.AgenteCausadorGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.AgenteCausadorGridView.OptionsView.ShowGroupPanel = False
        Me.AgenteCausadorGridView.OptionsView.ShowIndicator = False
        '
        'colImagemDelete2
        '
        Me.colImagemDelete2.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colImagemDelete2.Name = "colImagemDelete2"
        Me.colImagemDelete2.OptionsColumn.AllowEdit = False
        Me.colImagemDelete2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImagemDelete2.OptionsColumn.AllowIncrementalSearch = False
        Me.colImagemDelete2.OptionsColumn.AllowMove = False
        Me.colImagemDelete2.OptionsColumn.AllowShowHide = False
        Me.colImagemDelete2.OptionsColumn.AllowSize = False
        Me.colImagemDelete2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImagemDelete2.OptionsColumn.FixedWidth = True
        Me.colImagemDelete2.OptionsColumn.ReadOnly = True
        Me.colImagemDelete2.OptionsFilter.AllowAutoFilter = False
        Me.colImagemDelete2.OptionsFilter.AllowFilter = False
        Me.colImagemDelete2.Visible = True
        Me.colImagemDelete2.VisibleIndex = 0
        Me.colImagemDelete2.Width = 26
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style16
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.PictureChecked = CType(resources.GetObject("RepositoryItemCheckEdit1.PictureChecked"), System.Drawing.Image)
        Me.RepositoryItemCheckEdit1.PictureGrayed = CType(resources.GetObject("RepositoryItemCheckEdit1.PictureGrayed"), System.Drawing.Image)
        Me.RepositoryItemCheckEdit1.PictureUnchecked = CType(resources.GetObject("RepositoryItemCheckEdit1.PictureUnchecked"), System.Drawing.Image)
        '
        'colCodigoCAT1
        '
        Me.colCodigoCAT1.FieldName = "CodigoCAT"
        Me.colCodigoCAT1.Name = "colCodigoCAT1"
        '
        'colID1
        '
        Me.colID1.FieldName = "ID"
        Me.colID1.Name = "colID1"
        '
        'colCodAgenteCausador
        '
        Me.colCodAgenteCausador.FieldName = "CodAgenteCausador"
        Me.colCodAgenteCausador.Name = "colCodAgenteCausador"
        '
        'colDeletado1
        '
        Me.colDeletado1.FieldName = "Deletado"
        Me.colDeletado1.Name = "colDeletado1"
        '
        'colMaquina1
        '
        Me.colMaquina1.FieldName = "Maquina"
        Me.colMaquina1.Name = "colMaquina1"
        '
        'colUsuario1
        '
        Me.colUsuario1.FieldName = "Usuario"
        Me.colUsuario1.Name = "colUsuario1"
        '
        'colDataHora1
        '
        Me.colDataHora1.FieldName = "DataHora"
        Me.colDataHora1.Name = "colDataHora1"
        '
        'colTipo
        '
        Me.colTipo.FieldName = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.OptionsColumn.AllowEdit = False
        Me.colTipo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipo.OptionsColumn.AllowIncrementalSearch = False
        Me.colTipo.OptionsColumn.AllowMove = False
        Me.colTipo.OptionsColumn.AllowShowHide = False
        Me.colTipo.OptionsColumn.AllowSize = False
        Me.colTipo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipo.OptionsColumn.FixedWidth = True
        Me.colTipo.OptionsColumn.ReadOnly = True
        Me.colTipo.OptionsFilter.AllowAutoFilter = False
        Me.colTipo.OptionsFilter.AllowFilter = False
        Me.colTipo.Visible = True
        Me.colTipo.VisibleIndex = 2
        Me.colTipo.Width = 131
        '
        'colDescricao1
        '
        Me.colDescricao1.Caption = "Código - Agente Causador"
        Me.colDescricao1.FieldName = "Descricao"
        Me.colDescricao1.Name = "colDescricao1"
        Me.colDescricao1.OptionsColumn.AllowEdit = False
        Me.colDescricao1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricao1.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricao1.OptionsColumn.AllowMove = False
        Me.colDescricao1.OptionsColumn.AllowShowHide = False
        Me.colDescricao1.OptionsColumn.AllowSize = False
        Me.colDescricao1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricao1.OptionsColumn.FixedWidth = True
        Me.colDescricao1.OptionsColumn.ReadOnly = True
        Me.colDescricao1.OptionsFilter.AllowAutoFilter = False
        Me.colDescricao1.OptionsFilter.AllowFilter = False
        Me.colDescricao1.Visible = True
        Me.colDescricao1.VisibleIndex = 1
        Me.colDescricao1.Width = 547
        '
        'TipoAgenteCausadorTextBox
        '
        Me.TipoAgenteCausadorTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TipoAgenteCausadorTextBox.Location = New System.Drawing.Point(594, 24)
        Me.TipoAgenteCausadorTextBox.Name = "TipoAgenteCausadorTextBox"
        Me.TipoAgenteCausadorTextBox.ReadOnly = True
        Me.TipoAgenteCausadorTextBox.Size = New System.Drawing.Size(126, 21)
        Me.TipoAgenteCausadorTextBox.TabIndex = 2
        '
        'IncluirAgenteCausadorButton
        '
        Me.IncluirAgenteCausadorButton.BackColor = System.Drawing.Color.Transparent
        Me.IncluirAgenteCausadorButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IncluirAgenteCausadorButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IncluirAgenteCausadorButton.Image = CType(resources.GetObject("IncluirAgenteCausadorButton.Image"), System.Drawing.Image)
        Me.IncluirAgenteCausadorButton.Location = New System.Drawing.Point(594, 50)
        Me.IncluirAgenteCausadorButton.Name = "IncluirAgenteCausadorButton"
        Me.IncluirAgenteCausadorButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IncluirAgenteCausadorButton.Size = New System.Drawing.Size(126, 39)
        Me.IncluirAgenteCausadorButton.TabIndex = 3
        Me.IncluirAgenteCausadorButton.Text = "Incluir"
        Me.IncluirAgenteCausadorButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IncluirAgenteCausadorButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IncluirAgenteCausadorButton.UseVisualStyleBackColor = False
        '
        'AgenteCausadorTextBox
        '
        Me.AgenteCausadorTextBox.Location = New System.Drawing.Point(9, 24)
        Me.AgenteCausadorTextBox.MaxLength = 9
        Me.AgenteCausadorTextBox.Name = "AgenteCausadorTextBox"
        Me.AgenteCausadorTextBox.Size = New System.Drawing.Size(94, 21)
        Me.AgenteCausadorTextBox.TabIndex = 0
        Me.AgenteCausadorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AgenteCausadorDescricaoTextBox
        '
        Me.AgenteCausadorDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.AgenteCausadorDescricaoTextBox.Location = New System.Drawing.Point(106, 24)
        Me.AgenteCausadorDescricaoTextBox.Multiline = True
        Me.AgenteCausadorDescricaoTextBox.Name = "AgenteCausadorDescricaoTextBox"
        Me.AgenteCausadorDescricaoTextBox.ReadOnly = True
        Me.AgenteCausadorDescricaoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AgenteCausadorDescricaoTextBox.Size = New System.Drawing.Size(482, 65)
        Me.AgenteCausadorDescricaoTextBox.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(97, 13)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "Agente Causador*"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(103, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 13)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "Descrição"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(591, 7)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(114, 13)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "Tipo Agente Causador"
        '
        'TestemunhasPage
        '
        Me.TestemunhasPage.BackColor = System.Drawing.SystemColors.Control
        Me.TestemunhasPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TestemunhasPage.Controls.Add(Me.TabTestemunha)
        Me.TestemunhasPage.Location = New System.Drawing.Point(4, 22)
        Me.TestemunhasPage.Name = "TestemunhasPage"
        Me.TestemunhasPage.Size = New System.Drawing.Size(752, 313)
        Me.TestemunhasPage.TabIndex = 2
        Me.TestemunhasPage.Text = "Testemunhas"
        '
        'TabTestemunha
        '
        Me.TabTestemunha.Controls.Add(Me.Testemunha1Page)
        Me.TabTestemunha.Controls.Add(Me.Testemunha2Page)
        Me.TabTestemunha.Location = New System.Drawing.Point(5, 5)
        Me.TabTestemunha.Name = "TabTestemunha"
        Me.TabTestemunha.SelectedIndex = 0
        Me.TabTestemunha.Size = New System.Drawing.Size(740, 177)
        Me.TabTestemunha.TabIndex = 0
        '
        'Testemunha1Page
        '
        Me.Testemunha1Page.BackColor = System.Drawing.SystemColors.Control
        Me.Testemunha1Page.Controls.Add(Me.Testemunha1Panel)
        Me.Testemunha1Page.Location = New System.Drawing.Point(4, 22)
        Me.Testemunha1Page.Name = "Testemunha1Page"
        Me.Testemunha1Page.Padding = New System.Windows.Forms.Padding(3)
        Me.Testemunha1Page.Size = New System.Drawing.Size(732, 151)
        Me.Testemunha1Page.TabIndex = 0
        Me.Testemunha1Page.Text = "Testemunha 1"
        '
        'Testemunha1Panel
        '
        Me.Testemunha1Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Testemunha1Panel.Controls.Add(Me.ShapeContainer7)
        Me.Testemunha1Panel.Controls.Add(Me.Importar1Button)
        Me.Testemunha1Panel.Controls.Add(Me.Telefone1TextBox)
        Me.Testemunha1Panel.Controls.Add(Me.UF1TextBox)
        Me.Testemunha1Panel.Controls.Add(Me.Cidade1TextBox)
        Me.Testemunha1Panel.Controls.Add(Me.CEP1TextBox)
        Me.Testemunha1Panel.Controls.Add(Me.Bairro1TextBox)
        Me.Testemunha1Panel.Controls.Add(Me.Endereco1TextBox)
        Me.Testemunha1Panel.Controls.Add(Me.Testemunha1TextBox)
        Me.Testemunha1Panel.Controls.Add(Me.Label33)
        Me.Testemunha1Panel.Controls.Add(Me.Label34)
        Me.Testemunha1Panel.Controls.Add(Me.Label35)
        Me.Testemunha1Panel.Controls.Add(Me.Label36)
        Me.Testemunha1Panel.Controls.Add(Me.Label37)
        Me.Testemunha1Panel.Controls.Add(Me.Label38)
        Me.Testemunha1Panel.Controls.Add(Me.Label39)
        Me.Testemunha1Panel.Location = New System.Drawing.Point(0, 0)
        Me.Testemunha1Panel.Name = "Testemunha1Panel"
        Me.Testemunha1Panel.Size = New System.Drawing.Size(732, 151)
        Me.Testemunha1Panel.TabIndex = 1
        '
        'ShapeContainer7
        '
        Me.ShapeContainer7.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Testemunha1Frame})
        Me.ShapeContainer7.Size = New System.Drawing.Size(730, 149)
        Me.ShapeContainer7.TabIndex = 8
        Me.ShapeContainer7.TabStop = False
        '
        'Testemunha1Frame
        '
        Me.Testemunha1Frame.BorderColor = System.Drawing.Color.Transparent
        Me.Testemunha1Frame.Location = New System.Drawing.Point(4, 4)
        Me.Testemunha1Frame.Name = "Testemunha1Frame"
        Me.Testemunha1Frame.Size = New System.Drawing.Size(725, 144)
        '
        'Importar1Button
        '
        Me.Importar1Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Importar1Button.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Importar1Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Importar1Button.Image = CType(resources.GetObject("Importar1Button.Image"), System.Drawing.Image)
        Me.Importar1Button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Importar1Button.Location = New System.Drawing.Point(603, 95)
        Me.Importar1Button.Name = "Importar1Button"
        Me.Importar1Button.Size = New System.Drawing.Size(116, 35)
        Me.Importar1Button.TabIndex = 7
        Me.Importar1Button.Text = "Importar dos Funcionários"
        Me.Importar1Button.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Importar1Button.UseVisualStyleBackColor = True
        '
        'Telefone1TextBox
        '
        Me.Telefone1TextBox.Location = New System.Drawing.Point(584, 68)
        Me.Telefone1TextBox.MaxLength = 11
        Me.Telefone1TextBox.Name = "Telefone1TextBox"
        Me.Telefone1TextBox.Size = New System.Drawing.Size(135, 21)
        Me.Telefone1TextBox.TabIndex = 6
        '
        'UF1TextBox
        '
        Me.UF1TextBox.Location = New System.Drawing.Point(550, 68)
        Me.UF1TextBox.MaxLength = 2
        Me.UF1TextBox.Name = "UF1TextBox"
        Me.UF1TextBox.Size = New System.Drawing.Size(28, 21)
        Me.UF1TextBox.TabIndex = 5
        Me.UF1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cidade1TextBox
        '
        Me.Cidade1TextBox.Location = New System.Drawing.Point(298, 68)
        Me.Cidade1TextBox.MaxLength = 255
        Me.Cidade1TextBox.Name = "Cidade1TextBox"
        Me.Cidade1TextBox.Size = New System.Drawing.Size(249, 21)
        Me.Cidade1TextBox.TabIndex = 4
        '
        'CEP1TextBox
        '
        Me.CEP1TextBox.Location = New System.Drawing.Point(212, 68)
        Me.CEP1TextBox.MaxLength = 10
        Me.CEP1TextBox.Name = "CEP1TextBox"
        Me.CEP1TextBox.Size = New System.Drawing.Size(80, 21)
        Me.CEP1TextBox.TabIndex = 3
        '
        'Bairro1TextBox
        '
        Me.Bairro1TextBox.Location = New System.Drawing.Point(11, 68)
        Me.Bairro1TextBox.MaxLength = 255
        Me.Bairro1TextBox.Name = "Bairro1TextBox"
        Me.Bairro1TextBox.Size = New System.Drawing.Size(195, 21)
        Me.Bairro1TextBox.TabIndex = 2
        '
        'Endereco1TextBox
        '
        Me.Endereco1TextBox.Location = New System.Drawing.Point(356, 24)
        Me.Endereco1TextBox.MaxLength = 255
        Me.Endereco1TextBox.Name = "Endereco1TextBox"
        Me.Endereco1TextBox.Size = New System.Drawing.Size(363, 21)
        Me.Endereco1TextBox.TabIndex = 1
        '
        'Testemunha1TextBox
        '
        Me.Testemunha1TextBox.Location = New System.Drawing.Point(11, 24)
        Me.Testemunha1TextBox.MaxLength = 255
        Me.Testemunha1TextBox.Name = "Testemunha1TextBox"
        Me.Testemunha1TextBox.Size = New System.Drawing.Size(339, 21)
        Me.Testemunha1TextBox.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 7)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Nome"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(353, 7)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(164, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Endereço - Rua / Av / nº / comp."
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 51)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(35, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Bairro"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(209, 51)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(26, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "CEP"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(547, 51)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 13)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "UF"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(295, 51)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 13)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "Cidade"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(581, 51)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(49, 13)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "Telefone"
        '
        'Testemunha2Page
        '
        Me.Testemunha2Page.BackColor = System.Drawing.SystemColors.Control
        Me.Testemunha2Page.Controls.Add(Me.Testemunha2Panel)
        Me.Testemunha2Page.Location = New System.Drawing.Point(4, 22)
        Me.Testemunha2Page.Name = "Testemunha2Page"
        Me.Testemunha2Page.Padding = New System.Windows.Forms.Padding(3)
        Me.Testemunha2Page.Size = New System.Drawing.Size(732, 151)
        Me.Testemunha2Page.TabIndex = 1
        Me.Testemunha2Page.Text = "Testemunha 2"
        '
        'Testemunha2Panel
        '
        Me.Testemunha2Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Testemunha2Panel.Controls.Add(Me.ShapeContainer8)
        Me.Testemunha2Panel.Controls.Add(Me.Telefone2TextBox)
        Me.Testemunha2Panel.Controls.Add(Me.UF2TextBox)
        Me.Testemunha2Panel.Controls.Add(Me.Cidade2TextBox)
        Me.Testemunha2Panel.Controls.Add(Me.CEP2TextBox)
        Me.Testemunha2Panel.Controls.Add(Me.Bairro2TextBox)
        Me.Testemunha2Panel.Controls.Add(Me.Endereco2TextBox)
        Me.Testemunha2Panel.Controls.Add(Me.Testemunha2TextBox)
        Me.Testemunha2Panel.Controls.Add(Me.Importar2Button)
        Me.Testemunha2Panel.Controls.Add(Me.Label46)
        Me.Testemunha2Panel.Controls.Add(Me.Label45)
        Me.Testemunha2Panel.Controls.Add(Me.Label44)
        Me.Testemunha2Panel.Controls.Add(Me.Label43)
        Me.Testemunha2Panel.Controls.Add(Me.Label42)
        Me.Testemunha2Panel.Controls.Add(Me.Label41)
        Me.Testemunha2Panel.Controls.Add(Me.Label40)
        Me.Testemunha2Panel.Location = New System.Drawing.Point(0, 0)
        Me.Testemunha2Panel.Name = "Testemunha2Panel"
        Me.Testemunha2Panel.Size = New System.Drawing.Size(732, 151)
        Me.Testemunha2Panel.TabIndex = 22
        '
        'ShapeContainer8
        '
        Me.ShapeContainer8.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer8.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Testemunha2Frame})
        Me.ShapeContainer8.Size = New System.Drawing.Size(730, 149)
        Me.ShapeContainer8.TabIndex = 22
        Me.ShapeContainer8.TabStop = False
        '
        'Testemunha2Frame
        '
        Me.Testemunha2Frame.BorderColor = System.Drawing.Color.Transparent
        Me.Testemunha2Frame.Location = New System.Drawing.Point(2, 2)
        Me.Testemunha2Frame.Name = "Testemunha2Frame"
        Me.Testemunha2Frame.Size = New System.Drawing.Size(725, 144)
        '
        'Telefone2TextBox
        '
        Me.Telefone2TextBox.Location = New System.Drawing.Point(584, 68)
        Me.Telefone2TextBox.MaxLength = 11
        Me.Telefone2TextBox.Name = "Telefone2TextBox"
        Me.Telefone2TextBox.Size = New System.Drawing.Size(135, 21)
        Me.Telefone2TextBox.TabIndex = 6
        '
        'UF2TextBox
        '
        Me.UF2TextBox.Location = New System.Drawing.Point(550, 68)
        Me.UF2TextBox.MaxLength = 2
        Me.UF2TextBox.Name = "UF2TextBox"
        Me.UF2TextBox.Size = New System.Drawing.Size(28, 21)
        Me.UF2TextBox.TabIndex = 5
        Me.UF2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cidade2TextBox
        '
        Me.Cidade2TextBox.Location = New System.Drawing.Point(298, 68)
        Me.Cidade2TextBox.MaxLength = 255
        Me.Cidade2TextBox.Name = "Cidade2TextBox"
        Me.Cidade2TextBox.Size = New System.Drawing.Size(249, 21)
        Me.Cidade2TextBox.TabIndex = 4
        '
        'CEP2TextBox
        '
        Me.CEP2TextBox.Location = New System.Drawing.Point(212, 68)
        Me.CEP2TextBox.MaxLength = 10
        Me.CEP2TextBox.Name = "CEP2TextBox"
        Me.CEP2TextBox.Size = New System.Drawing.Size(80, 21)
        Me.CEP2TextBox.TabIndex = 3
        '
        'Bairro2TextBox
        '
        Me.Bairro2TextBox.Location = New System.Drawing.Point(11, 68)
        Me.Bairro2TextBox.MaxLength = 255
        Me.Bairro2TextBox.Name = "Bairro2TextBox"
        Me.Bairro2TextBox.Size = New System.Drawing.Size(195, 21)
        Me.Bairro2TextBox.TabIndex = 2
        '
        'Endereco2TextBox
        '
        Me.Endereco2TextBox.Location = New System.Drawing.Point(356, 24)
        Me.Endereco2TextBox.MaxLength = 255
        Me.Endereco2TextBox.Name = "Endereco2TextBox"
        Me.Endereco2TextBox.Size = New System.Drawing.Size(363, 21)
        Me.Endereco2TextBox.TabIndex = 1
        '
        'Testemunha2TextBox
        '
        Me.Testemunha2TextBox.Location = New System.Drawing.Point(11, 24)
        Me.Testemunha2TextBox.MaxLength = 255
        Me.Testemunha2TextBox.Name = "Testemunha2TextBox"
        Me.Testemunha2TextBox.Size = New System.Drawing.Size(339, 21)
        Me.Testemunha2TextBox.TabIndex = 0
        '
        'Importar2Button
        '
        Me.Importar2Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Importar2Button.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Importar2Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Importar2Button.Image = CType(resources.GetObject("Importar2Button.Image"), System.Drawing.Image)
        Me.Importar2Button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Importar2Button.Location = New System.Drawing.Point(603, 95)
        Me.Importar2Button.Name = "Importar2Button"
        Me.Importar2Button.Size = New System.Drawing.Size(116, 35)
        Me.Importar2Button.TabIndex = 7
        Me.Importar2Button.Text = "Importar dos Funcionários"
        Me.Importar2Button.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Importar2Button.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 7)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(34, 13)
        Me.Label46.TabIndex = 15
        Me.Label46.Text = "Nome"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(353, 7)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(164, 13)
        Me.Label45.TabIndex = 16
        Me.Label45.Text = "Endereço - Rua / Av / nº / comp."
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 51)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(35, 13)
        Me.Label44.TabIndex = 17
        Me.Label44.Text = "Bairro"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(209, 51)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(26, 13)
        Me.Label43.TabIndex = 18
        Me.Label43.Text = "CEP"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(547, 51)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 13)
        Me.Label42.TabIndex = 19
        Me.Label42.Text = "UF"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(295, 51)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 13)
        Me.Label41.TabIndex = 20
        Me.Label41.Text = "Cidade"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(581, 51)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 13)
        Me.Label40.TabIndex = 21
        Me.Label40.Text = "Telefone"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(769, 417)
        Me.ShapeContainer1.TabIndex = 16
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.Size = New System.Drawing.Size(755, 50)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AcidentadoDescricaoTextBox)
        Me.GroupBox1.Controls.Add(Me.AcidentadoTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(755, 49)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Trabalhador Acidentado(a)*"
        '
        'AcidentadoDescricaoTextBox
        '
        Me.AcidentadoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.AcidentadoDescricaoTextBox.Location = New System.Drawing.Point(73, 19)
        Me.AcidentadoDescricaoTextBox.Name = "AcidentadoDescricaoTextBox"
        Me.AcidentadoDescricaoTextBox.ReadOnly = True
        Me.AcidentadoDescricaoTextBox.Size = New System.Drawing.Size(672, 21)
        Me.AcidentadoDescricaoTextBox.TabIndex = 1
        '
        'AcidentadoTextBox
        '
        Me.AcidentadoTextBox.Location = New System.Drawing.Point(9, 19)
        Me.AcidentadoTextBox.MaxLength = 10
        Me.AcidentadoTextBox.Name = "AcidentadoTextBox"
        Me.AcidentadoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.AcidentadoTextBox.TabIndex = 0
        Me.AcidentadoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'colImagemDelete1
        '
        Me.colImagemDelete1.FieldName = "ImagemDelete"
        Me.colImagemDelete1.Name = "colImagemDelete1"
        Me.colImagemDelete1.Visible = True
        Me.colImagemDelete1.VisibleIndex = 0
        '
        'CATForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 483)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.ArquivosToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CATForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro Acidente de Trabalho - Abertura [CATForm]"
        Me.ArquivosToolStrip.ResumeLayout(False)
        Me.ArquivosToolStrip.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.TabPrincipal.ResumeLayout(False)
        Me.InicialPage.ResumeLayout(False)
        Me.InicialPanel.ResumeLayout(False)
        Me.InicialPanel.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.DadosAcidentePage.ResumeLayout(False)
        Me.TabDadosAcidente.ResumeLayout(False)
        Me.DadosDoAcidentePage.ResumeLayout(False)
        Me.DadosAcidentePanel.ResumeLayout(False)
        Me.DadosAcidentePanel.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.LocalAcidentePage.ResumeLayout(False)
        Me.LocalAcidentePanel.ResumeLayout(False)
        Me.LocalAcidentePanel.PerformLayout()
        Me.PartesAtingidasPage.ResumeLayout(False)
        Me.PartesCorpoPanel.ResumeLayout(False)
        Me.PartesCorpoPanel.PerformLayout()
        CType(Me.PartesCorpoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CATPartesCorpoBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartesCorpoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AgenteCausadorPage.ResumeLayout(False)
        Me.AgenteCausadorPanel.ResumeLayout(False)
        Me.AgenteCausadorPanel.PerformLayout()
        CType(Me.AgenteCausadorGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CATAgentesCausadoresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AgenteCausadorGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TestemunhasPage.ResumeLayout(False)
        Me.TabTestemunha.ResumeLayout(False)
        Me.Testemunha1Page.ResumeLayout(False)
        Me.Testemunha1Panel.ResumeLayout(False)
        Me.Testemunha1Panel.PerformLayout()
        Me.Testemunha2Page.ResumeLayout(False)
        Me.Testemunha2Panel.ResumeLayout(False)
        Me.Testemunha2Panel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
