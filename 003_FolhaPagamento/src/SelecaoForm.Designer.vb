Partial Class SelecaoForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelecaoForm))
		Me.marcarCheckBox = New System.Windows.Forms.CheckBox()
		Me.gravarCheckBox = New System.Windows.Forms.CheckBox()
		Me.salvarButton = New System.Windows.Forms.Button()
		Me.cancelarButton = New System.Windows.Forms.Button()
		Me.BehaviorManager1 = New DevExpress.Utils.Behaviors.BehaviorManager(Me.components)
		Me.funcionarioGridControl = New DevExpress.XtraGrid.GridControl()
		Me.FuncionarioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.funcionarioGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colDigito = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colSelecionado = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colVinculo = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colCGFuncao = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colCodfirma = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colAtividade = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.selecaoTabControl = New DevExpress.XtraTab.XtraTabControl()
		Me.empresaTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.firmaGridControl = New DevExpress.XtraGrid.GridControl()
		Me.FirmaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.firmaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.colSelecionado2 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colCodigo1 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colNome1 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.secaoTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.secaoGridControl = New DevExpress.XtraGrid.GridControl()
		Me.SecaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.secaoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.colSecaoCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colSecaoDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colSelecionado1 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.funcaoTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.funcaoGridControl = New DevExpress.XtraGrid.GridControl()
		Me.FuncaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.funcaoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.colFuncao = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colProvimento = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.funcionarioTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.itemTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.marcarItemCheckBox = New System.Windows.Forms.CheckBox()
		Me.itemGridControl = New DevExpress.XtraGrid.GridControl()
		Me.ItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.itemGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colFirma = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colRemuneracao = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.impressaoTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.localTrabalhoTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.localTrabalhoGridControl = New DevExpress.XtraGrid.GridControl()
		Me.LocalTrabalhoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.localTrabalhoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.rhControleTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.RHControleGridControl = New DevExpress.XtraGrid.GridControl()
		Me.RHControleBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.RHControleGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colResponsavel = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.rhResponsavelTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.RHResponsavelGridControl = New DevExpress.XtraGrid.GridControl()
		Me.RHResponsavelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.RHResponsavelGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.secretariaTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.especialidadeTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.especialidadeGridControl = New DevExpress.XtraGrid.GridControl()
		Me.EspecialidadeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.especialidadeGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.vinculoTabPage = New DevExpress.XtraTab.XtraTabPage()
		Me.vinculoGridControl = New DevExpress.XtraGrid.GridControl()
		Me.VinculoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.vinculoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.colCodigo2 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colDescricao1 = New DevExpress.XtraGrid.Columns.GridColumn()
		Me.colSelecionado3 = New DevExpress.XtraGrid.Columns.GridColumn()
		CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.funcionarioGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FuncionarioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.funcionarioGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.selecaoTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.selecaoTabControl.SuspendLayout()
		Me.empresaTabPage.SuspendLayout()
		CType(Me.firmaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FirmaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.firmaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.secaoTabPage.SuspendLayout()
		CType(Me.secaoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SecaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.secaoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.funcaoTabPage.SuspendLayout()
		CType(Me.funcaoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FuncaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.funcaoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.funcionarioTabPage.SuspendLayout()
		Me.itemTabPage.SuspendLayout()
		CType(Me.itemGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.itemGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.localTrabalhoTabPage.SuspendLayout()
		CType(Me.localTrabalhoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LocalTrabalhoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.localTrabalhoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.rhControleTabPage.SuspendLayout()
		CType(Me.RHControleGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RHControleBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RHControleGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.rhResponsavelTabPage.SuspendLayout()
		CType(Me.RHResponsavelGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RHResponsavelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RHResponsavelGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.especialidadeTabPage.SuspendLayout()
		CType(Me.especialidadeGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EspecialidadeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.especialidadeGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.vinculoTabPage.SuspendLayout()
		CType(Me.vinculoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.VinculoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.vinculoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'marcarCheckBox
		'
		Me.marcarCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.marcarCheckBox.AutoSize = True
		Me.marcarCheckBox.Location = New System.Drawing.Point(12, 438)
		Me.marcarCheckBox.Name = "marcarCheckBox"
		Me.marcarCheckBox.Size = New System.Drawing.Size(91, 17)
		Me.marcarCheckBox.TabIndex = 1
		Me.marcarCheckBox.Text = "Marcar Todos"
		Me.marcarCheckBox.UseVisualStyleBackColor = True
		'
		'gravarCheckBox
		'
		Me.gravarCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.gravarCheckBox.AutoSize = True
		Me.gravarCheckBox.Location = New System.Drawing.Point(123, 438)
		Me.gravarCheckBox.Name = "gravarCheckBox"
		Me.gravarCheckBox.Size = New System.Drawing.Size(99, 17)
		Me.gravarCheckBox.TabIndex = 2
		Me.gravarCheckBox.Text = "Gravar Seleção"
		Me.gravarCheckBox.UseVisualStyleBackColor = True
		'
		'salvarButton
		'
		Me.salvarButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.salvarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.salvarButton.Image = My.Resources.Resources.salvarButton
		Me.salvarButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.salvarButton.Location = New System.Drawing.Point(678, 432)
		Me.salvarButton.Name = "salvarButton"
		Me.salvarButton.Size = New System.Drawing.Size(72, 23)
		Me.salvarButton.TabIndex = 3
		Me.salvarButton.Text = "Salvar"
		Me.salvarButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.salvarButton.UseVisualStyleBackColor = True
		'
		'cancelarButton
		'
		Me.cancelarButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cancelarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
		Me.cancelarButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cancelarButton.Location = New System.Drawing.Point(756, 432)
		Me.cancelarButton.Name = "cancelarButton"
		Me.cancelarButton.Size = New System.Drawing.Size(72, 23)
		Me.cancelarButton.TabIndex = 4
		Me.cancelarButton.Text = "Cancelar"
		Me.cancelarButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cancelarButton.UseVisualStyleBackColor = True
		'
		'funcionarioGridControl
		'
		Me.funcionarioGridControl.DataSource = Me.FuncionarioBindingSource
		Me.funcionarioGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.funcionarioGridControl.Location = New System.Drawing.Point(0, 0)
		Me.funcionarioGridControl.MainView = Me.funcionarioGridView
		Me.funcionarioGridControl.Name = "funcionarioGridControl"
		Me.funcionarioGridControl.Size = New System.Drawing.Size(827, 404)
		Me.funcionarioGridControl.TabIndex = 25
		Me.funcionarioGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.funcionarioGridView})
		'
		'FuncionarioBindingSource
		'
		Me.FuncionarioBindingSource.DataSource = GetType(Business.Funcionario)
		'
		'funcionarioGridView
		'
		Me.funcionarioGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.funcionarioGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.funcionarioGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colDigito, Me.colNome, Me.colSelecionado, Me.colVinculo, Me.colCGFuncao, Me.colCodfirma, Me.colAtividade})
		Me.funcionarioGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.funcionarioGridView.GridControl = Me.funcionarioGridControl
		Me.funcionarioGridView.Name = "funcionarioGridView"
		Me.funcionarioGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.funcionarioGridView.OptionsSelection.EnableAppearanceFocusedCell = False
		Me.funcionarioGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.funcionarioGridView.OptionsView.ShowAutoFilterRow = True
		Me.funcionarioGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
		Me.funcionarioGridView.OptionsView.ShowGroupPanel = False
		Me.funcionarioGridView.OptionsView.ShowIndicator = False
		'
		'colCodigo
		'
		Me.colCodigo.Caption = "Código"
		Me.colCodigo.FieldName = "Codigo"
		Me.colCodigo.Name = "colCodigo"
		Me.colCodigo.OptionsColumn.AllowEdit = False
		Me.colCodigo.Visible = True
		Me.colCodigo.VisibleIndex = 1
		Me.colCodigo.Width = 49
		'
		'colDigito
		'
		Me.colDigito.FieldName = "Digito"
		Me.colDigito.Name = "colDigito"
		Me.colDigito.Visible = True
		Me.colDigito.VisibleIndex = 2
		Me.colDigito.Width = 39
		'
		'colNome
		'
		Me.colNome.Caption = "Nome do Funcionário"
		Me.colNome.FieldName = "Nome"
		Me.colNome.Name = "colNome"
		Me.colNome.OptionsColumn.AllowEdit = False
		Me.colNome.Visible = True
		Me.colNome.VisibleIndex = 3
		Me.colNome.Width = 278
		'
		'colSelecionado
		'
		Me.colSelecionado.Caption = " "
		Me.colSelecionado.FieldName = "Selecionado"
		Me.colSelecionado.Name = "colSelecionado"
		Me.colSelecionado.OptionsFilter.AllowAutoFilter = False
		Me.colSelecionado.OptionsFilter.AllowFilter = False
		Me.colSelecionado.OptionsFilter.AllowFilterModeChanging = DevExpress.Utils.DefaultBoolean.[False]
		Me.colSelecionado.Visible = True
		Me.colSelecionado.VisibleIndex = 0
		Me.colSelecionado.Width = 25
		'
		'colVinculo
		'
		Me.colVinculo.Caption = "Vinculo"
		Me.colVinculo.FieldName = "VinculoRAIS"
		Me.colVinculo.Name = "colVinculo"
		Me.colVinculo.Visible = True
		Me.colVinculo.VisibleIndex = 4
		Me.colVinculo.Width = 43
		'
		'colCGFuncao
		'
		Me.colCGFuncao.Caption = "Função"
		Me.colCGFuncao.FieldName = "CGFUNCAO"
		Me.colCGFuncao.Name = "colCGFuncao"
		Me.colCGFuncao.Visible = True
		Me.colCGFuncao.VisibleIndex = 5
		Me.colCGFuncao.Width = 197
		'
		'colCodfirma
		'
		Me.colCodfirma.Caption = "Firma"
		Me.colCodfirma.FieldName = "CODFIRMA"
		Me.colCodfirma.Name = "colCodfirma"
		Me.colCodfirma.Visible = True
		Me.colCodfirma.VisibleIndex = 6
		Me.colCodfirma.Width = 39
		'
		'colAtividade
		'
		Me.colAtividade.Caption = "Atividade"
		Me.colAtividade.FieldName = "AtividadeDescricao"
		Me.colAtividade.Name = "colAtividade"
		Me.colAtividade.Visible = True
		Me.colAtividade.VisibleIndex = 7
		Me.colAtividade.Width = 155
		'
		'selecaoTabControl
		'
		Me.selecaoTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.selecaoTabControl.Location = New System.Drawing.Point(0, 0)
		Me.selecaoTabControl.LookAndFeel.SkinMaskColor = System.Drawing.Color.Lavender
		Me.selecaoTabControl.LookAndFeel.UseDefaultLookAndFeel = False
		Me.selecaoTabControl.Name = "selecaoTabControl"
		Me.selecaoTabControl.SelectedTabPage = Me.empresaTabPage
		Me.selecaoTabControl.Size = New System.Drawing.Size(833, 432)
		Me.selecaoTabControl.TabIndex = 26
		Me.selecaoTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.empresaTabPage, Me.secaoTabPage, Me.funcaoTabPage, Me.funcionarioTabPage, Me.itemTabPage, Me.impressaoTabPage, Me.localTrabalhoTabPage, Me.rhControleTabPage, Me.rhResponsavelTabPage, Me.secretariaTabPage, Me.especialidadeTabPage, Me.vinculoTabPage})
		'
		'empresaTabPage
		'
		Me.empresaTabPage.Controls.Add(Me.firmaGridControl)
		Me.empresaTabPage.Name = "empresaTabPage"
		Me.empresaTabPage.Size = New System.Drawing.Size(827, 404)
		Me.empresaTabPage.Text = "Empresa"
		'
		'firmaGridControl
		'
		Me.firmaGridControl.DataSource = Me.FirmaBindingSource
		Me.firmaGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.firmaGridControl.Location = New System.Drawing.Point(0, 0)
		Me.firmaGridControl.MainView = Me.firmaGridView
		Me.firmaGridControl.Name = "firmaGridControl"
		Me.firmaGridControl.Size = New System.Drawing.Size(827, 404)
		Me.firmaGridControl.TabIndex = 25
		Me.firmaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.firmaGridView})
		'
		'FirmaBindingSource
		'
		Me.FirmaBindingSource.DataSource = GetType(Business.Firma)
		'
		'firmaGridView
		'
		Me.firmaGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.firmaGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.firmaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSelecionado2, Me.colCodigo1, Me.colNome1})
		Me.firmaGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.firmaGridView.GridControl = Me.firmaGridControl
		Me.firmaGridView.Name = "firmaGridView"
		Me.firmaGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.firmaGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.firmaGridView.OptionsView.ShowAutoFilterRow = True
		Me.firmaGridView.OptionsView.ShowGroupPanel = False
		Me.firmaGridView.OptionsView.ShowIndicator = False
		'
		'colSelecionado2
		'
		Me.colSelecionado2.Caption = "  "
		Me.colSelecionado2.FieldName = "Selecionado"
		Me.colSelecionado2.Name = "colSelecionado2"
		Me.colSelecionado2.Visible = True
		Me.colSelecionado2.VisibleIndex = 0
		Me.colSelecionado2.Width = 25
		'
		'colCodigo1
		'
		Me.colCodigo1.Caption = "Firma"
		Me.colCodigo1.FieldName = "Codigo"
		Me.colCodigo1.Name = "colCodigo1"
		Me.colCodigo1.Visible = True
		Me.colCodigo1.VisibleIndex = 1
		Me.colCodigo1.Width = 45
		'
		'colNome1
		'
		Me.colNome1.FieldName = "Nome"
		Me.colNome1.Name = "colNome1"
		Me.colNome1.Visible = True
		Me.colNome1.VisibleIndex = 2
		Me.colNome1.Width = 755
		'
		'secaoTabPage
		'
		Me.secaoTabPage.Controls.Add(Me.secaoGridControl)
		Me.secaoTabPage.Name = "secaoTabPage"
		Me.secaoTabPage.Size = New System.Drawing.Size(827, 404)
		Me.secaoTabPage.Text = "Seção"
		'
		'secaoGridControl
		'
		Me.secaoGridControl.DataSource = Me.SecaoBindingSource
		Me.secaoGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.secaoGridControl.Location = New System.Drawing.Point(0, 0)
		Me.secaoGridControl.MainView = Me.secaoGridView
		Me.secaoGridControl.Name = "secaoGridControl"
		Me.secaoGridControl.Size = New System.Drawing.Size(827, 404)
		Me.secaoGridControl.TabIndex = 24
		Me.secaoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.secaoGridView})
		'
		'SecaoBindingSource
		'
		Me.SecaoBindingSource.DataSource = GetType(Business.Secao)
		'
		'secaoGridView
		'
		Me.secaoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.secaoGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.secaoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSecaoCodigo, Me.colSecaoDescricao, Me.colSelecionado1})
		Me.secaoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.secaoGridView.GridControl = Me.secaoGridControl
		Me.secaoGridView.Name = "secaoGridView"
		Me.secaoGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.secaoGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.secaoGridView.OptionsView.ShowAutoFilterRow = True
		Me.secaoGridView.OptionsView.ShowGroupPanel = False
		Me.secaoGridView.OptionsView.ShowIndicator = False
		'
		'colSecaoCodigo
		'
		Me.colSecaoCodigo.Caption = "Código"
		Me.colSecaoCodigo.FieldName = "Codigo"
		Me.colSecaoCodigo.Name = "colSecaoCodigo"
		Me.colSecaoCodigo.OptionsColumn.AllowEdit = False
		Me.colSecaoCodigo.Visible = True
		Me.colSecaoCodigo.VisibleIndex = 1
		Me.colSecaoCodigo.Width = 53
		'
		'colSecaoDescricao
		'
		Me.colSecaoDescricao.Caption = "Descrição"
		Me.colSecaoDescricao.FieldName = "Descricao"
		Me.colSecaoDescricao.Name = "colSecaoDescricao"
		Me.colSecaoDescricao.OptionsColumn.AllowEdit = False
		Me.colSecaoDescricao.Visible = True
		Me.colSecaoDescricao.VisibleIndex = 2
		Me.colSecaoDescricao.Width = 747
		'
		'colSelecionado1
		'
		Me.colSelecionado1.Caption = " "
		Me.colSelecionado1.FieldName = "Selecionado"
		Me.colSelecionado1.Name = "colSelecionado1"
		Me.colSelecionado1.Visible = True
		Me.colSelecionado1.VisibleIndex = 0
		Me.colSelecionado1.Width = 25
		'
		'funcaoTabPage
		'
		Me.funcaoTabPage.Controls.Add(Me.funcaoGridControl)
		Me.funcaoTabPage.Name = "funcaoTabPage"
		Me.funcaoTabPage.Size = New System.Drawing.Size(827, 404)
		Me.funcaoTabPage.Text = "Função"
		'
		'funcaoGridControl
		'
		Me.funcaoGridControl.DataSource = Me.FuncaoBindingSource
		Me.funcaoGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.funcaoGridControl.Location = New System.Drawing.Point(0, 0)
		Me.funcaoGridControl.MainView = Me.funcaoGridView
		Me.funcaoGridControl.Name = "funcaoGridControl"
		Me.funcaoGridControl.Size = New System.Drawing.Size(827, 404)
		Me.funcaoGridControl.TabIndex = 25
		Me.funcaoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.funcaoGridView})
		'
		'FuncaoBindingSource
		'
		Me.FuncaoBindingSource.DataSource = GetType(Business.Funcao)
		'
		'funcaoGridView
		'
		Me.funcaoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.funcaoGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.funcaoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colFuncao, Me.colDescricao, Me.GridColumn3, Me.colProvimento})
		Me.funcaoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.funcaoGridView.GridControl = Me.funcaoGridControl
		Me.funcaoGridView.Name = "funcaoGridView"
		Me.funcaoGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.funcaoGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.funcaoGridView.OptionsView.ShowAutoFilterRow = True
		Me.funcaoGridView.OptionsView.ShowGroupPanel = False
		Me.funcaoGridView.OptionsView.ShowIndicator = False
		'
		'colFuncao
		'
		Me.colFuncao.AppearanceCell.Options.UseTextOptions = True
		Me.colFuncao.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.colFuncao.Caption = "Função"
		Me.colFuncao.FieldName = "Codigo"
		Me.colFuncao.Name = "colFuncao"
		Me.colFuncao.OptionsColumn.AllowEdit = False
		Me.colFuncao.Visible = True
		Me.colFuncao.VisibleIndex = 1
		Me.colFuncao.Width = 50
		'
		'colDescricao
		'
		Me.colDescricao.Caption = "Descrição"
		Me.colDescricao.FieldName = "Descricao"
		Me.colDescricao.Name = "colDescricao"
		Me.colDescricao.OptionsColumn.AllowEdit = False
		Me.colDescricao.Visible = True
		Me.colDescricao.VisibleIndex = 2
		Me.colDescricao.Width = 564
		'
		'GridColumn3
		'
		Me.GridColumn3.Caption = " "
		Me.GridColumn3.FieldName = "Selecionado"
		Me.GridColumn3.Name = "GridColumn3"
		Me.GridColumn3.Visible = True
		Me.GridColumn3.VisibleIndex = 0
		Me.GridColumn3.Width = 22
		'
		'colProvimento
		'
		Me.colProvimento.Caption = "Forma de Provimento"
		Me.colProvimento.FieldName = "Provimento"
		Me.colProvimento.Name = "colProvimento"
		Me.colProvimento.Visible = True
		Me.colProvimento.VisibleIndex = 3
		Me.colProvimento.Width = 189
		'
		'funcionarioTabPage
		'
		Me.funcionarioTabPage.Controls.Add(Me.funcionarioGridControl)
		Me.funcionarioTabPage.Name = "funcionarioTabPage"
		Me.funcionarioTabPage.Size = New System.Drawing.Size(827, 404)
		Me.funcionarioTabPage.Text = "Funcionário"
		'
		'itemTabPage
		'
		Me.itemTabPage.Controls.Add(Me.marcarItemCheckBox)
		Me.itemTabPage.Controls.Add(Me.itemGridControl)
		Me.itemTabPage.Name = "itemTabPage"
		Me.itemTabPage.Size = New System.Drawing.Size(827, 404)
		Me.itemTabPage.Text = "Item"
		'
		'marcarItemCheckBox
		'
		Me.marcarItemCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.marcarItemCheckBox.AutoSize = True
		Me.marcarItemCheckBox.Checked = True
		Me.marcarItemCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
		Me.marcarItemCheckBox.Location = New System.Drawing.Point(11, 384)
		Me.marcarItemCheckBox.Name = "marcarItemCheckBox"
		Me.marcarItemCheckBox.Size = New System.Drawing.Size(165, 17)
		Me.marcarItemCheckBox.TabIndex = 27
		Me.marcarItemCheckBox.Text = "Desmarcar itens de desconto"
		Me.marcarItemCheckBox.UseVisualStyleBackColor = True
		'
		'itemGridControl
		'
		Me.itemGridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.itemGridControl.DataSource = Me.ItemBindingSource
		Me.itemGridControl.Location = New System.Drawing.Point(0, 0)
		Me.itemGridControl.MainView = Me.itemGridView
		Me.itemGridControl.Name = "itemGridControl"
		Me.itemGridControl.Size = New System.Drawing.Size(827, 380)
		Me.itemGridControl.TabIndex = 26
		Me.itemGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.itemGridView})
		'
		'ItemBindingSource
		'
		Me.ItemBindingSource.DataSource = GetType(Business.Item)
		'
		'itemGridView
		'
		Me.itemGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.itemGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.itemGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItem, Me.GridColumn2, Me.GridColumn4, Me.colFirma, Me.colRemuneracao})
		Me.itemGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.itemGridView.GridControl = Me.itemGridControl
		Me.itemGridView.Name = "itemGridView"
		Me.itemGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.itemGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.itemGridView.OptionsView.ShowAutoFilterRow = True
		Me.itemGridView.OptionsView.ShowGroupPanel = False
		Me.itemGridView.OptionsView.ShowIndicator = False
		'
		'colItem
		'
		Me.colItem.AppearanceCell.Options.UseTextOptions = True
		Me.colItem.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.colItem.Caption = "Item"
		Me.colItem.FieldName = "Codigo"
		Me.colItem.Name = "colItem"
		Me.colItem.OptionsColumn.AllowEdit = False
		Me.colItem.Visible = True
		Me.colItem.VisibleIndex = 1
		Me.colItem.Width = 44
		'
		'GridColumn2
		'
		Me.GridColumn2.Caption = "Descrição"
		Me.GridColumn2.FieldName = "Descricao"
		Me.GridColumn2.Name = "GridColumn2"
		Me.GridColumn2.OptionsColumn.AllowEdit = False
		Me.GridColumn2.Visible = True
		Me.GridColumn2.VisibleIndex = 2
		Me.GridColumn2.Width = 666
		'
		'GridColumn4
		'
		Me.GridColumn4.Caption = " "
		Me.GridColumn4.FieldName = "Selecionado"
		Me.GridColumn4.Name = "GridColumn4"
		Me.GridColumn4.Visible = True
		Me.GridColumn4.VisibleIndex = 0
		Me.GridColumn4.Width = 25
		'
		'colFirma
		'
		Me.colFirma.Caption = "Firma"
		Me.colFirma.FieldName = "CODFIRMA"
		Me.colFirma.Name = "colFirma"
		Me.colFirma.Visible = True
		Me.colFirma.VisibleIndex = 3
		Me.colFirma.Width = 44
		'
		'colRemuneracao
		'
		Me.colRemuneracao.Caption = "RAIS"
		Me.colRemuneracao.FieldName = "Remuneracao"
		Me.colRemuneracao.Name = "colRemuneracao"
		Me.colRemuneracao.Visible = True
		Me.colRemuneracao.VisibleIndex = 4
		Me.colRemuneracao.Width = 46
		'
		'impressaoTabPage
		'
		Me.impressaoTabPage.Name = "impressaoTabPage"
		Me.impressaoTabPage.Size = New System.Drawing.Size(827, 404)
		Me.impressaoTabPage.Text = "Impressão"
		'
		'localTrabalhoTabPage
		'
		Me.localTrabalhoTabPage.Controls.Add(Me.localTrabalhoGridControl)
		Me.localTrabalhoTabPage.Name = "localTrabalhoTabPage"
		Me.localTrabalhoTabPage.Size = New System.Drawing.Size(827, 404)
		Me.localTrabalhoTabPage.Text = "Local de Trabalho"
		'
		'localTrabalhoGridControl
		'
		Me.localTrabalhoGridControl.DataSource = Me.LocalTrabalhoBindingSource
		Me.localTrabalhoGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.localTrabalhoGridControl.Location = New System.Drawing.Point(0, 0)
		Me.localTrabalhoGridControl.MainView = Me.localTrabalhoGridView
		Me.localTrabalhoGridControl.Name = "localTrabalhoGridControl"
		Me.localTrabalhoGridControl.Size = New System.Drawing.Size(827, 404)
		Me.localTrabalhoGridControl.TabIndex = 25
		Me.localTrabalhoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.localTrabalhoGridView})
		'
		'LocalTrabalhoBindingSource
		'
		Me.LocalTrabalhoBindingSource.DataSource = GetType(Business.LocalTrabalho)
		'
		'localTrabalhoGridView
		'
		Me.localTrabalhoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.localTrabalhoGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.localTrabalhoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn5, Me.GridColumn6})
		Me.localTrabalhoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.localTrabalhoGridView.GridControl = Me.localTrabalhoGridControl
		Me.localTrabalhoGridView.Name = "localTrabalhoGridView"
		Me.localTrabalhoGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.localTrabalhoGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.localTrabalhoGridView.OptionsView.ShowAutoFilterRow = True
		Me.localTrabalhoGridView.OptionsView.ShowGroupPanel = False
		Me.localTrabalhoGridView.OptionsView.ShowIndicator = False
		'
		'GridColumn1
		'
		Me.GridColumn1.Caption = "Código"
		Me.GridColumn1.FieldName = "Codigo"
		Me.GridColumn1.Name = "GridColumn1"
		Me.GridColumn1.OptionsColumn.AllowEdit = False
		Me.GridColumn1.Visible = True
		Me.GridColumn1.VisibleIndex = 1
		Me.GridColumn1.Width = 51
		'
		'GridColumn5
		'
		Me.GridColumn5.Caption = "Local Trabalho"
		Me.GridColumn5.FieldName = "Descricao"
		Me.GridColumn5.Name = "GridColumn5"
		Me.GridColumn5.OptionsColumn.AllowEdit = False
		Me.GridColumn5.Visible = True
		Me.GridColumn5.VisibleIndex = 2
		Me.GridColumn5.Width = 749
		'
		'GridColumn6
		'
		Me.GridColumn6.Caption = " "
		Me.GridColumn6.FieldName = "Selecionado"
		Me.GridColumn6.Name = "GridColumn6"
		Me.GridColumn6.Visible = True
		Me.GridColumn6.VisibleIndex = 0
		Me.GridColumn6.Width = 25
		'
		'rhControleTabPage
		'
		Me.rhControleTabPage.Controls.Add(Me.RHControleGridControl)
		Me.rhControleTabPage.Name = "rhControleTabPage"
		Me.rhControleTabPage.Size = New System.Drawing.Size(827, 404)
		Me.rhControleTabPage.Text = "RH Controle"
		'
		'RHControleGridControl
		'
		Me.RHControleGridControl.DataSource = Me.RHControleBindingSource
		Me.RHControleGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.RHControleGridControl.Location = New System.Drawing.Point(0, 0)
		Me.RHControleGridControl.MainView = Me.RHControleGridView
		Me.RHControleGridControl.Name = "RHControleGridControl"
		Me.RHControleGridControl.Size = New System.Drawing.Size(827, 404)
		Me.RHControleGridControl.TabIndex = 26
		Me.RHControleGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.RHControleGridView})
		'
		'RHControleBindingSource
		'
		Me.RHControleBindingSource.DataSource = GetType(Business.RHControle)
		'
		'RHControleGridView
		'
		Me.RHControleGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.RHControleGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.RHControleGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.colResponsavel})
		Me.RHControleGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.RHControleGridView.GridControl = Me.RHControleGridControl
		Me.RHControleGridView.Name = "RHControleGridView"
		Me.RHControleGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.RHControleGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.RHControleGridView.OptionsView.ShowAutoFilterRow = True
		Me.RHControleGridView.OptionsView.ShowGroupPanel = False
		Me.RHControleGridView.OptionsView.ShowIndicator = False
		'
		'GridColumn7
		'
		Me.GridColumn7.Caption = "RH"
		Me.GridColumn7.FieldName = "Codigo"
		Me.GridColumn7.Name = "GridColumn7"
		Me.GridColumn7.OptionsColumn.AllowEdit = False
		Me.GridColumn7.Visible = True
		Me.GridColumn7.VisibleIndex = 1
		Me.GridColumn7.Width = 45
		'
		'GridColumn8
		'
		Me.GridColumn8.Caption = "Nome"
		Me.GridColumn8.FieldName = "Descricao"
		Me.GridColumn8.Name = "GridColumn8"
		Me.GridColumn8.OptionsColumn.AllowEdit = False
		Me.GridColumn8.Visible = True
		Me.GridColumn8.VisibleIndex = 2
		Me.GridColumn8.Width = 464
		'
		'GridColumn9
		'
		Me.GridColumn9.Caption = " "
		Me.GridColumn9.FieldName = "Selecionado"
		Me.GridColumn9.Name = "GridColumn9"
		Me.GridColumn9.Visible = True
		Me.GridColumn9.VisibleIndex = 0
		Me.GridColumn9.Width = 25
		'
		'colResponsavel
		'
		Me.colResponsavel.Caption = "Responsável"
		Me.colResponsavel.FieldName = "Responsavel"
		Me.colResponsavel.Name = "colResponsavel"
		Me.colResponsavel.Visible = True
		Me.colResponsavel.VisibleIndex = 3
		Me.colResponsavel.Width = 291
		'
		'rhResponsavelTabPage
		'
		Me.rhResponsavelTabPage.Controls.Add(Me.RHResponsavelGridControl)
		Me.rhResponsavelTabPage.Name = "rhResponsavelTabPage"
		Me.rhResponsavelTabPage.Size = New System.Drawing.Size(827, 404)
		Me.rhResponsavelTabPage.Text = "RH Responsável"
		'
		'RHResponsavelGridControl
		'
		Me.RHResponsavelGridControl.DataSource = Me.RHResponsavelBindingSource
		Me.RHResponsavelGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.RHResponsavelGridControl.Location = New System.Drawing.Point(0, 0)
		Me.RHResponsavelGridControl.MainView = Me.RHResponsavelGridView
		Me.RHResponsavelGridControl.Name = "RHResponsavelGridControl"
		Me.RHResponsavelGridControl.Size = New System.Drawing.Size(827, 404)
		Me.RHResponsavelGridControl.TabIndex = 27
		Me.RHResponsavelGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.RHResponsavelGridView})
		'
		'RHResponsavelBindingSource
		'
		Me.RHResponsavelBindingSource.DataSource = GetType(Business.RHResponsavel)
		'
		'RHResponsavelGridView
		'
		Me.RHResponsavelGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.RHResponsavelGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.RHResponsavelGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13})
		Me.RHResponsavelGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.RHResponsavelGridView.GridControl = Me.RHResponsavelGridControl
		Me.RHResponsavelGridView.Name = "RHResponsavelGridView"
		Me.RHResponsavelGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.RHResponsavelGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.RHResponsavelGridView.OptionsView.ShowAutoFilterRow = True
		Me.RHResponsavelGridView.OptionsView.ShowGroupPanel = False
		Me.RHResponsavelGridView.OptionsView.ShowIndicator = False
		'
		'GridColumn10
		'
		Me.GridColumn10.Caption = "RH"
		Me.GridColumn10.FieldName = "Codigo"
		Me.GridColumn10.Name = "GridColumn10"
		Me.GridColumn10.OptionsColumn.AllowEdit = False
		Me.GridColumn10.Visible = True
		Me.GridColumn10.VisibleIndex = 1
		Me.GridColumn10.Width = 45
		'
		'GridColumn11
		'
		Me.GridColumn11.Caption = "Nome"
		Me.GridColumn11.FieldName = "Descricao"
		Me.GridColumn11.Name = "GridColumn11"
		Me.GridColumn11.OptionsColumn.AllowEdit = False
		Me.GridColumn11.Visible = True
		Me.GridColumn11.VisibleIndex = 2
		Me.GridColumn11.Width = 464
		'
		'GridColumn12
		'
		Me.GridColumn12.Caption = " "
		Me.GridColumn12.FieldName = "Selecionado"
		Me.GridColumn12.Name = "GridColumn12"
		Me.GridColumn12.Visible = True
		Me.GridColumn12.VisibleIndex = 0
		Me.GridColumn12.Width = 25
		'
		'GridColumn13
		'
		Me.GridColumn13.Caption = "Responsável"
		Me.GridColumn13.FieldName = "Responsavel"
		Me.GridColumn13.Name = "GridColumn13"
		Me.GridColumn13.Visible = True
		Me.GridColumn13.VisibleIndex = 3
		Me.GridColumn13.Width = 291
		'
		'secretariaTabPage
		'
		Me.secretariaTabPage.Name = "secretariaTabPage"
		Me.secretariaTabPage.Size = New System.Drawing.Size(827, 404)
		Me.secretariaTabPage.Text = "Seretaria"
		'
		'especialidadeTabPage
		'
		Me.especialidadeTabPage.Controls.Add(Me.especialidadeGridControl)
		Me.especialidadeTabPage.Name = "especialidadeTabPage"
		Me.especialidadeTabPage.Size = New System.Drawing.Size(827, 404)
		Me.especialidadeTabPage.Text = "Especialidade"
		'
		'especialidadeGridControl
		'
		Me.especialidadeGridControl.DataSource = Me.EspecialidadeBindingSource
		Me.especialidadeGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.especialidadeGridControl.Location = New System.Drawing.Point(0, 0)
		Me.especialidadeGridControl.MainView = Me.especialidadeGridView
		Me.especialidadeGridControl.Name = "especialidadeGridControl"
		Me.especialidadeGridControl.Size = New System.Drawing.Size(827, 404)
		Me.especialidadeGridControl.TabIndex = 28
		Me.especialidadeGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.especialidadeGridView})
		'
		'EspecialidadeBindingSource
		'
		Me.EspecialidadeBindingSource.DataSource = GetType(Business.Especialidade)
		'
		'especialidadeGridView
		'
		Me.especialidadeGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.especialidadeGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.especialidadeGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17})
		Me.especialidadeGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.especialidadeGridView.GridControl = Me.especialidadeGridControl
		Me.especialidadeGridView.Name = "especialidadeGridView"
		Me.especialidadeGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.especialidadeGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.especialidadeGridView.OptionsView.ShowAutoFilterRow = True
		Me.especialidadeGridView.OptionsView.ShowGroupPanel = False
		Me.especialidadeGridView.OptionsView.ShowIndicator = False
		'
		'GridColumn14
		'
		Me.GridColumn14.Caption = "Função"
		Me.GridColumn14.FieldName = "Funcao"
		Me.GridColumn14.Name = "GridColumn14"
		Me.GridColumn14.OptionsColumn.AllowEdit = False
		Me.GridColumn14.Visible = True
		Me.GridColumn14.VisibleIndex = 1
		Me.GridColumn14.Width = 90
		'
		'GridColumn15
		'
		Me.GridColumn15.Caption = "Especialidade"
		Me.GridColumn15.FieldName = "Especialidade"
		Me.GridColumn15.Name = "GridColumn15"
		Me.GridColumn15.OptionsColumn.AllowEdit = False
		Me.GridColumn15.Visible = True
		Me.GridColumn15.VisibleIndex = 2
		Me.GridColumn15.Width = 103
		'
		'GridColumn16
		'
		Me.GridColumn16.Caption = " "
		Me.GridColumn16.FieldName = "Selecionado"
		Me.GridColumn16.Name = "GridColumn16"
		Me.GridColumn16.Visible = True
		Me.GridColumn16.VisibleIndex = 0
		Me.GridColumn16.Width = 25
		'
		'GridColumn17
		'
		Me.GridColumn17.Caption = "Descrição Especialidade"
		Me.GridColumn17.FieldName = "Nome"
		Me.GridColumn17.Name = "GridColumn17"
		Me.GridColumn17.Visible = True
		Me.GridColumn17.VisibleIndex = 3
		Me.GridColumn17.Width = 607
		'
		'vinculoTabPage
		'
		Me.vinculoTabPage.Controls.Add(Me.vinculoGridControl)
		Me.vinculoTabPage.Name = "vinculoTabPage"
		Me.vinculoTabPage.Size = New System.Drawing.Size(827, 404)
		Me.vinculoTabPage.Text = "Vinculo"
		'
		'vinculoGridControl
		'
		Me.vinculoGridControl.DataSource = Me.VinculoBindingSource
		Me.vinculoGridControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.vinculoGridControl.Location = New System.Drawing.Point(0, 0)
		Me.vinculoGridControl.MainView = Me.vinculoGridView
		Me.vinculoGridControl.Name = "vinculoGridControl"
		Me.vinculoGridControl.Size = New System.Drawing.Size(827, 404)
		Me.vinculoGridControl.TabIndex = 29
		Me.vinculoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.vinculoGridView})
		'
		'VinculoBindingSource
		'
		Me.VinculoBindingSource.DataSource = GetType(Business.Vinculo)
		'
		'vinculoGridView
		'
		Me.vinculoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
		Me.vinculoGridView.Appearance.EvenRow.Options.UseBackColor = True
		Me.vinculoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo2, Me.colDescricao1, Me.colSelecionado3})
		Me.vinculoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
		Me.vinculoGridView.GridControl = Me.vinculoGridControl
		Me.vinculoGridView.Name = "vinculoGridView"
		Me.vinculoGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
		Me.vinculoGridView.OptionsView.EnableAppearanceEvenRow = True
		Me.vinculoGridView.OptionsView.ShowAutoFilterRow = True
		Me.vinculoGridView.OptionsView.ShowGroupPanel = False
		Me.vinculoGridView.OptionsView.ShowIndicator = False
		'
		'colCodigo2
		'
		Me.colCodigo2.Caption = "Código"
		Me.colCodigo2.FieldName = "Codigo"
		Me.colCodigo2.Name = "colCodigo2"
		Me.colCodigo2.Visible = True
		Me.colCodigo2.VisibleIndex = 1
		Me.colCodigo2.Width = 45
		'
		'colDescricao1
		'
		Me.colDescricao1.Caption = "Descrição"
		Me.colDescricao1.FieldName = "Descricao"
		Me.colDescricao1.Name = "colDescricao1"
		Me.colDescricao1.Visible = True
		Me.colDescricao1.VisibleIndex = 2
		Me.colDescricao1.Width = 755
		'
		'colSelecionado3
		'
		Me.colSelecionado3.Caption = " "
		Me.colSelecionado3.FieldName = "Selecionado"
		Me.colSelecionado3.Name = "colSelecionado3"
		Me.colSelecionado3.Visible = True
		Me.colSelecionado3.VisibleIndex = 0
		Me.colSelecionado3.Width = 25
		'
		'SelecaoForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(833, 459)
		Me.Controls.Add(Me.selecaoTabControl)
		Me.Controls.Add(Me.cancelarButton)
		Me.Controls.Add(Me.salvarButton)
		Me.Controls.Add(Me.gravarCheckBox)
		Me.Controls.Add(Me.marcarCheckBox)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "SelecaoForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Formulário de Seleção [SelecaoForm]"
		CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.funcionarioGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FuncionarioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.funcionarioGridView, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.selecaoTabControl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.selecaoTabControl.ResumeLayout(False)
		Me.empresaTabPage.ResumeLayout(False)
		CType(Me.firmaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FirmaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.firmaGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.secaoTabPage.ResumeLayout(False)
		CType(Me.secaoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SecaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.secaoGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.funcaoTabPage.ResumeLayout(False)
		CType(Me.funcaoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FuncaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.funcaoGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.funcionarioTabPage.ResumeLayout(False)
		Me.itemTabPage.ResumeLayout(False)
		Me.itemTabPage.PerformLayout()
		CType(Me.itemGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.itemGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.localTrabalhoTabPage.ResumeLayout(False)
		CType(Me.localTrabalhoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LocalTrabalhoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.localTrabalhoGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.rhControleTabPage.ResumeLayout(False)
		CType(Me.RHControleGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RHControleBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RHControleGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.rhResponsavelTabPage.ResumeLayout(False)
		CType(Me.RHResponsavelGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RHResponsavelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RHResponsavelGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.especialidadeTabPage.ResumeLayout(False)
		CType(Me.especialidadeGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.EspecialidadeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.especialidadeGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.vinculoTabPage.ResumeLayout(False)
		CType(Me.vinculoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.VinculoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.vinculoGridView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
