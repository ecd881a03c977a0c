Partial Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2020Form))
        Me.ColTipoDependenciaD3A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD3A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD3A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD3A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD3A.Caption = resources.GetString("ColTipoDependenciaD3A.Caption")
        Me.ColTipoDependenciaD3A.FieldName = "TipoDependenciaD3"
        Me.ColTipoDependenciaD3A.Name = "ColTipoDependenciaD3A"
        Me.ColTipoDependenciaD3A.Visible = True
        Me.ColTipoDependenciaD3A.VisibleIndex = 41
        Me.ColTipoDependenciaD3A.Width = 200
        '
        'colDataNascimentoDependenteD4A
        '
        Me.colDataNascimentoDependenteD4A.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD4A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD4A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD4A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD4A.Caption = "<b>D4 - DATA DE NASCIMENTO DEPENDENTE</b><br>dd/mm/aaaa"
        Me.colDataNascimentoDependenteD4A.FieldName = "DataNascimentoDependenteD4"
        Me.colDataNascimentoDependenteD4A.Name = "colDataNascimentoDependenteD4A"
        Me.colDataNascimentoDependenteD4A.Visible = True
        Me.colDataNascimentoDependenteD4A.VisibleIndex = 42
        Me.colDataNascimentoDependenteD4A.Width = 126
        '
        'colCondicaoDependenteD4A
        '
        Me.colCondicaoDependenteD4A.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD4A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD4A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD4A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD4A.Caption = "<b>D4 - CONDIÇÃO DO " & Global.Microsoft.VisualBasic.ChrW(160) & "DEPENDENTE</b><br>1 - Válido<br>2 - Inválido"
        Me.colCondicaoDependenteD4A.FieldName = "CondicaoDependenteD4"
        Me.colCondicaoDependenteD4A.Name = "colCondicaoDependenteD4A"
        Me.colCondicaoDependenteD4A.Visible = True
        Me.colCondicaoDependenteD4A.VisibleIndex = 43
        Me.colCondicaoDependenteD4A.Width = 138
        '
        'ColTipoDependenciaD4A
        '
        Me.ColTipoDependenciaD4A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD4A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD4A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD4A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD4A.Caption = resources.GetString("ColTipoDependenciaD4A.Caption")
        Me.ColTipoDependenciaD4A.FieldName = "TipoDependenciaD4"
        Me.ColTipoDependenciaD4A.Name = "ColTipoDependenciaD4A"
        Me.ColTipoDependenciaD4A.Visible = True
        Me.ColTipoDependenciaD4A.VisibleIndex = 44
        Me.ColTipoDependenciaD4A.Width = 201
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pensionistasGridControl)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(793, 425)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Pensionistas"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pensionistasGridControl
        '
        Me.pensionistasGridControl.DataSource = Me.AtuarialPensionistaBindingSource
        Me.pensionistasGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pensionistasGridControl.Location = New System.Drawing.Point(3, 3)
        Me.pensionistasGridControl.MainView = Me.pensionistasGridView
        Me.pensionistasGridControl.Name = "pensionistasGridControl"
        Me.pensionistasGridControl.Size = New System.Drawing.Size(787, 419)
        Me.pensionistasGridControl.TabIndex = 25
        Me.pensionistasGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.pensionistasGridView})
        '
        'AtuarialPensionistaBindingSource
        '
        Me.AtuarialPensionistaBindingSource.DataSource = GetType(Business.AtuarialPensionista)
        '
        'pensionistasGridView
        '
        Me.pensionistasGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pensionistasGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.pensionistasGridView.ColumnPanelRowHeight = 150
        Me.pensionistasGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoReferenciaP, Me.ColMesP, Me.colComposicaoMassaP, Me.colComposicaoMassa2P, Me.colCNPJPens, Me.colNomeEntidadeP, Me.colPoderP, Me.colTipoP, Me.colIndentificacaoInstituidorA1P, Me.colInstituidorMatriculaA2P, Me.colInstituidorCPFA3P, Me.colInstituidorPISA4P, Me.colInstituidorDataNascimentoA5P, Me.ColInstituidorDataFalecimentoA6P, Me.colPensionistaCPFB1P, Me.colPensionistaMatriculaPensB1P, Me.colPensionistaSexoB3P, Me.colPensionistaNascimento, Me.ColTipoRelacaoPensSegB5P, Me.colInicioPensao, Me.colValorBeneficio, Me.ColValorTotalPensaoP, Me.ColValorPercentualQuota, Me.colValorContribuicao, Me.colValorProRata, Me.colIdentificadorParidade1, Me.colCondicaoPensionista, Me.colDuracaoBeneficio, Me.ColTempoDeducaoBeneficioP, Me.ColPrevidenciaComplementarP, Me.ColTetoConstitucionalRemuneratorioP})
        Me.pensionistasGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.pensionistasGridView.GridControl = Me.pensionistasGridControl
        Me.pensionistasGridView.Name = "pensionistasGridView"
        Me.pensionistasGridView.OptionsBehavior.Editable = False
        Me.pensionistasGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.pensionistasGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.pensionistasGridView.OptionsView.ColumnAutoWidth = False
        Me.pensionistasGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.pensionistasGridView.OptionsView.ShowAutoFilterRow = True
        Me.pensionistasGridView.OptionsView.ShowGroupPanel = False
        Me.pensionistasGridView.OptionsView.ShowIndicator = False
        Me.pensionistasGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colCondicaoPensionista, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoReferenciaP
        '
        Me.ColAnoReferenciaP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoReferenciaP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoReferenciaP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoReferenciaP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoReferenciaP.Caption = "<b>ANO DE REFERÊNCIA</b>(20XX)"
        Me.ColAnoReferenciaP.FieldName = "Ano"
        Me.ColAnoReferenciaP.Name = "ColAnoReferenciaP"
        Me.ColAnoReferenciaP.Visible = True
        Me.ColAnoReferenciaP.VisibleIndex = 0
        Me.ColAnoReferenciaP.Width = 129
        '
        'ColMesP
        '
        Me.ColMesP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMesP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMesP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMesP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMesP.Caption = "<b>MÊS</b><br>(jan =01;<br>fev = 02...)"
        Me.ColMesP.FieldName = "Mes"
        Me.ColMesP.Name = "ColMesP"
        Me.ColMesP.Visible = True
        Me.ColMesP.VisibleIndex = 1
        '
        'colComposicaoMassaP
        '
        Me.colComposicaoMassaP.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassaP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassaP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassaP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassaP.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.colComposicaoMassaP.FieldName = "ComposicaoMassa"
        Me.colComposicaoMassaP.Name = "colComposicaoMassaP"
        Me.colComposicaoMassaP.Visible = True
        Me.colComposicaoMassaP.VisibleIndex = 2
        Me.colComposicaoMassaP.Width = 162
        '
        'colComposicaoMassa2P
        '
        Me.colComposicaoMassa2P.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa2P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa2P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa2P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa2P.Caption = resources.GetString("colComposicaoMassa2P.Caption")
        Me.colComposicaoMassa2P.FieldName = "ComposicaoMassa2"
        Me.colComposicaoMassa2P.Name = "colComposicaoMassa2P"
        Me.colComposicaoMassa2P.Visible = True
        Me.colComposicaoMassa2P.VisibleIndex = 3
        Me.colComposicaoMassa2P.Width = 181
        '
        'colCNPJPens
        '
        Me.colCNPJPens.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJPens.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJPens.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJPens.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJPens.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade que realiza o pagamento da pensão por morte, conform" & _
    "e informado no DIPR e DRAA)"
        Me.colCNPJPens.FieldName = "CNPJ"
        Me.colCNPJPens.Name = "colCNPJPens"
        Me.colCNPJPens.Visible = True
        Me.colCNPJPens.VisibleIndex = 4
        Me.colCNPJPens.Width = 153
        '
        'colNomeEntidadeP
        '
        Me.colNomeEntidadeP.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeEntidadeP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeEntidadeP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeEntidadeP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeEntidadeP.Caption = "<b>DENOMINAÇÃO DO ÓRGÃO/ENTIDADE</b>"
        Me.colNomeEntidadeP.FieldName = "NomeEntidade"
        Me.colNomeEntidadeP.Name = "colNomeEntidadeP"
        Me.colNomeEntidadeP.Visible = True
        Me.colNomeEntidadeP.VisibleIndex = 5
        Me.colNomeEntidadeP.Width = 115
        '
        'colPoderP
        '
        Me.colPoderP.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoderP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoderP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoderP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoderP.Caption = "<b>""PODER""</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribu" & _
    "nal de Contas<br>6 - Defensoria Pública"
        Me.colPoderP.FieldName = "Poder"
        Me.colPoderP.Name = "colPoderP"
        Me.colPoderP.Visible = True
        Me.colPoderP.VisibleIndex = 6
        Me.colPoderP.Width = 133
        '
        'colTipoP
        '
        Me.colTipoP.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoP.Caption = "<b>""TIPO""</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta"
        Me.colTipoP.FieldName = "Tipo"
        Me.colTipoP.Name = "colTipoP"
        Me.colTipoP.Visible = True
        Me.colTipoP.VisibleIndex = 7
        Me.colTipoP.Width = 144
        '
        'colIndentificacaoInstituidorA1P
        '
        Me.colIndentificacaoInstituidorA1P.AppearanceHeader.Options.UseTextOptions = True
        Me.colIndentificacaoInstituidorA1P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIndentificacaoInstituidorA1P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colIndentificacaoInstituidorA1P.Caption = "<b>A1 - IDENTIFICAÇÃO DO INSTITUIDOR DA PENSÃO</b><br>1 - Civis - Servidores Ativos<" & _
    "br>2 - Civis - Aposentados<br>3 - Militares - Ativos<br>4 - Militares - Inativos (Re" & _
    "serva ou Reforma)"
        Me.colIndentificacaoInstituidorA1P.FieldName = "IndentificacaoInstituidorA1"
        Me.colIndentificacaoInstituidorA1P.Name = "colIndentificacaoInstituidorA1P"
        Me.colIndentificacaoInstituidorA1P.Visible = True
        Me.colIndentificacaoInstituidorA1P.VisibleIndex = 8
        Me.colIndentificacaoInstituidorA1P.Width = 183
        '
        'colInstituidorMatriculaA2P
        '
        Me.colInstituidorMatriculaA2P.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorMatriculaA2P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorMatriculaA2P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorMatriculaA2P.Caption = "A2 - IDENTIFICAÇÃO DO SEGURADO <b>INSTITUIDOR DA PENSÃO</b><br>(matrícula)"
        Me.colInstituidorMatriculaA2P.FieldName = "InstituidorMatricula"
        Me.colInstituidorMatriculaA2P.Name = "colInstituidorMatriculaA2P"
        Me.colInstituidorMatriculaA2P.Visible = True
        Me.colInstituidorMatriculaA2P.VisibleIndex = 9
        Me.colInstituidorMatriculaA2P.Width = 164
        '
        'colInstituidorCPFA3P
        '
        Me.colInstituidorCPFA3P.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorCPFA3P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorCPFA3P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorCPFA3P.Caption = "A3 - IDENTIFICAÇÃO DO SEGURADO <b>INSTITUIDOR DA PENSÃO</b><br>(CPF)"
        Me.colInstituidorCPFA3P.FieldName = "InstituidorCPF"
        Me.colInstituidorCPFA3P.Name = "colInstituidorCPFA3P"
        Me.colInstituidorCPFA3P.Visible = True
        Me.colInstituidorCPFA3P.VisibleIndex = 10
        Me.colInstituidorCPFA3P.Width = 164
        '
        'colInstituidorPISA4P
        '
        Me.colInstituidorPISA4P.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorPISA4P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorPISA4P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInstituidorPISA4P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorPISA4P.Caption = "A4 - IDENTIFICAÇÃO DO SEGURADO <b>INSTITUIDOR DA PENSÃO</b><br>(PIS-PASEP)"
        Me.colInstituidorPISA4P.FieldName = "InstituidorPIS"
        Me.colInstituidorPISA4P.Name = "colInstituidorPISA4P"
        Me.colInstituidorPISA4P.Visible = True
        Me.colInstituidorPISA4P.VisibleIndex = 11
        Me.colInstituidorPISA4P.Width = 180
        '
        'colInstituidorDataNascimentoA5P
        '
        Me.colInstituidorDataNascimentoA5P.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorDataNascimentoA5P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorDataNascimentoA5P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInstituidorDataNascimentoA5P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorDataNascimentoA5P.Caption = "A5 - DATA DE NASCIMENTO <b>DO INSTITUIDOR DA PENSÃO</b><br>dd/mm/aaaa"
        Me.colInstituidorDataNascimentoA5P.FieldName = "InstituidorDataNascimento"
        Me.colInstituidorDataNascimentoA5P.Name = "colInstituidorDataNascimentoA5P"
        Me.colInstituidorDataNascimentoA5P.Visible = True
        Me.colInstituidorDataNascimentoA5P.VisibleIndex = 12
        Me.colInstituidorDataNascimentoA5P.Width = 158
        '
        'ColInstituidorDataFalecimentoA6P
        '
        Me.ColInstituidorDataFalecimentoA6P.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInstituidorDataFalecimentoA6P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInstituidorDataFalecimentoA6P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColInstituidorDataFalecimentoA6P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInstituidorDataFalecimentoA6P.Caption = "A6 - DATA DO FALECIMENTO <b>DO INSTITUIDOR DA PENSÃO</b><br>dd/mm/aaaa"
        Me.ColInstituidorDataFalecimentoA6P.FieldName = "InstituidorDataFalecimento"
        Me.ColInstituidorDataFalecimentoA6P.Name = "ColInstituidorDataFalecimentoA6P"
        Me.ColInstituidorDataFalecimentoA6P.Visible = True
        Me.ColInstituidorDataFalecimentoA6P.VisibleIndex = 13
        Me.ColInstituidorDataFalecimentoA6P.Width = 167
        '
        'colPensionistaCPFB1P
        '
        Me.colPensionistaCPFB1P.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaCPFB1P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaCPFB1P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaCPFB1P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaCPFB1P.Caption = "<b>B1 - IDENTIFICAÇÃO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.colPensionistaCPFB1P.FieldName = "PensionistaCPF"
        Me.colPensionistaCPFB1P.Name = "colPensionistaCPFB1P"
        Me.colPensionistaCPFB1P.Visible = True
        Me.colPensionistaCPFB1P.VisibleIndex = 14
        Me.colPensionistaCPFB1P.Width = 142
        '
        'colPensionistaMatriculaPensB1P
        '
        Me.colPensionistaMatriculaPensB1P.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaMatriculaPensB1P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaMatriculaPensB1P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaMatriculaPensB1P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaMatriculaPensB1P.Caption = "<b>B2 - MATRÍCULA DO PENSIONISTA</b><br>(número)"
        Me.colPensionistaMatriculaPensB1P.FieldName = "PensionistaMatricula"
        Me.colPensionistaMatriculaPensB1P.Name = "colPensionistaMatriculaPensB1P"
        Me.colPensionistaMatriculaPensB1P.Visible = True
        Me.colPensionistaMatriculaPensB1P.VisibleIndex = 15
        Me.colPensionistaMatriculaPensB1P.Width = 127
        '
        'colPensionistaSexoB3P
        '
        Me.colPensionistaSexoB3P.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaSexoB3P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaSexoB3P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaSexoB3P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaSexoB3P.Caption = "<b>B3 - SEXO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.colPensionistaSexoB3P.FieldName = "PensionistaSexo"
        Me.colPensionistaSexoB3P.Name = "colPensionistaSexoB3P"
        Me.colPensionistaSexoB3P.Visible = True
        Me.colPensionistaSexoB3P.VisibleIndex = 16
        Me.colPensionistaSexoB3P.Width = 200
        '
        'colPensionistaNascimento
        '
        Me.colPensionistaNascimento.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaNascimento.Caption = "<b>B4 - DATA DE NASCIMENTO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colPensionistaNascimento.FieldName = "PensionistaNascimento"
        Me.colPensionistaNascimento.Name = "colPensionistaNascimento"
        Me.colPensionistaNascimento.Visible = True
        Me.colPensionistaNascimento.VisibleIndex = 17
        Me.colPensionistaNascimento.Width = 172
        '
        'ColTipoRelacaoPensSegB5P
        '
        Me.ColTipoRelacaoPensSegB5P.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoRelacaoPensSegB5P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoRelacaoPensSegB5P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoRelacaoPensSegB5P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoRelacaoPensSegB5P.Caption = resources.GetString("ColTipoRelacaoPensSegB5P.Caption")
        Me.ColTipoRelacaoPensSegB5P.FieldName = "TipoRelacaoPenSeg"
        Me.ColTipoRelacaoPensSegB5P.Name = "ColTipoRelacaoPensSegB5P"
        Me.ColTipoRelacaoPensSegB5P.Visible = True
        Me.ColTipoRelacaoPensSegB5P.VisibleIndex = 18
        Me.ColTipoRelacaoPensSegB5P.Width = 249
        '
        'colInicioPensao
        '
        Me.colInicioPensao.AppearanceHeader.Options.UseTextOptions = True
        Me.colInicioPensao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInicioPensao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInicioPensao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInicioPensao.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE PENSÃO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colInicioPensao.FieldName = "InicioPensao"
        Me.colInicioPensao.Name = "colInicioPensao"
        Me.colInicioPensao.Visible = True
        Me.colInicioPensao.VisibleIndex = 19
        Me.colInicioPensao.Width = 158
        '
        'colValorBeneficio
        '
        Me.colValorBeneficio.AppearanceCell.Options.UseTextOptions = True
        Me.colValorBeneficio.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorBeneficio.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorBeneficio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorBeneficio.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorBeneficio.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorBeneficio.Caption = "<b>VALOR MENSAL DO BENEFÍCIO RECEBIDO PELO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor bruto e" & _
    "m R$)"
        Me.colValorBeneficio.FieldName = "ValorBeneficio"
        Me.colValorBeneficio.Name = "colValorBeneficio"
        Me.colValorBeneficio.Visible = True
        Me.colValorBeneficio.VisibleIndex = 20
        Me.colValorBeneficio.Width = 167
        '
        'ColValorTotalPensaoP
        '
        Me.ColValorTotalPensaoP.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorTotalPensaoP.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorTotalPensaoP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorTotalPensaoP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorTotalPensaoP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorTotalPensaoP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorTotalPensaoP.Caption = "<b>VALOR TOTAL DA PENSÃO</b><br>(somatorio dos valores individuais das cotas, em R" & _
    "$)"
        Me.ColValorTotalPensaoP.FieldName = "ValorTotalPensao"
        Me.ColValorTotalPensaoP.Name = "ColValorTotalPensaoP"
        Me.ColValorTotalPensaoP.Visible = True
        Me.ColValorTotalPensaoP.VisibleIndex = 21
        Me.ColValorTotalPensaoP.Width = 160
        '
        'ColValorPercentualQuota
        '
        Me.ColValorPercentualQuota.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorPercentualQuota.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorPercentualQuota.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorPercentualQuota.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorPercentualQuota.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorPercentualQuota.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorPercentualQuota.Caption = "<b>VALOR PERCENTUAL DA QUOTA RECEBIDA PELO PENSIONISTA</b><br>(%)"
        Me.ColValorPercentualQuota.FieldName = "ValorPercentualQuota"
        Me.ColValorPercentualQuota.Name = "ColValorPercentualQuota"
        Me.ColValorPercentualQuota.Visible = True
        Me.ColValorPercentualQuota.VisibleIndex = 22
        Me.ColValorPercentualQuota.Width = 152
        '
        'colValorContribuicao
        '
        Me.colValorContribuicao.AppearanceCell.Options.UseTextOptions = True
        Me.colValorContribuicao.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorContribuicao.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorContribuicao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorContribuicao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorContribuicao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorContribuicao.Caption = resources.GetString("colValorContribuicao.Caption")
        Me.colValorContribuicao.FieldName = "ValorContribuicao"
        Me.colValorContribuicao.Name = "colValorContribuicao"
        Me.colValorContribuicao.Visible = True
        Me.colValorContribuicao.VisibleIndex = 23
        Me.colValorContribuicao.Width = 200
        '
        'colValorProRata
        '
        Me.colValorProRata.AppearanceCell.Options.UseTextOptions = True
        Me.colValorProRata.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorProRata.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorProRata.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorProRata.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorProRata.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorProRata.Caption = "<b>VALOR PRÓ-RATA MENSAL RECEBIDO DE COMPENSAÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor em R$)"
        Me.colValorProRata.FieldName = "ValorProRata"
        Me.colValorProRata.Name = "colValorProRata"
        Me.colValorProRata.Visible = True
        Me.colValorProRata.VisibleIndex = 24
        Me.colValorProRata.Width = 118
        '
        'colIdentificadorParidade1
        '
        Me.colIdentificadorParidade1.AppearanceHeader.Options.UseTextOptions = True
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colIdentificadorParidade1.Caption = "<b>IDENTIFICADOR DE PARIDADE COM SERVIDORES ATIVOS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Nã" & _
    "o"
        Me.colIdentificadorParidade1.FieldName = "IdentificadorParidade"
        Me.colIdentificadorParidade1.Name = "colIdentificadorParidade1"
        Me.colIdentificadorParidade1.Visible = True
        Me.colIdentificadorParidade1.VisibleIndex = 25
        Me.colIdentificadorParidade1.Width = 168
        '
        'colCondicaoPensionista
        '
        Me.colCondicaoPensionista.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoPensionista.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoPensionista.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoPensionista.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoPensionista.Caption = "<b>CONDIÇÃO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoPensionista.FieldName = "CondicaoPensionista"
        Me.colCondicaoPensionista.Name = "colCondicaoPensionista"
        Me.colCondicaoPensionista.Visible = True
        Me.colCondicaoPensionista.VisibleIndex = 26
        Me.colCondicaoPensionista.Width = 187
        '
        'colDuracaoBeneficio
        '
        Me.colDuracaoBeneficio.AppearanceHeader.Options.UseTextOptions = True
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDuracaoBeneficio.Caption = "<b>DURAÇÃO DO BENEFÍCIO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Vitalício" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Temporário"
        Me.colDuracaoBeneficio.FieldName = "DuracaoBeneficio"
        Me.colDuracaoBeneficio.Name = "colDuracaoBeneficio"
        Me.colDuracaoBeneficio.Visible = True
        Me.colDuracaoBeneficio.VisibleIndex = 27
        Me.colDuracaoBeneficio.Width = 165
        '
        'ColTempoDeducaoBeneficioP
        '
        Me.ColTempoDeducaoBeneficioP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoDeducaoBeneficioP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoDeducaoBeneficioP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoDeducaoBeneficioP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoDeducaoBeneficioP.Caption = "<b>TEMPO DE DURAÇÃO DO BENEFÍCIO</b><br>(em anos, se temporário)"
        Me.ColTempoDeducaoBeneficioP.FieldName = "TempoDeducaoBeneficio"
        Me.ColTempoDeducaoBeneficioP.Name = "ColTempoDeducaoBeneficioP"
        Me.ColTempoDeducaoBeneficioP.Visible = True
        Me.ColTempoDeducaoBeneficioP.VisibleIndex = 28
        Me.ColTempoDeducaoBeneficioP.Width = 125
        '
        'ColPrevidenciaComplementarP
        '
        Me.ColPrevidenciaComplementarP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarP.Caption = "<b>PREVIDÊNCIA COMPLEMENTAR</b><br>(aposentado sujeito ao teto do RGPS em decorrênc" & _
    "ia de instituição pelo ente de regime de previdência complementar)<br>1 - Sim<br>" & _
    "2 - Não"
        Me.ColPrevidenciaComplementarP.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarP.Name = "ColPrevidenciaComplementarP"
        Me.ColPrevidenciaComplementarP.Visible = True
        Me.ColPrevidenciaComplementarP.VisibleIndex = 29
        Me.ColPrevidenciaComplementarP.Width = 123
        '
        'ColTetoConstitucionalRemuneratorioP
        '
        Me.ColTetoConstitucionalRemuneratorioP.AppearanceCell.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemuneratorioP.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColTetoConstitucionalRemuneratorioP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemuneratorioP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalRemuneratorioP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalRemuneratorioP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalRemuneratorioP.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO</b>  (DOS SERVIDORES DO RESPECTIV" & _
    "O PODER)<br>(Art. 37, XI, da CF)"
        Me.ColTetoConstitucionalRemuneratorioP.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalRemuneratorioP.Name = "ColTetoConstitucionalRemuneratorioP"
        Me.ColTetoConstitucionalRemuneratorioP.Visible = True
        Me.ColTetoConstitucionalRemuneratorioP.VisibleIndex = 30
        Me.ColTetoConstitucionalRemuneratorioP.Width = 148
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ativoFalecidosGridControl)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(793, 425)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Ativos falecidos exonerados "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ativoFalecidosGridControl
        '
        Me.ativoFalecidosGridControl.DataSource = Me.AtuarialAtivosFalecidosExoneradosBindingSource
        Me.ativoFalecidosGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ativoFalecidosGridControl.Location = New System.Drawing.Point(3, 3)
        Me.ativoFalecidosGridControl.MainView = Me.ativoFalecidosGridView
        Me.ativoFalecidosGridControl.Name = "ativoFalecidosGridControl"
        Me.ativoFalecidosGridControl.Size = New System.Drawing.Size(787, 419)
        Me.ativoFalecidosGridControl.TabIndex = 25
        Me.ativoFalecidosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ativoFalecidosGridView})
        '
        'AtuarialAtivosFalecidosExoneradosBindingSource
        '
        Me.AtuarialAtivosFalecidosExoneradosBindingSource.DataSource = GetType(Business.AtuarialAtivosFalecidosExonerados)
        '
        'ativoFalecidosGridView
        '
        Me.ativoFalecidosGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ativoFalecidosGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.ativoFalecidosGridView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.ativoFalecidosGridView.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ativoFalecidosGridView.ColumnPanelRowHeight = 200
        Me.ativoFalecidosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoAF, Me.ColMesAF, Me.ColComposicaoMassa1AF, Me.ColComposicaoMassa2AF, Me.ColCNPJAF, Me.ColNomeEntidadeAF, Me.ColPoderAF, Me.ColTipoAF, Me.ColPopulacaoCobertaAF, Me.ColEspecificacaoTipoCargoBAF, Me.ColCriterioElegibilidadeCAF, Me.ColMatriculaAF, Me.ColCPFAF, Me.ColPISPASEPAF, Me.ColSexoAF, Me.ColEstadoCivilAF, Me.ColDataNascimentoAF, Me.ColSituacaoAF, Me.ColDataSituacaoAtualAF, Me.ColTipoVinvuloAF, Me.ColDataIngressoEnteAF, Me.ColDataIngressoCarreiraAtualAF, Me.ColIdentificacaoCarreiraAF, Me.ColDataExercicioCargoAF, Me.ColNomeCargoAF, Me.ColBaseCalculoMensalAF, Me.ColRemuneracaoMensalAF, Me.ColContribuicaoMensalAF, Me.ColTempoContribuicaoAntRGPSAF, Me.ColTempoContribuicaoAntRPPSAF, Me.ColSeguradoAbonoPermanenciaAF, Me.ColDataInicioAboPermAF, Me.ColPrevidenciaComplementarAF, Me.ColTetoConstitucionalAF, Me.ColPodemSerInseridoAF, Me.ColDataNascimentoDependenteD1AF, Me.ColCondicaoDependenteD1AF, Me.ColTipoDependenciaD1AF, Me.ColDataNascimentoDependenteD2AF, Me.ColCondicaoDependenteD2AF, Me.ColTipoDependenciaD2AF, Me.ColDataNascimentoDependenteD3AF, Me.ColCondicaoDependenteD3AF, Me.ColTipoDependenciaD3AF, Me.ColDataNascimentoDependenteD4AF, Me.ColCondicaoDependenteD4AF, Me.ColTipoDependenciaD4AF})
        Me.ativoFalecidosGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.ativoFalecidosGridView.GridControl = Me.ativoFalecidosGridControl
        Me.ativoFalecidosGridView.Name = "ativoFalecidosGridView"
        Me.ativoFalecidosGridView.OptionsBehavior.Editable = False
        Me.ativoFalecidosGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.ativoFalecidosGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.ativoFalecidosGridView.OptionsView.ColumnAutoWidth = False
        Me.ativoFalecidosGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.ativoFalecidosGridView.OptionsView.ShowAutoFilterRow = True
        Me.ativoFalecidosGridView.OptionsView.ShowGroupPanel = False
        Me.ativoFalecidosGridView.OptionsView.ShowIndicator = False
        Me.ativoFalecidosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.ColSituacaoAF, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoAF
        '
        Me.ColAnoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoAF.Caption = "<b>ANO DE REFERÊNCIA</b><br>(20XX)"
        Me.ColAnoAF.FieldName = "Ano"
        Me.ColAnoAF.Name = "ColAnoAF"
        Me.ColAnoAF.Visible = True
        Me.ColAnoAF.VisibleIndex = 0
        Me.ColAnoAF.Width = 93
        '
        'ColMesAF
        '
        Me.ColMesAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMesAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMesAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMesAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMesAF.Caption = "<b>MÊS</b><br>(jan =01;<br> fev = 02...)"
        Me.ColMesAF.FieldName = "Mes"
        Me.ColMesAF.Name = "ColMesAF"
        Me.ColMesAF.Visible = True
        Me.ColMesAF.VisibleIndex = 1
        Me.ColMesAF.Width = 76
        '
        'ColComposicaoMassa1AF
        '
        Me.ColComposicaoMassa1AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassa1AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassa1AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassa1AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassa1AF.Caption = "<b>COMPOSIÇÃO DA MASSA</b><br>1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.ColComposicaoMassa1AF.FieldName = "ComposicaoMassa"
        Me.ColComposicaoMassa1AF.Name = "ColComposicaoMassa1AF"
        Me.ColComposicaoMassa1AF.Visible = True
        Me.ColComposicaoMassa1AF.VisibleIndex = 2
        Me.ColComposicaoMassa1AF.Width = 92
        '
        'ColComposicaoMassa2AF
        '
        Me.ColComposicaoMassa2AF.AppearanceCell.Options.UseTextOptions = True
        Me.ColComposicaoMassa2AF.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassa2AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassa2AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassa2AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassa2AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassa2AF.Caption = resources.GetString("ColComposicaoMassa2AF.Caption")
        Me.ColComposicaoMassa2AF.FieldName = "ComposicaoMassa2"
        Me.ColComposicaoMassa2AF.Name = "ColComposicaoMassa2AF"
        Me.ColComposicaoMassa2AF.Visible = True
        Me.ColComposicaoMassa2AF.VisibleIndex = 3
        Me.ColComposicaoMassa2AF.Width = 170
        '
        'ColCNPJAF
        '
        Me.ColCNPJAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJAF.Caption = "<b>CNPJ</b><br>(do órgão ou entidade ao qual o servidor está vinculado, conforme inf" & _
    "ormado no DIPR e DRAA)"
        Me.ColCNPJAF.FieldName = "CNPJ"
        Me.ColCNPJAF.Name = "ColCNPJAF"
        Me.ColCNPJAF.Visible = True
        Me.ColCNPJAF.VisibleIndex = 4
        Me.ColCNPJAF.Width = 135
        '
        'ColNomeEntidadeAF
        '
        Me.ColNomeEntidadeAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEntidadeAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEntidadeAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEntidadeAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEntidadeAF.Caption = "<b>DENOMINAÇÃO DO ÓRGÃO/ENTIDADE</b>"
        Me.ColNomeEntidadeAF.FieldName = "NomeEntidade"
        Me.ColNomeEntidadeAF.Name = "ColNomeEntidadeAF"
        Me.ColNomeEntidadeAF.Visible = True
        Me.ColNomeEntidadeAF.VisibleIndex = 5
        Me.ColNomeEntidadeAF.Width = 125
        '
        'ColPoderAF
        '
        Me.ColPoderAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPoderAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPoderAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPoderAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPoderAF.Caption = "<b>""PODER""</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribu" & _
    "nal de Contas<br>6 - Defensoria Pública"
        Me.ColPoderAF.FieldName = "Poder"
        Me.ColPoderAF.Name = "ColPoderAF"
        Me.ColPoderAF.Visible = True
        Me.ColPoderAF.VisibleIndex = 6
        Me.ColPoderAF.Width = 116
        '
        'ColTipoAF
        '
        Me.ColTipoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoAF.Caption = "<b>""TIPO"" </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1" &
            " - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColTipoAF.FieldName = "Tipo"
        Me.ColTipoAF.Name = "ColTipoAF"
        Me.ColTipoAF.Visible = True
        Me.ColTipoAF.VisibleIndex = 7
        Me.ColTipoAF.Width = 135
        '
        'ColPopulacaoCobertaAF
        '
        Me.ColPopulacaoCobertaAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPopulacaoCobertaAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPopulacaoCobertaAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPopulacaoCobertaAF.Caption = "<b>A - POPULAÇÃO COBERTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - " &
            "Servidores Ativos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidores Ativos Iminentes<br>3 - Outros - Ativos<br>8 - Militares " &
            "em atividade"
        Me.ColPopulacaoCobertaAF.FieldName = "PopulacaoCobertaA"
        Me.ColPopulacaoCobertaAF.Name = "ColPopulacaoCobertaAF"
        Me.ColPopulacaoCobertaAF.Visible = True
        Me.ColPopulacaoCobertaAF.VisibleIndex = 8
        Me.ColPopulacaoCobertaAF.Width = 156
        '
        'ColEspecificacaoTipoCargoBAF
        '
        Me.ColEspecificacaoTipoCargoBAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColEspecificacaoTipoCargoBAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColEspecificacaoTipoCargoBAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColEspecificacaoTipoCargoBAF.Caption = resources.GetString("ColEspecificacaoTipoCargoBAF.Caption")
        Me.ColEspecificacaoTipoCargoBAF.FieldName = "EspecificacaoTipoCargoB"
        Me.ColEspecificacaoTipoCargoBAF.Name = "ColEspecificacaoTipoCargoBAF"
        Me.ColEspecificacaoTipoCargoBAF.Visible = True
        Me.ColEspecificacaoTipoCargoBAF.VisibleIndex = 9
        Me.ColEspecificacaoTipoCargoBAF.Width = 260
        '
        'ColCriterioElegibilidadeCAF
        '
        Me.ColCriterioElegibilidadeCAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCriterioElegibilidadeCAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCriterioElegibilidadeCAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCriterioElegibilidadeCAF.Caption = resources.GetString("ColCriterioElegibilidadeCAF.Caption")
        Me.ColCriterioElegibilidadeCAF.FieldName = "CriterioElegibilidadeC"
        Me.ColCriterioElegibilidadeCAF.Name = "ColCriterioElegibilidadeCAF"
        Me.ColCriterioElegibilidadeCAF.Visible = True
        Me.ColCriterioElegibilidadeCAF.VisibleIndex = 10
        Me.ColCriterioElegibilidadeCAF.Width = 261
        '
        'ColMatriculaAF
        '
        Me.ColMatriculaAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMatriculaAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMatriculaAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMatriculaAF.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "(matrícula)"
        Me.ColMatriculaAF.FieldName = "Matricula"
        Me.ColMatriculaAF.Name = "ColMatriculaAF"
        Me.ColMatriculaAF.Visible = True
        Me.ColMatriculaAF.VisibleIndex = 11
        Me.ColMatriculaAF.Width = 109
        '
        'ColCPFAF
        '
        Me.ColCPFAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCPFAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCPFAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCPFAF.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "(CPF)"
        Me.ColCPFAF.FieldName = "CPF"
        Me.ColCPFAF.Name = "ColCPFAF"
        Me.ColCPFAF.Visible = True
        Me.ColCPFAF.VisibleIndex = 12
        Me.ColCPFAF.Width = 113
        '
        'ColPISPASEPAF
        '
        Me.ColPISPASEPAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPISPASEPAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPISPASEPAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPISPASEPAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPISPASEPAF.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "(PIS-PASEP)"
        Me.ColPISPASEPAF.FieldName = "PISPASEP"
        Me.ColPISPASEPAF.Name = "ColPISPASEPAF"
        Me.ColPISPASEPAF.Visible = True
        Me.ColPISPASEPAF.VisibleIndex = 13
        Me.ColPISPASEPAF.Width = 104
        '
        'ColSexoAF
        '
        Me.ColSexoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSexoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSexoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSexoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSexoAF.Caption = "<b>SEXO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.ColSexoAF.FieldName = "Sexo"
        Me.ColSexoAF.Name = "ColSexoAF"
        Me.ColSexoAF.Visible = True
        Me.ColSexoAF.VisibleIndex = 14
        '
        'ColEstadoCivilAF
        '
        Me.ColEstadoCivilAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColEstadoCivilAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColEstadoCivilAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColEstadoCivilAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColEstadoCivilAF.Caption = "<b>ESTADO CIVIL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 -" &
            " viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - separado (a) judicialmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "6 - união estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.ColEstadoCivilAF.FieldName = "EstadoCivil"
        Me.ColEstadoCivilAF.Name = "ColEstadoCivilAF"
        Me.ColEstadoCivilAF.Visible = True
        Me.ColEstadoCivilAF.VisibleIndex = 15
        Me.ColEstadoCivilAF.Width = 100
        '
        'ColDataNascimentoAF
        '
        Me.ColDataNascimentoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoAF.Caption = "<b>DATA DE NASCIMENTO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoAF.FieldName = "DataNascimento"
        Me.ColDataNascimentoAF.Name = "ColDataNascimentoAF"
        Me.ColDataNascimentoAF.Visible = True
        Me.ColDataNascimentoAF.VisibleIndex = 16
        Me.ColDataNascimentoAF.Width = 87
        '
        'ColSituacaoAF
        '
        Me.ColSituacaoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSituacaoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSituacaoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSituacaoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSituacaoAF.Caption = resources.GetString("ColSituacaoAF.Caption")
        Me.ColSituacaoAF.FieldName = "SituacaoFuncional"
        Me.ColSituacaoAF.Name = "ColSituacaoAF"
        Me.ColSituacaoAF.Visible = True
        Me.ColSituacaoAF.VisibleIndex = 17
        Me.ColSituacaoAF.Width = 241
        '
        'ColDataSituacaoAtualAF
        '
        Me.ColDataSituacaoAtualAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataSituacaoAtualAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataSituacaoAtualAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataSituacaoAtualAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataSituacaoAtualAF.Caption = "<b>DATA DA SITUAÇÃO ATUAL</b><br>dd/mm/aaaa"
        Me.ColDataSituacaoAtualAF.FieldName = "DataSituacaoAtual"
        Me.ColDataSituacaoAtualAF.Name = "ColDataSituacaoAtualAF"
        Me.ColDataSituacaoAtualAF.Visible = True
        Me.ColDataSituacaoAtualAF.VisibleIndex = 18
        Me.ColDataSituacaoAtualAF.Width = 115
        '
        'ColTipoVinvuloAF
        '
        Me.ColTipoVinvuloAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoVinvuloAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoVinvuloAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoVinvuloAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoVinvuloAF.Caption = "<b>TIPO DE VÍNCULO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servidore Efetivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "2 - Servidore Efetivo Ocupante de Cargo em Comissão" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Outros"
        Me.ColTipoVinvuloAF.FieldName = "TipoVinculo"
        Me.ColTipoVinvuloAF.Name = "ColTipoVinvuloAF"
        Me.ColTipoVinvuloAF.Visible = True
        Me.ColTipoVinvuloAF.VisibleIndex = 19
        Me.ColTipoVinvuloAF.Width = 120
        '
        'ColDataIngressoEnteAF
        '
        Me.ColDataIngressoEnteAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoEnteAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoEnteAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoEnteAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoEnteAF.Caption = "<b>DATA DE INGRESSO NO ENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataIngressoEnteAF.FieldName = "DataIngressoEnte"
        Me.ColDataIngressoEnteAF.Name = "ColDataIngressoEnteAF"
        Me.ColDataIngressoEnteAF.Visible = True
        Me.ColDataIngressoEnteAF.VisibleIndex = 20
        Me.ColDataIngressoEnteAF.Width = 121
        '
        'ColDataIngressoCarreiraAtualAF
        '
        Me.ColDataIngressoCarreiraAtualAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoCarreiraAtualAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoCarreiraAtualAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoCarreiraAtualAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoCarreiraAtualAF.Caption = "<b>DATA DE INGRESSO NA CARREIRA ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataIngressoCarreiraAtualAF.FieldName = "DataIngressoCarreiraAtual"
        Me.ColDataIngressoCarreiraAtualAF.Name = "ColDataIngressoCarreiraAtualAF"
        Me.ColDataIngressoCarreiraAtualAF.Visible = True
        Me.ColDataIngressoCarreiraAtualAF.VisibleIndex = 21
        Me.ColDataIngressoCarreiraAtualAF.Width = 119
        '
        'ColIdentificacaoCarreiraAF
        '
        Me.ColIdentificacaoCarreiraAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColIdentificacaoCarreiraAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColIdentificacaoCarreiraAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColIdentificacaoCarreiraAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColIdentificacaoCarreiraAF.Caption = "<b>IDENTIFICAÇÃO DA CARREIRA ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(nome)"
        Me.ColIdentificacaoCarreiraAF.FieldName = "NomeCarreira"
        Me.ColIdentificacaoCarreiraAF.Name = "ColIdentificacaoCarreiraAF"
        Me.ColIdentificacaoCarreiraAF.Visible = True
        Me.ColIdentificacaoCarreiraAF.VisibleIndex = 22
        Me.ColIdentificacaoCarreiraAF.Width = 119
        '
        'ColDataExercicioCargoAF
        '
        Me.ColDataExercicioCargoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataExercicioCargoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataExercicioCargoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataExercicioCargoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataExercicioCargoAF.Caption = "<b>DATA DE INÍCIO DE EXERCÍCIO NO CARGO ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataExercicioCargoAF.FieldName = "DataExercicioCargo"
        Me.ColDataExercicioCargoAF.Name = "ColDataExercicioCargoAF"
        Me.ColDataExercicioCargoAF.Visible = True
        Me.ColDataExercicioCargoAF.VisibleIndex = 23
        Me.ColDataExercicioCargoAF.Width = 119
        '
        'ColNomeCargoAF
        '
        Me.ColNomeCargoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeCargoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeCargoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeCargoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeCargoAF.Caption = "<b>IDENTIFICAÇÃO DO CARGO ATUAL</b>"
    End Sub

End Class
