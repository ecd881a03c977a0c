Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Nao o modifique usando o editor de codigo.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CadastroCargosFuncoesForm))
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.arquivoToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.PreencherCódigoTCEFormatadoComCódigoDoCargo4DígitosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPrincipal = New System.Windows.Forms.TabControl()
        Me.geralPage = New System.Windows.Forms.TabPage()
        Me.geralPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.atualizaCBOCheckBox = New System.Windows.Forms.CheckBox()
        Me.pisoSalarialTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCBOTextBox = New System.Windows.Forms.TextBox()
        Me.cboTextBox = New System.Windows.Forms.TextBox()
        Me.atualizaFaixaCheckBox = New System.Windows.Forms.CheckBox()
        Me.periodicidadeTextBox = New System.Windows.Forms.TextBox()
        Me.descontoRPPSTextBox = New System.Windows.Forms.TextBox()
        Me.valorFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixaIniTextBox = New System.Windows.Forms.TextBox()
        Me.formaProvimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PatronalTextBox = New System.Windows.Forms.TextBox()
        Me.progressaoFaixaSalCheckBox = New System.Windows.Forms.CheckBox()
        Me.decimoTerceiroSalComboBox = New System.Windows.Forms.ComboBox()
        Me.decimoQuartoSalComboBox = New System.Windows.Forms.ComboBox()
        Me.evolucaoFuncionalComboBox = New System.Windows.Forms.ComboBox()
        Me.quinquenioComboBox = New System.Windows.Forms.ComboBox()
        Me.anuenioComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.atsSobrepoeComboBox = New System.Windows.Forms.ComboBox()
        Me.atsComboBox = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.porcentagemTextBox = New System.Windows.Forms.TextBox()
        Me.anosTextBox = New System.Windows.Forms.TextBox()
        Me.sextaParteComboBox = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.funcaoSecretariaGroupBox = New System.Windows.Forms.GroupBox()
        Me.salvarFuncaoSecretariaButton = New System.Windows.Forms.Button()
        Me.secretariaGridControl = New DevExpress.XtraGrid.GridControl()
        Me.FuncaoSecretariaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.secretariaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColDescricaoSecretaria = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVAGAS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colImageDelete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colCODFUN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSECRETARIA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.vagasFuncaoSecTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecretariaTextBox = New System.Windows.Forms.TextBox()
        Me.codigoSecretariaTextBox = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.bloqueioItemGroupBox = New System.Windows.Forms.GroupBox()
        Me.salvarItemBloqueadoButton = New System.Windows.Forms.Button()
        Me.itemGridControl = New DevExpress.XtraGrid.GridControl()
        Me.ItemBloqueadoFuncaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.itemGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColItemDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colImageDelete1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colAno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodFuncao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.descricaoItemTextBox = New System.Windows.Forms.TextBox()
        Me.codigoItemTextBox = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.descricaoCargoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoCargoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.descricaoCarreiraPublicaTextBox = New System.Windows.Forms.TextBox()
        Me.codigoCarreiraPublicaTextBox = New System.Windows.Forms.TextBox()
        Me.progressaoPage = New System.Windows.Forms.TabPage()
        Me.TabProgressao = New System.Windows.Forms.TabControl()
        Me.progressaoFaixaPage = New System.Windows.Forms.TabPage()
        Me.progressaoFaixaPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.faixa10ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano10ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa9ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano9ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa8ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano8ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa7ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano7ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa6ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano6ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa5ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano5ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa4ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano4ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa3ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano3ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa2ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano2ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa1ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano1ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa20ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano20ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa19ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano19ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa18ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano18ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa17ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano17ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa16ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano16ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa15ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano15ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa14ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano14ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa13ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano13ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa12ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano12ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa11ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano11ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa30ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano30ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa29ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano29ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa28ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano28ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa27ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano27ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa26ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano26ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa25ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano25ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa24ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano24ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa23ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano23ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa22ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano22ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa21ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano21ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.porcentagemProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa40ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano40ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa39ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano39ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa38ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano38ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa37ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano37ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa36ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano36ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa35ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano35ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa34ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano34ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa33ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano33ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa32ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano32ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.faixa31ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.ano31ProgFaixaTextBox = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.progressaoHorizontalPage = New System.Windows.Forms.TabPage()
        Me.progressaoHorizontalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.faixa10ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano10ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa9ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano9ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa8ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano8ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa7ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano7ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa6ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano6ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa5ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano5ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa4ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano4ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa3ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano3ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa2ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano2ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa1ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano1ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.faixa20ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano20ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa19ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano19ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa18ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano18ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa17ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano17ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa16ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano16ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa15ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano15ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa14ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano14ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa13ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano13ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa12ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano12ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa11ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano11ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.faixa30ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano30ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa29ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano29ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa28ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano28ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa27ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano27ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa26ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano26ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa25ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano25ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa24ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano24ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa23ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano23ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa22ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano22ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa21ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano21ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.porcentagemProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa35ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano35ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa34ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano34ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa33ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano33ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa32ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano32ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.faixa31ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.ano31ProgHorTextBox = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.historicosVagasPage = New System.Windows.Forms.TabPage()
        Me.historicoToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoHistoricoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarHistoricoButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarHistoricoButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirHistoricoButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarHistoricoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.historicoVagasPanel = New System.Windows.Forms.Panel()
        Me.cadastroHistoricoGroupBox = New System.Windows.Forms.GroupBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.historicoPrincipalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.tipoAlteracaoComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.naoRadioButton = New System.Windows.Forms.RadioButton()
        Me.simRadioButton = New System.Windows.Forms.RadioButton()
        Me.dataHistoricoTextBox = New System.Windows.Forms.TextBox()
        Me.vagaAlteracaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.fundamentoLegalGroupBox = New System.Windows.Forms.GroupBox()
        Me.buscarButton = New System.Windows.Forms.Button()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.anoTextBox = New System.Windows.Forms.TextBox()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.idAtoComboBox = New System.Windows.Forms.ComboBox()
        Me.dataLabel = New System.Windows.Forms.Label()
        Me.anoLabel = New System.Windows.Forms.Label()
        Me.numeroLabel = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.atoNormativoLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.historicoPrincipalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.historicoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.HistoricoVagasBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.historicoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCodFun1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoAlteracao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVagas1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDATAHISTORICO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoTipoAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumeroAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAnoAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDtInclusao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataAudesp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDescricaoTipoAlteracao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TCETabPage = New System.Windows.Forms.TabPage()
        Me.TCEPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.responsavelEntidadeCheckBox = New System.Windows.Forms.CheckBox()
        Me.tipoCadastroGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcaoConfiancaCheckBox = New System.Windows.Forms.CheckBox()
        Me.beneficioPrevidenciarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.cargoRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.dataVigenciaTextBox = New System.Windows.Forms.TextBox()
        Me.exercicioAtividadeComboBox = New System.Windows.Forms.ComboBox()
        Me.escolaridadeComboBox = New System.Windows.Forms.ComboBox()
        Me.tipoCargoComboBox = New System.Windows.Forms.ComboBox()
        Me.regimeJuridicoGroupBox = New System.Windows.Forms.GroupBox()
        Me.estatutarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.cltRadioButton = New System.Windows.Forms.RadioButton()
        Me.vagasTextBox = New System.Windows.Forms.TextBox()
        Me.jornadaSemanalTextBox = New System.Windows.Forms.TextBox()
        Me.jornadaMensalTextBox = New System.Windows.Forms.TextBox()
        Me.cargoPoliticoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.exercicioAtividadeLabel = New System.Windows.Forms.Label()
        Me.escolaridadeLabel = New System.Windows.Forms.Label()
        Me.tipoCargoLabel = New System.Windows.Forms.Label()
        Me.vagasLabel = New System.Windows.Forms.Label()
        Me.jornadaSemanalLabel = New System.Windows.Forms.Label()
        Me.jornadaMensalLabel = New System.Windows.Forms.Label()
        Me.cargoPoliticoLabel = New System.Windows.Forms.Label()
        Me.codigoTCETextBox = New System.Windows.Forms.TextBox()
        Me.geraAudespCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.eSocialTabPage = New System.Windows.Forms.TabPage()
        Me.eSocialPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.dedicacaoExclusivaComboBox = New System.Windows.Forms.ComboBox()
        Me.contagemEspecialComboBox = New System.Windows.Forms.ComboBox()
        Me.acumuloCargoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cadastroAtivoCheckBox = New System.Windows.Forms.CheckBox()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ParteCorpoFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.AgenteCausadorFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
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
        Me.imprimirCarreirasButton = New System.Windows.Forms.ToolStripButton()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.provimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.vagasprovidasRadioButton = New System.Windows.Forms.RadioButton()
        Me.vagasRadioButton = New System.Windows.Forms.RadioButton()
        Me.referenciaSalarialRadioButton = New System.Windows.Forms.RadioButton()
        Me.padraoRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcoesAtivasCheckBox = New System.Windows.Forms.CheckBox()
        Me.audespCheckBox = New System.Windows.Forms.CheckBox()
        Me.imprimirToolStrip = New System.Windows.Forms.ToolStrip()
        Me.imprimirRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.FlyoutPanel2 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.funcoesInativasRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcoesAtivasRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcaoTelaRadioButton = New System.Windows.Forms.RadioButton()
        Me.todasFuncoesRadioButton = New System.Windows.Forms.RadioButton()
        Me.imprimirCarreirasToolStrip = New System.Windows.Forms.ToolStrip()
        Me.imprimirCarreiraRelButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarCarreiraRelButton = New System.Windows.Forms.ToolStripButton()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.arquivoToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.geralPage.SuspendLayout()
        Me.geralPanel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.funcaoSecretariaGroupBox.SuspendLayout()
        CType(Me.secretariaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FuncaoSecretariaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secretariaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bloqueioItemGroupBox.SuspendLayout()
        CType(Me.itemGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemBloqueadoFuncaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.itemGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.progressaoPage.SuspendLayout()
        Me.TabProgressao.SuspendLayout()
        Me.progressaoFaixaPage.SuspendLayout()
        Me.progressaoFaixaPanel.SuspendLayout()
        Me.progressaoHorizontalPage.SuspendLayout()
        Me.progressaoHorizontalPanel.SuspendLayout()
        Me.historicosVagasPage.SuspendLayout()
        Me.historicoToolStrip.SuspendLayout()
        Me.historicoVagasPanel.SuspendLayout()
        Me.cadastroHistoricoGroupBox.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.fundamentoLegalGroupBox.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.historicoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoricoVagasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.historicoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCETabPage.SuspendLayout()
        Me.TCEPanel.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.tipoCadastroGroupBox.SuspendLayout()
        Me.regimeJuridicoGroupBox.SuspendLayout()
        Me.eSocialTabPage.SuspendLayout()
        Me.eSocialPanel.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.imprimirToolStrip.SuspendLayout()
        CType(Me.FlyoutPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel2.SuspendLayout()
        CType(Me.FlyoutPanelControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.imprimirCarreirasToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'arquivoToolStrip
        '
        Me.arquivoToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.arquivoToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.arquivoToolStrip.Name = "arquivoToolStrip"
        Me.arquivoToolStrip.Size = New System.Drawing.Size(896, 25)
        Me.arquivoToolStrip.TabIndex = 0
        Me.arquivoToolStrip.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreencherCódigoTCEFormatadoComCódigoDoCargo4DígitosToolStripMenuItem})
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton1.Text = "Arquivos"
        '
        'PreencherCódigoTCEFormatadoComCódigoDoCargo4DígitosToolStripMenuItem
        '
        Me.PreencherCódigoTCEFormatadoComCódigoDoCargo4DígitosToolStripMenuItem.Name = "PreencherCódigoTCEFormatadoComCódigoDoCargo4DígitosToolStripMenuItem"
        Me.PreencherCódigoTCEFormatadoComCódigoDoCargo4DígitosToolStripMenuItem.Size = New System.Drawing.Size(429, 22)
        Me.PreencherCódigoTCEFormatadoComCódigoDoCargo4DígitosToolStripMenuItem.Text = "Preencher Código TCE Formatado com Código do Cargo (4 dígitos)"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label21)
        Me.principalPanel.Controls.Add(Me.TabPrincipal)
        Me.principalPanel.Controls.Add(Me.cadastroAtivoCheckBox)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.Label48)
        Me.principalPanel.Controls.Add(Me.Label47)
        Me.principalPanel.Controls.Add(Me.ShapeContainer4)
        Me.principalPanel.Location = New System.Drawing.Point(12, 53)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(874, 568)
        Me.principalPanel.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(751, 548)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "*Campos Obrigatórios"
        '
        'TabPrincipal
        '
        Me.TabPrincipal.Controls.Add(Me.geralPage)
        Me.TabPrincipal.Controls.Add(Me.progressaoPage)
        Me.TabPrincipal.Controls.Add(Me.historicosVagasPage)
        Me.TabPrincipal.Controls.Add(Me.TCETabPage)
        Me.TabPrincipal.Controls.Add(Me.eSocialTabPage)
        Me.TabPrincipal.Location = New System.Drawing.Point(9, 51)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.SelectedIndex = 0
        Me.TabPrincipal.Size = New System.Drawing.Size(858, 492)
        Me.TabPrincipal.TabIndex = 5
        '
        'geralPage
        '
        Me.geralPage.BackColor = System.Drawing.SystemColors.Control
        Me.geralPage.Controls.Add(Me.geralPanel)
        Me.geralPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.geralPage.Location = New System.Drawing.Point(4, 22)
        Me.geralPage.Name = "geralPage"
        Me.geralPage.Padding = New System.Windows.Forms.Padding(3)
        Me.geralPage.Size = New System.Drawing.Size(850, 466)
        Me.geralPage.TabIndex = 0
        Me.geralPage.Text = "Geral"
        '
        'geralPanel
        '
        Me.geralPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.geralPanel.Controls.Add(Me.ShapeContainer1)
        Me.geralPanel.Controls.Add(Me.GroupBox3)
        Me.geralPanel.Controls.Add(Me.GroupBox5)
        Me.geralPanel.Controls.Add(Me.funcaoSecretariaGroupBox)
        Me.geralPanel.Controls.Add(Me.bloqueioItemGroupBox)
        Me.geralPanel.Controls.Add(Me.GroupBox11)
        Me.geralPanel.Controls.Add(Me.GroupBox12)
        Me.geralPanel.Location = New System.Drawing.Point(6, 6)
        Me.geralPanel.Name = "geralPanel"
        Me.geralPanel.Size = New System.Drawing.Size(838, 454)
        Me.geralPanel.TabIndex = 10
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(836, 452)
        Me.ShapeContainer1.TabIndex = 6
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame1
        '
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Size = New System.Drawing.Size(831, 447)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.atualizaCBOCheckBox)
        Me.GroupBox3.Controls.Add(Me.pisoSalarialTextBox)
        Me.GroupBox3.Controls.Add(Me.descricaoCBOTextBox)
        Me.GroupBox3.Controls.Add(Me.cboTextBox)
        Me.GroupBox3.Controls.Add(Me.atualizaFaixaCheckBox)
        Me.GroupBox3.Controls.Add(Me.periodicidadeTextBox)
        Me.GroupBox3.Controls.Add(Me.descontoRPPSTextBox)
        Me.GroupBox3.Controls.Add(Me.valorFaixaTextBox)
        Me.GroupBox3.Controls.Add(Me.faixaIniTextBox)
        Me.GroupBox3.Controls.Add(Me.formaProvimentoComboBox)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(824, 107)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'atualizaCBOCheckBox
        '
        Me.atualizaCBOCheckBox.AutoSize = True
        Me.atualizaCBOCheckBox.Location = New System.Drawing.Point(594, 80)
        Me.atualizaCBOCheckBox.Name = "atualizaCBOCheckBox"
        Me.atualizaCBOCheckBox.Size = New System.Drawing.Size(222, 17)
        Me.atualizaCBOCheckBox.TabIndex = 16
        Me.atualizaCBOCheckBox.Text = "Atualizar CBO para todos os funcionários"
        Me.atualizaCBOCheckBox.UseVisualStyleBackColor = True
        '
        'pisoSalarialTextBox
        '
        Me.pisoSalarialTextBox.Location = New System.Drawing.Point(519, 76)
        Me.pisoSalarialTextBox.MaxLength = 15
        Me.pisoSalarialTextBox.Name = "pisoSalarialTextBox"
        Me.pisoSalarialTextBox.Size = New System.Drawing.Size(69, 21)
        Me.pisoSalarialTextBox.TabIndex = 15
        Me.pisoSalarialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'descricaoCBOTextBox
        '
        Me.descricaoCBOTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCBOTextBox.Location = New System.Drawing.Point(73, 76)
        Me.descricaoCBOTextBox.Name = "descricaoCBOTextBox"
        Me.descricaoCBOTextBox.ReadOnly = True
        Me.descricaoCBOTextBox.Size = New System.Drawing.Size(440, 21)
        Me.descricaoCBOTextBox.TabIndex = 13
        '
        'cboTextBox
        '
        Me.cboTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.cboTextBox.Location = New System.Drawing.Point(12, 76)
        Me.cboTextBox.MaxLength = 10
        Me.cboTextBox.Name = "cboTextBox"
        Me.cboTextBox.Size = New System.Drawing.Size(58, 21)
        Me.cboTextBox.TabIndex = 12
        '
        'atualizaFaixaCheckBox
        '
        Me.atualizaFaixaCheckBox.AutoSize = True
        Me.atualizaFaixaCheckBox.Location = New System.Drawing.Point(555, 36)
        Me.atualizaFaixaCheckBox.Name = "atualizaFaixaCheckBox"
        Me.atualizaFaixaCheckBox.Size = New System.Drawing.Size(261, 17)
        Me.atualizaFaixaCheckBox.TabIndex = 10
        Me.atualizaFaixaCheckBox.Text = "Atualizar faixa salarial para todos os funcionários"
        Me.atualizaFaixaCheckBox.UseVisualStyleBackColor = True
        '
        'periodicidadeTextBox
        '
        Me.periodicidadeTextBox.Location = New System.Drawing.Point(450, 32)
        Me.periodicidadeTextBox.MaxLength = 2
        Me.periodicidadeTextBox.Name = "periodicidadeTextBox"
        Me.periodicidadeTextBox.Size = New System.Drawing.Size(56, 21)
        Me.periodicidadeTextBox.TabIndex = 8
        Me.periodicidadeTextBox.Text = "12"
        Me.periodicidadeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'descontoRPPSTextBox
        '
        Me.descontoRPPSTextBox.Location = New System.Drawing.Point(367, 32)
        Me.descontoRPPSTextBox.MaxLength = 15
        Me.descontoRPPSTextBox.Name = "descontoRPPSTextBox"
        Me.descontoRPPSTextBox.Size = New System.Drawing.Size(77, 21)
        Me.descontoRPPSTextBox.TabIndex = 6
        Me.descontoRPPSTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'valorFaixaTextBox
        '
        Me.valorFaixaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.valorFaixaTextBox.Location = New System.Drawing.Point(291, 32)
        Me.valorFaixaTextBox.Name = "valorFaixaTextBox"
        Me.valorFaixaTextBox.ReadOnly = True
        Me.valorFaixaTextBox.Size = New System.Drawing.Size(70, 21)
        Me.valorFaixaTextBox.TabIndex = 4
        Me.valorFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'faixaIniTextBox
        '
        Me.faixaIniTextBox.Location = New System.Drawing.Point(221, 32)
        Me.faixaIniTextBox.MaxLength = 10
        Me.faixaIniTextBox.Name = "faixaIniTextBox"
        Me.faixaIniTextBox.Size = New System.Drawing.Size(67, 21)
        Me.faixaIniTextBox.TabIndex = 3
        '
        'formaProvimentoComboBox
        '
        Me.formaProvimentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.formaProvimentoComboBox.FormattingEnabled = True
        Me.formaProvimentoComboBox.Items.AddRange(New Object() {"1 - Comissão", "2 - Efetivo", "3 - Agente Político", "4 - Aposentado/Pensionista", "5 - Contrato com Prazo Determinado", "6 - Conselheiro Tutelar", "7 - Estagiário"})
        Me.formaProvimentoComboBox.Location = New System.Drawing.Point(12, 32)
        Me.formaProvimentoComboBox.Name = "formaProvimentoComboBox"
        Me.formaProvimentoComboBox.Size = New System.Drawing.Size(203, 21)
        Me.formaProvimentoComboBox.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(516, 59)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 13)
        Me.Label29.TabIndex = 14
        Me.Label29.Text = "Piso Salarial"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(9, 59)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(61, 13)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "CBO 2002*"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(512, 37)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 13)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Meses"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(447, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Periodicidade Férias*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(364, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Desconto RPPS"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(218, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Faixa Salarial*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Forma de Provimento*"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.PatronalTextBox)
        Me.GroupBox5.Controls.Add(Me.progressaoFaixaSalCheckBox)
        Me.GroupBox5.Controls.Add(Me.decimoTerceiroSalComboBox)
        Me.GroupBox5.Controls.Add(Me.decimoQuartoSalComboBox)
        Me.GroupBox5.Controls.Add(Me.evolucaoFuncionalComboBox)
        Me.GroupBox5.Controls.Add(Me.quinquenioComboBox)
        Me.GroupBox5.Controls.Add(Me.anuenioComboBox)
        Me.GroupBox5.Controls.Add(Me.GroupBox2)
        Me.GroupBox5.Controls.Add(Me.GroupBox1)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 116)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(824, 104)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Incidências"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(630, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(188, 43)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "*Só preencher se o percentual do cargo for diferente do parametrizado para os dem" &
    "ais servidores."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(575, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Patronal"
        '
        'PatronalTextBox
        '
        Me.PatronalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PatronalTextBox.Location = New System.Drawing.Point(576, 64)
        Me.PatronalTextBox.MaxLength = 3
        Me.PatronalTextBox.Name = "PatronalTextBox"
        Me.PatronalTextBox.Size = New System.Drawing.Size(43, 21)
        Me.PatronalTextBox.TabIndex = 13
        Me.PatronalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'progressaoFaixaSalCheckBox
        '
        Me.progressaoFaixaSalCheckBox.AutoSize = True
        Me.progressaoFaixaSalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.progressaoFaixaSalCheckBox.Location = New System.Drawing.Point(611, 24)
        Me.progressaoFaixaSalCheckBox.Name = "progressaoFaixaSalCheckBox"
        Me.progressaoFaixaSalCheckBox.Size = New System.Drawing.Size(161, 17)
        Me.progressaoFaixaSalCheckBox.TabIndex = 10
        Me.progressaoFaixaSalCheckBox.Text = "Progressão da Faixa Salarial"
        Me.progressaoFaixaSalCheckBox.UseVisualStyleBackColor = True
        '
        'decimoTerceiroSalComboBox
        '
        Me.decimoTerceiroSalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.decimoTerceiroSalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.decimoTerceiroSalComboBox.FormattingEnabled = True
        Me.decimoTerceiroSalComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.decimoTerceiroSalComboBox.Location = New System.Drawing.Point(343, 20)
        Me.decimoTerceiroSalComboBox.Name = "decimoTerceiroSalComboBox"
        Me.decimoTerceiroSalComboBox.Size = New System.Drawing.Size(43, 21)
        Me.decimoTerceiroSalComboBox.TabIndex = 6
        '
        'decimoQuartoSalComboBox
        '
        Me.decimoQuartoSalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.decimoQuartoSalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.decimoQuartoSalComboBox.FormattingEnabled = True
        Me.decimoQuartoSalComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.decimoQuartoSalComboBox.Location = New System.Drawing.Point(229, 20)
        Me.decimoQuartoSalComboBox.Name = "decimoQuartoSalComboBox"
        Me.decimoQuartoSalComboBox.Size = New System.Drawing.Size(43, 21)
        Me.decimoQuartoSalComboBox.TabIndex = 4
        '
        'evolucaoFuncionalComboBox
        '
        Me.evolucaoFuncionalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.evolucaoFuncionalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.evolucaoFuncionalComboBox.FormattingEnabled = True
        Me.evolucaoFuncionalComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.evolucaoFuncionalComboBox.Location = New System.Drawing.Point(457, 20)
        Me.evolucaoFuncionalComboBox.Name = "evolucaoFuncionalComboBox"
        Me.evolucaoFuncionalComboBox.Size = New System.Drawing.Size(43, 21)
        Me.evolucaoFuncionalComboBox.TabIndex = 8
        '
        'quinquenioComboBox
        '
        Me.quinquenioComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.quinquenioComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quinquenioComboBox.FormattingEnabled = True
        Me.quinquenioComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.quinquenioComboBox.Location = New System.Drawing.Point(113, 20)
        Me.quinquenioComboBox.Name = "quinquenioComboBox"
        Me.quinquenioComboBox.Size = New System.Drawing.Size(43, 21)
        Me.quinquenioComboBox.TabIndex = 2
        '
        'anuenioComboBox
        '
        Me.anuenioComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.anuenioComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anuenioComboBox.FormattingEnabled = True
        Me.anuenioComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.anuenioComboBox.Location = New System.Drawing.Point(12, 20)
        Me.anuenioComboBox.Name = "anuenioComboBox"
        Me.anuenioComboBox.Size = New System.Drawing.Size(43, 21)
        Me.anuenioComboBox.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.atsSobrepoeComboBox)
        Me.GroupBox2.Controls.Add(Me.atsComboBox)
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Location = New System.Drawing.Point(357, 47)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(213, 51)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Adicional Tempo de Serviço"
        '
        'atsSobrepoeComboBox
        '
        Me.atsSobrepoeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
