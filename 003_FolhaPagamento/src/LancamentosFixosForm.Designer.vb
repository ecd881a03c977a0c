Partial Class LancamentosFixosForm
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
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.calcularButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.LancamentoFixoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripSeparator()
        Me.funcionarioButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lancamentoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.lancamentoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColDescricaoItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colClasse = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colParcelas = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataInicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataFinal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuncionario = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLimite = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDecimoTerceiro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMovimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPensao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigoPensao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigitoPensao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObservacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNroAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAnoAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataAto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSecao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.opcaoParaPagamentoGroupBox = New System.Windows.Forms.GroupBox()
        Me.naoPagaNo13CheckBox = New System.Windows.Forms.CheckBox()
        Me.descricaoItemPagTextBox = New System.Windows.Forms.TextBox()
        Me.codigoItemPagTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoPagTextBox = New System.Windows.Forms.TextBox()
        Me.codigoFuncPagTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoTextBox = New System.Windows.Forms.TextBox()
        Me.secaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lancamentoGroupBox = New System.Windows.Forms.GroupBox()
        Me.numeroParcelaGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ContratoConsignadoTextBox = New System.Windows.Forms.TextBox()
        Me.parcelasComboBox = New System.Windows.Forms.ComboBox()
        Me.quantidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.descricaoDependenteTextBox = New System.Windows.Forms.TextBox()
        Me.codigoDependenteTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ReferenciaItemTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.valorTextBox = New System.Windows.Forms.TextBox()
        Me.baseComboBox = New System.Windows.Forms.ComboBox()
        Me.lancamentoComboBox = New System.Windows.Forms.ComboBox()
        Me.atoNormativoGroupBox = New System.Windows.Forms.GroupBox()
        Me.buscarButton = New System.Windows.Forms.Button()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.anoTextBox = New System.Windows.Forms.TextBox()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.idAtoComboBox = New System.Windows.Forms.ComboBox()
        Me.dataLabel = New System.Windows.Forms.Label()
        Me.anoLabel = New System.Windows.Forms.Label()
        Me.numeroLabel = New System.Windows.Forms.Label()
        Me.atoNormativoLabel = New System.Windows.Forms.Label()
        Me.obsTextBox = New System.Windows.Forms.TextBox()
        Me.dataFinalTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicioTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoItemTextBox = New System.Windows.Forms.TextBox()
        Me.codvendesTextBox = New System.Windows.Forms.TextBox()
        Me.valorLabel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.vencimentoDescontoLabel = New System.Windows.Forms.Label()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.p = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.botoesToolStrip.SuspendLayout()
        Me.opcaoParaPagamentoGroupBox.SuspendLayout()
        Me.lancamentoGroupBox.SuspendLayout()
        Me.numeroParcelaGroupBox.SuspendLayout()
        Me.atoNormativoGroupBox.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.p.SuspendLayout()
        CType(Me.LancamentoFixoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lancamentoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lancamentoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.primeiroButton, Me.anteriorButton, Me.proximoButton, Me.ultimoButton, Me.ToolStripButton2, Me.pesquisarButton, Me.funcionarioButton, Me.calcularButton, Me.imprimirButton, Me.ToolStripButton3})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(800, 25)
        Me.botoesToolStrip.TabIndex = 0
        'novoButton
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Text = "Novo"
        'alterarButton
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Text = "Alterar"
        'salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Text = "Salvar"
        'excluirButton
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Text = "Excluir"
        'cancelarButton
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Text = "Cancelar"
        'ultimoButton
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Text = "Último"
        'proximoButton
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Text = "Próximo"
        'anteriorButton
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Text = "Anterior"
        'primeiroButton
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Text = "Primeiro"
        'pesquisarButton
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Text = "Pesquisar"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        'calcularButton
        Me.calcularButton.Name = "calcularButton"
        Me.calcularButton.Text = "Calcular"
        'imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Text = "Imprimir"
        'LancamentoFixoBindingSource
        Me.LancamentoFixoBindingSource.DataSource = GetType(Business.LancamentoFixo)
        'ToolStripButton2
        Me.ToolStripButton2.Name = "ToolStripButton2"
        'funcionarioButton
        Me.funcionarioButton.Name = "funcionarioButton"
        Me.funcionarioButton.Text = "Funcionário"
        'ToolStripButton3
        Me.ToolStripButton3.Name = "ToolStripButton3"
        'lancamentoGridControl
        Me.lancamentoGridControl.MainView = Me.lancamentoGridView
        Me.lancamentoGridControl.Location = New System.Drawing.Point(8, 513)
        Me.lancamentoGridControl.Name = "lancamentoGridControl"
        Me.lancamentoGridControl.Size = New System.Drawing.Size(768, 180)
        Me.lancamentoGridControl.TabIndex = 2
        'lancamentoGridView
        Me.lancamentoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColDescricaoItem, Me.colClasse, Me.colTipo, Me.colValor, Me.colQuantidade, Me.colParcelas, Me.colDataInicio, Me.colDataFinal, Me.colFuncionario, Me.colCodigo, Me.colItem, Me.colLimite, Me.colDecimoTerceiro, Me.colMovimento, Me.colPensao, Me.colCodigoPensao, Me.colDigitoPensao, Me.colObservacao, Me.colTipoAto, Me.colNroAto, Me.colAnoAto, Me.colDataAto, Me.colSecao})
        Me.lancamentoGridView.GridControl = Me.lancamentoGridControl
        Me.lancamentoGridView.Name = "lancamentoGridView"
        Me.lancamentoGridView.OptionsView.ShowGroupPanel = False
        'ColDescricaoItem
        Me.ColDescricaoItem.Caption = "Item"
        Me.ColDescricaoItem.FieldName = "DescricaoItem"
        Me.ColDescricaoItem.Name = "ColDescricaoItem"
        Me.ColDescricaoItem.VisibleIndex = 0
        'colClasse
        Me.colClasse.Caption = "Classe"
        Me.colClasse.FieldName = "Classe"
        Me.colClasse.Name = "colClasse"
        Me.colClasse.VisibleIndex = 1
        'colTipo
        Me.colTipo.Caption = "Tipo"
        Me.colTipo.FieldName = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.VisibleIndex = 2
        'colValor
        Me.colValor.Caption = "Valor"
        Me.colValor.FieldName = "Valor"
        Me.colValor.Name = "colValor"
        Me.colValor.VisibleIndex = 3
        'colQuantidade
        Me.colQuantidade.Caption = "Quantidade"
        Me.colQuantidade.FieldName = "Quantidade"
        Me.colQuantidade.Name = "colQuantidade"
        Me.colQuantidade.VisibleIndex = 4
        'colParcelas
        Me.colParcelas.Caption = "Parcelas"
        Me.colParcelas.FieldName = "Parcelas"
        Me.colParcelas.Name = "colParcelas"
        Me.colParcelas.VisibleIndex = 5
        'colDataInicio
        Me.colDataInicio.Caption = "Data Inicio"
        Me.colDataInicio.FieldName = "DataInicio"
        Me.colDataInicio.Name = "colDataInicio"
        Me.colDataInicio.VisibleIndex = 6
        'colDataFinal
        Me.colDataFinal.Caption = "Data Final"
        Me.colDataFinal.FieldName = "DataFinal"
        Me.colDataFinal.Name = "colDataFinal"
        Me.colDataFinal.VisibleIndex = 7
        'colFuncionario
        Me.colFuncionario.Caption = "Funcionario"
        Me.colFuncionario.FieldName = "Funcionario"
        Me.colFuncionario.Name = "colFuncionario"
        Me.colFuncionario.VisibleIndex = 8
        'colCodigo
        Me.colCodigo.Caption = "Codigo"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.VisibleIndex = 9
        'colItem
        Me.colItem.Caption = "Item"
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.VisibleIndex = 10
        'colLimite
        Me.colLimite.Caption = "Limite"
        Me.colLimite.FieldName = "Limite"
        Me.colLimite.Name = "colLimite"
        Me.colLimite.VisibleIndex = 11
        'colDecimoTerceiro
        Me.colDecimoTerceiro.Caption = "13º"
        Me.colDecimoTerceiro.FieldName = "DecimoTerceiro"
        Me.colDecimoTerceiro.Name = "colDecimoTerceiro"
        Me.colDecimoTerceiro.VisibleIndex = 12
        'colMovimento
        Me.colMovimento.Caption = "Movimento"
        Me.colMovimento.FieldName = "Movimento"
        Me.colMovimento.Name = "colMovimento"
        Me.colMovimento.VisibleIndex = 13
        'colPensao
        Me.colPensao.Caption = "Pensao"
        Me.colPensao.FieldName = "Pensao"
        Me.colPensao.Name = "colPensao"
        Me.colPensao.VisibleIndex = 14
        'colCodigoPensao
        Me.colCodigoPensao.Caption = "Codigo Pensao"
        Me.colCodigoPensao.FieldName = "CodigoPensao"
        Me.colCodigoPensao.Name = "colCodigoPensao"
        Me.colCodigoPensao.VisibleIndex = 15
        'colDigitoPensao
        Me.colDigitoPensao.Caption = "Digito Pensao"
        Me.colDigitoPensao.FieldName = "DigitoPensao"
        Me.colDigitoPensao.Name = "colDigitoPensao"
        Me.colDigitoPensao.VisibleIndex = 16
        'colObservacao
        Me.colObservacao.Caption = "Observacao"
        Me.colObservacao.FieldName = "Observacao"
        Me.colObservacao.Name = "colObservacao"
        Me.colObservacao.VisibleIndex = 17
        'colTipoAto
        Me.colTipoAto.Caption = "Tipo Ato"
        Me.colTipoAto.FieldName = "TipoAto"
        Me.colTipoAto.Name = "colTipoAto"
        Me.colTipoAto.VisibleIndex = 18
        'colNroAto
        Me.colNroAto.Caption = "Nº Ato"
        Me.colNroAto.FieldName = "NroAto"
        Me.colNroAto.Name = "colNroAto"
        Me.colNroAto.VisibleIndex = 19
        'colAnoAto
        Me.colAnoAto.Caption = "Ano Ato"
        Me.colAnoAto.FieldName = "AnoAto"
        Me.colAnoAto.Name = "colAnoAto"
        Me.colAnoAto.VisibleIndex = 20
        'colDataAto
        Me.colDataAto.Caption = "Data Ato"
        Me.colDataAto.FieldName = "DataAto"
        Me.colDataAto.Name = "colDataAto"
        Me.colDataAto.VisibleIndex = 21
        'colSecao
        Me.colSecao.Caption = "Secao"
        Me.colSecao.FieldName = "Secao"
        Me.colSecao.Name = "colSecao"
        Me.colSecao.VisibleIndex = 22
        'GridView1
        Me.GridView1.GridControl = Me.lancamentoGridControl
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        'opcaoParaPagamentoGroupBox
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.naoPagaNo13CheckBox)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.descricaoItemPagTextBox)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.codigoItemPagTextBox)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.descricaoPagTextBox)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.codigoFuncPagTextBox)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.descricaoSecaoTextBox)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.secaoTextBox)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.Label15)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.Label14)
        Me.opcaoParaPagamentoGroupBox.Controls.Add(Me.Label5)
        Me.opcaoParaPagamentoGroupBox.Location = New System.Drawing.Point(8, 313)
        Me.opcaoParaPagamentoGroupBox.Name = "opcaoParaPagamentoGroupBox"
        Me.opcaoParaPagamentoGroupBox.Size = New System.Drawing.Size(752, 113)
        Me.opcaoParaPagamentoGroupBox.TabIndex = 22
        Me.opcaoParaPagamentoGroupBox.Text = "Opção para Pagamento"
        'naoPagaNo13CheckBox
        Me.naoPagaNo13CheckBox.Location = New System.Drawing.Point(430, 78)
        Me.naoPagaNo13CheckBox.Name = "naoPagaNo13CheckBox"
        Me.naoPagaNo13CheckBox.Size = New System.Drawing.Size(185, 17)
        Me.naoPagaNo13CheckBox.TabIndex = 9
        Me.naoPagaNo13CheckBox.Text = "Não paga no 13º salário"
        Me.naoPagaNo13CheckBox.UseVisualStyleBackColor = True
        'descricaoItemPagTextBox
        Me.descricaoItemPagTextBox.ReadOnly = True
        Me.descricaoItemPagTextBox.TabStop = False
        Me.descricaoItemPagTextBox.Location = New System.Drawing.Point(180, 49)
        Me.descricaoItemPagTextBox.Name = "descricaoItemPagTextBox"
        Me.descricaoItemPagTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoItemPagTextBox.TabIndex = 5
        'codigoItemPagTextBox
        Me.codigoItemPagTextBox.Location = New System.Drawing.Point(86, 49)
        Me.codigoItemPagTextBox.Name = "codigoItemPagTextBox"
        Me.codigoItemPagTextBox.Size = New System.Drawing.Size(90, 20)
        Me.codigoItemPagTextBox.TabIndex = 4
        'descricaoPagTextBox
        Me.descricaoPagTextBox.ReadOnly = True
        Me.descricaoPagTextBox.TabStop = False
        Me.descricaoPagTextBox.Location = New System.Drawing.Point(180, 20)
        Me.descricaoPagTextBox.Name = "descricaoPagTextBox"
        Me.descricaoPagTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoPagTextBox.TabIndex = 2
        'codigoFuncPagTextBox
        Me.codigoFuncPagTextBox.Location = New System.Drawing.Point(86, 20)
        Me.codigoFuncPagTextBox.Name = "codigoFuncPagTextBox"
        Me.codigoFuncPagTextBox.Size = New System.Drawing.Size(90, 20)
        Me.codigoFuncPagTextBox.TabIndex = 1
        'descricaoSecaoTextBox
        Me.descricaoSecaoTextBox.ReadOnly = True
        Me.descricaoSecaoTextBox.TabStop = False
        Me.descricaoSecaoTextBox.Location = New System.Drawing.Point(156, 78)
        Me.descricaoSecaoTextBox.Name = "descricaoSecaoTextBox"
        Me.descricaoSecaoTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoSecaoTextBox.TabIndex = 8
        'secaoTextBox
        Me.secaoTextBox.Location = New System.Drawing.Point(62, 78)
        Me.secaoTextBox.Name = "secaoTextBox"
        Me.secaoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.secaoTextBox.TabIndex = 7
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Item Pensão"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Pensionista"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Seção"
        'lancamentoGroupBox
        Me.lancamentoGroupBox.Controls.Add(Me.opcaoParaPagamentoGroupBox)
        Me.lancamentoGroupBox.Controls.Add(Me.numeroParcelaGroupBox)
        Me.lancamentoGroupBox.Controls.Add(Me.descricaoDependenteTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.codigoDependenteTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.Label4)
        Me.lancamentoGroupBox.Controls.Add(Me.ReferenciaItemTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.Label1)
        Me.lancamentoGroupBox.Controls.Add(Me.valorTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.baseComboBox)
        Me.lancamentoGroupBox.Controls.Add(Me.lancamentoComboBox)
        Me.lancamentoGroupBox.Controls.Add(Me.atoNormativoGroupBox)
        Me.lancamentoGroupBox.Controls.Add(Me.obsTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.dataFinalTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.dataInicioTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.descricaoItemTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.codvendesTextBox)
        Me.lancamentoGroupBox.Controls.Add(Me.valorLabel)
        Me.lancamentoGroupBox.Controls.Add(Me.Label7)
        Me.lancamentoGroupBox.Controls.Add(Me.Label)
        Me.lancamentoGroupBox.Controls.Add(Me.Label8)
        Me.lancamentoGroupBox.Controls.Add(Me.Label3)
        Me.lancamentoGroupBox.Controls.Add(Me.Label2)
        Me.lancamentoGroupBox.Controls.Add(Me.vencimentoDescontoLabel)
        Me.lancamentoGroupBox.Location = New System.Drawing.Point(8, 69)
        Me.lancamentoGroupBox.Name = "lancamentoGroupBox"
        Me.lancamentoGroupBox.Size = New System.Drawing.Size(768, 438)
        Me.lancamentoGroupBox.TabIndex = 1
        Me.lancamentoGroupBox.Text = "Lançamento"
        'numeroParcelaGroupBox
        Me.numeroParcelaGroupBox.Controls.Add(Me.Label9)
        Me.numeroParcelaGroupBox.Controls.Add(Me.Label6)
        Me.numeroParcelaGroupBox.Controls.Add(Me.ContratoConsignadoTextBox)
        Me.numeroParcelaGroupBox.Controls.Add(Me.parcelasComboBox)
        Me.numeroParcelaGroupBox.Controls.Add(Me.quantidadeComboBox)
        Me.numeroParcelaGroupBox.Controls.Add(Me.Label13)
        Me.numeroParcelaGroupBox.Location = New System.Drawing.Point(8, 165)
        Me.numeroParcelaGroupBox.Name = "numeroParcelaGroupBox"
        Me.numeroParcelaGroupBox.Size = New System.Drawing.Size(368, 84)
        Me.numeroParcelaGroupBox.TabIndex = 20
        Me.numeroParcelaGroupBox.Text = "Quantidade / Parcelas"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Contrato Consignado"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(174, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Parcelas"
        'ContratoConsignadoTextBox
        Me.ContratoConsignadoTextBox.Location = New System.Drawing.Point(134, 49)
        Me.ContratoConsignadoTextBox.Name = "ContratoConsignadoTextBox"
        Me.ContratoConsignadoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.ContratoConsignadoTextBox.TabIndex = 5
        'parcelasComboBox
        Me.parcelasComboBox.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.parcelasComboBox.Location = New System.Drawing.Point(234, 20)
        Me.parcelasComboBox.Name = "parcelasComboBox"
        Me.parcelasComboBox.Size = New System.Drawing.Size(80, 21)
        Me.parcelasComboBox.TabIndex = 3
        'quantidadeComboBox
        Me.quantidadeComboBox.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.quantidadeComboBox.Location = New System.Drawing.Point(80, 20)
        Me.quantidadeComboBox.Name = "quantidadeComboBox"
        Me.quantidadeComboBox.Size = New System.Drawing.Size(80, 21)
        Me.quantidadeComboBox.TabIndex = 1
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Quantidade"
        'descricaoDependenteTextBox
        Me.descricaoDependenteTextBox.ReadOnly = True
        Me.descricaoDependenteTextBox.TabStop = False
        Me.descricaoDependenteTextBox.Location = New System.Drawing.Point(174, 107)
        Me.descricaoDependenteTextBox.Name = "descricaoDependenteTextBox"
        Me.descricaoDependenteTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoDependenteTextBox.TabIndex = 17
        'codigoDependenteTextBox
        Me.codigoDependenteTextBox.Location = New System.Drawing.Point(80, 107)
        Me.codigoDependenteTextBox.Name = "codigoDependenteTextBox"
        Me.codigoDependenteTextBox.Size = New System.Drawing.Size(90, 20)
        Me.codigoDependenteTextBox.TabIndex = 16
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Dependente"
        'ReferenciaItemTextBox
        Me.ReferenciaItemTextBox.Location = New System.Drawing.Point(476, 49)
        Me.ReferenciaItemTextBox.Name = "ReferenciaItemTextBox"
        Me.ReferenciaItemTextBox.Size = New System.Drawing.Size(90, 20)
        Me.ReferenciaItemTextBox.TabIndex = 10
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(404, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Referência"
        'valorTextBox
        Me.valorTextBox.Location = New System.Drawing.Point(300, 49)
        Me.valorTextBox.Name = "valorTextBox"
        Me.valorTextBox.Size = New System.Drawing.Size(90, 20)
        Me.valorTextBox.TabIndex = 8
        'baseComboBox
        Me.baseComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.baseComboBox.Items.AddRange(New Object() {"V - Valor", "P - Percentual", "H - Horas", "Q - Quantidade"})
        Me.baseComboBox.Location = New System.Drawing.Point(62, 49)
        Me.baseComboBox.Name = "baseComboBox"
        Me.baseComboBox.Size = New System.Drawing.Size(170, 21)
        Me.baseComboBox.TabIndex = 6
        'lancamentoComboBox
        Me.lancamentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lancamentoComboBox.Items.AddRange(New Object() {"FI - Fixo Interno", "FF - Fixo Firmas", "CM - Cálculo Mensal", "SL - Sobre Líquido"})
        Me.lancamentoComboBox.Location = New System.Drawing.Point(502, 20)
        Me.lancamentoComboBox.Name = "lancamentoComboBox"
        Me.lancamentoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.lancamentoComboBox.TabIndex = 4
        'atoNormativoGroupBox
        Me.atoNormativoGroupBox.Controls.Add(Me.buscarButton)
        Me.atoNormativoGroupBox.Controls.Add(Me.dataTextBox)
        Me.atoNormativoGroupBox.Controls.Add(Me.anoTextBox)
        Me.atoNormativoGroupBox.Controls.Add(Me.numeroTextBox)
        Me.atoNormativoGroupBox.Controls.Add(Me.idAtoComboBox)
        Me.atoNormativoGroupBox.Controls.Add(Me.dataLabel)
        Me.atoNormativoGroupBox.Controls.Add(Me.anoLabel)
        Me.atoNormativoGroupBox.Controls.Add(Me.numeroLabel)
        Me.atoNormativoGroupBox.Controls.Add(Me.atoNormativoLabel)
        Me.atoNormativoGroupBox.Location = New System.Drawing.Point(390, 165)
        Me.atoNormativoGroupBox.Name = "atoNormativoGroupBox"
        Me.atoNormativoGroupBox.Size = New System.Drawing.Size(368, 142)
        Me.atoNormativoGroupBox.TabIndex = 21
        Me.atoNormativoGroupBox.Text = "Ato Normativo"
        'buscarButton
        Me.buscarButton.Location = New System.Drawing.Point(8, 107)
        Me.buscarButton.Name = "buscarButton"
        Me.buscarButton.Size = New System.Drawing.Size(75, 23)
        Me.buscarButton.TabIndex = 8
        Me.buscarButton.Text = "Buscar"
        'dataTextBox
        Me.dataTextBox.Location = New System.Drawing.Point(220, 78)
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.Size = New System.Drawing.Size(90, 20)
        Me.dataTextBox.TabIndex = 7
        'anoTextBox
        Me.anoTextBox.Location = New System.Drawing.Point(62, 78)
        Me.anoTextBox.Name = "anoTextBox"
        Me.anoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.anoTextBox.TabIndex = 5
        'numeroTextBox
        Me.numeroTextBox.Location = New System.Drawing.Point(62, 49)
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(90, 20)
        Me.numeroTextBox.TabIndex = 3
        'idAtoComboBox
        Me.idAtoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.idAtoComboBox.Items.AddRange(New Object() {"1- Constituição Estadual", "2- Constituição Federal", "3- Decreto", "4- Emenda Constituciona", "5- Instruções", "6- Lei", "7- Lei Complementar", "8- Portaria", "9- Regime Interno", "10- Decreto Lei", "11- Atos da Mesa", "12- Lei Orgânica", "13- Estatuto", "14- Emenda Constitucional", "15- Resolução", "16- Medida Provisória", "17- Acordo Coletivo de Trabalho (empresas)", "18- Convenção", "19- Ordem de Serviço", "20- Convênio", "21- Parecer", "22- Ata de Assembleia"})
        Me.idAtoComboBox.Location = New System.Drawing.Point(62, 20)
        Me.idAtoComboBox.Name = "idAtoComboBox"
        Me.idAtoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.idAtoComboBox.TabIndex = 1
        'dataLabel
        Me.dataLabel.AutoSize = True
        Me.dataLabel.Location = New System.Drawing.Point(166, 81)
        Me.dataLabel.Name = "dataLabel"
        Me.dataLabel.TabIndex = 6
        Me.dataLabel.Text = "Data"
        'anoLabel
        Me.anoLabel.AutoSize = True
        Me.anoLabel.Location = New System.Drawing.Point(8, 81)
        Me.anoLabel.Name = "anoLabel"
        Me.anoLabel.TabIndex = 4
        Me.anoLabel.Text = "Ano"
        'numeroLabel
        Me.numeroLabel.AutoSize = True
        Me.numeroLabel.Location = New System.Drawing.Point(8, 52)
        Me.numeroLabel.Name = "numeroLabel"
        Me.numeroLabel.TabIndex = 2
        Me.numeroLabel.Text = "Número"
        'atoNormativoLabel
        Me.atoNormativoLabel.AutoSize = True
        Me.atoNormativoLabel.Location = New System.Drawing.Point(8, 23)
        Me.atoNormativoLabel.Name = "atoNormativoLabel"
        Me.atoNormativoLabel.TabIndex = 0
        Me.atoNormativoLabel.Text = "Tipo"
        'obsTextBox
        Me.obsTextBox.Location = New System.Drawing.Point(80, 136)
        Me.obsTextBox.Name = "obsTextBox"
        Me.obsTextBox.Size = New System.Drawing.Size(640, 20)
        Me.obsTextBox.TabIndex = 19
        'dataFinalTextBox
        Me.dataFinalTextBox.Location = New System.Drawing.Point(262, 78)
        Me.dataFinalTextBox.Name = "dataFinalTextBox"
        Me.dataFinalTextBox.Size = New System.Drawing.Size(90, 20)
        Me.dataFinalTextBox.TabIndex = 14
        'dataInicioTextBox
        Me.dataInicioTextBox.Location = New System.Drawing.Point(86, 78)
        Me.dataInicioTextBox.Name = "dataInicioTextBox"
        Me.dataInicioTextBox.Size = New System.Drawing.Size(90, 20)
        Me.dataInicioTextBox.TabIndex = 12
        'descricaoItemTextBox
        Me.descricaoItemTextBox.ReadOnly = True
        Me.descricaoItemTextBox.TabStop = False
        Me.descricaoItemTextBox.Location = New System.Drawing.Point(156, 20)
        Me.descricaoItemTextBox.Name = "descricaoItemTextBox"
        Me.descricaoItemTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoItemTextBox.TabIndex = 2
        'codvendesTextBox
        Me.codvendesTextBox.Location = New System.Drawing.Point(62, 20)
        Me.codvendesTextBox.Name = "codvendesTextBox"
        Me.codvendesTextBox.Size = New System.Drawing.Size(90, 20)
        Me.codvendesTextBox.TabIndex = 1
        'valorLabel
        Me.valorLabel.AutoSize = True
        Me.valorLabel.Location = New System.Drawing.Point(246, 52)
        Me.valorLabel.Name = "valorLabel"
        Me.valorLabel.TabIndex = 7
        Me.valorLabel.Text = "Valor"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(430, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Lançamento"
        'Label
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(8, 139)
        Me.Label.Name = "Label"
        Me.Label.TabIndex = 18
        Me.Label.Text = "Observação"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Base"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Data Início"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(190, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Data Final"
        'vencimentoDescontoLabel
        Me.vencimentoDescontoLabel.AutoSize = True
        Me.vencimentoDescontoLabel.Location = New System.Drawing.Point(8, 23)
        Me.vencimentoDescontoLabel.Name = "vencimentoDescontoLabel"
        Me.vencimentoDescontoLabel.TabIndex = 0
        Me.vencimentoDescontoLabel.Text = "Item"
        'funcionarioGroupBox
        Me.funcionarioGroupBox.Controls.Add(Me.nomeTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.codigoTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 8)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(768, 55)
        Me.funcionarioGroupBox.TabIndex = 0
        Me.funcionarioGroupBox.Text = "Funcionário"
        'nomeTextBox
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Location = New System.Drawing.Point(102, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(260, 20)
        Me.nomeTextBox.TabIndex = 1
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(8, 20)
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.codigoTextBox.TabIndex = 0
        'p
        Me.p.Controls.Add(Me.lancamentoGridControl)
        Me.p.Controls.Add(Me.lancamentoGroupBox)
        Me.p.Controls.Add(Me.funcionarioGroupBox)
        Me.p.Controls.Add(Me.ShapeContainer1)
        Me.p.Location = New System.Drawing.Point(8, 33)
        Me.p.Name = "p"
        Me.p.Size = New System.Drawing.Size(784, 705)
        Me.p.TabIndex = 1
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2, Me.principalFrame1, Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(784, 705)
        Me.ShapeContainer1.TabStop = False
        'principalFrame2
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.Size = New System.Drawing.Size(773, 60)
        'principalFrame1
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(5, 510)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.Size = New System.Drawing.Size(773, 185)
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(5, 66)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.Size = New System.Drawing.Size(773, 443)
        '
        'LancamentosFixosForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 756)
        Me.Controls.Add(Me.p)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.KeyPreview = True
        Me.Name = "LancamentosFixosForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lançamentos Fixos"
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lancamentoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lancamentoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LancamentoFixoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p.ResumeLayout(False)
        Me.p.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.atoNormativoGroupBox.ResumeLayout(False)
        Me.atoNormativoGroupBox.PerformLayout()
        Me.numeroParcelaGroupBox.ResumeLayout(False)
        Me.numeroParcelaGroupBox.PerformLayout()
        Me.lancamentoGroupBox.ResumeLayout(False)
        Me.lancamentoGroupBox.PerformLayout()
        Me.opcaoParaPagamentoGroupBox.ResumeLayout(False)
        Me.opcaoParaPagamentoGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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

End Class
