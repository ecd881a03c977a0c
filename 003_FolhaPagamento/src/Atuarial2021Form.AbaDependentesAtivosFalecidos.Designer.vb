Partial Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2021Form))
        '
        'colInstituidorDataNascimentoA5P
        '
        Me.colInstituidorDataNascimentoA5P.Caption = "<b>DATA DE NASCIMENTO DO INSTITUIDOR DA PENSÃO</b>"
        Me.colInstituidorDataNascimentoA5P.FieldName = "InstituidorDataNascimento"
        Me.colInstituidorDataNascimentoA5P.Name = "colInstituidorDataNascimentoA5P"
        Me.colInstituidorDataNascimentoA5P.Visible = True
        Me.colInstituidorDataNascimentoA5P.VisibleIndex = 16
        Me.colInstituidorDataNascimentoA5P.Width = 140
        '
        'ColInstituidorDataFalecimentoA6P
        '
        Me.ColInstituidorDataFalecimentoA6P.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInstituidorDataFalecimentoA6P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInstituidorDataFalecimentoA6P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColInstituidorDataFalecimentoA6P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInstituidorDataFalecimentoA6P.Caption = "<b>DATA DO FALECIMENTO DO INSTITUIDOR DA PENSÃO</b>"
        Me.ColInstituidorDataFalecimentoA6P.FieldName = "InstituidorDataFalecimento"
        Me.ColInstituidorDataFalecimentoA6P.Name = "ColInstituidorDataFalecimentoA6P"
        Me.ColInstituidorDataFalecimentoA6P.Visible = True
        Me.ColInstituidorDataFalecimentoA6P.VisibleIndex = 17
        Me.ColInstituidorDataFalecimentoA6P.Width = 148
        '
        'colPensionistaCPFB1P
        '
        Me.colPensionistaCPFB1P.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaCPFB1P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaCPFB1P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaCPFB1P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaCPFB1P.Caption = "<b>IDENTIFICAÇÃO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.colPensionistaCPFB1P.FieldName = "PensionistaCPF"
        Me.colPensionistaCPFB1P.Name = "colPensionistaCPFB1P"
        Me.colPensionistaCPFB1P.Visible = True
        Me.colPensionistaCPFB1P.VisibleIndex = 19
        Me.colPensionistaCPFB1P.Width = 142
        '
        'colPensionistaMatriculaPensB1P
        '
        Me.colPensionistaMatriculaPensB1P.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaMatriculaPensB1P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaMatriculaPensB1P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaMatriculaPensB1P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaMatriculaPensB1P.Caption = "<b>IDENTIFICAÇÃO DO PENSIONISTA</b><br>(MATRICULA)"
        Me.colPensionistaMatriculaPensB1P.FieldName = "PensionistaMatricula"
        Me.colPensionistaMatriculaPensB1P.Name = "colPensionistaMatriculaPensB1P"
        Me.colPensionistaMatriculaPensB1P.Visible = True
        Me.colPensionistaMatriculaPensB1P.VisibleIndex = 18
        Me.colPensionistaMatriculaPensB1P.Width = 127
        '
        'colPensionistaSexoB3P
        '
        Me.colPensionistaSexoB3P.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaSexoB3P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaSexoB3P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaSexoB3P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaSexoB3P.Caption = "<b>CÓDIGO DO SEXO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.colPensionistaSexoB3P.FieldName = "PensionistaSexo"
        Me.colPensionistaSexoB3P.Name = "colPensionistaSexoB3P"
        Me.colPensionistaSexoB3P.Visible = True
        Me.colPensionistaSexoB3P.VisibleIndex = 20
        Me.colPensionistaSexoB3P.Width = 144
        '
        'colPensionistaNascimento
        '
        Me.colPensionistaNascimento.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaNascimento.Caption = "<b>DATA DE NASCIMENTO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colPensionistaNascimento.FieldName = "PensionistaNascimento"
        Me.colPensionistaNascimento.Name = "colPensionistaNascimento"
        Me.colPensionistaNascimento.Visible = True
        Me.colPensionistaNascimento.VisibleIndex = 21
        Me.colPensionistaNascimento.Width = 125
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
        Me.ColTipoRelacaoPensSegB5P.VisibleIndex = 22
        Me.ColTipoRelacaoPensSegB5P.Width = 249
        '
        'colInicioPensao
        '
        Me.colInicioPensao.AppearanceHeader.Options.UseTextOptions = True
        Me.colInicioPensao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInicioPensao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInicioPensao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInicioPensao.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE PENSÃO</b>"
        Me.colInicioPensao.FieldName = "InicioPensao"
        Me.colInicioPensao.Name = "colInicioPensao"
        Me.colInicioPensao.Visible = True
        Me.colInicioPensao.VisibleIndex = 23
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
        Me.colValorBeneficio.Caption = "<b>VALOR MENSAL DO BENEFÍCIO DE PENSÃO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colValorBeneficio.FieldName = "ValorBeneficio"
        Me.colValorBeneficio.Name = "colValorBeneficio"
        Me.colValorBeneficio.Visible = True
        Me.colValorBeneficio.VisibleIndex = 24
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
        Me.ColValorTotalPensaoP.Caption = "<b>VALOR TOTAL DA PENSÃO</b>"
        Me.ColValorTotalPensaoP.FieldName = "ValorTotalPensao"
        Me.ColValorTotalPensaoP.Name = "ColValorTotalPensaoP"
        Me.ColValorTotalPensaoP.Visible = True
        Me.ColValorTotalPensaoP.VisibleIndex = 25
        Me.ColValorTotalPensaoP.Width = 131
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
        Me.ColValorPercentualQuota.VisibleIndex = 26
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
        Me.colValorContribuicao.Caption = "<b>VALOR MENSAL DA CONTRIBUÇÃO PREVIDENCIÁRIA</b>"
        Me.colValorContribuicao.FieldName = "ValorContribuicao"
        Me.colValorContribuicao.Name = "colValorContribuicao"
        Me.colValorContribuicao.Visible = True
        Me.colValorContribuicao.VisibleIndex = 27
        Me.colValorContribuicao.Width = 161
        '
        'colValorProRata
        '
        Me.colValorProRata.AppearanceCell.Options.UseTextOptions = True
        Me.colValorProRata.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorProRata.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorProRata.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorProRata.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorProRata.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorProRata.Caption = "<b>VALOR MENSAL DA COMPENSAÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor em R$)"
        Me.colValorProRata.FieldName = "ValorProRata"
        Me.colValorProRata.Name = "colValorProRata"
        Me.colValorProRata.Visible = True
        Me.colValorProRata.VisibleIndex = 28
        Me.colValorProRata.Width = 135
        '
        'colIdentificadorParidade1
        '
        Me.colIdentificadorParidade1.AppearanceHeader.Options.UseTextOptions = True
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colIdentificadorParidade1.Caption = "<b>INDICADOR DE PARIDADE COM SERVIDORES ATIVOS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Não"
        Me.colIdentificadorParidade1.FieldName = "IdentificadorParidade"
        Me.colIdentificadorParidade1.Name = "colIdentificadorParidade1"
        Me.colIdentificadorParidade1.Visible = True
        Me.colIdentificadorParidade1.VisibleIndex = 29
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
        Me.colCondicaoPensionista.VisibleIndex = 30
        Me.colCondicaoPensionista.Width = 187
        '
        'colDuracaoBeneficio
        '
        Me.colDuracaoBeneficio.AppearanceHeader.Options.UseTextOptions = True
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDuracaoBeneficio.Caption = "<b>DURAÇÃO DO BENEFÍCIO </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Vitalício" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Temporário"
        Me.colDuracaoBeneficio.FieldName = "DuracaoBeneficio"
        Me.colDuracaoBeneficio.Name = "colDuracaoBeneficio"
        Me.colDuracaoBeneficio.Visible = True
        Me.colDuracaoBeneficio.VisibleIndex = 31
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
        Me.ColTempoDeducaoBeneficioP.VisibleIndex = 32
        Me.ColTempoDeducaoBeneficioP.Width = 125
        '
        'ColPrevidenciaComplementarP
        '
        Me.ColPrevidenciaComplementarP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarP.Caption = "<b>INDICADOR DE PREVIDÊNCIA COMPLEMENTAR</b><br>(aposentado sujeito ao teto do RGP" & _
    "S em decorrência de instituição pelo ente de regime de previdência complementar)" & _
    "<br>1 - Sim<br>2 - Não"
        Me.ColPrevidenciaComplementarP.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarP.Name = "ColPrevidenciaComplementarP"
        Me.ColPrevidenciaComplementarP.Visible = True
        Me.ColPrevidenciaComplementarP.VisibleIndex = 33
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
        Me.ColTetoConstitucionalRemuneratorioP.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO (DOS SERVIDORES DO RESPECTIVO PO" & _
    "DER)<br>"
        Me.ColTetoConstitucionalRemuneratorioP.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalRemuneratorioP.Name = "ColTetoConstitucionalRemuneratorioP"
        Me.ColTetoConstitucionalRemuneratorioP.Visible = True
        Me.ColTetoConstitucionalRemuneratorioP.VisibleIndex = 34
        Me.ColTetoConstitucionalRemuneratorioP.Width = 148
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.dependentesGridControl)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(793, 438)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Dependentes"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'dependentesGridControl
        '
        Me.dependentesGridControl.DataSource = Me.AtuarialDependentesBindingSource
        Me.dependentesGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dependentesGridControl.Location = New System.Drawing.Point(3, 3)
        Me.dependentesGridControl.MainView = Me.dependentesGridView
        Me.dependentesGridControl.Name = "dependentesGridControl"
        Me.dependentesGridControl.Size = New System.Drawing.Size(787, 432)
        Me.dependentesGridControl.TabIndex = 25
        Me.dependentesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dependentesGridView})
        '
        'AtuarialDependentesBindingSource
        '
        Me.AtuarialDependentesBindingSource.DataSource = GetType(Business.AtuarialDependentes)
        '
        'dependentesGridView
        '
        Me.dependentesGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dependentesGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.dependentesGridView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.dependentesGridView.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.dependentesGridView.ColumnPanelRowHeight = 200
        Me.dependentesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoD, Me.ColMesD, Me.ColCodigoEnteIBGED, Me.ColNomeEnteD, Me.ColUFEnteD, Me.ColComposicaoMassaD, Me.ColComposicaoMassa2D, Me.ColCNPJD, Me.ColNomeEntidadeD, Me.ColPoderD, Me.ColTipoD, Me.ColMatriculaD, Me.ColCPFD, Me.ColPISPASEPD, Me.ColSexoD, Me.ColIndUnicoDependenteD, Me.ColCPFDependenteD, Me.ColDataNascimentoDependenteD, Me.ColSexoDependenteD, Me.ColCondicaoDependenteD1D, Me.ColTipoDependenciaD1D})
        Me.dependentesGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.dependentesGridView.GridControl = Me.dependentesGridControl
        Me.dependentesGridView.Name = "dependentesGridView"
        Me.dependentesGridView.OptionsBehavior.Editable = False
        Me.dependentesGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.dependentesGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.dependentesGridView.OptionsView.ColumnAutoWidth = False
        Me.dependentesGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.dependentesGridView.OptionsView.ShowAutoFilterRow = True
        Me.dependentesGridView.OptionsView.ShowGroupPanel = False
        Me.dependentesGridView.OptionsView.ShowIndicator = False
        Me.dependentesGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.ColMatriculaD, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoD
        '
        Me.ColAnoD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoD.Caption = "<b>ANO DE REFERÊNCIA</b> (ANO DO EXERCÍCIO DA DRAA)"
        Me.ColAnoD.FieldName = "Ano"
        Me.ColAnoD.Name = "ColAnoD"
        Me.ColAnoD.Visible = True
        Me.ColAnoD.VisibleIndex = 0
        Me.ColAnoD.Width = 93
        '
        'ColMesD
        '
        Me.ColMesD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMesD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMesD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMesD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMesD.Caption = "<b>MÊS DE REFERÊNCIA</b> (MÊS DO EXERCÍCIO DA DRAA)"
        Me.ColMesD.FieldName = "Mes"
        Me.ColMesD.Name = "ColMesD"
        Me.ColMesD.Visible = True
        Me.ColMesD.VisibleIndex = 1
        Me.ColMesD.Width = 76
        '
        'ColCodigoEnteIBGED
        '
        Me.ColCodigoEnteIBGED.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCodigoEnteIBGED.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCodigoEnteIBGED.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCodigoEnteIBGED.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCodigoEnteIBGED.Caption = "<b>CODIGO DO ENTE NO IBGE</b>"
        Me.ColCodigoEnteIBGED.FieldName = "CodigoEnteIBGE"
        Me.ColCodigoEnteIBGED.Name = "ColCodigoEnteIBGED"
        Me.ColCodigoEnteIBGED.Visible = True
        Me.ColCodigoEnteIBGED.VisibleIndex = 2
        Me.ColCodigoEnteIBGED.Width = 90
        '
        'ColNomeEnteD
        '
        Me.ColNomeEnteD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEnteD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEnteD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEnteD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEnteD.Caption = "<b>NOME DO ENTE</b>"
        Me.ColNomeEnteD.FieldName = "NomeEnte"
        Me.ColNomeEnteD.Name = "ColNomeEnteD"
        Me.ColNomeEnteD.Visible = True
        Me.ColNomeEnteD.VisibleIndex = 3
        Me.ColNomeEnteD.Width = 100
        '
        'ColUFEnteD
        '
        Me.ColUFEnteD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColUFEnteD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColUFEnteD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColUFEnteD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColUFEnteD.Caption = "<b>SIGLA DA UF DO ENTE</b>"
        Me.ColUFEnteD.FieldName = "UFEnte"
        Me.ColUFEnteD.Name = "ColUFEnteD"
        Me.ColUFEnteD.Visible = True
        Me.ColUFEnteD.VisibleIndex = 4
        '
        'ColComposicaoMassaD
        '
        Me.ColComposicaoMassaD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassaD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassaD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassaD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassaD.Caption = "<b>COMPOSIÇÃO DA MASSA</b><br>1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.ColComposicaoMassaD.FieldName = "ComposicaoMassa"
        Me.ColComposicaoMassaD.Name = "ColComposicaoMassaD"
        Me.ColComposicaoMassaD.Visible = True
        Me.ColComposicaoMassaD.VisibleIndex = 5
        Me.ColComposicaoMassaD.Width = 92
        '
        'ColComposicaoMassa2D
        '
        Me.ColComposicaoMassa2D.AppearanceCell.Options.UseTextOptions = True
        Me.ColComposicaoMassa2D.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassa2D.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassa2D.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassa2D.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassa2D.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassa2D.Caption = resources.GetString("ColComposicaoMassa2D.Caption")
        Me.ColComposicaoMassa2D.FieldName = "TipoFundo"
        Me.ColComposicaoMassa2D.Name = "ColComposicaoMassa2D"
        Me.ColComposicaoMassa2D.Visible = True
        Me.ColComposicaoMassa2D.VisibleIndex = 6
        Me.ColComposicaoMassa2D.Width = 170
        '
        'ColCNPJD
        '
        Me.ColCNPJD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJD.Caption = "<b>CNPJ</b><br>(do órgão ou entidade ao qual o servidor está vinculado, conforme info" & _
    "rmado no DIPR e DRAA)"
        Me.ColCNPJD.FieldName = "CNPJ"
        Me.ColCNPJD.Name = "ColCNPJD"
        Me.ColCNPJD.Visible = True
        Me.ColCNPJD.VisibleIndex = 7
        Me.ColCNPJD.Width = 135
        '
        'ColNomeEntidadeD
        '
        Me.ColNomeEntidadeD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEntidadeD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEntidadeD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEntidadeD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEntidadeD.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.ColNomeEntidadeD.FieldName = "NomeEntidade"
        Me.ColNomeEntidadeD.Name = "ColNomeEntidadeD"
        Me.ColNomeEntidadeD.Visible = True
        Me.ColNomeEntidadeD.VisibleIndex = 8
        Me.ColNomeEntidadeD.Width = 125
        '
        'ColPoderD
        '
        Me.ColPoderD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPoderD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPoderD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPoderD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPoderD.Caption = "<b>CÓDIGO DO PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério P" & _
    "úblico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.ColPoderD.FieldName = "CodigoPoder"
        Me.ColPoderD.Name = "ColPoderD"
        Me.ColPoderD.Visible = True
        Me.ColPoderD.VisibleIndex = 9
        Me.ColPoderD.Width = 116
        '
        'ColTipoD
        '
        Me.ColTipoD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoD.Caption = "<b>CÓDIGO DO TIPO DE PODER</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColTipoD.FieldName = "CodigoTipo"
        Me.ColTipoD.Name = "ColTipoD"
        Me.ColTipoD.Visible = True
        Me.ColTipoD.VisibleIndex = 10
        Me.ColTipoD.Width = 135
        '
        'ColMatriculaD
        '
        Me.ColMatriculaD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMatriculaD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMatriculaD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMatriculaD.Caption = "<b>MATRÍCULA  DO SEGURADO SERVIDOR (POSSÍVEL INSTITUIDOR DE PENSÃO) </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.ColMatriculaD.FieldName = "Matricula"
        Me.ColMatriculaD.Name = "ColMatriculaD"
        Me.ColMatriculaD.Visible = True
        Me.ColMatriculaD.VisibleIndex = 11
        Me.ColMatriculaD.Width = 156
        '
        'ColCPFD
        '
        Me.ColCPFD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCPFD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCPFD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCPFD.Caption = "<b>CPF DO SEGURADO SERVIDOR (POSSÍVEL INSTITUIDOR DE PENSÃO)</b><br>(CPF)"
        Me.ColCPFD.FieldName = "CPF"
        Me.ColCPFD.Name = "ColCPFD"
        Me.ColCPFD.Visible = True
        Me.ColCPFD.VisibleIndex = 12
        Me.ColCPFD.Width = 174
        '
        'ColPISPASEPD
        '
        Me.ColPISPASEPD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPISPASEPD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPISPASEPD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPISPASEPD.Caption = "<b>PASEP DO SEGURADO  SERVIDOR (POSSÍVEL INSTITUIDOR DE PENSÃO) </b><br>(PIS-PASEP" & _
    ")"
        Me.ColPISPASEPD.FieldName = "PISPASEP"
        Me.ColPISPASEPD.Name = "ColPISPASEPD"
        Me.ColPISPASEPD.Visible = True
        Me.ColPISPASEPD.VisibleIndex = 13
        Me.ColPISPASEPD.Width = 177
        '
        'ColSexoD
        '
        Me.ColSexoD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSexoD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSexoD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSexoD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSexoD.Caption = "<b>SEXO DO SEGURADO SERVIDOR (POSSÍVEL INSTITUIDOR DE PENSÃO) </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.ColSexoD.FieldName = "Sexo"
        Me.ColSexoD.Name = "ColSexoD"
        Me.ColSexoD.Visible = True
        Me.ColSexoD.VisibleIndex = 14
        Me.ColSexoD.Width = 144
        '
        'ColIndUnicoDependenteD
        '
        Me.ColIndUnicoDependenteD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColIndUnicoDependenteD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColIndUnicoDependenteD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColIndUnicoDependenteD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColIndUnicoDependenteD.Caption = "<b>IDENTIFICADOR ÚNICO DO DEPENDENTE </b>"
        Me.ColIndUnicoDependenteD.FieldName = "IndUnicoDependente"
        Me.ColIndUnicoDependenteD.Name = "ColIndUnicoDependenteD"
        Me.ColIndUnicoDependenteD.Visible = True
        Me.ColIndUnicoDependenteD.VisibleIndex = 15
        Me.ColIndUnicoDependenteD.Width = 138
        '
        'ColCPFDependenteD
        '
        Me.ColCPFDependenteD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCPFDependenteD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCPFDependenteD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCPFDependenteD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCPFDependenteD.Caption = "<b>CPF DO DEPENDENTE</b>(CPF)"
        Me.ColCPFDependenteD.FieldName = "CPFDependente"
        Me.ColCPFDependenteD.Name = "ColCPFDependenteD"
        Me.ColCPFDependenteD.Visible = True
        Me.ColCPFDependenteD.VisibleIndex = 16
        Me.ColCPFDependenteD.Width = 123
        '
        'ColDataNascimentoDependenteD
        '
        Me.ColDataNascimentoDependenteD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoDependenteD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoDependenteD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoDependenteD.Caption = "<b>DATA DE NASCIMENTO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColDataNascimentoDependenteD.FieldName = "DataNascimentoDependente"
        Me.ColDataNascimentoDependenteD.Name = "ColDataNascimentoDependenteD"
        Me.ColDataNascimentoDependenteD.Visible = True
        Me.ColDataNascimentoDependenteD.VisibleIndex = 17
        Me.ColDataNascimentoDependenteD.Width = 118
        '
        'ColSexoDependenteD
        '
        Me.ColSexoDependenteD.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSexoDependenteD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSexoDependenteD.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSexoDependenteD.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSexoDependenteD.Caption = "<b>SEXO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColSexoDependenteD.FieldName = "SexoDependente"
        Me.ColSexoDependenteD.Name = "ColSexoDependenteD"
        Me.ColSexoDependenteD.Visible = True
        Me.ColSexoDependenteD.VisibleIndex = 18
        Me.ColSexoDependenteD.Width = 96
        '
        'ColCondicaoDependenteD1D
        '
        Me.ColCondicaoDependenteD1D.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoDependenteD1D.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoDependenteD1D.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoDependenteD1D.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoDependenteD1D.Caption = "<b>CONDIÇÃO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoDependenteD1D.FieldName = "CondicaoDependenteD1"
        Me.ColCondicaoDependenteD1D.Name = "ColCondicaoDependenteD1D"
        Me.ColCondicaoDependenteD1D.Visible = True
        Me.ColCondicaoDependenteD1D.VisibleIndex = 19
        Me.ColCondicaoDependenteD1D.Width = 117
        '
        'ColTipoDependenciaD1D
        '
        Me.ColTipoDependenciaD1D.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD1D.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD1D.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD1D.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD1D.Caption = resources.GetString("ColTipoDependenciaD1D.Caption")
        Me.ColTipoDependenciaD1D.FieldName = "TipoDependenciaD1"
        Me.ColTipoDependenciaD1D.Name = "ColTipoDependenciaD1D"
        Me.ColTipoDependenciaD1D.Visible = True
        Me.ColTipoDependenciaD1D.VisibleIndex = 20
        Me.ColTipoDependenciaD1D.Width = 204
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ativoFalecidosGridControl)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(793, 438)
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
        Me.ativoFalecidosGridControl.Size = New System.Drawing.Size(787, 432)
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
        Me.ativoFalecidosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoAF, Me.ColMesAF, Me.ColCodigoEnteIBGEAF, Me.ColNomeEnteAF, Me.ColUFEnteAF, Me.ColComposicaoMassa1AF, Me.ColComposicaoMassa2AF, Me.ColCNPJAF, Me.ColNomeEntidadeAF, Me.ColPoderAF, Me.ColTipoAF, Me.ColPopulacaoCobertaAF, Me.ColEspecificacaoTipoCargoBAF, Me.ColCriterioElegibilidadeCAF, Me.ColMatriculaAF, Me.ColCPFAF, Me.ColPISPASEPAF, Me.ColSexoAF, Me.ColEstadoCivilAF, Me.ColDataNascimentoAF, Me.ColSituacaoAF, Me.ColDataSituacaoAtualAF, Me.ColTipoVinvuloAF, Me.ColDataIngressoServicoPublicoAF, Me.ColDataIngressoEnteAF, Me.ColDataIngressoCarreiraAtualAF, Me.ColIdentificacaoCarreiraAF, Me.ColDataExercicioCargoAF, Me.ColNomeCargoAF, Me.ColBaseCalculoMensalAF, Me.ColRemuneracaoMensalAF, Me.ColContribuicaoMensalAF, Me.ColTempoContribuicaoAntRGPSAF, Me.ColTempoContribuicaoAntRPPSMunicipalAF, Me.ColTempoContribuicaoAntRPPSEstadualAF, Me.ColTempoContribuicaoAntRPPSFederalAF, Me.ColSeguradoAbonoPermanenciaAF, Me.ColDataInicioAboPermAF, Me.ColPrevidenciaComplementarAF, Me.ColTetoConstitucionalAF, Me.ColNumeroDependentesAF})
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
        '
        'ColAnoAF
        '
        Me.ColAnoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoAF.Caption = "<b>ANO DE REFERÊNCIA</b> (ANO DO EXERCÍCIO DA DRAA)"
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
        Me.ColMesAF.Caption = "<b>MÊS DE REFERÊNCIA</b> (MÊS DO EXERCÍCIO DA DRAA)"
        Me.ColMesAF.FieldName = "Mes"
        Me.ColMesAF.Name = "ColMesAF"
        Me.ColMesAF.Visible = True
        Me.ColMesAF.VisibleIndex = 1
        Me.ColMesAF.Width = 76
        '
        'ColCodigoEnteIBGEAF
        '
        Me.ColCodigoEnteIBGEAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCodigoEnteIBGEAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCodigoEnteIBGEAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCodigoEnteIBGEAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCodigoEnteIBGEAF.Caption = "<b>CODIGO DO ENTE NO IBGE</b>"
        Me.ColCodigoEnteIBGEAF.FieldName = "CodigoEnteIBGE"
        Me.ColCodigoEnteIBGEAF.Name = "ColCodigoEnteIBGEAF"
        Me.ColCodigoEnteIBGEAF.Visible = True
        Me.ColCodigoEnteIBGEAF.VisibleIndex = 2
        Me.ColCodigoEnteIBGEAF.Width = 79
        '
        'ColNomeEnteAF
        '
        Me.ColNomeEnteAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEnteAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEnteAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEnteAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEnteAF.Caption = "<b>NOME DO ENTE</b>"
        Me.ColNomeEnteAF.FieldName = "NomeEnte"
        Me.ColNomeEnteAF.Name = "ColNomeEnteAF"
        Me.ColNomeEnteAF.Visible = True
        Me.ColNomeEnteAF.VisibleIndex = 3
        Me.ColNomeEnteAF.Width = 158
        '
        'ColUFEnteAF
        '
        Me.ColUFEnteAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColUFEnteAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColUFEnteAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColUFEnteAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColUFEnteAF.Caption = "<b>SIGLA DA UF DO ENTE</b>"
        Me.ColUFEnteAF.FieldName = "UFEnte"
        Me.ColUFEnteAF.Name = "ColUFEnteAF"
        Me.ColUFEnteAF.Visible = True
        Me.ColUFEnteAF.VisibleIndex = 4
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
        Me.ColComposicaoMassa1AF.VisibleIndex = 5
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
        Me.ColComposicaoMassa2AF.VisibleIndex = 6
        Me.ColComposicaoMassa2AF.Width = 170
        '
        'ColCNPJAF
        '
        Me.ColCNPJAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJAF.Caption = "<b>CNPJ</b><br>(do órgão ou entidade ao qual o servidor está vinculado, conforme info" & _
    "rmado no DIPR e DRAA)"
        Me.ColCNPJAF.FieldName = "CNPJ"
        Me.ColCNPJAF.Name = "ColCNPJAF"
        Me.ColCNPJAF.Visible = True
        Me.ColCNPJAF.VisibleIndex = 7
        Me.ColCNPJAF.Width = 135
        '
        'ColNomeEntidadeAF
        '
        Me.ColNomeEntidadeAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEntidadeAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEntidadeAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEntidadeAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEntidadeAF.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.ColNomeEntidadeAF.FieldName = "NomeEntidade"
        Me.ColNomeEntidadeAF.Name = "ColNomeEntidadeAF"
        Me.ColNomeEntidadeAF.Visible = True
        Me.ColNomeEntidadeAF.VisibleIndex = 8
        Me.ColNomeEntidadeAF.Width = 125
        '
        'ColPoderAF
        '
        Me.ColPoderAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPoderAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPoderAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPoderAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPoderAF.Caption = "<b>CÓDIGO DO PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério P" & _
    "úblico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.ColPoderAF.FieldName = "Poder"
        Me.ColPoderAF.Name = "ColPoderAF"
        Me.ColPoderAF.Visible = True
        Me.ColPoderAF.VisibleIndex = 9
        Me.ColPoderAF.Width = 116
        '
        'ColTipoAF
        '
        Me.ColTipoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoAF.Caption = "<b>CÓDIGO DO TIPO  DE PODER</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColTipoAF.FieldName = "Tipo"
        Me.ColTipoAF.Name = "ColTipoAF"
        Me.ColTipoAF.Visible = True
        Me.ColTipoAF.VisibleIndex = 10
        Me.ColTipoAF.Width = 135
        '
        'ColPopulacaoCobertaAF
        '
        Me.ColPopulacaoCobertaAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPopulacaoCobertaAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPopulacaoCobertaAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPopulacaoCobertaAF.Caption = "<b>CÓDIGO DO TIPO DE POPULAÇÃO COBERTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servidores Ativos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidores Ativos Iminentes<br>3 - Outros - Ativos<br>8 - Militares" & _
    " em atividade"
        Me.ColPopulacaoCobertaAF.FieldName = "PopulacaoCobertaA"
        Me.ColPopulacaoCobertaAF.Name = "ColPopulacaoCobertaAF"
        Me.ColPopulacaoCobertaAF.Visible = True
        Me.ColPopulacaoCobertaAF.VisibleIndex = 11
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
        Me.ColEspecificacaoTipoCargoBAF.VisibleIndex = 12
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
        Me.ColCriterioElegibilidadeCAF.VisibleIndex = 13
        Me.ColCriterioElegibilidadeCAF.Width = 261
        '
        'ColMatriculaAF
        '
        Me.ColMatriculaAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMatriculaAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMatriculaAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMatriculaAF.Caption = "<b>IDENTIFICAÇÃO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.ColMatriculaAF.FieldName = "Matricula"
        Me.ColMatriculaAF.Name = "ColMatriculaAF"
        Me.ColMatriculaAF.Visible = True
        Me.ColMatriculaAF.VisibleIndex = 14
        Me.ColMatriculaAF.Width = 109
        '
        'ColCPFAF
        '
        Me.ColCPFAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCPFAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCPFAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCPFAF.Caption = "<b>IDENTIFICAÇÃO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.ColCPFAF.FieldName = "CPF"
        Me.ColCPFAF.Name = "ColCPFAF"
        Me.ColCPFAF.Visible = True
        Me.ColCPFAF.VisibleIndex = 15
        Me.ColCPFAF.Width = 113
        '
        'ColPISPASEPAF
        '
        Me.ColPISPASEPAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPISPASEPAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPISPASEPAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPISPASEPAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPISPASEPAF.Caption = "<b>IDENTIFICAÇÃO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(PIS-PASEP)"
        Me.ColPISPASEPAF.FieldName = "PISPASEP"
        Me.ColPISPASEPAF.Name = "ColPISPASEPAF"
        Me.ColPISPASEPAF.Visible = True
        Me.ColPISPASEPAF.VisibleIndex = 16
        Me.ColPISPASEPAF.Width = 104
        '
        'ColSexoAF
        '
        Me.ColSexoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSexoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSexoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSexoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSexoAF.Caption = "<b>CÓDIGO DO SEXO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.ColSexoAF.FieldName = "Sexo"
        Me.ColSexoAF.Name = "ColSexoAF"
        Me.ColSexoAF.Visible = True
        Me.ColSexoAF.VisibleIndex = 17
        '
        'ColEstadoCivilAF
        '
        Me.ColEstadoCivilAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColEstadoCivilAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColEstadoCivilAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColEstadoCivilAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColEstadoCivilAF.Caption = "<b>CÓDIGO DO ESTADO CIVIL  DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - separado (a) jud" & _
    "icialmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.ColEstadoCivilAF.FieldName = "EstadoCivil"
        Me.ColEstadoCivilAF.Name = "ColEstadoCivilAF"
        Me.ColEstadoCivilAF.Visible = True
        Me.ColEstadoCivilAF.VisibleIndex = 18
        Me.ColEstadoCivilAF.Width = 100
        '
        'ColDataNascimentoAF
        '
        Me.ColDataNascimentoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoAF.Caption = "<b>DATA DE NASCIMENTO DO SERVIDOR</b>"
        Me.ColDataNascimentoAF.FieldName = "DataNascimento"
        Me.ColDataNascimentoAF.Name = "ColDataNascimentoAF"
        Me.ColDataNascimentoAF.Visible = True
        Me.ColDataNascimentoAF.VisibleIndex = 19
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
        Me.ColSituacaoAF.VisibleIndex = 20
        Me.ColSituacaoAF.Width = 241
        '
        'ColDataSituacaoAtualAF
        '
        Me.ColDataSituacaoAtualAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataSituacaoAtualAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataSituacaoAtualAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataSituacaoAtualAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataSituacaoAtualAF.Caption = "<b>DATA DA SITUAÇÃO</b><br>dd/mm/aaaa"
        Me.ColDataSituacaoAtualAF.FieldName = "DataSituacaoAtual"
        Me.ColDataSituacaoAtualAF.Name = "ColDataSituacaoAtualAF"
        Me.ColDataSituacaoAtualAF.Visible = True
        Me.ColDataSituacaoAtualAF.VisibleIndex = 21
        Me.ColDataSituacaoAtualAF.Width = 115
        '
        'ColTipoVinvuloAF
        '
        Me.ColTipoVinvuloAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoVinvuloAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoVinvuloAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoVinvuloAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoVinvuloAF.Caption = "<b>CÓDIGO DO TIPO DE VÍNCULO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servidore Efetivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidore Efetivo Ocupante de Cargo em Comissão" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Outr" & _
    "os"
        Me.ColTipoVinvuloAF.FieldName = "TipoVinculo"
        Me.ColTipoVinvuloAF.Name = "ColTipoVinvuloAF"
        Me.ColTipoVinvuloAF.Visible = True
        Me.ColTipoVinvuloAF.VisibleIndex = 22
        Me.ColTipoVinvuloAF.Width = 120
        '
        'ColDataIngressoServicoPublicoAF
        '
        Me.ColDataIngressoServicoPublicoAF.AppearanceHeader.Options.UseTextOptions = True
    End Sub

End Class
