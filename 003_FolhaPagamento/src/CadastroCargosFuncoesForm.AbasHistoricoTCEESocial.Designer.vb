Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CadastroCargosFuncoesForm))
        '
        'numeroLabel
        '
        Me.numeroLabel.AutoSize = True
        Me.numeroLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroLabel.Location = New System.Drawing.Point(253, 22)
        Me.numeroLabel.Name = "numeroLabel"
        Me.numeroLabel.Size = New System.Drawing.Size(44, 13)
        Me.numeroLabel.TabIndex = 2
        Me.numeroLabel.Text = "Número"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(409, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "* Os tipos de alteração '03' e '04' serão informados como reestruturação no eSocial."
        '
        'atoNormativoLabel
        '
        Me.atoNormativoLabel.AutoSize = True
        Me.atoNormativoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atoNormativoLabel.Location = New System.Drawing.Point(6, 22)
        Me.atoNormativoLabel.Name = "atoNormativoLabel"
        Me.atoNormativoLabel.Size = New System.Drawing.Size(76, 13)
        Me.atoNormativoLabel.TabIndex = 0
        Me.atoNormativoLabel.Text = "Ato Normativo"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.historicoPrincipalFrame1})
        Me.ShapeContainer3.Size = New System.Drawing.Size(836, 430)
        Me.ShapeContainer3.TabIndex = 2
        Me.ShapeContainer3.TabStop = False
        '
        'historicoPrincipalFrame1
        '
        Me.historicoPrincipalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.historicoPrincipalFrame1.Location = New System.Drawing.Point(2, 180)
        Me.historicoPrincipalFrame1.Name = "historicoPrincipalFrame1"
        Me.historicoPrincipalFrame1.SelectionColor = System.Drawing.Color.Transparent
        Me.historicoPrincipalFrame1.Size = New System.Drawing.Size(831, 247)
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.historicoGridControl)
        Me.GroupBox13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(6, 179)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(823, 243)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Consulta Histórico de Vagas"
        '
        'historicoGridControl
        '
        Me.historicoGridControl.DataSource = Me.HistoricoVagasBindingSource
        Me.historicoGridControl.Location = New System.Drawing.Point(9, 20)
        Me.historicoGridControl.MainView = Me.historicoGridView
        Me.historicoGridControl.Name = "historicoGridControl"
        Me.historicoGridControl.Size = New System.Drawing.Size(804, 210)
        Me.historicoGridControl.TabIndex = 0
        Me.historicoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.historicoGridView})
        '
        'HistoricoVagasBindingSource
        '
        Me.HistoricoVagasBindingSource.DataSource = GetType(Business.HistoricoVagas)
        '
        'historicoGridView
        '
        Me.historicoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodFun1, Me.colTipoAlteracao, Me.colVagas1, Me.colDATAHISTORICO, Me.colAto, Me.colTipoAto, Me.colDescricaoTipoAto, Me.colNumeroAto, Me.colAnoAto, Me.colData, Me.colDtInclusao, Me.colDataAudesp, Me.colId, Me.ColDescricaoTipoAlteracao})
        Me.historicoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.historicoGridView.GridControl = Me.historicoGridControl
        Me.historicoGridView.Name = "historicoGridView"
        Me.historicoGridView.OptionsBehavior.Editable = False
        Me.historicoGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.historicoGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.historicoGridView.OptionsView.ShowGroupPanel = False
        Me.historicoGridView.OptionsView.ShowIndicator = False
        '
        'colCodFun1
        '
        Me.colCodFun1.FieldName = "CodFun"
        Me.colCodFun1.Name = "colCodFun1"
        Me.colCodFun1.OptionsColumn.AllowEdit = False
        Me.colCodFun1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodFun1.OptionsColumn.AllowIncrementalSearch = False
        Me.colCodFun1.OptionsColumn.AllowMove = False
        Me.colCodFun1.OptionsColumn.AllowShowHide = False
        Me.colCodFun1.OptionsColumn.AllowSize = False
        Me.colCodFun1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodFun1.OptionsColumn.FixedWidth = True
        Me.colCodFun1.OptionsColumn.ReadOnly = True
        Me.colCodFun1.OptionsFilter.AllowAutoFilter = False
        Me.colCodFun1.OptionsFilter.AllowFilter = False
        '
        'colTipoAlteracao
        '
        Me.colTipoAlteracao.FieldName = "TipoAlteracao"
        Me.colTipoAlteracao.Name = "colTipoAlteracao"
        Me.colTipoAlteracao.OptionsColumn.AllowEdit = False
        Me.colTipoAlteracao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoAlteracao.OptionsColumn.AllowIncrementalSearch = False
        Me.colTipoAlteracao.OptionsColumn.AllowMove = False
        Me.colTipoAlteracao.OptionsColumn.AllowShowHide = False
        Me.colTipoAlteracao.OptionsColumn.AllowSize = False
        Me.colTipoAlteracao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoAlteracao.OptionsColumn.FixedWidth = True
        Me.colTipoAlteracao.OptionsColumn.ReadOnly = True
        Me.colTipoAlteracao.OptionsFilter.AllowAutoFilter = False
        Me.colTipoAlteracao.OptionsFilter.AllowFilter = False
        '
        'colVagas1
        '
        Me.colVagas1.Caption = "Vagas"
        Me.colVagas1.FieldName = "Vagas"
        Me.colVagas1.Name = "colVagas1"
        Me.colVagas1.OptionsColumn.AllowEdit = False
        Me.colVagas1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVagas1.OptionsColumn.AllowIncrementalSearch = False
        Me.colVagas1.OptionsColumn.AllowMove = False
        Me.colVagas1.OptionsColumn.AllowShowHide = False
        Me.colVagas1.OptionsColumn.AllowSize = False
        Me.colVagas1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVagas1.OptionsColumn.FixedWidth = True
        Me.colVagas1.OptionsColumn.ReadOnly = True
        Me.colVagas1.OptionsFilter.AllowAutoFilter = False
        Me.colVagas1.OptionsFilter.AllowFilter = False
        Me.colVagas1.Visible = True
        Me.colVagas1.VisibleIndex = 1
        Me.colVagas1.Width = 57
        '
        'colDATAHISTORICO
        '
        Me.colDATAHISTORICO.Caption = "Data Histórico"
        Me.colDATAHISTORICO.FieldName = "DATAHISTORICO"
        Me.colDATAHISTORICO.Name = "colDATAHISTORICO"
        Me.colDATAHISTORICO.OptionsColumn.AllowEdit = False
        Me.colDATAHISTORICO.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDATAHISTORICO.OptionsColumn.AllowIncrementalSearch = False
        Me.colDATAHISTORICO.OptionsColumn.AllowMove = False
        Me.colDATAHISTORICO.OptionsColumn.AllowShowHide = False
        Me.colDATAHISTORICO.OptionsColumn.AllowSize = False
        Me.colDATAHISTORICO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDATAHISTORICO.OptionsColumn.FixedWidth = True
        Me.colDATAHISTORICO.OptionsColumn.ReadOnly = True
        Me.colDATAHISTORICO.OptionsFilter.AllowAutoFilter = False
        Me.colDATAHISTORICO.OptionsFilter.AllowFilter = False
        Me.colDATAHISTORICO.Visible = True
        Me.colDATAHISTORICO.VisibleIndex = 2
        Me.colDATAHISTORICO.Width = 80
        '
        'colAto
        '
        Me.colAto.FieldName = "Ato"
        Me.colAto.Name = "colAto"
        Me.colAto.OptionsColumn.AllowEdit = False
        Me.colAto.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAto.OptionsColumn.AllowIncrementalSearch = False
        Me.colAto.OptionsColumn.AllowMove = False
        Me.colAto.OptionsColumn.AllowShowHide = False
        Me.colAto.OptionsColumn.AllowSize = False
        Me.colAto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAto.OptionsColumn.FixedWidth = True
        Me.colAto.OptionsColumn.ReadOnly = True
        Me.colAto.OptionsFilter.AllowAutoFilter = False
        Me.colAto.OptionsFilter.AllowFilter = False
        Me.colAto.Width = 162
        '
        'colTipoAto
        '
        Me.colTipoAto.FieldName = "TipoAto"
        Me.colTipoAto.Name = "colTipoAto"
        Me.colTipoAto.OptionsColumn.AllowEdit = False
        Me.colTipoAto.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoAto.OptionsColumn.AllowIncrementalSearch = False
        Me.colTipoAto.OptionsColumn.AllowMove = False
        Me.colTipoAto.OptionsColumn.AllowShowHide = False
        Me.colTipoAto.OptionsColumn.AllowSize = False
        Me.colTipoAto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoAto.OptionsColumn.FixedWidth = True
        Me.colTipoAto.OptionsColumn.ReadOnly = True
        Me.colTipoAto.OptionsFilter.AllowAutoFilter = False
        Me.colTipoAto.OptionsFilter.AllowFilter = False
        '
        'colDescricaoTipoAto
        '
        Me.colDescricaoTipoAto.Caption = "Ato Normativo"
        Me.colDescricaoTipoAto.FieldName = "DescricaoTipoAto"
        Me.colDescricaoTipoAto.Name = "colDescricaoTipoAto"
        Me.colDescricaoTipoAto.OptionsColumn.AllowEdit = False
        Me.colDescricaoTipoAto.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoTipoAto.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricaoTipoAto.OptionsColumn.AllowMove = False
        Me.colDescricaoTipoAto.OptionsColumn.AllowShowHide = False
        Me.colDescricaoTipoAto.OptionsColumn.AllowSize = False
        Me.colDescricaoTipoAto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoTipoAto.OptionsColumn.FixedWidth = True
        Me.colDescricaoTipoAto.OptionsColumn.ReadOnly = True
        Me.colDescricaoTipoAto.OptionsFilter.AllowAutoFilter = False
        Me.colDescricaoTipoAto.OptionsFilter.AllowFilter = False
        Me.colDescricaoTipoAto.Visible = True
        Me.colDescricaoTipoAto.VisibleIndex = 3
        Me.colDescricaoTipoAto.Width = 293
        '
        'colNumeroAto
        '
        Me.colNumeroAto.Caption = "Número"
        Me.colNumeroAto.FieldName = "NumeroAto"
        Me.colNumeroAto.Name = "colNumeroAto"
        Me.colNumeroAto.OptionsColumn.AllowEdit = False
        Me.colNumeroAto.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNumeroAto.OptionsColumn.AllowIncrementalSearch = False
        Me.colNumeroAto.OptionsColumn.AllowMove = False
        Me.colNumeroAto.OptionsColumn.AllowShowHide = False
        Me.colNumeroAto.OptionsColumn.AllowSize = False
        Me.colNumeroAto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNumeroAto.OptionsColumn.FixedWidth = True
        Me.colNumeroAto.OptionsColumn.ReadOnly = True
        Me.colNumeroAto.OptionsFilter.AllowAutoFilter = False
        Me.colNumeroAto.OptionsFilter.AllowFilter = False
        Me.colNumeroAto.Visible = True
        Me.colNumeroAto.VisibleIndex = 4
        Me.colNumeroAto.Width = 61
        '
        'colAnoAto
        '
        Me.colAnoAto.Caption = "Ano"
        Me.colAnoAto.FieldName = "AnoAto"
        Me.colAnoAto.Name = "colAnoAto"
        Me.colAnoAto.OptionsColumn.AllowEdit = False
        Me.colAnoAto.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAnoAto.OptionsColumn.AllowIncrementalSearch = False
        Me.colAnoAto.OptionsColumn.AllowMove = False
        Me.colAnoAto.OptionsColumn.AllowShowHide = False
        Me.colAnoAto.OptionsColumn.AllowSize = False
        Me.colAnoAto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAnoAto.OptionsColumn.FixedWidth = True
        Me.colAnoAto.OptionsColumn.ReadOnly = True
        Me.colAnoAto.OptionsFilter.AllowAutoFilter = False
        Me.colAnoAto.OptionsFilter.AllowFilter = False
        Me.colAnoAto.Visible = True
        Me.colAnoAto.VisibleIndex = 5
        Me.colAnoAto.Width = 37
        '
        'colData
        '
        Me.colData.Caption = "Data"
        Me.colData.FieldName = "Data"
        Me.colData.Name = "colData"
        Me.colData.OptionsColumn.AllowEdit = False
        Me.colData.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colData.OptionsColumn.AllowIncrementalSearch = False
        Me.colData.OptionsColumn.AllowMove = False
        Me.colData.OptionsColumn.AllowShowHide = False
        Me.colData.OptionsColumn.AllowSize = False
        Me.colData.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colData.OptionsColumn.FixedWidth = True
        Me.colData.OptionsColumn.ReadOnly = True
        Me.colData.OptionsFilter.AllowAutoFilter = False
        Me.colData.OptionsFilter.AllowFilter = False
        Me.colData.Visible = True
        Me.colData.VisibleIndex = 6
        Me.colData.Width = 68
        '
        'colDtInclusao
        '
        Me.colDtInclusao.FieldName = "DtInclusao"
        Me.colDtInclusao.Name = "colDtInclusao"
        Me.colDtInclusao.OptionsColumn.AllowEdit = False
        Me.colDtInclusao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDtInclusao.OptionsColumn.AllowIncrementalSearch = False
        Me.colDtInclusao.OptionsColumn.AllowMove = False
        Me.colDtInclusao.OptionsColumn.AllowShowHide = False
        Me.colDtInclusao.OptionsColumn.AllowSize = False
        Me.colDtInclusao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDtInclusao.OptionsColumn.FixedWidth = True
        Me.colDtInclusao.OptionsColumn.ReadOnly = True
        Me.colDtInclusao.OptionsFilter.AllowAutoFilter = False
        Me.colDtInclusao.OptionsFilter.AllowFilter = False
        '
        'colDataAudesp
        '
        Me.colDataAudesp.FieldName = "DataAudesp"
        Me.colDataAudesp.Name = "colDataAudesp"
        Me.colDataAudesp.OptionsColumn.AllowEdit = False
        Me.colDataAudesp.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataAudesp.OptionsColumn.AllowIncrementalSearch = False
        Me.colDataAudesp.OptionsColumn.AllowMove = False
        Me.colDataAudesp.OptionsColumn.AllowShowHide = False
        Me.colDataAudesp.OptionsColumn.AllowSize = False
        Me.colDataAudesp.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataAudesp.OptionsColumn.FixedWidth = True
        Me.colDataAudesp.OptionsColumn.ReadOnly = True
        Me.colDataAudesp.OptionsFilter.AllowAutoFilter = False
        Me.colDataAudesp.OptionsFilter.AllowFilter = False
        '
        'colId
        '
        Me.colId.FieldName = "Id"
        Me.colId.Name = "colId"
        Me.colId.OptionsColumn.AllowEdit = False
        Me.colId.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colId.OptionsColumn.AllowIncrementalSearch = False
        Me.colId.OptionsColumn.AllowMove = False
        Me.colId.OptionsColumn.AllowShowHide = False
        Me.colId.OptionsColumn.AllowSize = False
        Me.colId.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colId.OptionsColumn.FixedWidth = True
        Me.colId.OptionsColumn.ReadOnly = True
        Me.colId.OptionsFilter.AllowAutoFilter = False
        Me.colId.OptionsFilter.AllowFilter = False
        '
        'ColDescricaoTipoAlteracao
        '
        Me.ColDescricaoTipoAlteracao.Caption = "Tipo de Altereção"
        Me.ColDescricaoTipoAlteracao.FieldName = "DescricaoTipoAlteracao"
        Me.ColDescricaoTipoAlteracao.Name = "ColDescricaoTipoAlteracao"
        Me.ColDescricaoTipoAlteracao.OptionsColumn.AllowEdit = False
        Me.ColDescricaoTipoAlteracao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColDescricaoTipoAlteracao.OptionsColumn.AllowIncrementalSearch = False
        Me.ColDescricaoTipoAlteracao.OptionsColumn.AllowMove = False
        Me.ColDescricaoTipoAlteracao.OptionsColumn.AllowShowHide = False
        Me.ColDescricaoTipoAlteracao.OptionsColumn.AllowSize = False
        Me.ColDescricaoTipoAlteracao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColDescricaoTipoAlteracao.OptionsColumn.FixedWidth = True
        Me.ColDescricaoTipoAlteracao.OptionsColumn.ReadOnly = True
        Me.ColDescricaoTipoAlteracao.OptionsFilter.AllowAutoFilter = False
        Me.ColDescricaoTipoAlteracao.OptionsFilter.AllowFilter = False
        Me.ColDescricaoTipoAlteracao.Visible = True
        Me.ColDescricaoTipoAlteracao.VisibleIndex = 0
        Me.ColDescricaoTipoAlteracao.Width = 133
        '
        'TCETabPage
        '
        Me.TCETabPage.BackColor = System.Drawing.SystemColors.Control
        Me.TCETabPage.Controls.Add(Me.TCEPanel)
        Me.TCETabPage.Location = New System.Drawing.Point(4, 22)
        Me.TCETabPage.Name = "TCETabPage"
        Me.TCETabPage.Size = New System.Drawing.Size(850, 466)
        Me.TCETabPage.TabIndex = 3
        Me.TCETabPage.Text = "TCE-SP"
        '
        'TCEPanel
        '
        Me.TCEPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCEPanel.Controls.Add(Me.ShapeContainer7)
        Me.TCEPanel.Controls.Add(Me.GroupBox14)
        Me.TCEPanel.Controls.Add(Me.codigoTCETextBox)
        Me.TCEPanel.Controls.Add(Me.geraAudespCheckBox)
        Me.TCEPanel.Controls.Add(Me.Label17)
        Me.TCEPanel.Location = New System.Drawing.Point(6, 6)
        Me.TCEPanel.Name = "TCEPanel"
        Me.TCEPanel.Size = New System.Drawing.Size(838, 454)
        Me.TCEPanel.TabIndex = 0
        '
        'ShapeContainer7
        '
        Me.ShapeContainer7.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame4})
        Me.ShapeContainer7.Size = New System.Drawing.Size(836, 452)
        Me.ShapeContainer7.TabIndex = 4
        Me.ShapeContainer7.TabStop = False
        '
        'principalFrame4
        '
        Me.principalFrame4.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame4.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame4.Name = "principalFrame4"
        Me.principalFrame4.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame4.Size = New System.Drawing.Size(831, 447)
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label14)
        Me.GroupBox14.Controls.Add(Me.observacaoTextBox)
        Me.GroupBox14.Controls.Add(Me.responsavelEntidadeCheckBox)
        Me.GroupBox14.Controls.Add(Me.tipoCadastroGroupBox)
        Me.GroupBox14.Controls.Add(Me.dataVigenciaTextBox)
        Me.GroupBox14.Controls.Add(Me.exercicioAtividadeComboBox)
        Me.GroupBox14.Controls.Add(Me.escolaridadeComboBox)
        Me.GroupBox14.Controls.Add(Me.tipoCargoComboBox)
        Me.GroupBox14.Controls.Add(Me.regimeJuridicoGroupBox)
        Me.GroupBox14.Controls.Add(Me.vagasTextBox)
        Me.GroupBox14.Controls.Add(Me.jornadaSemanalTextBox)
        Me.GroupBox14.Controls.Add(Me.jornadaMensalTextBox)
        Me.GroupBox14.Controls.Add(Me.cargoPoliticoComboBox)
        Me.GroupBox14.Controls.Add(Me.Label26)
        Me.GroupBox14.Controls.Add(Me.exercicioAtividadeLabel)
        Me.GroupBox14.Controls.Add(Me.escolaridadeLabel)
        Me.GroupBox14.Controls.Add(Me.tipoCargoLabel)
        Me.GroupBox14.Controls.Add(Me.vagasLabel)
        Me.GroupBox14.Controls.Add(Me.jornadaSemanalLabel)
        Me.GroupBox14.Controls.Add(Me.jornadaMensalLabel)
        Me.GroupBox14.Controls.Add(Me.cargoPoliticoLabel)
        Me.GroupBox14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(10, 50)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(817, 277)
        Me.GroupBox14.TabIndex = 3
        Me.GroupBox14.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 196)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Observação"
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoTextBox.Location = New System.Drawing.Point(12, 213)
        Me.observacaoTextBox.MaxLength = 255
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.observacaoTextBox.Size = New System.Drawing.Size(795, 52)
        Me.observacaoTextBox.TabIndex = 6
        '
        'responsavelEntidadeCheckBox
        '
        Me.responsavelEntidadeCheckBox.AutoSize = True
        Me.responsavelEntidadeCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.responsavelEntidadeCheckBox.Location = New System.Drawing.Point(393, 140)
        Me.responsavelEntidadeCheckBox.Name = "responsavelEntidadeCheckBox"
        Me.responsavelEntidadeCheckBox.Size = New System.Drawing.Size(155, 17)
        Me.responsavelEntidadeCheckBox.TabIndex = 18
        Me.responsavelEntidadeCheckBox.Text = "Responsável pela Entidade"
        Me.responsavelEntidadeCheckBox.UseVisualStyleBackColor = True
        '
        'tipoCadastroGroupBox
        '
        Me.tipoCadastroGroupBox.Controls.Add(Me.funcaoConfiancaCheckBox)
        Me.tipoCadastroGroupBox.Controls.Add(Me.beneficioPrevidenciarioRadioButton)
        Me.tipoCadastroGroupBox.Controls.Add(Me.cargoRadioButton)
        Me.tipoCadastroGroupBox.Controls.Add(Me.funcaoRadioButton)
        Me.tipoCadastroGroupBox.Location = New System.Drawing.Point(12, 112)
        Me.tipoCadastroGroupBox.Name = "tipoCadastroGroupBox"
        Me.tipoCadastroGroupBox.Size = New System.Drawing.Size(285, 78)
        Me.tipoCadastroGroupBox.TabIndex = 15
        Me.tipoCadastroGroupBox.TabStop = False
        Me.tipoCadastroGroupBox.Text = "Tipo de Cadastro"
        '
        'funcaoConfiancaCheckBox
        '
        Me.funcaoConfiancaCheckBox.AutoSize = True
        Me.funcaoConfiancaCheckBox.Enabled = False
        Me.funcaoConfiancaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoConfiancaCheckBox.Location = New System.Drawing.Point(9, 49)
        Me.funcaoConfiancaCheckBox.Name = "funcaoConfiancaCheckBox"
        Me.funcaoConfiancaCheckBox.Size = New System.Drawing.Size(112, 17)
        Me.funcaoConfiancaCheckBox.TabIndex = 3
        Me.funcaoConfiancaCheckBox.Text = "Função Confiança"
        Me.funcaoConfiancaCheckBox.UseVisualStyleBackColor = True
        '
        'beneficioPrevidenciarioRadioButton
        '
        Me.beneficioPrevidenciarioRadioButton.AutoSize = True
        Me.beneficioPrevidenciarioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.beneficioPrevidenciarioRadioButton.Location = New System.Drawing.Point(135, 23)
        Me.beneficioPrevidenciarioRadioButton.Name = "beneficioPrevidenciarioRadioButton"
        Me.beneficioPrevidenciarioRadioButton.Size = New System.Drawing.Size(138, 17)
        Me.beneficioPrevidenciarioRadioButton.TabIndex = 2
        Me.beneficioPrevidenciarioRadioButton.TabStop = True
        Me.beneficioPrevidenciarioRadioButton.Text = "Benefício Previdênciário"
        Me.beneficioPrevidenciarioRadioButton.UseVisualStyleBackColor = True
        '
        'cargoRadioButton
        '
        Me.cargoRadioButton.AutoSize = True
        Me.cargoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoRadioButton.Location = New System.Drawing.Point(75, 23)
        Me.cargoRadioButton.Name = "cargoRadioButton"
        Me.cargoRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.cargoRadioButton.TabIndex = 1
        Me.cargoRadioButton.TabStop = True
        Me.cargoRadioButton.Text = "Cargo"
        Me.cargoRadioButton.UseVisualStyleBackColor = True
        '
        'funcaoRadioButton
        '
        Me.funcaoRadioButton.AutoSize = True
        Me.funcaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoRadioButton.Location = New System.Drawing.Point(9, 23)
        Me.funcaoRadioButton.Name = "funcaoRadioButton"
        Me.funcaoRadioButton.Size = New System.Drawing.Size(60, 17)
        Me.funcaoRadioButton.TabIndex = 0
        Me.funcaoRadioButton.TabStop = True
        Me.funcaoRadioButton.Text = "Função"
        Me.funcaoRadioButton.UseVisualStyleBackColor = True
        '
        'dataVigenciaTextBox
        '
        Me.dataVigenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataVigenciaTextBox.Location = New System.Drawing.Point(303, 136)
        Me.dataVigenciaTextBox.MaxLength = 10
        Me.dataVigenciaTextBox.Name = "dataVigenciaTextBox"
        Me.dataVigenciaTextBox.Size = New System.Drawing.Size(84, 21)
        Me.dataVigenciaTextBox.TabIndex = 17
        Me.dataVigenciaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'exercicioAtividadeComboBox
        '
        Me.exercicioAtividadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.exercicioAtividadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioAtividadeComboBox.FormattingEnabled = True
        Me.exercicioAtividadeComboBox.Items.AddRange(New Object() {"1 - Efetivo", "2 - Efetivo em Comissão", "3 - Temporário", "4 - Aposentado", "5 - Exclusivamente em Comissão", "6 - Estável", "7 - Eletivo/Indicado", "8 - Função de Confiança"})
        Me.exercicioAtividadeComboBox.Location = New System.Drawing.Point(341, 85)
        Me.exercicioAtividadeComboBox.Name = "exercicioAtividadeComboBox"
        Me.exercicioAtividadeComboBox.Size = New System.Drawing.Size(183, 21)
        Me.exercicioAtividadeComboBox.TabIndex = 14
        '
        'escolaridadeComboBox
        '
        Me.escolaridadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.escolaridadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.escolaridadeComboBox.FormattingEnabled = True
        Me.escolaridadeComboBox.Items.AddRange(New Object() {"1 - Sem Alfabetização", "2 - Alfabetização", "3 - Ensino Básico", "4 - Ensino Básico Incompleto", "5 - Ensino Médio", "6 - Ensino Técnico", "7 - Ensino Superior", "8 - Especialização", "9 - Mestrado", "10 - Doutorado", "11 - Pós-Doutorado"})
        Me.escolaridadeComboBox.Location = New System.Drawing.Point(166, 85)
        Me.escolaridadeComboBox.Name = "escolaridadeComboBox"
        Me.escolaridadeComboBox.Size = New System.Drawing.Size(169, 21)
        Me.escolaridadeComboBox.TabIndex = 12
        '
        'tipoCargoComboBox
        '
        Me.tipoCargoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoCargoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCargoComboBox.FormattingEnabled = True
        Me.tipoCargoComboBox.Items.AddRange(New Object() {"1 - Profissional da Saúde", "2 - Professor", "3 - Militar", "4 - Demais"})
        Me.tipoCargoComboBox.Location = New System.Drawing.Point(12, 85)
        Me.tipoCargoComboBox.Name = "tipoCargoComboBox"
        Me.tipoCargoComboBox.Size = New System.Drawing.Size(148, 21)
        Me.tipoCargoComboBox.TabIndex = 10
        '
        'regimeJuridicoGroupBox
        '
        Me.regimeJuridicoGroupBox.Controls.Add(Me.estatutarioRadioButton)
        Me.regimeJuridicoGroupBox.Controls.Add(Me.cltRadioButton)
        Me.regimeJuridicoGroupBox.Location = New System.Drawing.Point(485, 16)
        Me.regimeJuridicoGroupBox.Name = "regimeJuridicoGroupBox"
        Me.regimeJuridicoGroupBox.Size = New System.Drawing.Size(167, 46)
        Me.regimeJuridicoGroupBox.TabIndex = 8
        Me.regimeJuridicoGroupBox.TabStop = False
        Me.regimeJuridicoGroupBox.Text = "Regime Jurídico*"
        '
        'estatutarioRadioButton
        '
        Me.estatutarioRadioButton.AutoSize = True
        Me.estatutarioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.estatutarioRadioButton.Location = New System.Drawing.Point(59, 22)
        Me.estatutarioRadioButton.Name = "estatutarioRadioButton"
        Me.estatutarioRadioButton.Size = New System.Drawing.Size(78, 17)
        Me.estatutarioRadioButton.TabIndex = 1
        Me.estatutarioRadioButton.TabStop = True
        Me.estatutarioRadioButton.Text = "Estatutário"
        Me.estatutarioRadioButton.UseVisualStyleBackColor = True
        '
        'cltRadioButton
        '
        Me.cltRadioButton.AutoSize = True
        Me.cltRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cltRadioButton.Location = New System.Drawing.Point(10, 22)
        Me.cltRadioButton.Name = "cltRadioButton"
        Me.cltRadioButton.Size = New System.Drawing.Size(43, 17)
        Me.cltRadioButton.TabIndex = 0
        Me.cltRadioButton.TabStop = True
        Me.cltRadioButton.Text = "CLT"
        Me.cltRadioButton.UseVisualStyleBackColor = True
        '
        'vagasTextBox
        '
        Me.vagasTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vagasTextBox.Location = New System.Drawing.Point(436, 37)
        Me.vagasTextBox.MaxLength = 3
        Me.vagasTextBox.Name = "vagasTextBox"
        Me.vagasTextBox.Size = New System.Drawing.Size(43, 21)
        Me.vagasTextBox.TabIndex = 7
        Me.vagasTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'jornadaSemanalTextBox
        '
        Me.jornadaSemanalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jornadaSemanalTextBox.Location = New System.Drawing.Point(344, 37)
        Me.jornadaSemanalTextBox.MaxLength = 5
        Me.jornadaSemanalTextBox.Name = "jornadaSemanalTextBox"
        Me.jornadaSemanalTextBox.Size = New System.Drawing.Size(86, 21)
        Me.jornadaSemanalTextBox.TabIndex = 5
        Me.jornadaSemanalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'jornadaMensalTextBox
        '
        Me.jornadaMensalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jornadaMensalTextBox.Location = New System.Drawing.Point(252, 37)
        Me.jornadaMensalTextBox.MaxLength = 5
        Me.jornadaMensalTextBox.Name = "jornadaMensalTextBox"
        Me.jornadaMensalTextBox.Size = New System.Drawing.Size(86, 21)
        Me.jornadaMensalTextBox.TabIndex = 3
        Me.jornadaMensalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cargoPoliticoComboBox
        '
        Me.cargoPoliticoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cargoPoliticoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoPoliticoComboBox.FormattingEnabled = True
        Me.cargoPoliticoComboBox.Items.AddRange(New Object() {"1 - Prefeito", "2 - Vice-Prefeito", "3 - Secretário Municipal", "4 - Presidente da Camâra Municipal", "5 - Vereador", "6 - Gestor (Para Fundos de Previdência)", "7 - Dirigente (Para demais entidades)"})
        Me.cargoPoliticoComboBox.Location = New System.Drawing.Point(12, 37)
        Me.cargoPoliticoComboBox.Name = "cargoPoliticoComboBox"
        Me.cargoPoliticoComboBox.Size = New System.Drawing.Size(234, 21)
        Me.cargoPoliticoComboBox.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(300, 119)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 13)
        Me.Label26.TabIndex = 16
        Me.Label26.Text = "Data de Vigência"
        '
        'exercicioAtividadeLabel
        '
        Me.exercicioAtividadeLabel.AutoSize = True
        Me.exercicioAtividadeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioAtividadeLabel.Location = New System.Drawing.Point(338, 68)
        Me.exercicioAtividadeLabel.Name = "exercicioAtividadeLabel"
        Me.exercicioAtividadeLabel.Size = New System.Drawing.Size(97, 13)
        Me.exercicioAtividadeLabel.TabIndex = 13
        Me.exercicioAtividadeLabel.Text = "Exercício Atividade"
        '
        'escolaridadeLabel
        '
        Me.escolaridadeLabel.AutoSize = True
        Me.escolaridadeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.escolaridadeLabel.Location = New System.Drawing.Point(163, 68)
        Me.escolaridadeLabel.Name = "escolaridadeLabel"
        Me.escolaridadeLabel.Size = New System.Drawing.Size(67, 13)
        Me.escolaridadeLabel.TabIndex = 11
        Me.escolaridadeLabel.Text = "Escolaridade"
        '
        'tipoCargoLabel
        '
        Me.tipoCargoLabel.AutoSize = True
        Me.tipoCargoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCargoLabel.Location = New System.Drawing.Point(9, 68)
        Me.tipoCargoLabel.Name = "tipoCargoLabel"
        Me.tipoCargoLabel.Size = New System.Drawing.Size(74, 13)
        Me.tipoCargoLabel.TabIndex = 9
        Me.tipoCargoLabel.Text = "Tipo de Cargo"
        '
        'vagasLabel
        '
        Me.vagasLabel.AutoSize = True
        Me.vagasLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vagasLabel.Location = New System.Drawing.Point(434, 20)
        Me.vagasLabel.Name = "vagasLabel"
        Me.vagasLabel.Size = New System.Drawing.Size(36, 13)
        Me.vagasLabel.TabIndex = 6
        Me.vagasLabel.Text = "Vagas"
        '
        'jornadaSemanalLabel
        '
        Me.jornadaSemanalLabel.AutoSize = True
        Me.jornadaSemanalLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jornadaSemanalLabel.Location = New System.Drawing.Point(341, 20)
        Me.jornadaSemanalLabel.Name = "jornadaSemanalLabel"
        Me.jornadaSemanalLabel.Size = New System.Drawing.Size(89, 13)
        Me.jornadaSemanalLabel.TabIndex = 4
        Me.jornadaSemanalLabel.Text = "Jornada Semanal"
        '
        'jornadaMensalLabel
        '
        Me.jornadaMensalLabel.AutoSize = True
        Me.jornadaMensalLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jornadaMensalLabel.Location = New System.Drawing.Point(249, 20)
        Me.jornadaMensalLabel.Name = "jornadaMensalLabel"
        Me.jornadaMensalLabel.Size = New System.Drawing.Size(82, 13)
        Me.jornadaMensalLabel.TabIndex = 2
        Me.jornadaMensalLabel.Text = "Jornada Mensal"
        '
        'cargoPoliticoLabel
        '
        Me.cargoPoliticoLabel.AutoSize = True
        Me.cargoPoliticoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoPoliticoLabel.Location = New System.Drawing.Point(9, 20)
        Me.cargoPoliticoLabel.Name = "cargoPoliticoLabel"
        Me.cargoPoliticoLabel.Size = New System.Drawing.Size(72, 13)
        Me.cargoPoliticoLabel.TabIndex = 0
        Me.cargoPoliticoLabel.Text = "Cargo Político"
        '
        'codigoTCETextBox
        '
        Me.codigoTCETextBox.Location = New System.Drawing.Point(129, 23)
        Me.codigoTCETextBox.MaxLength = 8
        Me.codigoTCETextBox.Name = "codigoTCETextBox"
        Me.codigoTCETextBox.Size = New System.Drawing.Size(77, 21)
        Me.codigoTCETextBox.TabIndex = 2
        Me.codigoTCETextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'geraAudespCheckBox
        '
        Me.geraAudespCheckBox.AutoSize = True
        Me.geraAudespCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.geraAudespCheckBox.Location = New System.Drawing.Point(10, 25)
        Me.geraAudespCheckBox.Name = "geraAudespCheckBox"
        Me.geraAudespCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.geraAudespCheckBox.TabIndex = 0
        Me.geraAudespCheckBox.Text = "Gera para Audesp"
        Me.geraAudespCheckBox.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(126, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Código TCE-SP (Opcional)"
        '
        'eSocialTabPage
        '
        Me.eSocialTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.eSocialTabPage.Controls.Add(Me.eSocialPanel)
        Me.eSocialTabPage.Location = New System.Drawing.Point(4, 22)
        Me.eSocialTabPage.Name = "eSocialTabPage"
        Me.eSocialTabPage.Size = New System.Drawing.Size(850, 466)
        Me.eSocialTabPage.TabIndex = 4
        Me.eSocialTabPage.Text = "eSocial"
        '
        'eSocialPanel
        '
        Me.eSocialPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eSocialPanel.Controls.Add(Me.ShapeContainer8)
        Me.eSocialPanel.Controls.Add(Me.GroupBox17)
        Me.eSocialPanel.Location = New System.Drawing.Point(6, 6)
        Me.eSocialPanel.Name = "eSocialPanel"
        Me.eSocialPanel.Size = New System.Drawing.Size(838, 454)
        Me.eSocialPanel.TabIndex = 0
        '
        'ShapeContainer8
        '
        Me.ShapeContainer8.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer8.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame5})
        Me.ShapeContainer8.Size = New System.Drawing.Size(836, 452)
        Me.ShapeContainer8.TabIndex = 1
        Me.ShapeContainer8.TabStop = False
        '
        'principalFrame5
        '
        Me.principalFrame5.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame5.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame5.Name = "principalFrame5"
        Me.principalFrame5.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame5.Size = New System.Drawing.Size(831, 447)
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.dedicacaoExclusivaComboBox)
        Me.GroupBox17.Controls.Add(Me.contagemEspecialComboBox)
        Me.GroupBox17.Controls.Add(Me.acumuloCargoComboBox)
        Me.GroupBox17.Controls.Add(Me.Label35)
        Me.GroupBox17.Controls.Add(Me.Label36)
        Me.GroupBox17.Controls.Add(Me.Label40)
        Me.GroupBox17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(817, 115)
        Me.GroupBox17.TabIndex = 0
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "eSocial"
        '
        'dedicacaoExclusivaComboBox
        '
        Me.dedicacaoExclusivaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dedicacaoExclusivaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dedicacaoExclusivaComboBox.FormattingEnabled = True
        Me.dedicacaoExclusivaComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.dedicacaoExclusivaComboBox.Location = New System.Drawing.Point(221, 37)
        Me.dedicacaoExclusivaComboBox.Name = "dedicacaoExclusivaComboBox"
        Me.dedicacaoExclusivaComboBox.Size = New System.Drawing.Size(145, 21)
        Me.dedicacaoExclusivaComboBox.TabIndex = 4
        '
        'contagemEspecialComboBox
        '
        Me.contagemEspecialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.contagemEspecialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contagemEspecialComboBox.FormattingEnabled = True
        Me.contagemEspecialComboBox.Items.AddRange(New Object() {"1 - Não", "2 - Professor (Infantil, Fundamental e Médio)", "3 - Professor de Ensino Superior, Magistrado, Membro de Ministério Público, Membro do Tribunal de Contas (com ingresso anterior a 16/12/1998 EC nr. 20/98)", "4 - Atividade de risco."})
        Me.contagemEspecialComboBox.Location = New System.Drawing.Point(12, 81)
        Me.contagemEspecialComboBox.Name = "contagemEspecialComboBox"
        Me.contagemEspecialComboBox.Size = New System.Drawing.Size(793, 21)
        Me.contagemEspecialComboBox.TabIndex = 0
        '
        'acumuloCargoComboBox
        '
        Me.acumuloCargoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.acumuloCargoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acumuloCargoComboBox.FormattingEnabled = True
        Me.acumuloCargoComboBox.Items.AddRange(New Object() {"1 - Não acumulável", "2 - Profissional de Saúde", "3 - Professor", "4 - Técnico/Científico"})
        Me.acumuloCargoComboBox.Location = New System.Drawing.Point(12, 37)
        Me.acumuloCargoComboBox.Name = "acumuloCargoComboBox"
        Me.acumuloCargoComboBox.Size = New System.Drawing.Size(203, 21)
        Me.acumuloCargoComboBox.TabIndex = 2
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(218, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(103, 13)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Dedicação Exclusiva"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(9, 64)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(97, 13)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Contagem Especial"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(9, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(94, 13)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "Acumulo de Cargo"
        '
        'cadastroAtivoCheckBox
        '
        Me.cadastroAtivoCheckBox.AutoSize = True
        Me.cadastroAtivoCheckBox.Enabled = False
        Me.cadastroAtivoCheckBox.Location = New System.Drawing.Point(698, 28)
        Me.cadastroAtivoCheckBox.Name = "cadastroAtivoCheckBox"
        Me.cadastroAtivoCheckBox.Size = New System.Drawing.Size(98, 17)
        Me.cadastroAtivoCheckBox.TabIndex = 4
        Me.cadastroAtivoCheckBox.Text = "Cadastro Ativo"
        Me.cadastroAtivoCheckBox.UseVisualStyleBackColor = True
        '
        'descricaoTextBox
        '
        Me.descricaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.descricaoTextBox.Location = New System.Drawing.Point(60, 24)
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(632, 21)
        Me.descricaoTextBox.TabIndex = 3
        '
        'codigoTextBox
        '
        Me.codigoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.codigoTextBox.MaxLength = 10
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(47, 21)
        Me.codigoTextBox.TabIndex = 1
        Me.codigoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(57, 7)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(59, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Descrição*"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 7)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(46, 13)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Código*"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer4.Size = New System.Drawing.Size(872, 566)
        Me.ShapeContainer4.TabIndex = 16
        Me.ShapeContainer4.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 262)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(870, 42)
        '
        'ParteCorpoFrame
        '
        Me.ParteCorpoFrame.BorderColor = System.Drawing.Color.Transparent
        Me.ParteCorpoFrame.Location = New System.Drawing.Point(2, 2)
        Me.ParteCorpoFrame.Name = "ParteCorpoFrame"
        Me.ParteCorpoFrame.Size = New System.Drawing.Size(739, 257)
        '
        'AgenteCausadorFrame
        '
        Me.AgenteCausadorFrame.BorderColor = System.Drawing.Color.Transparent
        Me.AgenteCausadorFrame.Location = New System.Drawing.Point(2, 2)
        Me.AgenteCausadorFrame.Name = "AgenteCausadorFrame"
        Me.AgenteCausadorFrame.Size = New System.Drawing.Size(740, 258)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton, Me.imprimirCarreirasButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 25)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(896, 25)
        Me.botoesToolStrip.TabIndex = 1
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
        Me.alterarButton.Image = My.Resources.alterarButton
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
        'imprimirCarreirasButton
        '
        Me.imprimirCarreirasButton.Image = My.Resources.imprimirButton
        Me.imprimirCarreirasButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirCarreirasButton.Name = "imprimirCarreirasButton"
        Me.imprimirCarreirasButton.Size = New System.Drawing.Size(112, 22)
        Me.imprimirCarreirasButton.Text = "Imprimir Carreiras"
        Me.imprimirCarreirasButton.Visible = False
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(12, 657)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.OwnerControl = Me.principalPanel
        Me.FlyoutPanel1.Size = New System.Drawing.Size(875, 156)
        Me.FlyoutPanel1.TabIndex = 11
        '
        'principalFlyoutPanel
        '
        Me.principalFlyoutPanel.Controls.Add(Me.Panel1)
        Me.principalFlyoutPanel.Controls.Add(Me.imprimirToolStrip)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(875, 156)
        Me.principalFlyoutPanel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.provimentoComboBox)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.funcoesAtivasCheckBox)
        Me.Panel1.Controls.Add(Me.audespCheckBox)
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(854, 109)
        Me.Panel1.TabIndex = 2
        '
        'provimentoComboBox
        '
        Me.provimentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.provimentoComboBox.FormattingEnabled = True
        Me.provimentoComboBox.Items.AddRange(New Object() {"1 - Comissão", "2 - Efetivo", "3 - Agente Político", "4 - Aposentado/Pensionista", "5 - Contrato com Prazo Determinado", "6 - Conselheiro Tutelar", "7 - Estagiário"})
        Me.provimentoComboBox.Location = New System.Drawing.Point(185, 27)
        Me.provimentoComboBox.Name = "provimentoComboBox"
        Me.provimentoComboBox.Size = New System.Drawing.Size(202, 21)
        Me.provimentoComboBox.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(182, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Forma de Provimento*"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.vagasprovidasRadioButton)
        Me.GroupBox6.Controls.Add(Me.vagasRadioButton)
        Me.GroupBox6.Controls.Add(Me.referenciaSalarialRadioButton)
        Me.GroupBox6.Controls.Add(Me.padraoRadioButton)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(7, 56)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(666, 44)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        '
        'vagasprovidasRadioButton
        '
        Me.vagasprovidasRadioButton.AutoSize = True
        Me.vagasprovidasRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vagasprovidasRadioButton.Location = New System.Drawing.Point(424, 18)
        Me.vagasprovidasRadioButton.Name = "vagasprovidasRadioButton"
        Me.vagasprovidasRadioButton.Size = New System.Drawing.Size(213, 17)
        Me.vagasprovidasRadioButton.TabIndex = 3
        Me.vagasprovidasRadioButton.TabStop = True
        Me.vagasprovidasRadioButton.Text = "Cargo, Vagas, Providas e Não Providas"
        Me.vagasprovidasRadioButton.UseVisualStyleBackColor = True
        '
        'vagasRadioButton
        '
        Me.vagasRadioButton.AutoSize = True
        Me.vagasRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
