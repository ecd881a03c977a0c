Partial Class LancamentosFaltasForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LancamentosFaltasForm))
        Me.lancamentoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigito = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRetorno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDias = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoraInicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoraRetorno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoras = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoFalta = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoTipoFalta = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEspecificacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMedico = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeCID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeCid1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFerias = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoFerias = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLicencaPremio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoLicencaPremio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDecimoTerceiro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoDecimoTerceiro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdicional = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoAdicional = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSexo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lancamentoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.FaltasBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.medicoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoMedicoTextBox = New System.Windows.Forms.TextBox()
        Me.salarioComboBox = New System.Windows.Forms.ComboBox()
        Me.licencaPremioComboBox = New System.Windows.Forms.ComboBox()
        Me.feriasComboBox = New System.Windows.Forms.ComboBox()
        Me.tipoFaltaComboBox = New System.Windows.Forms.ComboBox()
        Me.descricaoSecundarioTextBox = New System.Windows.Forms.TextBox()
        Me.codigoSecundarioTextBox = New System.Windows.Forms.TextBox()
        Me.horaTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoPrimarioTextBox = New System.Windows.Forms.TextBox()
        Me.codigoPrimarioTextBox = New System.Windows.Forms.TextBox()
        Me.horaRetornoTextBox = New System.Windows.Forms.TextBox()
        Me.horaInicioTextBox = New System.Windows.Forms.TextBox()
        Me.diasTextBox = New System.Windows.Forms.TextBox()
        Me.dataRetornoTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicioTextBox = New System.Windows.Forms.TextBox()
        Me.especificacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.tempoServicoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.horaRetornoLabel = New System.Windows.Forms.Label()
        Me.horaInicioLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.funcaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.secaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataFimTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DatainiTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.imprimirToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.funcionarioButton = New System.Windows.Forms.ToolStripButton()
        CType(Me.lancamentoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lancamentoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FaltasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalPanel.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.imprimirToolStrip.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lancamentoGridView
        '
        Me.lancamentoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.ColNome, Me.colDigito, Me.colInicio, Me.colRetorno, Me.colDias, Me.colHoraInicio, Me.colHoraRetorno, Me.colHoras, Me.colTipoFalta, Me.colDescricaoTipoFalta, Me.colEspecificacao, Me.ColMedico, Me.colCID, Me.colNomeCID, Me.colCID1, Me.colNomeCid1, Me.colFerias, Me.colDescricaoFerias, Me.colLicencaPremio, Me.colDescricaoLicencaPremio, Me.colDecimoTerceiro, Me.colDescricaoDecimoTerceiro, Me.colAdicional, Me.colDescricaoAdicional, Me.colSexo})
        Me.lancamentoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.lancamentoGridView.GridControl = Me.lancamentoGridControl
        Me.lancamentoGridView.Name = "lancamentoGridView"
        Me.lancamentoGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.lancamentoGridView.OptionsView.ColumnAutoWidth = False
        Me.lancamentoGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.lancamentoGridView.OptionsView.ShowAutoFilterRow = True
        Me.lancamentoGridView.OptionsView.ShowGroupPanel = False
        Me.lancamentoGridView.OptionsView.ShowIndicator = False
        Me.lancamentoGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colInicio, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colCodigo
        '
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.OptionsColumn.AllowEdit = False
        Me.colCodigo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodigo.OptionsColumn.AllowIncrementalSearch = False
        Me.colCodigo.OptionsColumn.AllowMove = False
        Me.colCodigo.OptionsColumn.AllowShowHide = False
        Me.colCodigo.OptionsColumn.AllowSize = False
        Me.colCodigo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodigo.OptionsColumn.FixedWidth = True
        Me.colCodigo.OptionsColumn.ReadOnly = True
        Me.colCodigo.OptionsFilter.AllowAutoFilter = False
        Me.colCodigo.OptionsFilter.AllowFilter = False
        '
        'ColNome
        '
        Me.ColNome.Caption = "Nome"
        Me.ColNome.FieldName = "Nome"
        Me.ColNome.Name = "ColNome"
        Me.ColNome.OptionsColumn.AllowEdit = False
        Me.ColNome.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColNome.OptionsColumn.AllowIncrementalSearch = False
        Me.ColNome.OptionsColumn.AllowMove = False
        Me.ColNome.OptionsColumn.AllowShowHide = False
        Me.ColNome.OptionsColumn.AllowSize = False
        Me.ColNome.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColNome.OptionsColumn.FixedWidth = True
        Me.ColNome.OptionsColumn.ReadOnly = True
        Me.ColNome.OptionsFilter.AllowAutoFilter = False
        Me.ColNome.OptionsFilter.AllowFilter = False
        '
        'colDigito
        '
        Me.colDigito.FieldName = "Digito"
        Me.colDigito.Name = "colDigito"
        Me.colDigito.OptionsColumn.AllowEdit = False
        Me.colDigito.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDigito.OptionsColumn.AllowIncrementalSearch = False
        Me.colDigito.OptionsColumn.AllowMove = False
        Me.colDigito.OptionsColumn.AllowShowHide = False
        Me.colDigito.OptionsColumn.AllowSize = False
        Me.colDigito.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDigito.OptionsColumn.FixedWidth = True
        Me.colDigito.OptionsColumn.ReadOnly = True
        Me.colDigito.OptionsFilter.AllowAutoFilter = False
        Me.colDigito.OptionsFilter.AllowFilter = False
        '
        'colInicio
        '
        Me.colInicio.Caption = "Data Início"
        Me.colInicio.FieldName = "Inicio"
        Me.colInicio.Name = "colInicio"
        Me.colInicio.OptionsColumn.AllowEdit = False
        Me.colInicio.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colInicio.OptionsColumn.AllowIncrementalSearch = False
        Me.colInicio.OptionsColumn.AllowMove = False
        Me.colInicio.OptionsColumn.AllowShowHide = False
        Me.colInicio.OptionsColumn.AllowSize = False
        Me.colInicio.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colInicio.OptionsColumn.FixedWidth = True
        Me.colInicio.OptionsColumn.ReadOnly = True
        Me.colInicio.OptionsFilter.AllowAutoFilter = False
        Me.colInicio.OptionsFilter.AllowFilter = False
        Me.colInicio.Visible = True
        Me.colInicio.VisibleIndex = 0
        Me.colInicio.Width = 70
        '
        'colRetorno
        '
        Me.colRetorno.Caption = "Data Retorno"
        Me.colRetorno.FieldName = "Retorno"
        Me.colRetorno.Name = "colRetorno"
        Me.colRetorno.OptionsColumn.AllowEdit = False
        Me.colRetorno.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRetorno.OptionsColumn.AllowIncrementalSearch = False
        Me.colRetorno.OptionsColumn.AllowMove = False
        Me.colRetorno.OptionsColumn.AllowShowHide = False
        Me.colRetorno.OptionsColumn.AllowSize = False
        Me.colRetorno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRetorno.OptionsColumn.FixedWidth = True
        Me.colRetorno.OptionsColumn.ReadOnly = True
        Me.colRetorno.OptionsFilter.AllowAutoFilter = False
        Me.colRetorno.OptionsFilter.AllowFilter = False
        Me.colRetorno.Visible = True
        Me.colRetorno.VisibleIndex = 1
        '
        'colDias
        '
        Me.colDias.FieldName = "Dias"
        Me.colDias.Name = "colDias"
        Me.colDias.OptionsColumn.AllowEdit = False
        Me.colDias.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDias.OptionsColumn.AllowIncrementalSearch = False
        Me.colDias.OptionsColumn.AllowMove = False
        Me.colDias.OptionsColumn.AllowShowHide = False
        Me.colDias.OptionsColumn.AllowSize = False
        Me.colDias.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDias.OptionsColumn.FixedWidth = True
        Me.colDias.OptionsColumn.ReadOnly = True
        Me.colDias.OptionsFilter.AllowAutoFilter = False
        Me.colDias.OptionsFilter.AllowFilter = False
        Me.colDias.Visible = True
        Me.colDias.VisibleIndex = 2
        Me.colDias.Width = 37
        '
        'colHoraInicio
        '
        Me.colHoraInicio.Caption = "Hora Início"
        Me.colHoraInicio.FieldName = "HoraInicio"
        Me.colHoraInicio.Name = "colHoraInicio"
        Me.colHoraInicio.OptionsColumn.AllowEdit = False
        Me.colHoraInicio.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colHoraInicio.OptionsColumn.AllowIncrementalSearch = False
        Me.colHoraInicio.OptionsColumn.AllowMove = False
        Me.colHoraInicio.OptionsColumn.AllowShowHide = False
        Me.colHoraInicio.OptionsColumn.AllowSize = False
        Me.colHoraInicio.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colHoraInicio.OptionsColumn.FixedWidth = True
        Me.colHoraInicio.OptionsColumn.ReadOnly = True
        Me.colHoraInicio.OptionsFilter.AllowAutoFilter = False
        Me.colHoraInicio.OptionsFilter.AllowFilter = False
        Me.colHoraInicio.Visible = True
        Me.colHoraInicio.VisibleIndex = 3
        '
        'colHoraRetorno
        '
        Me.colHoraRetorno.FieldName = "HoraRetorno"
        Me.colHoraRetorno.Name = "colHoraRetorno"
        Me.colHoraRetorno.OptionsColumn.AllowEdit = False
        Me.colHoraRetorno.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colHoraRetorno.OptionsColumn.AllowIncrementalSearch = False
        Me.colHoraRetorno.OptionsColumn.AllowMove = False
        Me.colHoraRetorno.OptionsColumn.AllowShowHide = False
        Me.colHoraRetorno.OptionsColumn.AllowSize = False
        Me.colHoraRetorno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colHoraRetorno.OptionsColumn.FixedWidth = True
        Me.colHoraRetorno.OptionsColumn.ReadOnly = True
        Me.colHoraRetorno.OptionsFilter.AllowAutoFilter = False
        Me.colHoraRetorno.OptionsFilter.AllowFilter = False
        Me.colHoraRetorno.Visible = True
        Me.colHoraRetorno.VisibleIndex = 4
        '
        'colHoras
        '
        Me.colHoras.FieldName = "Horas"
        Me.colHoras.Name = "colHoras"
        Me.colHoras.OptionsColumn.AllowEdit = False
        Me.colHoras.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colHoras.OptionsColumn.AllowIncrementalSearch = False
        Me.colHoras.OptionsColumn.AllowMove = False
        Me.colHoras.OptionsColumn.AllowShowHide = False
        Me.colHoras.OptionsColumn.AllowSize = False
        Me.colHoras.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colHoras.OptionsColumn.FixedWidth = True
        Me.colHoras.OptionsColumn.ReadOnly = True
        Me.colHoras.OptionsFilter.AllowAutoFilter = False
        Me.colHoras.OptionsFilter.AllowFilter = False
        Me.colHoras.Visible = True
        Me.colHoras.VisibleIndex = 5
        Me.colHoras.Width = 45
        '
        'colTipoFalta
        '
        Me.colTipoFalta.FieldName = "TipoFalta"
        Me.colTipoFalta.Name = "colTipoFalta"
        Me.colTipoFalta.OptionsColumn.AllowEdit = False
        Me.colTipoFalta.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoFalta.OptionsColumn.AllowIncrementalSearch = False
        Me.colTipoFalta.OptionsColumn.AllowMove = False
        Me.colTipoFalta.OptionsColumn.AllowShowHide = False
        Me.colTipoFalta.OptionsColumn.AllowSize = False
        Me.colTipoFalta.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoFalta.OptionsColumn.FixedWidth = True
        Me.colTipoFalta.OptionsColumn.ReadOnly = True
        Me.colTipoFalta.OptionsFilter.AllowAutoFilter = False
        Me.colTipoFalta.OptionsFilter.AllowFilter = False
        '
        'colDescricaoTipoFalta
        '
        Me.colDescricaoTipoFalta.Caption = "Tipo de Falta"
        Me.colDescricaoTipoFalta.FieldName = "DescricaoTipoFalta"
        Me.colDescricaoTipoFalta.Name = "colDescricaoTipoFalta"
        Me.colDescricaoTipoFalta.OptionsColumn.AllowEdit = False
        Me.colDescricaoTipoFalta.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.colDescricaoTipoFalta.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricaoTipoFalta.OptionsColumn.AllowMove = False
        Me.colDescricaoTipoFalta.OptionsColumn.AllowShowHide = False
        Me.colDescricaoTipoFalta.OptionsColumn.AllowSize = False
        Me.colDescricaoTipoFalta.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoTipoFalta.OptionsColumn.FixedWidth = True
        Me.colDescricaoTipoFalta.OptionsColumn.ReadOnly = True
        Me.colDescricaoTipoFalta.Visible = True
        Me.colDescricaoTipoFalta.VisibleIndex = 6
        Me.colDescricaoTipoFalta.Width = 84
        '
        'colEspecificacao
        '
        Me.colEspecificacao.Caption = "Especificação"
        Me.colEspecificacao.FieldName = "Especificacao"
        Me.colEspecificacao.Name = "colEspecificacao"
        Me.colEspecificacao.OptionsColumn.AllowEdit = False
        Me.colEspecificacao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colEspecificacao.OptionsColumn.AllowIncrementalSearch = False
        Me.colEspecificacao.OptionsColumn.AllowMove = False
        Me.colEspecificacao.OptionsColumn.AllowShowHide = False
        Me.colEspecificacao.OptionsColumn.AllowSize = False
        Me.colEspecificacao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colEspecificacao.OptionsColumn.FixedWidth = True
        Me.colEspecificacao.OptionsColumn.ReadOnly = True
        Me.colEspecificacao.OptionsFilter.AllowAutoFilter = False
        Me.colEspecificacao.OptionsFilter.AllowFilter = False
        Me.colEspecificacao.Visible = True
        Me.colEspecificacao.VisibleIndex = 7
        Me.colEspecificacao.Width = 149
        '
        'ColMedico
        '
        Me.ColMedico.Caption = "Médico"
        Me.ColMedico.FieldName = "Medico"
        Me.ColMedico.Name = "ColMedico"
        Me.ColMedico.Visible = True
        Me.ColMedico.VisibleIndex = 8
        Me.ColMedico.Width = 234
        '
        'colCID
        '
        Me.colCID.FieldName = "CID"
        Me.colCID.Name = "colCID"
        Me.colCID.OptionsColumn.AllowEdit = False
        Me.colCID.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCID.OptionsColumn.AllowIncrementalSearch = False
        Me.colCID.OptionsColumn.AllowMove = False
        Me.colCID.OptionsColumn.AllowShowHide = False
        Me.colCID.OptionsColumn.AllowSize = False
        Me.colCID.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCID.OptionsColumn.FixedWidth = True
        Me.colCID.OptionsColumn.ReadOnly = True
        Me.colCID.OptionsFilter.AllowAutoFilter = False
        Me.colCID.OptionsFilter.AllowFilter = False
        '
        'colNomeCID
        '
        Me.colNomeCID.Caption = "CID Primário"
        Me.colNomeCID.FieldName = "DescricaoNomeCID"
        Me.colNomeCID.Name = "colNomeCID"
        Me.colNomeCID.OptionsColumn.AllowEdit = False
        Me.colNomeCID.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNomeCID.OptionsColumn.AllowIncrementalSearch = False
        Me.colNomeCID.OptionsColumn.AllowMove = False
        Me.colNomeCID.OptionsColumn.AllowShowHide = False
        Me.colNomeCID.OptionsColumn.AllowSize = False
        Me.colNomeCID.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNomeCID.OptionsColumn.FixedWidth = True
        Me.colNomeCID.OptionsColumn.ReadOnly = True
        Me.colNomeCID.OptionsFilter.AllowAutoFilter = False
        Me.colNomeCID.OptionsFilter.AllowFilter = False
        Me.colNomeCID.Visible = True
        Me.colNomeCID.VisibleIndex = 9
        Me.colNomeCID.Width = 244
        '
        'colCID1
        '
        Me.colCID1.FieldName = "CID1"
        Me.colCID1.Name = "colCID1"
        Me.colCID1.OptionsColumn.AllowEdit = False
        Me.colCID1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCID1.OptionsColumn.AllowIncrementalSearch = False
        Me.colCID1.OptionsColumn.AllowMove = False
        Me.colCID1.OptionsColumn.AllowShowHide = False
        Me.colCID1.OptionsColumn.AllowSize = False
        Me.colCID1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCID1.OptionsColumn.FixedWidth = True
        Me.colCID1.OptionsColumn.ReadOnly = True
        Me.colCID1.OptionsFilter.AllowAutoFilter = False
        Me.colCID1.OptionsFilter.AllowFilter = False
        '
        'colNomeCid1
        '
        Me.colNomeCid1.Caption = "CID Secundário"
        Me.colNomeCid1.FieldName = "DescricaoNomeCid1"
        Me.colNomeCid1.Name = "colNomeCid1"
        Me.colNomeCid1.OptionsColumn.AllowEdit = False
        Me.colNomeCid1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNomeCid1.OptionsColumn.AllowIncrementalSearch = False
        Me.colNomeCid1.OptionsColumn.AllowMove = False
        Me.colNomeCid1.OptionsColumn.AllowShowHide = False
        Me.colNomeCid1.OptionsColumn.AllowSize = False
        Me.colNomeCid1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNomeCid1.OptionsColumn.FixedWidth = True
        Me.colNomeCid1.OptionsColumn.ReadOnly = True
        Me.colNomeCid1.OptionsFilter.AllowAutoFilter = False
        Me.colNomeCid1.OptionsFilter.AllowFilter = False
        Me.colNomeCid1.Visible = True
        Me.colNomeCid1.VisibleIndex = 10
        Me.colNomeCid1.Width = 265
        '
        'colFerias
        '
        Me.colFerias.FieldName = "Ferias"
        Me.colFerias.Name = "colFerias"
        Me.colFerias.OptionsColumn.AllowEdit = False
        Me.colFerias.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFerias.OptionsColumn.AllowIncrementalSearch = False
        Me.colFerias.OptionsColumn.AllowMove = False
        Me.colFerias.OptionsColumn.AllowShowHide = False
        Me.colFerias.OptionsColumn.AllowSize = False
        Me.colFerias.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFerias.OptionsColumn.FixedWidth = True
        Me.colFerias.OptionsColumn.ReadOnly = True
        Me.colFerias.OptionsFilter.AllowAutoFilter = False
        Me.colFerias.OptionsFilter.AllowFilter = False
        '
        'colDescricaoFerias
        '
        Me.colDescricaoFerias.Caption = "Férias"
        Me.colDescricaoFerias.FieldName = "DescricaoFerias"
        Me.colDescricaoFerias.Name = "colDescricaoFerias"
        Me.colDescricaoFerias.OptionsColumn.AllowEdit = False
        Me.colDescricaoFerias.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoFerias.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricaoFerias.OptionsColumn.AllowMove = False
        Me.colDescricaoFerias.OptionsColumn.AllowShowHide = False
        Me.colDescricaoFerias.OptionsColumn.AllowSize = False
        Me.colDescricaoFerias.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoFerias.OptionsColumn.FixedWidth = True
        Me.colDescricaoFerias.OptionsColumn.ReadOnly = True
        Me.colDescricaoFerias.OptionsFilter.AllowAutoFilter = False
        Me.colDescricaoFerias.OptionsFilter.AllowFilter = False
        Me.colDescricaoFerias.Visible = True
        Me.colDescricaoFerias.VisibleIndex = 11
        Me.colDescricaoFerias.Width = 148
        '
        'colLicencaPremio
        '
        Me.colLicencaPremio.FieldName = "LicencaPremio"
        Me.colLicencaPremio.Name = "colLicencaPremio"
        Me.colLicencaPremio.OptionsColumn.AllowEdit = False
        Me.colLicencaPremio.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLicencaPremio.OptionsColumn.AllowIncrementalSearch = False
        Me.colLicencaPremio.OptionsColumn.AllowMove = False
        Me.colLicencaPremio.OptionsColumn.AllowShowHide = False
        Me.colLicencaPremio.OptionsColumn.AllowSize = False
        Me.colLicencaPremio.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLicencaPremio.OptionsColumn.FixedWidth = True
        Me.colLicencaPremio.OptionsColumn.ReadOnly = True
        Me.colLicencaPremio.OptionsFilter.AllowAutoFilter = False
        Me.colLicencaPremio.OptionsFilter.AllowFilter = False
        '
        'colDescricaoLicencaPremio
        '
        Me.colDescricaoLicencaPremio.Caption = "Licença Prêmio"
        Me.colDescricaoLicencaPremio.FieldName = "DescricaoLicencaPremio"
        Me.colDescricaoLicencaPremio.Name = "colDescricaoLicencaPremio"
        Me.colDescricaoLicencaPremio.OptionsColumn.AllowEdit = False
        Me.colDescricaoLicencaPremio.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoLicencaPremio.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricaoLicencaPremio.OptionsColumn.AllowMove = False
        Me.colDescricaoLicencaPremio.OptionsColumn.AllowShowHide = False
        Me.colDescricaoLicencaPremio.OptionsColumn.AllowSize = False
        Me.colDescricaoLicencaPremio.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoLicencaPremio.OptionsColumn.FixedWidth = True
        Me.colDescricaoLicencaPremio.OptionsColumn.ReadOnly = True
        Me.colDescricaoLicencaPremio.OptionsFilter.AllowAutoFilter = False
        Me.colDescricaoLicencaPremio.OptionsFilter.AllowFilter = False
        Me.colDescricaoLicencaPremio.Visible = True
        Me.colDescricaoLicencaPremio.VisibleIndex = 12
        Me.colDescricaoLicencaPremio.Width = 137
        '
        'colDecimoTerceiro
        '
        Me.colDecimoTerceiro.FieldName = "DecimoTerceiro"
        Me.colDecimoTerceiro.Name = "colDecimoTerceiro"
        Me.colDecimoTerceiro.OptionsColumn.AllowEdit = False
        Me.colDecimoTerceiro.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDecimoTerceiro.OptionsColumn.AllowIncrementalSearch = False
        Me.colDecimoTerceiro.OptionsColumn.AllowMove = False
        Me.colDecimoTerceiro.OptionsColumn.AllowShowHide = False
        Me.colDecimoTerceiro.OptionsColumn.AllowSize = False
        Me.colDecimoTerceiro.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDecimoTerceiro.OptionsColumn.FixedWidth = True
        Me.colDecimoTerceiro.OptionsColumn.ReadOnly = True
        Me.colDecimoTerceiro.OptionsFilter.AllowAutoFilter = False
        Me.colDecimoTerceiro.OptionsFilter.AllowFilter = False
        '
        'colDescricaoDecimoTerceiro
        '
        Me.colDescricaoDecimoTerceiro.Caption = "13° Salário"
        Me.colDescricaoDecimoTerceiro.FieldName = "DescricaoDecimoTerceiro"
        Me.colDescricaoDecimoTerceiro.Name = "colDescricaoDecimoTerceiro"
        Me.colDescricaoDecimoTerceiro.OptionsColumn.AllowEdit = False
        Me.colDescricaoDecimoTerceiro.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoDecimoTerceiro.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricaoDecimoTerceiro.OptionsColumn.AllowMove = False
        Me.colDescricaoDecimoTerceiro.OptionsColumn.AllowShowHide = False
        Me.colDescricaoDecimoTerceiro.OptionsColumn.AllowSize = False
        Me.colDescricaoDecimoTerceiro.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoDecimoTerceiro.OptionsColumn.FixedWidth = True
        Me.colDescricaoDecimoTerceiro.OptionsColumn.ReadOnly = True
        Me.colDescricaoDecimoTerceiro.OptionsFilter.AllowAutoFilter = False
        Me.colDescricaoDecimoTerceiro.OptionsFilter.AllowFilter = False
        Me.colDescricaoDecimoTerceiro.Visible = True
        Me.colDescricaoDecimoTerceiro.VisibleIndex = 13
        Me.colDescricaoDecimoTerceiro.Width = 133
        '
        'colAdicional
        '
        Me.colAdicional.FieldName = "Adicional"
        Me.colAdicional.Name = "colAdicional"
        Me.colAdicional.OptionsColumn.AllowEdit = False
        Me.colAdicional.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAdicional.OptionsColumn.AllowIncrementalSearch = False
        Me.colAdicional.OptionsColumn.AllowMove = False
        Me.colAdicional.OptionsColumn.AllowShowHide = False
        Me.colAdicional.OptionsColumn.AllowSize = False
        Me.colAdicional.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAdicional.OptionsColumn.FixedWidth = True
        Me.colAdicional.OptionsColumn.ReadOnly = True
        Me.colAdicional.OptionsFilter.AllowAutoFilter = False
        Me.colAdicional.OptionsFilter.AllowFilter = False
        '
        'colDescricaoAdicional
        '
        Me.colDescricaoAdicional.Caption = "Adic. Tempo de Serviço"
        Me.colDescricaoAdicional.FieldName = "DescricaoAdicional"
        Me.colDescricaoAdicional.Name = "colDescricaoAdicional"
        Me.colDescricaoAdicional.OptionsColumn.AllowEdit = False
        Me.colDescricaoAdicional.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoAdicional.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricaoAdicional.OptionsColumn.AllowMove = False
        Me.colDescricaoAdicional.OptionsColumn.AllowShowHide = False
        Me.colDescricaoAdicional.OptionsColumn.AllowSize = False
        Me.colDescricaoAdicional.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoAdicional.OptionsColumn.FixedWidth = True
        Me.colDescricaoAdicional.OptionsColumn.ReadOnly = True
        Me.colDescricaoAdicional.OptionsFilter.AllowAutoFilter = False
        Me.colDescricaoAdicional.OptionsFilter.AllowFilter = False
        Me.colDescricaoAdicional.Visible = True
        Me.colDescricaoAdicional.VisibleIndex = 14
        Me.colDescricaoAdicional.Width = 129
        '
        'colSexo
        '
        Me.colSexo.FieldName = "Sexo"
        Me.colSexo.Name = "colSexo"
        Me.colSexo.OptionsColumn.AllowEdit = False
        Me.colSexo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSexo.OptionsColumn.AllowIncrementalSearch = False
        Me.colSexo.OptionsColumn.AllowMove = False
        Me.colSexo.OptionsColumn.AllowShowHide = False
        Me.colSexo.OptionsColumn.AllowSize = False
        Me.colSexo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSexo.OptionsColumn.FixedWidth = True
        Me.colSexo.OptionsColumn.ReadOnly = True
        Me.colSexo.OptionsFilter.AllowAutoFilter = False
        Me.colSexo.OptionsFilter.AllowFilter = False
        '
        'lancamentoGridControl
        '
        Me.lancamentoGridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lancamentoGridControl.DataSource = Me.FaltasBindingSource
        Me.lancamentoGridControl.Location = New System.Drawing.Point(12, 338)
        Me.lancamentoGridControl.MainView = Me.lancamentoGridView
        Me.lancamentoGridControl.Name = "lancamentoGridControl"
        Me.lancamentoGridControl.Size = New System.Drawing.Size(781, 133)
        Me.lancamentoGridControl.TabIndex = 5
        Me.lancamentoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.lancamentoGridView})
        '
        'FaltasBindingSource
        '
        Me.FaltasBindingSource.DataSource = GetType(Business.Faltas)
        '
        'principalPanel
        '
        Me.principalPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.lancamentoGridControl)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(806, 482)
        Me.principalPanel.TabIndex = 5
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame, Me.principalFrame1, Me.principalFrame2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(804, 480)
        Me.ShapeContainer1.TabIndex = 6
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(3, 3)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(799, 39)
        '
        'principalFrame1
        '
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(3, 59)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Size = New System.Drawing.Size(799, 269)
        '
        'principalFrame2
        '
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(3, 342)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Size = New System.Drawing.Size(799, 136)
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.funcionarioGroupBox.Controls.Add(Me.observacaoTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.medicoTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoMedicoTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.salarioComboBox)
        Me.funcionarioGroupBox.Controls.Add(Me.licencaPremioComboBox)
        Me.funcionarioGroupBox.Controls.Add(Me.feriasComboBox)
        Me.funcionarioGroupBox.Controls.Add(Me.tipoFaltaComboBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoSecundarioTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.codigoSecundarioTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.horaTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoPrimarioTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.codigoPrimarioTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.horaRetornoTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.horaInicioTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.diasTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.dataRetornoTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.dataInicioTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.especificacaoComboBox)
        Me.funcionarioGroupBox.Controls.Add(Me.tempoServicoComboBox)
        Me.funcionarioGroupBox.Controls.Add(Me.Label16)
        Me.funcionarioGroupBox.Controls.Add(Me.Label6)
        Me.funcionarioGroupBox.Controls.Add(Me.Label12)
        Me.funcionarioGroupBox.Controls.Add(Me.Label13)
        Me.funcionarioGroupBox.Controls.Add(Me.Label11)
        Me.funcionarioGroupBox.Controls.Add(Me.Label7)
        Me.funcionarioGroupBox.Controls.Add(Me.Label14)
        Me.funcionarioGroupBox.Controls.Add(Me.Label)
        Me.funcionarioGroupBox.Controls.Add(Me.Label5)
        Me.funcionarioGroupBox.Controls.Add(Me.Label10)
        Me.funcionarioGroupBox.Controls.Add(Me.Label9)
        Me.funcionarioGroupBox.Controls.Add(Me.horaRetornoLabel)
        Me.funcionarioGroupBox.Controls.Add(Me.horaInicioLabel)
        Me.funcionarioGroupBox.Controls.Add(Me.Label4)
        Me.funcionarioGroupBox.Controls.Add(Me.Label3)
        Me.funcionarioGroupBox.Controls.Add(Me.Label2)
        Me.funcionarioGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(11, 48)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(782, 284)
        Me.funcionarioGroupBox.TabIndex = 4
        Me.funcionarioGroupBox.TabStop = False
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.observacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.observacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoTextBox.Location = New System.Drawing.Point(12, 252)
        Me.observacaoTextBox.MaxLength = 255
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(760, 21)
        Me.observacaoTextBox.TabIndex = 31
        '
        'medicoTextBox
        '
        Me.medicoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.medicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medicoTextBox.Location = New System.Drawing.Point(12, 75)
        Me.medicoTextBox.MaxLength = 14
        Me.medicoTextBox.Name = "medicoTextBox"
        Me.medicoTextBox.Size = New System.Drawing.Size(58, 21)
        Me.medicoTextBox.TabIndex = 12
        '
        'descricaoMedicoTextBox
        '
        Me.descricaoMedicoTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.descricaoMedicoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoMedicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoMedicoTextBox.Location = New System.Drawing.Point(73, 75)
        Me.descricaoMedicoTextBox.MaxLength = 255
        Me.descricaoMedicoTextBox.Name = "descricaoMedicoTextBox"
        Me.descricaoMedicoTextBox.ReadOnly = True
        Me.descricaoMedicoTextBox.Size = New System.Drawing.Size(699, 21)
        Me.descricaoMedicoTextBox.TabIndex = 13
        '
        'salarioComboBox
        '
        Me.salarioComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.salarioComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salarioComboBox.FormattingEnabled = True
        Me.salarioComboBox.Items.AddRange(New Object() {"1 - Não Desconta", "2 - Desconta"})
        Me.salarioComboBox.Location = New System.Drawing.Point(359, 208)
        Me.salarioComboBox.Name = "salarioComboBox"
        Me.salarioComboBox.Size = New System.Drawing.Size(167, 21)
        Me.salarioComboBox.TabIndex = 27
        '
        'licencaPremioComboBox
        '
        Me.licencaPremioComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.licencaPremioComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.licencaPremioComboBox.FormattingEnabled = True
        Me.licencaPremioComboBox.Items.AddRange(New Object() {"1 - Não Desconta", "2 - Desconta"})
        Me.licencaPremioComboBox.Location = New System.Drawing.Point(186, 208)
        Me.licencaPremioComboBox.Name = "licencaPremioComboBox"
        Me.licencaPremioComboBox.Size = New System.Drawing.Size(167, 21)
        Me.licencaPremioComboBox.TabIndex = 25
        '
        'feriasComboBox
        '
        Me.feriasComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.feriasComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.feriasComboBox.FormattingEnabled = True
        Me.feriasComboBox.Items.AddRange(New Object() {"1 - Não Desconta", "2 - Desconta"})
        Me.feriasComboBox.Location = New System.Drawing.Point(12, 208)
        Me.feriasComboBox.Name = "feriasComboBox"
        Me.feriasComboBox.Size = New System.Drawing.Size(168, 21)
        Me.feriasComboBox.TabIndex = 23
        '
        'tipoFaltaComboBox
        '
        Me.tipoFaltaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoFaltaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoFaltaComboBox.FormattingEnabled = True
        Me.tipoFaltaComboBox.Items.AddRange(New Object() {"1 - Justificada", "2 - Injustificada", "3 - Abonada", "4 - Folga Eleitoral", "5 - Nojo", "6 - Folga Aniversário", "7 - Folga Vacina", "8 - DSR", "9 - Acidente de Trabalho", "10 - Gala", "11 - Doação de Sangue", "12 - Convocação da Justiça", "13 - Suspensão", "14 - Maternidade/Paternidade", "15 - Folga Seletivo", "16 - Folga Farmácia", "17 - Folga Tabagismo", "18 - Folga Tutelar", "19 - Folga Dentista", "20 - Curso Capacitação", "21 - Medida Profilática", "22 - Justificada - Licença Família", "23 - Folga"})
        Me.tipoFaltaComboBox.Location = New System.Drawing.Point(394, 31)
        Me.tipoFaltaComboBox.Name = "tipoFaltaComboBox"
        Me.tipoFaltaComboBox.Size = New System.Drawing.Size(159, 21)
        Me.tipoFaltaComboBox.TabIndex = 13
        '
        'descricaoSecundarioTextBox
        '
        Me.descricaoSecundarioTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.descricaoSecundarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecundarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecundarioTextBox.Location = New System.Drawing.Point(73, 163)
        Me.descricaoSecundarioTextBox.Name = "descricaoSecundarioTextBox"
        Me.descricaoSecundarioTextBox.ReadOnly = True
        Me.descricaoSecundarioTextBox.Size = New System.Drawing.Size(699, 21)
        Me.descricaoSecundarioTextBox.TabIndex = 21
        '
        'codigoSecundarioTextBox
        '
        Me.codigoSecundarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoSecundarioTextBox.Location = New System.Drawing.Point(12, 163)
        Me.codigoSecundarioTextBox.MaxLength = 6
        Me.codigoSecundarioTextBox.Name = "codigoSecundarioTextBox"
        Me.codigoSecundarioTextBox.Size = New System.Drawing.Size(58, 21)
        Me.codigoSecundarioTextBox.TabIndex = 20
        '
        'horaTextBox
        '
        Me.horaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.horaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horaTextBox.Location = New System.Drawing.Point(348, 31)
        Me.horaTextBox.MaxLength = 10
        Me.horaTextBox.Name = "horaTextBox"
        Me.horaTextBox.ReadOnly = True
        Me.horaTextBox.Size = New System.Drawing.Size(40, 21)
        Me.horaTextBox.TabIndex = 11
        Me.horaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'descricaoPrimarioTextBox
        '
        Me.descricaoPrimarioTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.descricaoPrimarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoPrimarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoPrimarioTextBox.Location = New System.Drawing.Point(73, 119)
        Me.descricaoPrimarioTextBox.Name = "descricaoPrimarioTextBox"
        Me.descricaoPrimarioTextBox.ReadOnly = True
        Me.descricaoPrimarioTextBox.Size = New System.Drawing.Size(699, 21)
        Me.descricaoPrimarioTextBox.TabIndex = 18
        '
        'codigoPrimarioTextBox
        '
        Me.codigoPrimarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoPrimarioTextBox.Location = New System.Drawing.Point(12, 119)
        Me.codigoPrimarioTextBox.MaxLength = 6
        Me.codigoPrimarioTextBox.Name = "codigoPrimarioTextBox"
        Me.codigoPrimarioTextBox.Size = New System.Drawing.Size(58, 21)
        Me.codigoPrimarioTextBox.TabIndex = 17
        '
        'horaRetornoTextBox
        '
        Me.horaRetornoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horaRetornoTextBox.Location = New System.Drawing.Point(273, 31)
        Me.horaRetornoTextBox.MaxLength = 5
        Me.horaRetornoTextBox.Name = "horaRetornoTextBox"
        Me.horaRetornoTextBox.ShortcutsEnabled = False
        Me.horaRetornoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.horaRetornoTextBox.TabIndex = 9
        Me.horaRetornoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'horaInicioTextBox
        '
        Me.horaInicioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horaInicioTextBox.Location = New System.Drawing.Point(198, 31)
        Me.horaInicioTextBox.MaxLength = 5
        Me.horaInicioTextBox.Name = "horaInicioTextBox"
        Me.horaInicioTextBox.ShortcutsEnabled = False
        Me.horaInicioTextBox.Size = New System.Drawing.Size(69, 21)
        Me.horaInicioTextBox.TabIndex = 7
        Me.horaInicioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'diasTextBox
        '
        Me.diasTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.diasTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.diasTextBox.Location = New System.Drawing.Point(87, 31)
        Me.diasTextBox.MaxLength = 3
        Me.diasTextBox.Name = "diasTextBox"
        Me.diasTextBox.Size = New System.Drawing.Size(24, 21)
        Me.diasTextBox.TabIndex = 3
        Me.diasTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataRetornoTextBox
        '
        Me.dataRetornoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataRetornoTextBox.Location = New System.Drawing.Point(117, 31)
        Me.dataRetornoTextBox.MaxLength = 10
        Me.dataRetornoTextBox.Name = "dataRetornoTextBox"
        Me.dataRetornoTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataRetornoTextBox.TabIndex = 5
        Me.dataRetornoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataInicioTextBox
        '
        Me.dataInicioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicioTextBox.Location = New System.Drawing.Point(12, 31)
        Me.dataInicioTextBox.MaxLength = 10
        Me.dataInicioTextBox.Name = "dataInicioTextBox"
        Me.dataInicioTextBox.Size = New System.Drawing.Size(69, 21)
        Me.dataInicioTextBox.TabIndex = 1
        Me.dataInicioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'especificacaoComboBox
        '
        Me.especificacaoComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.especificacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.especificacaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.especificacaoComboBox.FormattingEnabled = True
        Me.especificacaoComboBox.Items.AddRange(New Object() {"Suspensão de Atividade", "Recesso Escolar", "Planejamento", "Reunião de Pais"})
        Me.especificacaoComboBox.Location = New System.Drawing.Point(559, 31)
        Me.especificacaoComboBox.Name = "especificacaoComboBox"
        Me.especificacaoComboBox.Size = New System.Drawing.Size(213, 21)
        Me.especificacaoComboBox.TabIndex = 15
        '
        'tempoServicoComboBox
        '
        Me.tempoServicoComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tempoServicoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tempoServicoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tempoServicoComboBox.FormattingEnabled = True
        Me.tempoServicoComboBox.Items.AddRange(New Object() {"1 - Não Desconta", "2 - Desconta"})
        Me.tempoServicoComboBox.Location = New System.Drawing.Point(532, 208)
        Me.tempoServicoComboBox.Name = "tempoServicoComboBox"
        Me.tempoServicoComboBox.Size = New System.Drawing.Size(240, 21)
        Me.tempoServicoComboBox.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 235)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Observação"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Médico"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(529, 190)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Adic. Tempo de Serviço"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(356, 190)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "13º Salário"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(556, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Especificação (Escolar)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(183, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Licença Prêmio"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "CID Secundário"
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.Location = New System.Drawing.Point(9, 190)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(36, 13)
        Me.Label.TabIndex = 22
        Me.Label.Text = "Férias"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "CID Primário"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(391, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Tipo de Falta*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(345, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Hora(s)"
        '
        'horaRetornoLabel
        '
        Me.horaRetornoLabel.AutoSize = True
        Me.horaRetornoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horaRetornoLabel.Location = New System.Drawing.Point(270, 14)
        Me.horaRetornoLabel.Name = "horaRetornoLabel"
        Me.horaRetornoLabel.Size = New System.Drawing.Size(72, 13)
        Me.horaRetornoLabel.TabIndex = 8
        Me.horaRetornoLabel.Text = "Hora Retorno"
        '
        'horaInicioLabel
        '
        Me.horaInicioLabel.AutoSize = True
        Me.horaInicioLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horaInicioLabel.Location = New System.Drawing.Point(195, 14)
        Me.horaInicioLabel.Name = "horaInicioLabel"
        Me.horaInicioLabel.Size = New System.Drawing.Size(58, 13)
        Me.horaInicioLabel.TabIndex = 6
        Me.horaInicioLabel.Text = "Hora Início"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(84, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Dias"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(114, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Data Retorno*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Data Início*"
        '
        'nomeTextBox
        '
        Me.nomeTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTextBox.Location = New System.Drawing.Point(73, 24)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.Size = New System.Drawing.Size(720, 21)
        Me.nomeTextBox.TabIndex = 3
        '
        'codigoTextBox
        '
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(12, 24)
        Me.codigoTextBox.MaxLength = 6
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(58, 21)
        Me.codigoTextBox.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Funcionário*"
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(841, 91)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.OwnerControl = Me.principalPanel
        Me.FlyoutPanel1.Size = New System.Drawing.Size(733, 223)
        Me.FlyoutPanel1.TabIndex = 13
        '
        'principalFlyoutPanel
        '
        Me.principalFlyoutPanel.Controls.Add(Me.Panel1)
        Me.principalFlyoutPanel.Controls.Add(Me.imprimirToolStrip)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(733, 223)
        Me.principalFlyoutPanel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(11, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(711, 185)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.funcaoCheckBox)
        Me.GroupBox4.Controls.Add(Me.secaoCheckBox)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(183, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(144, 59)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Agrupar"
        '
        'funcaoCheckBox
        '
        Me.funcaoCheckBox.AutoSize = True
        Me.funcaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoCheckBox.Location = New System.Drawing.Point(73, 19)
        Me.funcaoCheckBox.Name = "funcaoCheckBox"
        Me.funcaoCheckBox.Size = New System.Drawing.Size(61, 17)
        Me.funcaoCheckBox.TabIndex = 19
        Me.funcaoCheckBox.Text = "Função"
        Me.funcaoCheckBox.UseVisualStyleBackColor = True
        '
        'secaoCheckBox
        '
        Me.secaoCheckBox.AutoSize = True
        Me.secaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoCheckBox.Location = New System.Drawing.Point(12, 19)
        Me.secaoCheckBox.Name = "secaoCheckBox"
        Me.secaoCheckBox.Size = New System.Drawing.Size(55, 17)
        Me.secaoCheckBox.TabIndex = 18
        Me.secaoCheckBox.Text = "Seção"
        Me.secaoCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DataFimTextBox)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.DatainiTextBox)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(333, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(171, 59)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Período"
        '
        'DataFimTextBox
        '
        Me.DataFimTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataFimTextBox.Location = New System.Drawing.Point(89, 31)
        Me.DataFimTextBox.MaxLength = 10
        Me.DataFimTextBox.Name = "DataFimTextBox"
        Me.DataFimTextBox.Size = New System.Drawing.Size(72, 21)
        Me.DataFimTextBox.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(87, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Data Final"
        '
        'DatainiTextBox
        '
        Me.DatainiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatainiTextBox.Location = New System.Drawing.Point(11, 31)
        Me.DatainiTextBox.MaxLength = 10
        Me.DatainiTextBox.Name = "DatainiTextBox"
        Me.DatainiTextBox.Size = New System.Drawing.Size(72, 21)
        Me.DatainiTextBox.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Data Inicial"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.funcionarioInicialTextBox)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.descricaoFinalTextBox)
        Me.GroupBox2.Controls.Add(Me.funcionarioFinalTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoInicialTextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 68)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(693, 111)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(8, 34)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Funcionário Inicial"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 79)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(610, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(8, 79)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 34)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(610, 21)
        Me.descricaoInicialTextBox.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox1.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(169, 59)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ordem"
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(88, 18)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 2
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Checked = True
        Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numericaRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.TabStop = True
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'imprimirToolStrip
        '
        Me.imprimirToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imprimirToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.imprimirRelatorioButton, Me.ToolStripSeparator7, Me.cancelarRelatorioButton})
        Me.imprimirToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.imprimirToolStrip.Name = "imprimirToolStrip"
        Me.imprimirToolStrip.Size = New System.Drawing.Size(729, 25)
        Me.imprimirToolStrip.TabIndex = 1
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'imprimirRelatorioButton
        '
        Me.imprimirRelatorioButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirRelatorioButton.Name = "imprimirRelatorioButton"
        Me.imprimirRelatorioButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirRelatorioButton.Text = "&Imprimir"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarRelatorioButton
        '
        Me.cancelarRelatorioButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarRelatorioButton.Name = "cancelarRelatorioButton"
        Me.cancelarRelatorioButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarRelatorioButton.Text = "&Cancelar"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(6, 25)
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.toolStripSeparator1, Me.pesquisarButton, Me.imprimirButton, Me.ToolStripButton2, Me.funcionarioButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(830, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'funcionarioButton
        '
        Me.funcionarioButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.funcionarioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.funcionarioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.funcionarioButton.Name = "funcionarioButton"
        Me.funcionarioButton.Size = New System.Drawing.Size(66, 22)
        Me.funcionarioButton.Text = "Funcionário"
        Me.funcionarioButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.funcionarioButton.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.funcionarioButton.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'LancamentosFaltasForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 523)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LancamentosFaltasForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lançamento de Falta(s)  [LancamentosFaltasForm]"
        CType(Me.lancamentoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lancamentoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FaltasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.imprimirToolStrip.ResumeLayout(False)
        Me.imprimirToolStrip.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
