<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntegracaoSIAMCForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IntegracaoSIAMCForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.gerarDadosButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.GerarDadosCadastraisButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.GerarDescontosEfetuadosButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.importarButton = New System.Windows.Forms.ToolStripButton()
        Me.exportarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.integracaoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.IntegracaoSIAMCBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.integracaoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colMatricula1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProventosBase = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DescontoBase = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorMargem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.integracaoProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.colMatricula = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescontoBase = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataAdmissao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataDemissao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVinculo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSituacaoFuncional = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorProventosBase = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorDescontoCalculo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescontoCalculo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAntigoCODVENDES = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigoEvento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorDescontar = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colParcelaAtual = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colParcelaTotal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNRContrato = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorDesconto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMotivoDesconto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLancamento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCODTAB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConvenio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigitoConvenio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVersao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lancamentoGroupBox = New System.Windows.Forms.GroupBox()
        Me.descricaoItemTextBox = New System.Windows.Forms.TextBox()
        Me.codvendesTextBox = New System.Windows.Forms.TextBox()
        Me.vencimentoDescontoLabel = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.AgenteGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MargemTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VersaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DigitoConvenioTextBox = New System.Windows.Forms.TextBox()
        Me.ConvenioTextBox = New System.Windows.Forms.TextBox()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.integracaoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegracaoSIAMCBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.integracaoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.integracaoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lancamentoGroupBox.SuspendLayout()
        Me.AgenteGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gerarDadosButton, Me.consultarButton, Me.importarButton, Me.exportarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(910, 25)
        Me.botoesToolStrip.TabIndex = 18
        '
        'gerarDadosButton
        '
        Me.gerarDadosButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GerarDadosCadastraisButton, Me.GerarDescontosEfetuadosButton})
        Me.gerarDadosButton.Image = My.Resources.Resources.if_gtk_refresh_39089
        Me.gerarDadosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarDadosButton.Name = "gerarDadosButton"
        Me.gerarDadosButton.Size = New System.Drawing.Size(102, 22)
        Me.gerarDadosButton.Text = "&Gerar Dados "
        '
        'GerarDadosCadastraisButton
        '
        Me.GerarDadosCadastraisButton.Image = My.Resources.Resources.if_gtk_refresh_39089
        Me.GerarDadosCadastraisButton.Name = "GerarDadosCadastraisButton"
        Me.GerarDadosCadastraisButton.Size = New System.Drawing.Size(390, 22)
        Me.GerarDadosCadastraisButton.Text = "&Gerar Dados Cadastrais / Base de Cálculo da Margem Consignável"
        Me.GerarDadosCadastraisButton.Visible = False
        '
        'GerarDescontosEfetuadosButton
        '
        Me.GerarDescontosEfetuadosButton.Image = My.Resources.Resources.if_gtk_refresh_39089
        Me.GerarDescontosEfetuadosButton.Name = "GerarDescontosEfetuadosButton"
        Me.GerarDescontosEfetuadosButton.Size = New System.Drawing.Size(390, 22)
        Me.GerarDescontosEfetuadosButton.Text = "&Gerar Descontos Efetuados / Não Efetuados no Mês"
        Me.GerarDescontosEfetuadosButton.Visible = False
        '
        'consultarButton
        '
        Me.consultarButton.Image = My.Resources.Resources.yellowFolder
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(110, 22)
        Me.consultarButton.Text = "&Carregar Arquivo"
        Me.consultarButton.Visible = False
        '
        'importarButton
        '
        Me.importarButton.Enabled = False
        Me.importarButton.Image = My.Resources.Resources.download_icon
        Me.importarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.importarButton.Name = "importarButton"
        Me.importarButton.Size = New System.Drawing.Size(105, 22)
        Me.importarButton.Text = "&Importar Dados "
        Me.importarButton.Visible = False
        '
        'exportarButton
        '
        Me.exportarButton.Enabled = False
        Me.exportarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exportarButton.Image = My.Resources.Resources.up
        Me.exportarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.exportarButton.Name = "exportarButton"
        Me.exportarButton.Size = New System.Drawing.Size(105, 22)
        Me.exportarButton.Text = "&Exportar Dados "
        '
        'imprimirButton
        '
        Me.imprimirButton.Enabled = False
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
        '
        'principalPanel
        '
        Me.principalPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ProgressBarControl1)
        Me.principalPanel.Controls.Add(Me.integracaoGridControl)
        Me.principalPanel.Location = New System.Drawing.Point(12, 103)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(884, 393)
        Me.principalPanel.TabIndex = 19
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl1.Location = New System.Drawing.Point(7, 373)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.LookAndFeel.SkinName = "VS2010"
        Me.ProgressBarControl1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl1.Size = New System.Drawing.Size(867, 15)
        Me.ProgressBarControl1.TabIndex = 31
        '
        'integracaoGridControl
        '
        Me.integracaoGridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.integracaoGridControl.DataSource = Me.IntegracaoSIAMCBindingSource
        Me.integracaoGridControl.Location = New System.Drawing.Point(8, 6)
        Me.integracaoGridControl.MainView = Me.integracaoGridView
        Me.integracaoGridControl.Name = "integracaoGridControl"
        Me.integracaoGridControl.Size = New System.Drawing.Size(867, 361)
        Me.integracaoGridControl.TabIndex = 30
        Me.integracaoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.integracaoGridView})
        '
        'IntegracaoSIAMCBindingSource
        '
        Me.IntegracaoSIAMCBindingSource.DataSource = GetType(Business.IntegracaoSIAMC)
        '
        'integracaoGridView
        '
        Me.integracaoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.integracaoGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.integracaoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colMatricula1, Me.colCodigo1, Me.colNome1, Me.colProventosBase, Me.DescontoBase, Me.colValorMargem, Me.colCodigo, Me.colValorDescontar, Me.colDescontoBase, Me.colDescontoCalculo})
        Me.integracaoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.integracaoGridView.GridControl = Me.integracaoGridControl
        Me.integracaoGridView.Name = "integracaoGridView"
        Me.integracaoGridView.OptionsBehavior.Editable = False
        Me.integracaoGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.integracaoGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.integracaoGridView.OptionsView.ShowAutoFilterRow = True
        Me.integracaoGridView.OptionsView.ShowGroupPanel = False
        Me.integracaoGridView.OptionsView.ShowIndicator = False
        '
        'colMatricula1
        '
        Me.colMatricula1.FieldName = "Matricula"
        Me.colMatricula1.Name = "colMatricula1"
        '
        'colCodigo1
        '
        Me.colCodigo1.FieldName = "Codigo"
        Me.colCodigo1.Name = "colCodigo1"
        Me.colCodigo1.Visible = True
        Me.colCodigo1.VisibleIndex = 0
        Me.colCodigo1.Width = 61
        '
        'colNome1
        '
        Me.colNome1.FieldName = "Nome"
        Me.colNome1.Name = "colNome1"
        Me.colNome1.Visible = True
        Me.colNome1.VisibleIndex = 1
        Me.colNome1.Width = 433
        '
        'colProventosBase
        '
        Me.colProventosBase.FieldName = "ProventosBase"
        Me.colProventosBase.Name = "colProventosBase"
        Me.colProventosBase.Visible = True
        Me.colProventosBase.VisibleIndex = 2
        Me.colProventosBase.Width = 123
        '
        'DescontoBase
        '
        Me.DescontoBase.FieldName = "DescontoBase"
        Me.DescontoBase.Name = "DescontoBase"
        Me.DescontoBase.Visible = True
        Me.DescontoBase.VisibleIndex = 3
        Me.DescontoBase.Width = 126
        '
        'colValorMargem
        '
        Me.colValorMargem.FieldName = "ValorMargem"
        Me.colValorMargem.Name = "colValorMargem"
        Me.colValorMargem.Visible = True
        Me.colValorMargem.VisibleIndex = 4
        Me.colValorMargem.Width = 122
        '
        'integracaoProgressBar
        '
        Me.integracaoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.integracaoProgressBar.Location = New System.Drawing.Point(7, 373)
        Me.integracaoProgressBar.Name = "integracaoProgressBar"
        Me.integracaoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.integracaoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.integracaoProgressBar.Size = New System.Drawing.Size(832, 15)
        Me.integracaoProgressBar.TabIndex = 29
        '
        'colMatricula
        '
        Me.colMatricula.FieldName = "Matricula"
        Me.colMatricula.Name = "colMatricula"
        Me.colMatricula.Visible = True
        Me.colMatricula.VisibleIndex = 0
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 1
        '
        'colDescontoBase
        '
        Me.colDescontoBase.FieldName = "DescontoBase"
        Me.colDescontoBase.Name = "colDescontoBase"
        Me.colDescontoBase.Visible = True
        Me.colDescontoBase.VisibleIndex = 3
        '
        'colCodigo
        '
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        '
        'colDataNascimento
        '
        Me.colDataNascimento.FieldName = "DataNascimento"
        Me.colDataNascimento.Name = "colDataNascimento"
        '
        'colDataAdmissao
        '
        Me.colDataAdmissao.FieldName = "DataAdmissao"
        Me.colDataAdmissao.Name = "colDataAdmissao"
        '
        'colDataDemissao
        '
        Me.colDataDemissao.FieldName = "DataDemissao"
        Me.colDataDemissao.Name = "colDataDemissao"
        '
        'colVinculo
        '
        Me.colVinculo.FieldName = "Vinculo"
        Me.colVinculo.Name = "colVinculo"
        '
        'colSituacaoFuncional
        '
        Me.colSituacaoFuncional.FieldName = "SituacaoFuncional"
        Me.colSituacaoFuncional.Name = "colSituacaoFuncional"
        '
        'colValorProventosBase
        '
        Me.colValorProventosBase.FieldName = "ValorProventosBase"
        Me.colValorProventosBase.Name = "colValorProventosBase"
        '
        'colValorDescontoCalculo
        '
        Me.colValorDescontoCalculo.FieldName = "ValorDescontoCalculo"
        Me.colValorDescontoCalculo.Name = "colValorDescontoCalculo"
        '
        'colDescontoCalculo
        '
        Me.colDescontoCalculo.FieldName = "DescontoCalculo"
        Me.colDescontoCalculo.Name = "colDescontoCalculo"
        '
        'colItem
        '
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        '
        'colAntigoCODVENDES
        '
        Me.colAntigoCODVENDES.FieldName = "AntigoCODVENDES"
        Me.colAntigoCODVENDES.Name = "colAntigoCODVENDES"
        '
        'colCPF
        '
        Me.colCPF.FieldName = "CPF"
        Me.colCPF.Name = "colCPF"
        '
        'colCodigoEvento
        '
        Me.colCodigoEvento.FieldName = "CodigoEvento"
        Me.colCodigoEvento.Name = "colCodigoEvento"
        '
        'colValorDescontar
        '
        Me.colValorDescontar.FieldName = "ValorDescontar"
        Me.colValorDescontar.Name = "colValorDescontar"
        '
        'colParcelaAtual
        '
        Me.colParcelaAtual.FieldName = "ParcelaAtual"
        Me.colParcelaAtual.Name = "colParcelaAtual"
        '
        'colParcelaTotal
        '
        Me.colParcelaTotal.FieldName = "ParcelaTotal"
        Me.colParcelaTotal.Name = "colParcelaTotal"
        '
        'colNRContrato
        '
        Me.colNRContrato.FieldName = "NRContrato"
        Me.colNRContrato.Name = "colNRContrato"
        '
        'colValorDesconto
        '
        Me.colValorDesconto.FieldName = "ValorDesconto"
        Me.colValorDesconto.Name = "colValorDesconto"
        '
        'colMotivoDesconto
        '
        Me.colMotivoDesconto.FieldName = "MotivoDesconto"
        Me.colMotivoDesconto.Name = "colMotivoDesconto"
        '
        'colLancamento
        '
        Me.colLancamento.FieldName = "Lancamento"
        Me.colLancamento.Name = "colLancamento"
        '
        'colCODTAB
        '
        Me.colCODTAB.FieldName = "CODTAB"
        Me.colCODTAB.Name = "colCODTAB"
        '
        'colConvenio
        '
        Me.colConvenio.FieldName = "Convenio"
        Me.colConvenio.Name = "colConvenio"
        '
        'colDigitoConvenio
        '
        Me.colDigitoConvenio.FieldName = "DigitoConvenio"
        Me.colDigitoConvenio.Name = "colDigitoConvenio"
        '
        'colVersao
        '
        Me.colVersao.FieldName = "Versao"
        Me.colVersao.Name = "colVersao"
        '
        'lancamentoGroupBox
        '
        Me.lancamentoGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lancamentoGroupBox.Controls.Add(Me.descricaoItemTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.codvendesTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.vencimentoDescontoLabel)
        Me.lancamentoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lancamentoGroupBox.Location = New System.Drawing.Point(920, 42)
        Me.lancamentoGroupBox.Name = "lancamentoGroupBox"
        Me.lancamentoGroupBox.Size = New System.Drawing.Size(863, 64)
        Me.lancamentoGroupBox.TabIndex = 20
        Me.lancamentoGroupBox.TabStop = False
        Me.lancamentoGroupBox.Text = "Item de Lançamento"
        Me.lancamentoGroupBox.Visible = False
        '
        'descricaoItemTextBox
        '
        Me.descricaoItemTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.descricaoItemTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoItemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoItemTextBox.Location = New System.Drawing.Point(73, 34)
        Me.descricaoItemTextBox.Name = "descricaoItemTextBox"
        Me.descricaoItemTextBox.ReadOnly = True
        Me.descricaoItemTextBox.Size = New System.Drawing.Size(779, 21)
        Me.descricaoItemTextBox.TabIndex = 1
        '
        'codvendesTextBox
        '
        Me.codvendesTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codvendesTextBox.Location = New System.Drawing.Point(12, 34)
        Me.codvendesTextBox.MaxLength = 6
        Me.codvendesTextBox.Name = "codvendesTextBox"
        Me.codvendesTextBox.Size = New System.Drawing.Size(58, 21)
        Me.codvendesTextBox.TabIndex = 0
        '
        'vencimentoDescontoLabel
        '
        Me.vencimentoDescontoLabel.AutoSize = True
        Me.vencimentoDescontoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vencimentoDescontoLabel.Location = New System.Drawing.Point(9, 17)
        Me.vencimentoDescontoLabel.Name = "vencimentoDescontoLabel"
        Me.vencimentoDescontoLabel.Size = New System.Drawing.Size(111, 13)
        Me.vencimentoDescontoLabel.TabIndex = 2
        Me.vencimentoDescontoLabel.Text = "Vencimento/Desconto"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'AgenteGroupBox
        '
        Me.AgenteGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.AgenteGroupBox.Controls.Add(Me.Label3)
        Me.AgenteGroupBox.Controls.Add(Me.MargemTextBox)
        Me.AgenteGroupBox.Controls.Add(Me.Label2)
        Me.AgenteGroupBox.Controls.Add(Me.VersaoTextBox)
        Me.AgenteGroupBox.Controls.Add(Me.Label1)
        Me.AgenteGroupBox.Controls.Add(Me.Label4)
        Me.AgenteGroupBox.Controls.Add(Me.DigitoConvenioTextBox)
        Me.AgenteGroupBox.Controls.Add(Me.ConvenioTextBox)
        Me.AgenteGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenteGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AgenteGroupBox.Location = New System.Drawing.Point(12, 28)
        Me.AgenteGroupBox.Name = "AgenteGroupBox"
        Me.AgenteGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AgenteGroupBox.Size = New System.Drawing.Size(282, 68)
        Me.AgenteGroupBox.TabIndex = 59
        Me.AgenteGroupBox.TabStop = False
        Me.AgenteGroupBox.Text = "Dados Contrato/Geração"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(217, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "% Margem"
        '
        'MargemTextBox
        '
        Me.MargemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MargemTextBox.Location = New System.Drawing.Point(224, 33)
        Me.MargemTextBox.MaxLength = 5
        Me.MargemTextBox.Name = "MargemTextBox"
        Me.MargemTextBox.Size = New System.Drawing.Size(52, 21)
        Me.MargemTextBox.TabIndex = 30
        Me.MargemTextBox.Text = "30,00"
        Me.MargemTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(147, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Versão"
        '
        'VersaoTextBox
        '
        Me.VersaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersaoTextBox.Location = New System.Drawing.Point(147, 33)
        Me.VersaoTextBox.MaxLength = 3
        Me.VersaoTextBox.Name = "VersaoTextBox"
        Me.VersaoTextBox.Size = New System.Drawing.Size(67, 21)
        Me.VersaoTextBox.TabIndex = 28
        Me.VersaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(107, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Dígito"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Convênio"
        '
        'DigitoConvenioTextBox
        '
        Me.DigitoConvenioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitoConvenioTextBox.Location = New System.Drawing.Point(110, 33)
        Me.DigitoConvenioTextBox.MaxLength = 1
        Me.DigitoConvenioTextBox.Name = "DigitoConvenioTextBox"
        Me.DigitoConvenioTextBox.Size = New System.Drawing.Size(30, 21)
        Me.DigitoConvenioTextBox.TabIndex = 25
        Me.DigitoConvenioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ConvenioTextBox
        '
        Me.ConvenioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvenioTextBox.Location = New System.Drawing.Point(9, 33)
        Me.ConvenioTextBox.MaxLength = 5
        Me.ConvenioTextBox.Name = "ConvenioTextBox"
        Me.ConvenioTextBox.Size = New System.Drawing.Size(95, 21)
        Me.ConvenioTextBox.TabIndex = 24
        Me.ConvenioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IntegracaoSIAMCForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 508)
        Me.Controls.Add(Me.AgenteGroupBox)
        Me.Controls.Add(Me.lancamentoGroupBox)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "IntegracaoSIAMCForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Integração do Layout SIAMC - CAIXA  [IntegracaoSIAMCForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.integracaoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegracaoSIAMCBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.integracaoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.integracaoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lancamentoGroupBox.ResumeLayout(False)
        Me.lancamentoGroupBox.PerformLayout()
        Me.AgenteGroupBox.ResumeLayout(False)
        Me.AgenteGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents consultarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents exportarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents integracaoProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents importarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents lancamentoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codvendesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents vencimentoDescontoLabel As System.Windows.Forms.Label
    Private WithEvents gerarDadosButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents GerarDadosCadastraisButton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GerarDescontosEfetuadosButton As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AgenteGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents VersaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents DigitoConvenioTextBox As System.Windows.Forms.TextBox
    Private WithEvents ConvenioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents colMatricula As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescontoBase As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataNascimento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataAdmissao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataDemissao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVinculo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSituacaoFuncional As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorProventosBase As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorDescontoCalculo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescontoCalculo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAntigoCODVENDES As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigoEvento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorDescontar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colParcelaAtual As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colParcelaTotal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNRContrato As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorDesconto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMotivoDesconto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLancamento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCODTAB As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConvenio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDigitoConvenio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVersao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents integracaoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents integracaoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents IntegracaoSIAMCBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colMatricula1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProventosBase As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DescontoBase As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorMargem As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents MargemTextBox As System.Windows.Forms.TextBox
End Class
