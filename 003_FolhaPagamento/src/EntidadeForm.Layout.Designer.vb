Partial Class EntidadeForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.arquivoToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.audespToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.cagedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.eSocialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.raisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dirfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.imagemPictureBox = New System.Windows.Forms.PictureBox()
        Me.buscarImagButton = New System.Windows.Forms.Button()
        Me.excluirImagButton = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.RPPSTabPage = New System.Windows.Forms.TabPage()
        Me.cnpjTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.razaoSocialTextBox = New System.Windows.Forms.TextBox()
        Me.codigoEmpresaTextBox = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.IRRFTabPage = New System.Windows.Forms.TabPage()
        Me.valoresDiversosTabPage = New System.Windows.Forms.TabPage()
        Me.planoSaudeTabPage = New System.Windows.Forms.TabPage()
        Me.gestoresTabPage = New System.Windows.Forms.TabPage()
        Me.INSSTabPage = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.salFamValor2INSSTextBox = New System.Windows.Forms.TextBox()
        Me.salFamValor1INSSTextBox = New System.Windows.Forms.TextBox()
        Me.salFamRenda2INSSTextBox = New System.Windows.Forms.TextBox()
        Me.salFamRenda1INSSTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabPrevDed2TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevDed1TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevAliq2TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevAliq1TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevRenda2TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevRenda1TextBox = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.tabPrevDed4TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevDed3TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevAliq4TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevAliq3TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevRenda4TextBox = New System.Windows.Forms.TextBox()
        Me.tabPrevRenda3TextBox = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.tetoINSSCheckBox = New System.Windows.Forms.CheckBox()
        Me.RPPSAcimaTetoCheckBox = New System.Windows.Forms.CheckBox()
        Me.tetoFMSSTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.percFMSSTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.salFamValor2RPPSTextBox = New System.Windows.Forms.TextBox()
        Me.salFamValor1RPPSTextBox = New System.Windows.Forms.TextBox()
        Me.salFamRenda2RPPSTextBox = New System.Windows.Forms.TextBox()
        Me.salFamRenda1RPPSTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.descAcima65TextBox = New System.Windows.Forms.TextBox()
        Me.tetoIsencaoTextBox = New System.Windows.Forms.TextBox()
        Me.deducaoDependenteTextBox = New System.Windows.Forms.TextBox()
        Me.valorMinimoTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tabIRRFDed2TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFDed1TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFAliq2TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFAliq1TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFRenda2TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFRenda1TextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tabIRRFDed4TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFDed3TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFAliq4TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFAliq3TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFRenda4TextBox = New System.Windows.Forms.TextBox()
        Me.tabIRRFRenda3TextBox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.reciboComboBox = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.hollerithComboBox = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.incorporarRescisaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tetoConstitucionalTextBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.salarioEsposaTextBox = New System.Windows.Forms.TextBox()
        Me.salMinFederalTextBox = New System.Windows.Forms.TextBox()
        Me.horasMesTextBox = New System.Windows.Forms.TextBox()
        Me.pisoSalarialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.esquerdaTextBox = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.topoTextBox = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.verbaVereadorTextBox = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.verbaPresidenteCamaraTextBox = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.verbaVicePrefeitoTextBox = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.verbaPrefeitoTextBox = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.anuenioLimiteFaltasTextBox = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.anuenioLimiteAnosTextBox = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.anuCalTempoAnteriorComboBox = New System.Windows.Forms.ComboBox()
        Me.porcAnuenioTextBox = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.sextaPartePorcTextBox = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.sextaParteQuantAnosTextBox = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.limiteAnosTextBox = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.sobrepoeAdicionalComboBox = New System.Windows.Forms.ComboBox()
        Me.inicioTempoServicoTextBox = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.geraSaldoNegativoCheckBox = New System.Windows.Forms.CheckBox()
        Me.relTerminoLancFixoCheckBox = New System.Windows.Forms.CheckBox()
        Me.calcDiferCargaHorariaCheckBox = New System.Windows.Forms.CheckBox()
        Me.calcPropFuncComCheckBox = New System.Windows.Forms.CheckBox()
        Me.calDiasTrabalhadoGroupBox = New System.Windows.Forms.GroupBox()
        Me.diasAuxilioDoencaRGPSTextBox = New System.Windows.Forms.TextBox()
        Me.diasAuxilioDoencaRPPSTextBox = New System.Windows.Forms.TextBox()
        Me.calLicencaSaudeCheckBox = New System.Windows.Forms.CheckBox()
        Me.calDiasTrabalhadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.calAuxilioDoencaIntegralCheckBox = New System.Windows.Forms.CheckBox()
        Me.calAuxilioDoencaCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.reajustaFGTSCheckBox = New System.Windows.Forms.CheckBox()
        Me.reajustaRPPSCheckBox = New System.Windows.Forms.CheckBox()
        Me.reajustaINSSCheckBox = New System.Windows.Forms.CheckBox()
        Me.qtdQuinquenioCheckBox = New System.Windows.Forms.CheckBox()
        Me.faixaSalarialCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataNascCarHorMenCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataAssinaturaCheckBox = New System.Windows.Forms.CheckBox()
        Me.assinaturaCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.deducaoIdade2TextBox = New System.Windows.Forms.TextBox()
        Me.deducaoIdade1TextBox = New System.Windows.Forms.TextBox()
        Me.idade2TextBox = New System.Windows.Forms.TextBox()
        Me.idade1TextBox = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.deducaoIdade4TextBox = New System.Windows.Forms.TextBox()
        Me.deducaoIdade3TextBox = New System.Windows.Forms.TextBox()
        Me.idade4TextBox = New System.Windows.Forms.TextBox()
        Me.idade3TextBox = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.planoFamiliarTextBox = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.plaIndividual2TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndividual1TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndPorc2TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndPorc1TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndRenda2TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndRenda1TextBox = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.plaIndividual4TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndividual3TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndPorc4TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndPorc3TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndRenda4TextBox = New System.Windows.Forms.TextBox()
        Me.plaIndRenda3TextBox = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.calcularValoresButton = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.plaFamiliar2TextBox = New System.Windows.Forms.TextBox()
        Me.plaFamiliar1TextBox = New System.Windows.Forms.TextBox()
        Me.plaFamiliar4TextBox = New System.Windows.Forms.TextBox()
        Me.plaFamiliar3TextBox = New System.Windows.Forms.TextBox()
        Me.planoIndividualTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.incluirButton = New System.Windows.Forms.Button()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.documentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.documentoVicePrefeitoTextBox = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.vicePrefeitoTextBox = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.documentoPrefeitoTextBox = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.prefeitoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.gestoresGridControl = New DevExpress.XtraGrid.GridControl()
        Me.gestoresGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cargoComboBox = New System.Windows.Forms.ComboBox()
        Me.CadastroGestoresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCargo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoCargo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDocumento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColImagemDelete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.principalFrame6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.devolverINSSCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.DtSegregacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.prim15DiaNaoTribCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.dataTetoFMSInssTextBox = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.botoesToolStrip.SuspendLayout()
        Me.arquivoToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.RPPSTabPage.SuspendLayout()
        Me.IRRFTabPage.SuspendLayout()
        Me.valoresDiversosTabPage.SuspendLayout()
        Me.planoSaudeTabPage.SuspendLayout()
        Me.gestoresTabPage.SuspendLayout()
        Me.INSSTabPage.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.calDiasTrabalhadoGroupBox.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.imagemPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gestoresGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gestoresGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CadastroGestoresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.primeiroButton, Me.anteriorButton, Me.proximoButton, Me.ultimoButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(840, 25)
        Me.botoesToolStrip.TabIndex = 0
        'novoButton
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Text = "Novo"
        Me.novoButton.Visible = False
        'alterarButton
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Text = "Alterar"
        'salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Text = "Salvar"
        'excluirButton
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Text = "Excluir"
        Me.excluirButton.Visible = False
        'cancelarButton
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Text = "Cancelar"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        'ultimoButton
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Text = "Último"
        Me.ultimoButton.Visible = False
        'proximoButton
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Text = "Próximo"
        Me.proximoButton.Visible = False
        'anteriorButton
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Text = "Anterior"
        Me.anteriorButton.Visible = False
        'primeiroButton
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Text = "Primeiro"
        Me.primeiroButton.Visible = False
        'pesquisarButton
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Text = "Pesquisar"
        Me.pesquisarButton.Visible = False
        'imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Text = "Imprimir"
        'arquivoToolStrip
        Me.arquivoToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.arquivoToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.arquivoToolStrip.Name = "arquivoToolStrip"
        Me.arquivoToolStrip.Size = New System.Drawing.Size(840, 25)
        Me.arquivoToolStrip.TabIndex = 0
        'ToolStripButton1
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.audespToolStripMenuItem, Me.cagedToolStripMenuItem, Me.eSocialToolStripMenuItem, Me.ToolStripSeparator2, Me.raisToolStripMenuItem, Me.dirfToolStripMenuItem})
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Arquivos"
        'audespToolStripMenuItem
        Me.audespToolStripMenuItem.Name = "audespToolStripMenuItem"
        Me.audespToolStripMenuItem.Text = "Audesp"
        'principalPanel
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.TabControl)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(8, 58)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(824, 653)
        Me.principalPanel.TabIndex = 0
        'cagedToolStripMenuItem
        Me.cagedToolStripMenuItem.Name = "cagedToolStripMenuItem"
        Me.cagedToolStripMenuItem.Text = "Caged"
        'eSocialToolStripMenuItem
        Me.eSocialToolStripMenuItem.Name = "eSocialToolStripMenuItem"
        Me.eSocialToolStripMenuItem.Text = "eSocial"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        'raisToolStripMenuItem
        Me.raisToolStripMenuItem.Name = "raisToolStripMenuItem"
        Me.raisToolStripMenuItem.Text = "Rais"
        'dirfToolStripMenuItem
        Me.dirfToolStripMenuItem.Name = "dirfToolStripMenuItem"
        Me.dirfToolStripMenuItem.Text = "Dirf"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.imagemPictureBox)
        Me.GroupBox2.Controls.Add(Me.buscarImagButton)
        Me.GroupBox2.Controls.Add(Me.excluirImagButton)
        Me.GroupBox2.Location = New System.Drawing.Point(582, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(220, 157)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.Text = "Brasão"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.cnpjTextBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.razaoSocialTextBox)
        Me.GroupBox1.Controls.Add(Me.codigoEmpresaTextBox)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 113)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Entidade"
        'imagemPictureBox
        Me.imagemPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imagemPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imagemPictureBox.Location = New System.Drawing.Point(8, 20)
        Me.imagemPictureBox.Name = "imagemPictureBox"
        Me.imagemPictureBox.Size = New System.Drawing.Size(96, 96)
        Me.imagemPictureBox.TabIndex = 0
        'buscarImagButton
        Me.buscarImagButton.Location = New System.Drawing.Point(118, 20)
        Me.buscarImagButton.Name = "buscarImagButton"
        Me.buscarImagButton.Size = New System.Drawing.Size(75, 23)
        Me.buscarImagButton.TabIndex = 1
        Me.buscarImagButton.Text = "Buscar"
        'excluirImagButton
        Me.excluirImagButton.Location = New System.Drawing.Point(8, 122)
        Me.excluirImagButton.Name = "excluirImagButton"
        Me.excluirImagButton.Size = New System.Drawing.Size(75, 23)
        Me.excluirImagButton.TabIndex = 2
        Me.excluirImagButton.Text = "Excluir"
        'TabControl
        Me.TabControl.Controls.Add(Me.INSSTabPage)
        Me.TabControl.Controls.Add(Me.RPPSTabPage)
        Me.TabControl.Controls.Add(Me.IRRFTabPage)
        Me.TabControl.Controls.Add(Me.valoresDiversosTabPage)
        Me.TabControl.Controls.Add(Me.planoSaudeTabPage)
        Me.TabControl.Controls.Add(Me.gestoresTabPage)
        Me.TabControl.Location = New System.Drawing.Point(8, 171)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(808, 470)
        Me.TabControl.TabIndex = 2
        'RPPSTabPage
        Me.RPPSTabPage.Controls.Add(Me.GroupBox6)
        Me.RPPSTabPage.Controls.Add(Me.GroupBox5)
        Me.RPPSTabPage.Controls.Add(Me.GroupBox11)
        Me.RPPSTabPage.Controls.Add(Me.ShapeContainer3)
        Me.RPPSTabPage.Location = New System.Drawing.Point(4, 22)
        Me.RPPSTabPage.Name = "RPPSTabPage"
        Me.RPPSTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.RPPSTabPage.Size = New System.Drawing.Size(800, 444)
        Me.RPPSTabPage.AutoScroll = True
        Me.RPPSTabPage.TabIndex = 0
        Me.RPPSTabPage.Text = "RPPS"
        'cnpjTextBox
        Me.cnpjTextBox.Location = New System.Drawing.Point(62, 78)
        Me.cnpjTextBox.Name = "cnpjTextBox"
        Me.cnpjTextBox.Size = New System.Drawing.Size(130, 20)
        Me.cnpjTextBox.TabIndex = 5
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "CNPJ"
        'razaoSocialTextBox
        Me.razaoSocialTextBox.Location = New System.Drawing.Point(92, 49)
        Me.razaoSocialTextBox.Name = "razaoSocialTextBox"
        Me.razaoSocialTextBox.Size = New System.Drawing.Size(400, 20)
        Me.razaoSocialTextBox.TabIndex = 3
        'codigoEmpresaTextBox
        Me.codigoEmpresaTextBox.ReadOnly = True
        Me.codigoEmpresaTextBox.Location = New System.Drawing.Point(62, 20)
        Me.codigoEmpresaTextBox.Name = "codigoEmpresaTextBox"
        Me.codigoEmpresaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.codigoEmpresaTextBox.TabIndex = 1
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 52)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Razão Social"
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(8, 23)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Código"
        'IRRFTabPage
        Me.IRRFTabPage.Controls.Add(Me.GroupBox8)
        Me.IRRFTabPage.Controls.Add(Me.ShapeContainer4)
        Me.IRRFTabPage.Location = New System.Drawing.Point(4, 22)
        Me.IRRFTabPage.Name = "IRRFTabPage"
        Me.IRRFTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.IRRFTabPage.Size = New System.Drawing.Size(800, 444)
        Me.IRRFTabPage.AutoScroll = True
        Me.IRRFTabPage.TabIndex = 0
        Me.IRRFTabPage.Text = "IRRF"
        'valoresDiversosTabPage
        Me.valoresDiversosTabPage.Controls.Add(Me.GroupBox9)
        Me.valoresDiversosTabPage.Controls.Add(Me.GroupBox16)
        Me.valoresDiversosTabPage.Controls.Add(Me.GroupBox15)
        Me.valoresDiversosTabPage.Controls.Add(Me.GroupBox14)
        Me.valoresDiversosTabPage.Controls.Add(Me.GroupBox13)
        Me.valoresDiversosTabPage.Controls.Add(Me.GroupBox12)
        Me.valoresDiversosTabPage.Controls.Add(Me.calDiasTrabalhadoGroupBox)
        Me.valoresDiversosTabPage.Controls.Add(Me.GroupBox10)
        Me.valoresDiversosTabPage.Controls.Add(Me.ShapeContainer5)
        Me.valoresDiversosTabPage.Location = New System.Drawing.Point(4, 22)
        Me.valoresDiversosTabPage.Name = "valoresDiversosTabPage"
        Me.valoresDiversosTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.valoresDiversosTabPage.Size = New System.Drawing.Size(800, 444)
        Me.valoresDiversosTabPage.AutoScroll = True
        Me.valoresDiversosTabPage.TabIndex = 0
        Me.valoresDiversosTabPage.Text = "Valores Diversos"
        'planoSaudeTabPage
        Me.planoSaudeTabPage.Controls.Add(Me.GroupBox18)
        Me.planoSaudeTabPage.Controls.Add(Me.GroupBox17)
        Me.planoSaudeTabPage.Controls.Add(Me.ShapeContainer6)
        Me.planoSaudeTabPage.Location = New System.Drawing.Point(4, 22)
        Me.planoSaudeTabPage.Name = "planoSaudeTabPage"
        Me.planoSaudeTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.planoSaudeTabPage.Size = New System.Drawing.Size(800, 444)
        Me.planoSaudeTabPage.AutoScroll = True
        Me.planoSaudeTabPage.TabIndex = 0
        Me.planoSaudeTabPage.Text = "Plano de Saúde"
        'gestoresTabPage
        Me.gestoresTabPage.Controls.Add(Me.GroupBox19)
        Me.gestoresTabPage.Controls.Add(Me.GroupBox20)
        Me.gestoresTabPage.Controls.Add(Me.gestoresGridControl)
        Me.gestoresTabPage.Controls.Add(Me.ShapeContainer7)
        Me.gestoresTabPage.Location = New System.Drawing.Point(4, 22)
        Me.gestoresTabPage.Name = "gestoresTabPage"
        Me.gestoresTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.gestoresTabPage.Size = New System.Drawing.Size(800, 444)
        Me.gestoresTabPage.AutoScroll = True
        Me.gestoresTabPage.TabIndex = 0
        Me.gestoresTabPage.Text = "Gestores"
        'INSSTabPage
        Me.INSSTabPage.Controls.Add(Me.GroupBox4)
        Me.INSSTabPage.Controls.Add(Me.GroupBox3)
        Me.INSSTabPage.Controls.Add(Me.devolverINSSCheckBox)
        Me.INSSTabPage.Controls.Add(Me.ShapeContainer2)
        Me.INSSTabPage.Location = New System.Drawing.Point(4, 22)
        Me.INSSTabPage.Name = "INSSTabPage"
        Me.INSSTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.INSSTabPage.Size = New System.Drawing.Size(800, 444)
        Me.INSSTabPage.AutoScroll = True
        Me.INSSTabPage.TabIndex = 0
        Me.INSSTabPage.Text = "INSS"
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.salFamValor2INSSTextBox)
        Me.GroupBox4.Controls.Add(Me.salFamValor1INSSTextBox)
        Me.GroupBox4.Controls.Add(Me.salFamRenda2INSSTextBox)
        Me.GroupBox4.Controls.Add(Me.salFamRenda1INSSTextBox)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(406, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(384, 84)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.Text = "Salário Família INSS"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.tabPrevDed2TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevDed1TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevAliq2TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevAliq1TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevRenda2TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevRenda1TextBox)
        Me.GroupBox3.Controls.Add(Me.Label88)
        Me.GroupBox3.Controls.Add(Me.Label89)
        Me.GroupBox3.Controls.Add(Me.Label90)
        Me.GroupBox3.Controls.Add(Me.Label91)
        Me.GroupBox3.Controls.Add(Me.tabPrevDed4TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevDed3TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevAliq4TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevAliq3TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevRenda4TextBox)
        Me.GroupBox3.Controls.Add(Me.tabPrevRenda3TextBox)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Controls.Add(Me.Label79)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(384, 161)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.Text = "Tabela de Previdência"
        'salFamValor2INSSTextBox
        Me.salFamValor2INSSTextBox.Location = New System.Drawing.Point(232, 49)
        Me.salFamValor2INSSTextBox.Name = "salFamValor2INSSTextBox"
        Me.salFamValor2INSSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salFamValor2INSSTextBox.TabIndex = 7
        'salFamValor1INSSTextBox
        Me.salFamValor1INSSTextBox.Location = New System.Drawing.Point(232, 20)
        Me.salFamValor1INSSTextBox.Name = "salFamValor1INSSTextBox"
        Me.salFamValor1INSSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salFamValor1INSSTextBox.TabIndex = 3
        'salFamRenda2INSSTextBox
        Me.salFamRenda2INSSTextBox.Location = New System.Drawing.Point(74, 49)
        Me.salFamRenda2INSSTextBox.Name = "salFamRenda2INSSTextBox"
        Me.salFamRenda2INSSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salFamRenda2INSSTextBox.TabIndex = 5
        'salFamRenda1INSSTextBox
        Me.salFamRenda1INSSTextBox.Location = New System.Drawing.Point(74, 20)
        Me.salFamRenda1INSSTextBox.Name = "salFamRenda1INSSTextBox"
        Me.salFamRenda1INSSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salFamRenda1INSSTextBox.TabIndex = 1
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Renda até"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(178, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Valor"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Renda até"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(178, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Valor"
        'Label2
        Me.Label2.Location = New System.Drawing.Point(58, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Renda até"
        'tabPrevDed2TextBox
        Me.tabPrevDed2TextBox.Location = New System.Drawing.Point(250, 68)
        Me.tabPrevDed2TextBox.Name = "tabPrevDed2TextBox"
        Me.tabPrevDed2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevDed2TextBox.TabIndex = 10
        'tabPrevDed1TextBox
        Me.tabPrevDed1TextBox.Location = New System.Drawing.Point(250, 39)
        Me.tabPrevDed1TextBox.Name = "tabPrevDed1TextBox"
        Me.tabPrevDed1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevDed1TextBox.TabIndex = 6
        'tabPrevAliq2TextBox
        Me.tabPrevAliq2TextBox.Location = New System.Drawing.Point(156, 68)
        Me.tabPrevAliq2TextBox.Name = "tabPrevAliq2TextBox"
        Me.tabPrevAliq2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevAliq2TextBox.TabIndex = 9
        'tabPrevAliq1TextBox
        Me.tabPrevAliq1TextBox.Location = New System.Drawing.Point(156, 39)
        Me.tabPrevAliq1TextBox.Name = "tabPrevAliq1TextBox"
        Me.tabPrevAliq1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevAliq1TextBox.TabIndex = 5
        'tabPrevRenda2TextBox
        Me.tabPrevRenda2TextBox.Location = New System.Drawing.Point(62, 68)
        Me.tabPrevRenda2TextBox.Name = "tabPrevRenda2TextBox"
        Me.tabPrevRenda2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevRenda2TextBox.TabIndex = 8
        'tabPrevRenda1TextBox
        Me.tabPrevRenda1TextBox.Location = New System.Drawing.Point(62, 39)
        Me.tabPrevRenda1TextBox.Name = "tabPrevRenda1TextBox"
        Me.tabPrevRenda1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevRenda1TextBox.TabIndex = 4
        'Label88
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(8, 42)
        Me.Label88.Name = "Label88"
        Me.Label88.TabIndex = 3
        Me.Label88.Text = "Faixa 1"
        'Label89
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(8, 71)
        Me.Label89.Name = "Label89"
        Me.Label89.TabIndex = 7
        Me.Label89.Text = "Faixa 2"
        'Label90
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(8, 100)
        Me.Label90.Name = "Label90"
        Me.Label90.TabIndex = 11
        Me.Label90.Text = "Faixa 3"
        'Label91
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(8, 129)
        Me.Label91.Name = "Label91"
        Me.Label91.TabIndex = 15
        Me.Label91.Text = "Faixa 4"
        'tabPrevDed4TextBox
        Me.tabPrevDed4TextBox.Location = New System.Drawing.Point(250, 126)
        Me.tabPrevDed4TextBox.Name = "tabPrevDed4TextBox"
        Me.tabPrevDed4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevDed4TextBox.TabIndex = 18
        'tabPrevDed3TextBox
        Me.tabPrevDed3TextBox.Location = New System.Drawing.Point(250, 97)
        Me.tabPrevDed3TextBox.Name = "tabPrevDed3TextBox"
        Me.tabPrevDed3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevDed3TextBox.TabIndex = 14
        'tabPrevAliq4TextBox
        Me.tabPrevAliq4TextBox.Location = New System.Drawing.Point(156, 126)
        Me.tabPrevAliq4TextBox.Name = "tabPrevAliq4TextBox"
        Me.tabPrevAliq4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevAliq4TextBox.TabIndex = 17
        'tabPrevAliq3TextBox
        Me.tabPrevAliq3TextBox.Location = New System.Drawing.Point(156, 97)
        Me.tabPrevAliq3TextBox.Name = "tabPrevAliq3TextBox"
        Me.tabPrevAliq3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevAliq3TextBox.TabIndex = 13
        'tabPrevRenda4TextBox
        Me.tabPrevRenda4TextBox.Location = New System.Drawing.Point(62, 126)
        Me.tabPrevRenda4TextBox.Name = "tabPrevRenda4TextBox"
        Me.tabPrevRenda4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevRenda4TextBox.TabIndex = 16
        'tabPrevRenda3TextBox
        Me.tabPrevRenda3TextBox.Location = New System.Drawing.Point(62, 97)
        Me.tabPrevRenda3TextBox.Name = "tabPrevRenda3TextBox"
        Me.tabPrevRenda3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabPrevRenda3TextBox.TabIndex = 12
        'Label78
        Me.Label78.Location = New System.Drawing.Point(152, 23)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(90, 13)
        Me.Label78.TabIndex = 1
        Me.Label78.Text = "Alíquota (%)"
        'Label79
        Me.Label79.Location = New System.Drawing.Point(246, 23)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(90, 13)
        Me.Label79.TabIndex = 2
        Me.Label79.Text = "Dedução"
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Controls.Add(Me.tetoFMSSTextBox)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.percFMSSTextBox)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.dataTetoFMSInssTextBox)
        Me.GroupBox6.Controls.Add(Me.Label80)
        Me.GroupBox6.Location = New System.Drawing.Point(406, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(384, 193)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.Text = "Fundo Municipal de Seguridade Social"
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.tetoINSSCheckBox)
        Me.GroupBox7.Controls.Add(Me.RPPSAcimaTetoCheckBox)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 97)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(300, 84)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.Text = "Teto"
        'tetoINSSCheckBox
        Me.tetoINSSCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.tetoINSSCheckBox.Name = "tetoINSSCheckBox"
        Me.tetoINSSCheckBox.Size = New System.Drawing.Size(206, 17)
        Me.tetoINSSCheckBox.TabIndex = 0
        Me.tetoINSSCheckBox.Text = "Teto FMSS igual ao do INSS"
        Me.tetoINSSCheckBox.UseVisualStyleBackColor = True
        'RPPSAcimaTetoCheckBox
        Me.RPPSAcimaTetoCheckBox.Location = New System.Drawing.Point(8, 49)
        Me.RPPSAcimaTetoCheckBox.Name = "RPPSAcimaTetoCheckBox"
        Me.RPPSAcimaTetoCheckBox.Size = New System.Drawing.Size(150, 17)
        Me.RPPSAcimaTetoCheckBox.TabIndex = 1
        Me.RPPSAcimaTetoCheckBox.Text = "RPPS acima do teto"
        Me.RPPSAcimaTetoCheckBox.UseVisualStyleBackColor = True
        'tetoFMSSTextBox
        Me.tetoFMSSTextBox.Location = New System.Drawing.Point(74, 39)
        Me.tetoFMSSTextBox.Name = "tetoFMSSTextBox"
        Me.tetoFMSSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.tetoFMSSTextBox.TabIndex = 2
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Teto FMSS"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Teto e percentual do FMSS"
        'percFMSSTextBox
        Me.percFMSSTextBox.Location = New System.Drawing.Point(280, 39)
        Me.percFMSSTextBox.Name = "percFMSSTextBox"
        Me.percFMSSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.percFMSSTextBox.TabIndex = 4
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(178, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Percentual FMSS"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.salFamValor2RPPSTextBox)
        Me.GroupBox5.Controls.Add(Me.salFamValor1RPPSTextBox)
        Me.GroupBox5.Controls.Add(Me.salFamRenda2RPPSTextBox)
        Me.GroupBox5.Controls.Add(Me.salFamRenda1RPPSTextBox)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(384, 84)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.Text = "Salário Família RPPS"
        'salFamValor2RPPSTextBox
        Me.salFamValor2RPPSTextBox.Location = New System.Drawing.Point(232, 49)
        Me.salFamValor2RPPSTextBox.Name = "salFamValor2RPPSTextBox"
        Me.salFamValor2RPPSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salFamValor2RPPSTextBox.TabIndex = 7
        'salFamValor1RPPSTextBox
        Me.salFamValor1RPPSTextBox.Location = New System.Drawing.Point(232, 20)
        Me.salFamValor1RPPSTextBox.Name = "salFamValor1RPPSTextBox"
        Me.salFamValor1RPPSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salFamValor1RPPSTextBox.TabIndex = 3
        'salFamRenda2RPPSTextBox
        Me.salFamRenda2RPPSTextBox.Location = New System.Drawing.Point(74, 49)
        Me.salFamRenda2RPPSTextBox.Name = "salFamRenda2RPPSTextBox"
        Me.salFamRenda2RPPSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salFamRenda2RPPSTextBox.TabIndex = 5
        'salFamRenda1RPPSTextBox
        Me.salFamRenda1RPPSTextBox.Location = New System.Drawing.Point(74, 20)
        Me.salFamRenda1RPPSTextBox.Name = "salFamRenda1RPPSTextBox"
        Me.salFamRenda1RPPSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salFamRenda1RPPSTextBox.TabIndex = 1
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Renda até"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(178, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Valor"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Renda até"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(178, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Valor"
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.descAcima65TextBox)
        Me.GroupBox8.Controls.Add(Me.tetoIsencaoTextBox)
        Me.GroupBox8.Controls.Add(Me.deducaoDependenteTextBox)
        Me.GroupBox8.Controls.Add(Me.valorMinimoTextBox)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.tabIRRFDed2TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFDed1TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFAliq2TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFAliq1TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFRenda2TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFRenda1TextBox)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.tabIRRFDed4TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFDed3TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFAliq4TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFAliq3TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFRenda4TextBox)
        Me.GroupBox8.Controls.Add(Me.tabIRRFRenda3TextBox)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(784, 238)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.Text = "Tabela de IRRF"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(232, 206)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "Valor Mínimo"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 206)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "Dedução Dependente"
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(196, 177)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "Desconto acima 65 anos"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 177)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Teto Isenção"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 129)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Faixa 4"
        'descAcima65TextBox
        Me.descAcima65TextBox.Location = New System.Drawing.Point(340, 174)
        Me.descAcima65TextBox.Name = "descAcima65TextBox"
        Me.descAcima65TextBox.Size = New System.Drawing.Size(90, 20)
        Me.descAcima65TextBox.TabIndex = 23
        'tetoIsencaoTextBox
        Me.tetoIsencaoTextBox.Location = New System.Drawing.Point(92, 174)
        Me.tetoIsencaoTextBox.Name = "tetoIsencaoTextBox"
        Me.tetoIsencaoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.tetoIsencaoTextBox.TabIndex = 21
        'deducaoDependenteTextBox
        Me.deducaoDependenteTextBox.Location = New System.Drawing.Point(128, 203)
        Me.deducaoDependenteTextBox.Name = "deducaoDependenteTextBox"
        Me.deducaoDependenteTextBox.Size = New System.Drawing.Size(90, 20)
        Me.deducaoDependenteTextBox.TabIndex = 25
        'valorMinimoTextBox
        Me.valorMinimoTextBox.Location = New System.Drawing.Point(316, 203)
        Me.valorMinimoTextBox.Name = "valorMinimoTextBox"
        Me.valorMinimoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.valorMinimoTextBox.TabIndex = 27
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Outros valores do IRRF"
        'tabIRRFDed2TextBox
        Me.tabIRRFDed2TextBox.Location = New System.Drawing.Point(250, 68)
        Me.tabIRRFDed2TextBox.Name = "tabIRRFDed2TextBox"
        Me.tabIRRFDed2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFDed2TextBox.TabIndex = 10
        'tabIRRFDed1TextBox
        Me.tabIRRFDed1TextBox.Location = New System.Drawing.Point(250, 39)
        Me.tabIRRFDed1TextBox.Name = "tabIRRFDed1TextBox"
        Me.tabIRRFDed1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFDed1TextBox.TabIndex = 6
        'tabIRRFAliq2TextBox
        Me.tabIRRFAliq2TextBox.Location = New System.Drawing.Point(156, 68)
        Me.tabIRRFAliq2TextBox.Name = "tabIRRFAliq2TextBox"
        Me.tabIRRFAliq2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFAliq2TextBox.TabIndex = 9
        'tabIRRFAliq1TextBox
        Me.tabIRRFAliq1TextBox.Location = New System.Drawing.Point(156, 39)
        Me.tabIRRFAliq1TextBox.Name = "tabIRRFAliq1TextBox"
        Me.tabIRRFAliq1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFAliq1TextBox.TabIndex = 5
        'tabIRRFRenda2TextBox
        Me.tabIRRFRenda2TextBox.Location = New System.Drawing.Point(62, 68)
        Me.tabIRRFRenda2TextBox.Name = "tabIRRFRenda2TextBox"
        Me.tabIRRFRenda2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFRenda2TextBox.TabIndex = 8
        'tabIRRFRenda1TextBox
        Me.tabIRRFRenda1TextBox.Location = New System.Drawing.Point(62, 39)
        Me.tabIRRFRenda1TextBox.Name = "tabIRRFRenda1TextBox"
        Me.tabIRRFRenda1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFRenda1TextBox.TabIndex = 4
        'Label15
        Me.Label15.Location = New System.Drawing.Point(58, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Renda até"
        'Label16
        Me.Label16.Location = New System.Drawing.Point(152, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Alíquota (%)"
        'Label17
        Me.Label17.Location = New System.Drawing.Point(246, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Dedução"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Faixa 1"
        'tabIRRFDed4TextBox
        Me.tabIRRFDed4TextBox.Location = New System.Drawing.Point(250, 126)
        Me.tabIRRFDed4TextBox.Name = "tabIRRFDed4TextBox"
        Me.tabIRRFDed4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFDed4TextBox.TabIndex = 18
        'tabIRRFDed3TextBox
        Me.tabIRRFDed3TextBox.Location = New System.Drawing.Point(250, 97)
        Me.tabIRRFDed3TextBox.Name = "tabIRRFDed3TextBox"
        Me.tabIRRFDed3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFDed3TextBox.TabIndex = 14
        'tabIRRFAliq4TextBox
        Me.tabIRRFAliq4TextBox.Location = New System.Drawing.Point(156, 126)
        Me.tabIRRFAliq4TextBox.Name = "tabIRRFAliq4TextBox"
        Me.tabIRRFAliq4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFAliq4TextBox.TabIndex = 17
        'tabIRRFAliq3TextBox
        Me.tabIRRFAliq3TextBox.Location = New System.Drawing.Point(156, 97)
        Me.tabIRRFAliq3TextBox.Name = "tabIRRFAliq3TextBox"
        Me.tabIRRFAliq3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFAliq3TextBox.TabIndex = 13
        'tabIRRFRenda4TextBox
        Me.tabIRRFRenda4TextBox.Location = New System.Drawing.Point(62, 126)
        Me.tabIRRFRenda4TextBox.Name = "tabIRRFRenda4TextBox"
        Me.tabIRRFRenda4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFRenda4TextBox.TabIndex = 16
        'tabIRRFRenda3TextBox
        Me.tabIRRFRenda3TextBox.Location = New System.Drawing.Point(62, 97)
        Me.tabIRRFRenda3TextBox.Name = "tabIRRFRenda3TextBox"
        Me.tabIRRFRenda3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.tabIRRFRenda3TextBox.TabIndex = 12
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Faixa 2"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Faixa 3"
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.reciboComboBox)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.hollerithComboBox)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.incorporarRescisaoComboBox)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.tetoConstitucionalTextBox)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.salarioEsposaTextBox)
        Me.GroupBox9.Controls.Add(Me.salMinFederalTextBox)
        Me.GroupBox9.Controls.Add(Me.horasMesTextBox)
        Me.GroupBox9.Controls.Add(Me.pisoSalarialTextBox)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(384, 258)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.Text = "Valores"
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 226)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 14
        Me.Label33.Text = "Recibo"
        'reciboComboBox
        Me.reciboComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.reciboComboBox.Items.AddRange(New Object() {"1 - Modelo 1", "2 - Modelo 2", "3 - Modelo 3", "4 - Modelo 4"})
        Me.reciboComboBox.Location = New System.Drawing.Point(62, 223)
        Me.reciboComboBox.Name = "reciboComboBox"
        Me.reciboComboBox.Size = New System.Drawing.Size(170, 21)
        Me.reciboComboBox.TabIndex = 15
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 197)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "Holerith"
        'hollerithComboBox
        Me.hollerithComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.hollerithComboBox.Items.AddRange(New Object() {"1 - Modelo 1", "2 - Modelo 2", "3 - Modelo 3", "4 - Modelo 4"})
        Me.hollerithComboBox.Location = New System.Drawing.Point(68, 194)
        Me.hollerithComboBox.Name = "hollerithComboBox"
        Me.hollerithComboBox.Size = New System.Drawing.Size(170, 21)
        Me.hollerithComboBox.TabIndex = 13
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 168)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "Incorporar na Rescisão"
        'incorporarRescisaoComboBox
        Me.incorporarRescisaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.incorporarRescisaoComboBox.Items.AddRange(New Object() {"S - Sim", "N - Não"})
        Me.incorporarRescisaoComboBox.Location = New System.Drawing.Point(152, 165)
        Me.incorporarRescisaoComboBox.Name = "incorporarRescisaoComboBox"
        Me.incorporarRescisaoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.incorporarRescisaoComboBox.TabIndex = 11
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 139)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 8
        Me.Label30.Text = "Teto Constitucional"
        'tetoConstitucionalTextBox
        Me.tetoConstitucionalTextBox.Location = New System.Drawing.Point(134, 136)
        Me.tetoConstitucionalTextBox.Name = "tetoConstitucionalTextBox"
        Me.tetoConstitucionalTextBox.Size = New System.Drawing.Size(90, 20)
        Me.tetoConstitucionalTextBox.TabIndex = 9
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Salário Mínimo Federal"
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 52)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Salário Esposa"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 81)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Piso Salarial"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 110)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Horas Mês"
        'salarioEsposaTextBox
        Me.salarioEsposaTextBox.Location = New System.Drawing.Point(104, 49)
        Me.salarioEsposaTextBox.Name = "salarioEsposaTextBox"
        Me.salarioEsposaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salarioEsposaTextBox.TabIndex = 3
        'salMinFederalTextBox
        Me.salMinFederalTextBox.Location = New System.Drawing.Point(152, 20)
        Me.salMinFederalTextBox.Name = "salMinFederalTextBox"
        Me.salMinFederalTextBox.Size = New System.Drawing.Size(90, 20)
        Me.salMinFederalTextBox.TabIndex = 1
        'horasMesTextBox
        Me.horasMesTextBox.Location = New System.Drawing.Point(74, 107)
        Me.horasMesTextBox.Name = "horasMesTextBox"
        Me.horasMesTextBox.Size = New System.Drawing.Size(90, 20)
        Me.horasMesTextBox.TabIndex = 7
        'pisoSalarialTextBox
        Me.pisoSalarialTextBox.Location = New System.Drawing.Point(98, 78)
        Me.pisoSalarialTextBox.Name = "pisoSalarialTextBox"
        Me.pisoSalarialTextBox.Size = New System.Drawing.Size(90, 20)
        Me.pisoSalarialTextBox.TabIndex = 5
        'GroupBox16
        Me.GroupBox16.Controls.Add(Me.esquerdaTextBox)
        Me.GroupBox16.Controls.Add(Me.Label51)
        Me.GroupBox16.Controls.Add(Me.topoTextBox)
        Me.GroupBox16.Controls.Add(Me.Label52)
        Me.GroupBox16.Location = New System.Drawing.Point(536, 301)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(250, 84)
        Me.GroupBox16.TabIndex = 4
        Me.GroupBox16.Text = "Margens do Holerith"
        'esquerdaTextBox
        Me.esquerdaTextBox.Location = New System.Drawing.Point(68, 49)
        Me.esquerdaTextBox.Name = "esquerdaTextBox"
        Me.esquerdaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.esquerdaTextBox.TabIndex = 3
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(8, 52)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "Esquerda"
        'topoTextBox
        Me.topoTextBox.Location = New System.Drawing.Point(62, 20)
        Me.topoTextBox.Name = "topoTextBox"
        Me.topoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.topoTextBox.TabIndex = 1
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(8, 23)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Topo"
        'GroupBox15
        Me.GroupBox15.Controls.Add(Me.verbaVereadorTextBox)
        Me.GroupBox15.Controls.Add(Me.Label49)
        Me.GroupBox15.Controls.Add(Me.verbaPresidenteCamaraTextBox)
        Me.GroupBox15.Controls.Add(Me.Label50)
        Me.GroupBox15.Controls.Add(Me.verbaVicePrefeitoTextBox)
        Me.GroupBox15.Controls.Add(Me.Label45)
        Me.GroupBox15.Controls.Add(Me.verbaPrefeitoTextBox)
        Me.GroupBox15.Controls.Add(Me.Label46)
        Me.GroupBox15.Location = New System.Drawing.Point(406, 420)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(384, 142)
        Me.GroupBox15.TabIndex = 6
        Me.GroupBox15.Text = "Verbas de Representação"
        'verbaVereadorTextBox
        Me.verbaVereadorTextBox.Location = New System.Drawing.Point(68, 107)
        Me.verbaVereadorTextBox.Name = "verbaVereadorTextBox"
        Me.verbaVereadorTextBox.Size = New System.Drawing.Size(90, 20)
        Me.verbaVereadorTextBox.TabIndex = 7
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(8, 110)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "Vereador"
        'verbaPresidenteCamaraTextBox
        Me.verbaPresidenteCamaraTextBox.Location = New System.Drawing.Point(122, 78)
        Me.verbaPresidenteCamaraTextBox.Name = "verbaPresidenteCamaraTextBox"
        Me.verbaPresidenteCamaraTextBox.Size = New System.Drawing.Size(90, 20)
        Me.verbaPresidenteCamaraTextBox.TabIndex = 5
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(8, 81)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "Presidente Câmara"
        'verbaVicePrefeitoTextBox
        Me.verbaVicePrefeitoTextBox.Location = New System.Drawing.Point(98, 49)
        Me.verbaVicePrefeitoTextBox.Name = "verbaVicePrefeitoTextBox"
        Me.verbaVicePrefeitoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.verbaVicePrefeitoTextBox.TabIndex = 3
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(8, 52)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "Vice-Prefeito"
        'verbaPrefeitoTextBox
        Me.verbaPrefeitoTextBox.Location = New System.Drawing.Point(68, 20)
        Me.verbaPrefeitoTextBox.Name = "verbaPrefeitoTextBox"
        Me.verbaPrefeitoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.verbaPrefeitoTextBox.TabIndex = 1
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(8, 23)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Prefeito"
        'GroupBox14
        Me.GroupBox14.Controls.Add(Me.anuenioLimiteFaltasTextBox)
        Me.GroupBox14.Controls.Add(Me.Label44)
        Me.GroupBox14.Controls.Add(Me.anuenioLimiteAnosTextBox)
        Me.GroupBox14.Controls.Add(Me.Label40)
        Me.GroupBox14.Controls.Add(Me.Label42)
        Me.GroupBox14.Controls.Add(Me.anuCalTempoAnteriorComboBox)
        Me.GroupBox14.Controls.Add(Me.porcAnuenioTextBox)
        Me.GroupBox14.Controls.Add(Me.Label43)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 420)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(384, 142)
        Me.GroupBox14.TabIndex = 5
        Me.GroupBox14.Text = "Anuênio"
        'anuenioLimiteFaltasTextBox
        Me.anuenioLimiteFaltasTextBox.Location = New System.Drawing.Point(98, 107)
        Me.anuenioLimiteFaltasTextBox.Name = "anuenioLimiteFaltasTextBox"
        Me.anuenioLimiteFaltasTextBox.Size = New System.Drawing.Size(90, 20)
        Me.anuenioLimiteFaltasTextBox.TabIndex = 7
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(8, 110)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "Limite Faltas"
        'anuenioLimiteAnosTextBox
        Me.anuenioLimiteAnosTextBox.Location = New System.Drawing.Point(86, 78)
        Me.anuenioLimiteAnosTextBox.Name = "anuenioLimiteAnosTextBox"
        Me.anuenioLimiteAnosTextBox.Size = New System.Drawing.Size(90, 20)
        Me.anuenioLimiteAnosTextBox.TabIndex = 5
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 81)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "Limite Anos"
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Tempo Anterior"
        'anuCalTempoAnteriorComboBox
        Me.anuCalTempoAnteriorComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.anuCalTempoAnteriorComboBox.Items.AddRange(New Object() {"S - Sim", "N - Não"})
        Me.anuCalTempoAnteriorComboBox.Location = New System.Drawing.Point(104, 49)
        Me.anuCalTempoAnteriorComboBox.Name = "anuCalTempoAnteriorComboBox"
        Me.anuCalTempoAnteriorComboBox.Size = New System.Drawing.Size(170, 21)
        Me.anuCalTempoAnteriorComboBox.TabIndex = 3
        'porcAnuenioTextBox
        Me.porcAnuenioTextBox.Location = New System.Drawing.Point(80, 20)
        Me.porcAnuenioTextBox.Name = "porcAnuenioTextBox"
        Me.porcAnuenioTextBox.Size = New System.Drawing.Size(90, 20)
        Me.porcAnuenioTextBox.TabIndex = 1
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(8, 23)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Percentual"
        'GroupBox13
        Me.GroupBox13.Controls.Add(Me.sextaPartePorcTextBox)
        Me.GroupBox13.Controls.Add(Me.Label39)
        Me.GroupBox13.Controls.Add(Me.sextaParteQuantAnosTextBox)
        Me.GroupBox13.Controls.Add(Me.Label41)
        Me.GroupBox13.Location = New System.Drawing.Point(272, 301)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(250, 84)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.Text = "Sexta Parte"
        'sextaPartePorcTextBox
        Me.sextaPartePorcTextBox.Location = New System.Drawing.Point(80, 49)
        Me.sextaPartePorcTextBox.Name = "sextaPartePorcTextBox"
        Me.sextaPartePorcTextBox.Size = New System.Drawing.Size(90, 20)
        Me.sextaPartePorcTextBox.TabIndex = 3
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 52)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Percentual"
        'sextaParteQuantAnosTextBox
        Me.sextaParteQuantAnosTextBox.Location = New System.Drawing.Point(110, 20)
        Me.sextaParteQuantAnosTextBox.Name = "sextaParteQuantAnosTextBox"
        Me.sextaParteQuantAnosTextBox.Size = New System.Drawing.Size(90, 20)
        Me.sextaParteQuantAnosTextBox.TabIndex = 1
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Quantidade Anos"
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.limiteAnosTextBox)
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.GroupBox12.Controls.Add(Me.Label37)
        Me.GroupBox12.Controls.Add(Me.sobrepoeAdicionalComboBox)
        Me.GroupBox12.Controls.Add(Me.inicioTempoServicoTextBox)
        Me.GroupBox12.Controls.Add(Me.Label36)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 301)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(250, 113)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.Text = "Adicional por Tempo de Serviço"
        'limiteAnosTextBox
        Me.limiteAnosTextBox.Location = New System.Drawing.Point(86, 49)
        Me.limiteAnosTextBox.Name = "limiteAnosTextBox"
        Me.limiteAnosTextBox.Size = New System.Drawing.Size(90, 20)
        Me.limiteAnosTextBox.TabIndex = 3
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 52)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Limite Anos"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 81)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Sobrepõe Adicional"
        'sobrepoeAdicionalComboBox
        Me.sobrepoeAdicionalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sobrepoeAdicionalComboBox.Items.AddRange(New Object() {"S - Sim", "N - Não"})
        Me.sobrepoeAdicionalComboBox.Location = New System.Drawing.Point(128, 78)
        Me.sobrepoeAdicionalComboBox.Name = "sobrepoeAdicionalComboBox"
        Me.sobrepoeAdicionalComboBox.Size = New System.Drawing.Size(170, 21)
        Me.sobrepoeAdicionalComboBox.TabIndex = 5
        'inicioTempoServicoTextBox
        Me.inicioTempoServicoTextBox.Location = New System.Drawing.Point(140, 20)
        Me.inicioTempoServicoTextBox.Name = "inicioTempoServicoTextBox"
        Me.inicioTempoServicoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.inicioTempoServicoTextBox.TabIndex = 1
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 23)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Início Tempo Serviço"
        'geraSaldoNegativoCheckBox
        Me.geraSaldoNegativoCheckBox.Location = New System.Drawing.Point(8, 165)
        Me.geraSaldoNegativoCheckBox.Name = "geraSaldoNegativoCheckBox"
        Me.geraSaldoNegativoCheckBox.Size = New System.Drawing.Size(164, 17)
        Me.geraSaldoNegativoCheckBox.TabIndex = 8
        Me.geraSaldoNegativoCheckBox.Text = "Avisa saldo negativo"
        Me.geraSaldoNegativoCheckBox.UseVisualStyleBackColor = True
        'relTerminoLancFixoCheckBox
        Me.relTerminoLancFixoCheckBox.Location = New System.Drawing.Point(8, 194)
        Me.relTerminoLancFixoCheckBox.Name = "relTerminoLancFixoCheckBox"
        Me.relTerminoLancFixoCheckBox.Size = New System.Drawing.Size(248, 17)
        Me.relTerminoLancFixoCheckBox.TabIndex = 9
        Me.relTerminoLancFixoCheckBox.Text = "Avisa término de lançamento fixo"
        Me.relTerminoLancFixoCheckBox.UseVisualStyleBackColor = True
        'calcDiferCargaHorariaCheckBox
        Me.calcDiferCargaHorariaCheckBox.Location = New System.Drawing.Point(8, 223)
        Me.calcDiferCargaHorariaCheckBox.Name = "calcDiferCargaHorariaCheckBox"
        Me.calcDiferCargaHorariaCheckBox.Size = New System.Drawing.Size(262, 17)
        Me.calcDiferCargaHorariaCheckBox.TabIndex = 10
        Me.calcDiferCargaHorariaCheckBox.Text = "Calcula diferença de carga horária"
        Me.calcDiferCargaHorariaCheckBox.UseVisualStyleBackColor = True
        'calcPropFuncComCheckBox
        Me.calcPropFuncComCheckBox.Location = New System.Drawing.Point(8, 252)
        Me.calcPropFuncComCheckBox.Name = "calcPropFuncComCheckBox"
        Me.calcPropFuncComCheckBox.Size = New System.Drawing.Size(304, 17)
        Me.calcPropFuncComCheckBox.TabIndex = 11
        Me.calcPropFuncComCheckBox.Text = "Calcula proporcional função comissionada"
        Me.calcPropFuncComCheckBox.UseVisualStyleBackColor = True
        'calDiasTrabalhadoGroupBox
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.diasAuxilioDoencaRGPSTextBox)
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.diasAuxilioDoencaRPPSTextBox)
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.calLicencaSaudeCheckBox)
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.calDiasTrabalhadoCheckBox)
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.calAuxilioDoencaIntegralCheckBox)
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.calAuxilioDoencaCheckBox)
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.Label34)
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.Label35)
        Me.calDiasTrabalhadoGroupBox.Controls.Add(Me.prim15DiaNaoTribCheckBox)
        Me.calDiasTrabalhadoGroupBox.Location = New System.Drawing.Point(8, 568)
        Me.calDiasTrabalhadoGroupBox.Name = "calDiasTrabalhadoGroupBox"
        Me.calDiasTrabalhadoGroupBox.Size = New System.Drawing.Size(784, 113)
        Me.calDiasTrabalhadoGroupBox.TabIndex = 7
        Me.calDiasTrabalhadoGroupBox.Text = "Auxílio Doença e Dias Trabalhados"
        'diasAuxilioDoencaRGPSTextBox
        Me.diasAuxilioDoencaRGPSTextBox.Location = New System.Drawing.Point(424, 78)
        Me.diasAuxilioDoencaRGPSTextBox.Name = "diasAuxilioDoencaRGPSTextBox"
        Me.diasAuxilioDoencaRGPSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.diasAuxilioDoencaRGPSTextBox.TabIndex = 8
        'diasAuxilioDoencaRPPSTextBox
        Me.diasAuxilioDoencaRPPSTextBox.Location = New System.Drawing.Point(164, 78)
        Me.diasAuxilioDoencaRPPSTextBox.Name = "diasAuxilioDoencaRPPSTextBox"
        Me.diasAuxilioDoencaRPPSTextBox.Size = New System.Drawing.Size(90, 20)
        Me.diasAuxilioDoencaRPPSTextBox.TabIndex = 6
        'calLicencaSaudeCheckBox
        Me.calLicencaSaudeCheckBox.Location = New System.Drawing.Point(8, 49)
        Me.calLicencaSaudeCheckBox.Name = "calLicencaSaudeCheckBox"
        Me.calLicencaSaudeCheckBox.Size = New System.Drawing.Size(171, 17)
        Me.calLicencaSaudeCheckBox.TabIndex = 3
        Me.calLicencaSaudeCheckBox.Text = "Calcula licença saúde"
        Me.calLicencaSaudeCheckBox.UseVisualStyleBackColor = True
        'calDiasTrabalhadoCheckBox
        Me.calDiasTrabalhadoCheckBox.Location = New System.Drawing.Point(193, 49)
        Me.calDiasTrabalhadoCheckBox.Name = "calDiasTrabalhadoCheckBox"
        Me.calDiasTrabalhadoCheckBox.Size = New System.Drawing.Size(192, 17)
        Me.calDiasTrabalhadoCheckBox.TabIndex = 4
        Me.calDiasTrabalhadoCheckBox.Text = "Calcula dias trabalhados"
        Me.calDiasTrabalhadoCheckBox.UseVisualStyleBackColor = True
        'calAuxilioDoencaIntegralCheckBox
        Me.calAuxilioDoencaIntegralCheckBox.Location = New System.Drawing.Point(469, 20)
        Me.calAuxilioDoencaIntegralCheckBox.Name = "calAuxilioDoencaIntegralCheckBox"
        Me.calAuxilioDoencaIntegralCheckBox.Size = New System.Drawing.Size(185, 17)
        Me.calAuxilioDoencaIntegralCheckBox.TabIndex = 2
        Me.calAuxilioDoencaIntegralCheckBox.Text = "Auxílio doença integral"
        Me.calAuxilioDoencaIntegralCheckBox.UseVisualStyleBackColor = True
        'calAuxilioDoencaCheckBox
        Me.calAuxilioDoencaCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.calAuxilioDoencaCheckBox.Name = "calAuxilioDoencaCheckBox"
        Me.calAuxilioDoencaCheckBox.Size = New System.Drawing.Size(178, 17)
        Me.calAuxilioDoencaCheckBox.TabIndex = 0
        Me.calAuxilioDoencaCheckBox.Text = "Calcula auxílio doença"
        Me.calAuxilioDoencaCheckBox.UseVisualStyleBackColor = True
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(268, 81)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "Dias Auxílio Doença RGPS"
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 81)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Dias Auxílio Doença RPPS"
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.geraSaldoNegativoCheckBox)
        Me.GroupBox10.Controls.Add(Me.relTerminoLancFixoCheckBox)
        Me.GroupBox10.Controls.Add(Me.calcDiferCargaHorariaCheckBox)
        Me.GroupBox10.Controls.Add(Me.calcPropFuncComCheckBox)
        Me.GroupBox10.Controls.Add(Me.reajustaFGTSCheckBox)
        Me.GroupBox10.Controls.Add(Me.reajustaRPPSCheckBox)
        Me.GroupBox10.Controls.Add(Me.reajustaINSSCheckBox)
        Me.GroupBox10.Controls.Add(Me.qtdQuinquenioCheckBox)
        Me.GroupBox10.Controls.Add(Me.faixaSalarialCheckBox)
        Me.GroupBox10.Controls.Add(Me.dataNascCarHorMenCheckBox)
        Me.GroupBox10.Controls.Add(Me.dataAssinaturaCheckBox)
        Me.GroupBox10.Controls.Add(Me.assinaturaCheckBox)
        Me.GroupBox10.Location = New System.Drawing.Point(406, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(384, 287)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.Text = "Parâmetros"
        'reajustaFGTSCheckBox
        Me.reajustaFGTSCheckBox.Location = New System.Drawing.Point(8, 49)
        Me.reajustaFGTSCheckBox.Name = "reajustaFGTSCheckBox"
        Me.reajustaFGTSCheckBox.Size = New System.Drawing.Size(115, 17)
        Me.reajustaFGTSCheckBox.TabIndex = 2
        Me.reajustaFGTSCheckBox.Text = "Reajusta FGTS"
        Me.reajustaFGTSCheckBox.UseVisualStyleBackColor = True
        'reajustaRPPSCheckBox
        Me.reajustaRPPSCheckBox.Location = New System.Drawing.Point(137, 20)
        Me.reajustaRPPSCheckBox.Name = "reajustaRPPSCheckBox"
        Me.reajustaRPPSCheckBox.Size = New System.Drawing.Size(115, 17)
        Me.reajustaRPPSCheckBox.TabIndex = 1
        Me.reajustaRPPSCheckBox.Text = "Reajusta RPPS"
        Me.reajustaRPPSCheckBox.UseVisualStyleBackColor = True
        'reajustaINSSCheckBox
        Me.reajustaINSSCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.reajustaINSSCheckBox.Name = "reajustaINSSCheckBox"
        Me.reajustaINSSCheckBox.Size = New System.Drawing.Size(115, 17)
        Me.reajustaINSSCheckBox.TabIndex = 0
        Me.reajustaINSSCheckBox.Text = "Reajusta INSS"
        Me.reajustaINSSCheckBox.UseVisualStyleBackColor = True
        'qtdQuinquenioCheckBox
        Me.qtdQuinquenioCheckBox.Location = New System.Drawing.Point(8, 78)
        Me.qtdQuinquenioCheckBox.Name = "qtdQuinquenioCheckBox"
        Me.qtdQuinquenioCheckBox.Size = New System.Drawing.Size(199, 17)
        Me.qtdQuinquenioCheckBox.TabIndex = 3
        Me.qtdQuinquenioCheckBox.Text = "Quantidade de quinquênios"
        Me.qtdQuinquenioCheckBox.UseVisualStyleBackColor = True
        'faixaSalarialCheckBox
        Me.faixaSalarialCheckBox.Location = New System.Drawing.Point(221, 78)
        Me.faixaSalarialCheckBox.Name = "faixaSalarialCheckBox"
        Me.faixaSalarialCheckBox.Size = New System.Drawing.Size(122, 17)
        Me.faixaSalarialCheckBox.TabIndex = 4
        Me.faixaSalarialCheckBox.Text = "Faixa salarial"
        Me.faixaSalarialCheckBox.UseVisualStyleBackColor = True
        'dataNascCarHorMenCheckBox
        Me.dataNascCarHorMenCheckBox.Location = New System.Drawing.Point(8, 107)
        Me.dataNascCarHorMenCheckBox.Name = "dataNascCarHorMenCheckBox"
        Me.dataNascCarHorMenCheckBox.Size = New System.Drawing.Size(255, 17)
        Me.dataNascCarHorMenCheckBox.TabIndex = 5
        Me.dataNascCarHorMenCheckBox.Text = "Data nasc. e carga horária mensal"
        Me.dataNascCarHorMenCheckBox.UseVisualStyleBackColor = True
        'dataAssinaturaCheckBox
        Me.dataAssinaturaCheckBox.Location = New System.Drawing.Point(116, 136)
        Me.dataAssinaturaCheckBox.Name = "dataAssinaturaCheckBox"
        Me.dataAssinaturaCheckBox.Size = New System.Drawing.Size(150, 17)
        Me.dataAssinaturaCheckBox.TabIndex = 7
        Me.dataAssinaturaCheckBox.Text = "Data na assinatura"
        Me.dataAssinaturaCheckBox.UseVisualStyleBackColor = True
        'assinaturaCheckBox
        Me.assinaturaCheckBox.Location = New System.Drawing.Point(8, 136)
        Me.assinaturaCheckBox.Name = "assinaturaCheckBox"
        Me.assinaturaCheckBox.Size = New System.Drawing.Size(94, 17)
        Me.assinaturaCheckBox.TabIndex = 6
        Me.assinaturaCheckBox.Text = "Assinatura"
        Me.assinaturaCheckBox.UseVisualStyleBackColor = True
        'GroupBox18
        Me.GroupBox18.Controls.Add(Me.deducaoIdade2TextBox)
        Me.GroupBox18.Controls.Add(Me.deducaoIdade1TextBox)
        Me.GroupBox18.Controls.Add(Me.idade2TextBox)
        Me.GroupBox18.Controls.Add(Me.idade1TextBox)
        Me.GroupBox18.Controls.Add(Me.Label71)
        Me.GroupBox18.Controls.Add(Me.Label72)
        Me.GroupBox18.Controls.Add(Me.Label73)
        Me.GroupBox18.Controls.Add(Me.Label74)
        Me.GroupBox18.Controls.Add(Me.deducaoIdade4TextBox)
        Me.GroupBox18.Controls.Add(Me.deducaoIdade3TextBox)
        Me.GroupBox18.Controls.Add(Me.idade4TextBox)
        Me.GroupBox18.Controls.Add(Me.idade3TextBox)
        Me.GroupBox18.Controls.Add(Me.Label75)
        Me.GroupBox18.Controls.Add(Me.Label76)
        Me.GroupBox18.Location = New System.Drawing.Point(8, 233)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(384, 161)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.Text = "Dedução por Idade"
        'deducaoIdade2TextBox
        Me.deducaoIdade2TextBox.Location = New System.Drawing.Point(156, 68)
        Me.deducaoIdade2TextBox.Name = "deducaoIdade2TextBox"
        Me.deducaoIdade2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.deducaoIdade2TextBox.TabIndex = 7
        'deducaoIdade1TextBox
        Me.deducaoIdade1TextBox.Location = New System.Drawing.Point(156, 39)
        Me.deducaoIdade1TextBox.Name = "deducaoIdade1TextBox"
        Me.deducaoIdade1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.deducaoIdade1TextBox.TabIndex = 4
        'idade2TextBox
        Me.idade2TextBox.Location = New System.Drawing.Point(62, 68)
        Me.idade2TextBox.Name = "idade2TextBox"
        Me.idade2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.idade2TextBox.TabIndex = 6
        'idade1TextBox
        Me.idade1TextBox.Location = New System.Drawing.Point(62, 39)
        Me.idade1TextBox.Name = "idade1TextBox"
        Me.idade1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.idade1TextBox.TabIndex = 3
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(8, 42)
        Me.Label71.Name = "Label71"
        Me.Label71.TabIndex = 2
        Me.Label71.Text = "Faixa 1"
        'Label72
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(8, 71)
        Me.Label72.Name = "Label72"
        Me.Label72.TabIndex = 5
        Me.Label72.Text = "Faixa 2"
        'Label73
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(8, 100)
        Me.Label73.Name = "Label73"
        Me.Label73.TabIndex = 8
        Me.Label73.Text = "Faixa 3"
        'Label74
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(8, 129)
        Me.Label74.Name = "Label74"
        Me.Label74.TabIndex = 11
        Me.Label74.Text = "Faixa 4"
        'deducaoIdade4TextBox
        Me.deducaoIdade4TextBox.Location = New System.Drawing.Point(156, 126)
        Me.deducaoIdade4TextBox.Name = "deducaoIdade4TextBox"
        Me.deducaoIdade4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.deducaoIdade4TextBox.TabIndex = 13
        'deducaoIdade3TextBox
        Me.deducaoIdade3TextBox.Location = New System.Drawing.Point(156, 97)
        Me.deducaoIdade3TextBox.Name = "deducaoIdade3TextBox"
        Me.deducaoIdade3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.deducaoIdade3TextBox.TabIndex = 10
        'idade4TextBox
        Me.idade4TextBox.Location = New System.Drawing.Point(62, 126)
        Me.idade4TextBox.Name = "idade4TextBox"
        Me.idade4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.idade4TextBox.TabIndex = 12
        'idade3TextBox
        Me.idade3TextBox.Location = New System.Drawing.Point(62, 97)
        Me.idade3TextBox.Name = "idade3TextBox"
        Me.idade3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.idade3TextBox.TabIndex = 9
        'Label75
        Me.Label75.Location = New System.Drawing.Point(58, 23)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(90, 13)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "Idade até"
        'Label76
        Me.Label76.Location = New System.Drawing.Point(152, 23)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(90, 13)
        Me.Label76.TabIndex = 1
        Me.Label76.Text = "Dedução"
        'GroupBox17
        Me.GroupBox17.Controls.Add(Me.Label53)
        Me.GroupBox17.Controls.Add(Me.Label57)
        Me.GroupBox17.Controls.Add(Me.planoFamiliarTextBox)
        Me.GroupBox17.Controls.Add(Me.Label58)
        Me.GroupBox17.Controls.Add(Me.plaIndividual2TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndividual1TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndPorc2TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndPorc1TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndRenda2TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndRenda1TextBox)
        Me.GroupBox17.Controls.Add(Me.Label59)
        Me.GroupBox17.Controls.Add(Me.Label60)
        Me.GroupBox17.Controls.Add(Me.Label61)
        Me.GroupBox17.Controls.Add(Me.Label62)
        Me.GroupBox17.Controls.Add(Me.plaIndividual4TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndividual3TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndPorc4TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndPorc3TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndRenda4TextBox)
        Me.GroupBox17.Controls.Add(Me.plaIndRenda3TextBox)
        Me.GroupBox17.Controls.Add(Me.Label63)
        Me.GroupBox17.Controls.Add(Me.Label64)
        Me.GroupBox17.Controls.Add(Me.Label55)
        Me.GroupBox17.Controls.Add(Me.SeparatorControl1)
        Me.GroupBox17.Controls.Add(Me.calcularValoresButton)
        Me.GroupBox17.Controls.Add(Me.Label54)
        Me.GroupBox17.Controls.Add(Me.plaFamiliar2TextBox)
        Me.GroupBox17.Controls.Add(Me.plaFamiliar1TextBox)
        Me.GroupBox17.Controls.Add(Me.plaFamiliar4TextBox)
        Me.GroupBox17.Controls.Add(Me.plaFamiliar3TextBox)
        Me.GroupBox17.Controls.Add(Me.planoIndividualTextBox)
        Me.GroupBox17.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(784, 219)
        Me.GroupBox17.TabIndex = 0
        Me.GroupBox17.Text = "Plano de Saúde"
        'Label53
        Me.Label53.Location = New System.Drawing.Point(62, 81)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(90, 13)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Renda até"
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(8, 23)
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Plano Individual"
        'planoFamiliarTextBox
        Me.planoFamiliarTextBox.Location = New System.Drawing.Point(316, 20)
        Me.planoFamiliarTextBox.Name = "planoFamiliarTextBox"
        Me.planoFamiliarTextBox.Size = New System.Drawing.Size(90, 20)
        Me.planoFamiliarTextBox.TabIndex = 3
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(220, 23)
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Plano Familiar"
        'plaIndividual2TextBox
        Me.plaIndividual2TextBox.Location = New System.Drawing.Point(250, 126)
        Me.plaIndividual2TextBox.Name = "plaIndividual2TextBox"
        Me.plaIndividual2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndividual2TextBox.TabIndex = 19
        'plaIndividual1TextBox
        Me.plaIndividual1TextBox.Location = New System.Drawing.Point(250, 97)
        Me.plaIndividual1TextBox.Name = "plaIndividual1TextBox"
        Me.plaIndividual1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndividual1TextBox.TabIndex = 14
        'plaIndPorc2TextBox
        Me.plaIndPorc2TextBox.Location = New System.Drawing.Point(156, 126)
        Me.plaIndPorc2TextBox.Name = "plaIndPorc2TextBox"
        Me.plaIndPorc2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndPorc2TextBox.TabIndex = 18
        'plaIndPorc1TextBox
        Me.plaIndPorc1TextBox.Location = New System.Drawing.Point(156, 97)
        Me.plaIndPorc1TextBox.Name = "plaIndPorc1TextBox"
        Me.plaIndPorc1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndPorc1TextBox.TabIndex = 13
        'plaIndRenda2TextBox
        Me.plaIndRenda2TextBox.Location = New System.Drawing.Point(62, 126)
        Me.plaIndRenda2TextBox.Name = "plaIndRenda2TextBox"
        Me.plaIndRenda2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndRenda2TextBox.TabIndex = 17
        'plaIndRenda1TextBox
        Me.plaIndRenda1TextBox.Location = New System.Drawing.Point(62, 97)
        Me.plaIndRenda1TextBox.Name = "plaIndRenda1TextBox"
        Me.plaIndRenda1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndRenda1TextBox.TabIndex = 12
        'Label59
        Me.Label59.Location = New System.Drawing.Point(344, 81)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(90, 13)
        Me.Label59.TabIndex = 10
        Me.Label59.Text = "Familiar"
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(8, 100)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 11
        Me.Label60.Text = "Faixa 1"
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(8, 129)
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 16
        Me.Label61.Text = "Faixa 2"
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(8, 158)
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 21
        Me.Label62.Text = "Faixa 3"
        'plaIndividual4TextBox
        Me.plaIndividual4TextBox.Location = New System.Drawing.Point(250, 184)
        Me.plaIndividual4TextBox.Name = "plaIndividual4TextBox"
        Me.plaIndividual4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndividual4TextBox.TabIndex = 29
        'plaIndividual3TextBox
        Me.plaIndividual3TextBox.Location = New System.Drawing.Point(250, 155)
        Me.plaIndividual3TextBox.Name = "plaIndividual3TextBox"
        Me.plaIndividual3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndividual3TextBox.TabIndex = 24
        'plaIndPorc4TextBox
        Me.plaIndPorc4TextBox.Location = New System.Drawing.Point(156, 184)
        Me.plaIndPorc4TextBox.Name = "plaIndPorc4TextBox"
        Me.plaIndPorc4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndPorc4TextBox.TabIndex = 28
        'plaIndPorc3TextBox
        Me.plaIndPorc3TextBox.Location = New System.Drawing.Point(156, 155)
        Me.plaIndPorc3TextBox.Name = "plaIndPorc3TextBox"
        Me.plaIndPorc3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndPorc3TextBox.TabIndex = 23
        'plaIndRenda4TextBox
        Me.plaIndRenda4TextBox.Location = New System.Drawing.Point(62, 184)
        Me.plaIndRenda4TextBox.Name = "plaIndRenda4TextBox"
        Me.plaIndRenda4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndRenda4TextBox.TabIndex = 27
        'plaIndRenda3TextBox
        Me.plaIndRenda3TextBox.Location = New System.Drawing.Point(62, 155)
        Me.plaIndRenda3TextBox.Name = "plaIndRenda3TextBox"
        Me.plaIndRenda3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaIndRenda3TextBox.TabIndex = 22
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(8, 187)
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 26
        Me.Label63.Text = "Faixa 4"
        'Label64
        Me.Label64.Location = New System.Drawing.Point(8, 81)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(50, 13)
        Me.Label64.TabIndex = 6
        Me.Label64.Text = "Faixa"
        'Label55
        Me.Label55.Location = New System.Drawing.Point(250, 81)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(90, 13)
        Me.Label55.TabIndex = 9
        Me.Label55.Text = "Individual"
        'SeparatorControl1
        Me.SeparatorControl1.Location = New System.Drawing.Point(8, 49)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(300, 20)
        Me.SeparatorControl1.TabIndex = 5
        'calcularValoresButton
        Me.calcularValoresButton.Location = New System.Drawing.Point(420, 20)
        Me.calcularValoresButton.Name = "calcularValoresButton"
        Me.calcularValoresButton.Size = New System.Drawing.Size(128, 23)
        Me.calcularValoresButton.TabIndex = 4
        Me.calcularValoresButton.Text = "Calcular Valores"
        'Label54
        Me.Label54.Location = New System.Drawing.Point(156, 81)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(90, 13)
        Me.Label54.TabIndex = 8
        Me.Label54.Text = "%"
        'plaFamiliar2TextBox
        Me.plaFamiliar2TextBox.Location = New System.Drawing.Point(344, 126)
        Me.plaFamiliar2TextBox.Name = "plaFamiliar2TextBox"
        Me.plaFamiliar2TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaFamiliar2TextBox.TabIndex = 20
        'plaFamiliar1TextBox
        Me.plaFamiliar1TextBox.Location = New System.Drawing.Point(344, 97)
        Me.plaFamiliar1TextBox.Name = "plaFamiliar1TextBox"
        Me.plaFamiliar1TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaFamiliar1TextBox.TabIndex = 15
        'plaFamiliar4TextBox
        Me.plaFamiliar4TextBox.Location = New System.Drawing.Point(344, 184)
        Me.plaFamiliar4TextBox.Name = "plaFamiliar4TextBox"
        Me.plaFamiliar4TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaFamiliar4TextBox.TabIndex = 30
        'plaFamiliar3TextBox
        Me.plaFamiliar3TextBox.Location = New System.Drawing.Point(344, 155)
        Me.plaFamiliar3TextBox.Name = "plaFamiliar3TextBox"
        Me.plaFamiliar3TextBox.Size = New System.Drawing.Size(90, 20)
        Me.plaFamiliar3TextBox.TabIndex = 25
        'planoIndividualTextBox
        Me.planoIndividualTextBox.Location = New System.Drawing.Point(116, 20)
        Me.planoIndividualTextBox.Name = "planoIndividualTextBox"
        Me.planoIndividualTextBox.Size = New System.Drawing.Size(90, 20)
        Me.planoIndividualTextBox.TabIndex = 1
        'GroupBox19
        Me.GroupBox19.Controls.Add(Me.incluirButton)
        Me.GroupBox19.Controls.Add(Me.Label69)
        Me.GroupBox19.Controls.Add(Me.documentoTextBox)
        Me.GroupBox19.Controls.Add(Me.Label67)
        Me.GroupBox19.Controls.Add(Me.nomeTextBox)
        Me.GroupBox19.Controls.Add(Me.Label68)
        Me.GroupBox19.Controls.Add(Me.cargoComboBox)
        Me.GroupBox19.Location = New System.Drawing.Point(8, 98)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(784, 84)
        Me.GroupBox19.TabIndex = 1
        Me.GroupBox19.Text = "Gestores"
        'incluirButton
        Me.incluirButton.Location = New System.Drawing.Point(246, 49)
        Me.incluirButton.Name = "incluirButton"
        Me.incluirButton.Size = New System.Drawing.Size(75, 23)
        Me.incluirButton.TabIndex = 6
        Me.incluirButton.Text = "Incluir"
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(382, 23)
        Me.Label70.Name = "Label70"
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "Documento"
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(8, 52)
        Me.Label69.Name = "Label69"
        Me.Label69.TabIndex = 4
        Me.Label69.Text = "Cargo"
        'documentoTextBox
        Me.documentoTextBox.Location = New System.Drawing.Point(442, 20)
        Me.documentoTextBox.Name = "documentoTextBox"
        Me.documentoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.documentoTextBox.TabIndex = 3
        'Label67
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(376, 23)
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 2
        Me.Label67.Text = "Documento"
        'nomeTextBox
        Me.nomeTextBox.Location = New System.Drawing.Point(62, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(300, 20)
        Me.nomeTextBox.TabIndex = 1
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(8, 23)
        Me.Label68.Name = "Label68"
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "Nome"
        'documentoVicePrefeitoTextBox
        Me.documentoVicePrefeitoTextBox.Location = New System.Drawing.Point(478, 49)
        Me.documentoVicePrefeitoTextBox.Name = "documentoVicePrefeitoTextBox"
        Me.documentoVicePrefeitoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.documentoVicePrefeitoTextBox.TabIndex = 7
        'Label65
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(412, 52)
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 6
        Me.Label65.Text = "Documento"
        'vicePrefeitoTextBox
        Me.vicePrefeitoTextBox.Location = New System.Drawing.Point(98, 49)
        Me.vicePrefeitoTextBox.Name = "vicePrefeitoTextBox"
        Me.vicePrefeitoTextBox.Size = New System.Drawing.Size(300, 20)
        Me.vicePrefeitoTextBox.TabIndex = 5
        'Label66
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(8, 52)
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 4
        Me.Label66.Text = "Vice-Prefeito"
        'documentoPrefeitoTextBox
        Me.documentoPrefeitoTextBox.Location = New System.Drawing.Point(448, 20)
        Me.documentoPrefeitoTextBox.Name = "documentoPrefeitoTextBox"
        Me.documentoPrefeitoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.documentoPrefeitoTextBox.TabIndex = 3
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(8, 23)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Prefeito"
        'prefeitoTextBox
        Me.prefeitoTextBox.Location = New System.Drawing.Point(68, 20)
        Me.prefeitoTextBox.Name = "prefeitoTextBox"
        Me.prefeitoTextBox.Size = New System.Drawing.Size(300, 20)
        Me.prefeitoTextBox.TabIndex = 1
        'GroupBox20
        Me.GroupBox20.Controls.Add(Me.Label70)
        Me.GroupBox20.Controls.Add(Me.documentoVicePrefeitoTextBox)
        Me.GroupBox20.Controls.Add(Me.Label65)
        Me.GroupBox20.Controls.Add(Me.vicePrefeitoTextBox)
        Me.GroupBox20.Controls.Add(Me.Label66)
        Me.GroupBox20.Controls.Add(Me.documentoPrefeitoTextBox)
        Me.GroupBox20.Controls.Add(Me.Label56)
        Me.GroupBox20.Controls.Add(Me.prefeitoTextBox)
        Me.GroupBox20.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(784, 84)
        Me.GroupBox20.TabIndex = 0
        Me.GroupBox20.Text = "Prefeito"
        'gestoresGridControl
        Me.gestoresGridControl.MainView = Me.gestoresGridView
        Me.gestoresGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.gestoresGridControl.Location = New System.Drawing.Point(8, 188)
        Me.gestoresGridControl.Name = "gestoresGridControl"
        Me.gestoresGridControl.Size = New System.Drawing.Size(784, 220)
        Me.gestoresGridControl.TabIndex = 2
        'gestoresGridView
        Me.gestoresGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colCargo, Me.colDescricaoCargo, Me.colNome, Me.colDocumento, Me.ColImagemDelete})
        Me.gestoresGridView.GridControl = Me.gestoresGridControl
        Me.gestoresGridView.Name = "gestoresGridView"
        Me.gestoresGridView.OptionsView.ShowGroupPanel = False
        'cargoComboBox
        Me.cargoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cargoComboBox.Items.AddRange(New Object() {"1 - Secretário(a)", "2 - Contador(a)", "3 - Diretor(a)"})
        Me.cargoComboBox.Location = New System.Drawing.Point(62, 49)
        Me.cargoComboBox.Name = "cargoComboBox"
        Me.cargoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.cargoComboBox.TabIndex = 5
        'CadastroGestoresBindingSource
        Me.CadastroGestoresBindingSource.DataSource = GetType(Business.CadastroGestores)
        'colCodigo
        Me.colCodigo.Caption = "Código"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.VisibleIndex = 0
        'colCargo
        Me.colCargo.Caption = "Cargo"
        Me.colCargo.FieldName = "Cargo"
        Me.colCargo.Name = "colCargo"
        Me.colCargo.VisibleIndex = 1
        'colDescricaoCargo
        Me.colDescricaoCargo.Caption = "Descrição Cargo"
        Me.colDescricaoCargo.FieldName = "DescricaoCargo"
        Me.colDescricaoCargo.Name = "colDescricaoCargo"
        Me.colDescricaoCargo.VisibleIndex = 2
        'colNome
        Me.colNome.Caption = "Nome"
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.VisibleIndex = 3
        'colDocumento
        Me.colDocumento.Caption = "Documento"
        Me.colDocumento.FieldName = "Documento"
        Me.colDocumento.Name = "colDocumento"
        Me.colDocumento.VisibleIndex = 4
        'ColImagemDelete
        Me.ColImagemDelete.Caption = "Excluir"
        Me.ColImagemDelete.FieldName = "ImagemDelete"
        Me.ColImagemDelete.Name = "ColImagemDelete"
        Me.ColImagemDelete.VisibleIndex = 5
        'RepositoryItemCheckEdit1
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(824, 653)
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.Size = New System.Drawing.Size(565, 118)
        'ShapeContainer4
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame3})
        Me.ShapeContainer4.Size = New System.Drawing.Size(800, 252)
        Me.ShapeContainer4.TabStop = False
        'principalFrame3
        Me.principalFrame3.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame3.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame3.Name = "principalFrame3"
        Me.principalFrame3.Size = New System.Drawing.Size(789, 243)
        'ShapeContainer6
        Me.ShapeContainer6.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame5})
        Me.ShapeContainer6.Size = New System.Drawing.Size(800, 400)
        Me.ShapeContainer6.TabStop = False
        'principalFrame5
        Me.principalFrame5.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame5.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame5.Name = "principalFrame5"
        Me.principalFrame5.Size = New System.Drawing.Size(789, 224)
        'ShapeContainer7
        Me.ShapeContainer7.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame7, Me.principalFrame6})
        Me.ShapeContainer7.Size = New System.Drawing.Size(800, 414)
        Me.ShapeContainer7.TabStop = False
        'principalFrame7
        Me.principalFrame7.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame7.Location = New System.Drawing.Point(5, 95)
        Me.principalFrame7.Name = "principalFrame7"
        Me.principalFrame7.Size = New System.Drawing.Size(789, 89)
        'principalFrame6
        Me.principalFrame6.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame6.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame6.Name = "principalFrame6"
        Me.principalFrame6.Size = New System.Drawing.Size(789, 89)
        'devolverINSSCheckBox
        Me.devolverINSSCheckBox.Location = New System.Drawing.Point(8, 175)
        Me.devolverINSSCheckBox.Name = "devolverINSSCheckBox"
        Me.devolverINSSCheckBox.Size = New System.Drawing.Size(220, 17)
        Me.devolverINSSCheckBox.TabIndex = 2
        Me.devolverINSSCheckBox.Text = "Devolver INSS no 13º salário"
        Me.devolverINSSCheckBox.UseVisualStyleBackColor = True
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.DtSegregacaoTextBox)
        Me.GroupBox11.Controls.Add(Me.Label77)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 207)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(384, 55)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.Text = "Segregação de Massa"
        'DtSegregacaoTextBox
        Me.DtSegregacaoTextBox.Location = New System.Drawing.Point(110, 20)
        Me.DtSegregacaoTextBox.Name = "DtSegregacaoTextBox"
        Me.DtSegregacaoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.DtSegregacaoTextBox.TabIndex = 1
        'Label77
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(8, 23)
        Me.Label77.Name = "Label77"
        Me.Label77.TabIndex = 0
        Me.Label77.Text = "Data Segregação"
        'prim15DiaNaoTribCheckBox
        Me.prim15DiaNaoTribCheckBox.Visible = False
        Me.prim15DiaNaoTribCheckBox.Location = New System.Drawing.Point(200, 20)
        Me.prim15DiaNaoTribCheckBox.Name = "prim15DiaNaoTribCheckBox"
        Me.prim15DiaNaoTribCheckBox.Size = New System.Drawing.Size(255, 17)
        Me.prim15DiaNaoTribCheckBox.TabIndex = 1
        Me.prim15DiaNaoTribCheckBox.Text = "Primeiros 15 dias não tributáveis"
        Me.prim15DiaNaoTribCheckBox.UseVisualStyleBackColor = True
        'ShapeContainer5
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame4})
        Me.ShapeContainer5.Size = New System.Drawing.Size(800, 440)
        Me.ShapeContainer5.TabStop = False
        'principalFrame4
        Me.principalFrame4.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame4.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame4.Name = "principalFrame4"
        Me.principalFrame4.Size = New System.Drawing.Size(389, 263)
        'dataTetoFMSInssTextBox
        Me.dataTetoFMSInssTextBox.Location = New System.Drawing.Point(134, 68)
        Me.dataTetoFMSInssTextBox.Name = "dataTetoFMSInssTextBox"
        Me.dataTetoFMSInssTextBox.Size = New System.Drawing.Size(90, 20)
        Me.dataTetoFMSInssTextBox.TabIndex = 6
        'Label80
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(8, 71)
        Me.Label80.Name = "Label80"
        Me.Label80.TabIndex = 5
        Me.Label80.Text = "Data Teto FMSS/INSS"
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(800, 204)
        Me.ShapeContainer2.TabStop = False
        'principalFrame1
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.Size = New System.Drawing.Size(389, 166)
        'ShapeContainer3
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(800, 268)
        Me.ShapeContainer3.TabStop = False
        'principalFrame2
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.Size = New System.Drawing.Size(389, 89)
        '
        'EntidadeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 725)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.arquivoToolStrip)
        Me.KeyPreview = True
        Me.Name = "EntidadeForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entidade"
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CadastroGestoresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gestoresGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gestoresGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagemPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.calDiasTrabalhadoGroupBox.ResumeLayout(False)
        Me.calDiasTrabalhadoGroupBox.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.INSSTabPage.ResumeLayout(False)
        Me.INSSTabPage.PerformLayout()
        Me.gestoresTabPage.ResumeLayout(False)
        Me.gestoresTabPage.PerformLayout()
        Me.planoSaudeTabPage.ResumeLayout(False)
        Me.planoSaudeTabPage.PerformLayout()
        Me.valoresDiversosTabPage.ResumeLayout(False)
        Me.valoresDiversosTabPage.PerformLayout()
        Me.IRRFTabPage.ResumeLayout(False)
        Me.IRRFTabPage.PerformLayout()
        Me.RPPSTabPage.ResumeLayout(False)
        Me.RPPSTabPage.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.arquivoToolStrip.ResumeLayout(False)
        Me.arquivoToolStrip.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
