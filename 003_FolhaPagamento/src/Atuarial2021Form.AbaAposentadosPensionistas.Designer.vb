Partial Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2021Form))
        Me.ColContribuicaoMensal.AppearanceCell.Options.UseTextOptions = True
        Me.ColContribuicaoMensal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColContribuicaoMensal.AppearanceHeader.Options.UseTextOptions = True
        Me.ColContribuicaoMensal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColContribuicaoMensal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColContribuicaoMensal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColContribuicaoMensal.Caption = "<b>CONTRIBUIÇÃO MENSAL </b>"
        Me.ColContribuicaoMensal.FieldName = "ContribuicaoMensal"
        Me.ColContribuicaoMensal.Name = "ColContribuicaoMensal"
        Me.ColContribuicaoMensal.Visible = True
        Me.ColContribuicaoMensal.VisibleIndex = 30
        Me.ColContribuicaoMensal.Width = 137
        '
        'colTempoContribAntRGPS
        '
        Me.colTempoContribAntRGPS.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRGPS.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA O RGPS, ANTERIOR À ADMISSÃO NO ENTE</" &
    "b>(em dias)"
        Me.colTempoContribAntRGPS.FieldName = "TempoContribuicaoAntRGPS"
        Me.colTempoContribAntRGPS.Name = "colTempoContribAntRGPS"
        Me.colTempoContribAntRGPS.Visible = True
        Me.colTempoContribAntRGPS.VisibleIndex = 31
        Me.colTempoContribAntRGPS.Width = 128
        '
        'colTempoContribAntRPPS1
        '
        Me.colTempoContribAntRPPS1.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRPPS1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRPPS1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRPPS1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRPPS1.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA MUNICIPAL"", AN" &
    "TERIOR À ADMISSÃO NO ENTE </b>(em dias)"
        Me.colTempoContribAntRPPS1.FieldName = "TempoContribuicaoAntRPPS1"
        Me.colTempoContribAntRPPS1.Name = "colTempoContribAntRPPS1"
        Me.colTempoContribAntRPPS1.Visible = True
        Me.colTempoContribAntRPPS1.VisibleIndex = 32
        Me.colTempoContribAntRPPS1.Width = 146
        '
        'colTempoContribAntRPPS2
        '
        Me.colTempoContribAntRPPS2.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRPPS2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRPPS2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRPPS2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRPPS2.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA ESTADUAL"", ANT" &
    "ERIOR À ADMISSÃO NO ENTE </b><br>(em dias)"
        Me.colTempoContribAntRPPS2.FieldName = "TempoContribuicaoAntRPPS2"
        Me.colTempoContribAntRPPS2.Name = "colTempoContribAntRPPS2"
        Me.colTempoContribAntRPPS2.Visible = True
        Me.colTempoContribAntRPPS2.VisibleIndex = 33
        Me.colTempoContribAntRPPS2.Width = 130
        '
        'colTempoContribAntRPPS3
        '
        Me.colTempoContribAntRPPS3.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRPPS3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRPPS3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRPPS3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRPPS3.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA FEDERAL"", ANTE" &
    "RIOR À ADMISSÃO NO ENTE </b><br>(em dias)"
        Me.colTempoContribAntRPPS3.FieldName = "TempoContribuicaoAntRPPS3"
        Me.colTempoContribAntRPPS3.Name = "colTempoContribAntRPPS3"
        Me.colTempoContribAntRPPS3.Visible = True
        Me.colTempoContribAntRPPS3.VisibleIndex = 34
        Me.colTempoContribAntRPPS3.Width = 148
        '
        'colNumeroDependentes
        '
        Me.colNumeroDependentes.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNumeroDependentes.Caption = "<b>NÚMERO DE DEPENDENTES DO SERVIDOR</b><br>(Incluindo o cônjuge)"
        Me.colNumeroDependentes.FieldName = "NumeroDependentes"
        Me.colNumeroDependentes.Name = "colNumeroDependentes"
        Me.colNumeroDependentes.Visible = True
        Me.colNumeroDependentes.VisibleIndex = 35
        Me.colNumeroDependentes.Width = 156
        '
        'ColSeguradoAbonoParmanencia
        '
        Me.ColSeguradoAbonoParmanencia.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSeguradoAbonoParmanencia.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSeguradoAbonoParmanencia.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSeguradoAbonoParmanencia.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSeguradoAbonoParmanencia.Caption = "<b>INDICADOR DE RECEBIMENTO DE ABONO DE PERMANÊNCIA</b>1 - Sim<br>2 - Não"
        Me.ColSeguradoAbonoParmanencia.FieldName = "AbonoPermanencia"
        Me.ColSeguradoAbonoParmanencia.Name = "ColSeguradoAbonoParmanencia"
        Me.ColSeguradoAbonoParmanencia.Visible = True
        Me.ColSeguradoAbonoParmanencia.VisibleIndex = 36
        Me.ColSeguradoAbonoParmanencia.Width = 113
        '
        'ColDataInicioAbonoParmanencia
        '
        Me.ColDataInicioAbonoParmanencia.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataInicioAbonoParmanencia.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataInicioAbonoParmanencia.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataInicioAbonoParmanencia.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataInicioAbonoParmanencia.Caption = "<b>DATA DE INÍCIO DE RECEBIMENTO DO ABONO DE PERMANÊNCIA</b>"
        Me.ColDataInicioAbonoParmanencia.FieldName = "DataInicioAboPerm"
        Me.ColDataInicioAbonoParmanencia.Name = "ColDataInicioAbonoParmanencia"
        Me.ColDataInicioAbonoParmanencia.Visible = True
        Me.ColDataInicioAbonoParmanencia.VisibleIndex = 37
        Me.ColDataInicioAbonoParmanencia.Width = 125
        '
        'ColPrevidenciaComplementar
        '
        Me.ColPrevidenciaComplementar.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementar.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementar.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementar.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementar.Caption = "<b>INDICADOR DE PREVIDÊNCIA COMPLEMENTAR</b><br>(servidor sujeito ao teto do RGPS" &
    " em decorrência de instituição pelo ente de regime de previdência complementar)<" &
    "br>1 - Sim<br>2 - Não"
        Me.ColPrevidenciaComplementar.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementar.Name = "ColPrevidenciaComplementar"
        Me.ColPrevidenciaComplementar.Visible = True
        Me.ColPrevidenciaComplementar.VisibleIndex = 38
        Me.ColPrevidenciaComplementar.Width = 183
        '
        'ColTetoConstitucionalRemuneratorio
        '
        Me.ColTetoConstitucionalRemuneratorio.AppearanceCell.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemuneratorio.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColTetoConstitucionalRemuneratorio.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemuneratorio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalRemuneratorio.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalRemuneratorio.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalRemuneratorio.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO</b> (DOS SERVIDORES DO RESPECTIVO" &
    " PODER)"
        Me.ColTetoConstitucionalRemuneratorio.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalRemuneratorio.Name = "ColTetoConstitucionalRemuneratorio"
        Me.ColTetoConstitucionalRemuneratorio.Visible = True
        Me.ColTetoConstitucionalRemuneratorio.VisibleIndex = 39
        Me.ColTetoConstitucionalRemuneratorio.Width = 176
        '
        'colDataProvavelAposentadoria
        '
        Me.colDataProvavelAposentadoria.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataProvavelAposentadoria.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataProvavelAposentadoria.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataProvavelAposentadoria.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataProvavelAposentadoria.Caption = "<b>DATA PROVAVEL DE APOSENTADORIA</b>"
        Me.colDataProvavelAposentadoria.FieldName = "DataProvavelAposentadoria"
        Me.colDataProvavelAposentadoria.Name = "colDataProvavelAposentadoria"
        Me.colDataProvavelAposentadoria.Visible = True
        Me.colDataProvavelAposentadoria.VisibleIndex = 40
        Me.colDataProvavelAposentadoria.Width = 199
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.aposentadosGridControl)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(793, 438)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Aposentados"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'aposentadosGridControl
        '
        Me.aposentadosGridControl.DataSource = Me.AtuarialAposentadosBindingSource
        Me.aposentadosGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.aposentadosGridControl.Location = New System.Drawing.Point(3, 3)
        Me.aposentadosGridControl.MainView = Me.aposentadosGridView
        Me.aposentadosGridControl.Name = "aposentadosGridControl"
        Me.aposentadosGridControl.Size = New System.Drawing.Size(787, 432)
        Me.aposentadosGridControl.TabIndex = 25
        Me.aposentadosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.aposentadosGridView})
        '
        'AtuarialAposentadosBindingSource
        '
        Me.AtuarialAposentadosBindingSource.DataSource = GetType(Business.AtuarialAposentados)
        '
        'aposentadosGridView
        '
        Me.aposentadosGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.aposentadosGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.aposentadosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoA, Me.ColMesA, Me.ColCodigoEnteIBGEA, Me.ColNomeEnteA, Me.ColUFEnteA, Me.colComposicaoMassaA, Me.colComposicaoMassa2A, Me.colCNPJA, Me.colNomeEntidadeA, Me.colPoderA, Me.colTipoA, Me.colPopulacaoCobertaAAp, Me.colPopulacaoCobertaBA, Me.colTipoBeneficioA, Me.colMatriculaA, Me.colCPFA, Me.colPISPASEPA, Me.colSexoA, Me.colEstadoCivilA, Me.colDataNascimentoA, Me.ColDataIngressoServicoPublicoA, Me.ColDataIngressoEnteA, Me.colDataAposentadoriaA, Me.colValorAposentadoriaA, Me.colValorContribuicaoA, Me.colValorCompensacaoA, Me.colIdentificadorParidadeA, Me.colCondicaoAposentadoA, Me.colNumeroDependentesA, Me.ColTempoContServAntRPPS1A, Me.ColTempoContServAntRPPS2A, Me.ColTempoContServAntRPPS3A, Me.ColPrevidenciaComplementarA, Me.ColTetoConstitucionalRemA})
        Me.aposentadosGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.aposentadosGridView.GridControl = Me.aposentadosGridControl
        Me.aposentadosGridView.Name = "aposentadosGridView"
        Me.aposentadosGridView.OptionsBehavior.Editable = False
        Me.aposentadosGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.aposentadosGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.aposentadosGridView.OptionsView.ColumnAutoWidth = False
        Me.aposentadosGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.aposentadosGridView.OptionsView.ShowAutoFilterRow = True
        Me.aposentadosGridView.OptionsView.ShowGroupPanel = False
        Me.aposentadosGridView.OptionsView.ShowIndicator = False
        Me.aposentadosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.ColDataIngressoServicoPublicoA, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoA
        '
        Me.ColAnoA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoA.Caption = "<b>ANO DE REFERÊNCIA</b> (ANO DO EXERCÍCIO DA DRAA)"
        Me.ColAnoA.FieldName = "Ano"
        Me.ColAnoA.Name = "ColAnoA"
        Me.ColAnoA.Visible = True
        Me.ColAnoA.VisibleIndex = 0
        Me.ColAnoA.Width = 97
        '
        'ColMesA
        '
        Me.ColMesA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMesA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMesA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMesA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMesA.Caption = "<b>MÊS DE REFERÊNCIA </b><br>(MÊS DO EXERCÍCIO DA DRAA)"
        Me.ColMesA.FieldName = "Mes"
        Me.ColMesA.Name = "ColMesA"
        Me.ColMesA.Visible = True
        Me.ColMesA.VisibleIndex = 1
        Me.ColMesA.Width = 93
        '
        'ColCodigoEnteIBGEA
        '
        Me.ColCodigoEnteIBGEA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCodigoEnteIBGEA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCodigoEnteIBGEA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCodigoEnteIBGEA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCodigoEnteIBGEA.Caption = "<b>CODIGO DO ENTE NO IBGE </b>"
        Me.ColCodigoEnteIBGEA.FieldName = "CodigoEnteIBGE"
        Me.ColCodigoEnteIBGEA.Name = "ColCodigoEnteIBGEA"
        Me.ColCodigoEnteIBGEA.Visible = True
        Me.ColCodigoEnteIBGEA.VisibleIndex = 2
        '
        'ColNomeEnteA
        '
        Me.ColNomeEnteA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEnteA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEnteA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEnteA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEnteA.Caption = "<b>NOME DO ENTE</b>"
        Me.ColNomeEnteA.FieldName = "NomeEnte"
        Me.ColNomeEnteA.Name = "ColNomeEnteA"
        Me.ColNomeEnteA.Visible = True
        Me.ColNomeEnteA.VisibleIndex = 3
        Me.ColNomeEnteA.Width = 102
        '
        'ColUFEnteA
        '
        Me.ColUFEnteA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColUFEnteA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColUFEnteA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColUFEnteA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColUFEnteA.Caption = "<b>SIGLA DA UF DO ENTE</b>"
        Me.ColUFEnteA.FieldName = "UFEnte"
        Me.ColUFEnteA.Name = "ColUFEnteA"
        Me.ColUFEnteA.Visible = True
        Me.ColUFEnteA.VisibleIndex = 4
        Me.ColUFEnteA.Width = 74
        '
        'colComposicaoMassaA
        '
        Me.colComposicaoMassaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassaA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassaA.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.colComposicaoMassaA.FieldName = "ComposicaoMassa"
        Me.colComposicaoMassaA.Name = "colComposicaoMassaA"
        Me.colComposicaoMassaA.Visible = True
        Me.colComposicaoMassaA.VisibleIndex = 5
        Me.colComposicaoMassaA.Width = 121
        '
        'colComposicaoMassa2A
        '
        Me.colComposicaoMassa2A.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa2A.Caption = resources.GetString("colComposicaoMassa2A.Caption")
        Me.colComposicaoMassa2A.FieldName = "ComposicaoMassa2"
        Me.colComposicaoMassa2A.Name = "colComposicaoMassa2A"
        Me.colComposicaoMassa2A.Visible = True
        Me.colComposicaoMassa2A.VisibleIndex = 6
        Me.colComposicaoMassa2A.Width = 160
        '
        'colCNPJA
        '
        Me.colCNPJA.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJA.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade que realiza o pagamento da aposentadoria, conforme informado no DIPR e DRAA)"
        Me.colCNPJA.FieldName = "CNPJ"
        Me.colCNPJA.Name = "colCNPJA"
        Me.colCNPJA.Visible = True
        Me.colCNPJA.VisibleIndex = 7
        Me.colCNPJA.Width = 172
        '
        'colNomeEntidadeA
        '
        Me.colNomeEntidadeA.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeEntidadeA.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.colNomeEntidadeA.FieldName = "NomeEntidade"
        Me.colNomeEntidadeA.Name = "colNomeEntidadeA"
        Me.colNomeEntidadeA.Visible = True
        Me.colNomeEntidadeA.VisibleIndex = 8
        Me.colNomeEntidadeA.Width = 129
        '
        'colPoderA
        '
        Me.colPoderA.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoderA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoderA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoderA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoderA.Caption = "<b>CÓDIGO DO PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.colPoderA.FieldName = "Poder"
        Me.colPoderA.Name = "colPoderA"
        Me.colPoderA.Visible = True
        Me.colPoderA.VisibleIndex = 9
        Me.colPoderA.Width = 150
        '
        'colTipoA
        '
        Me.colTipoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoA.Caption = "<b>CÓDIGO DO TIPO DE PODER</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colTipoA.FieldName = "Tipo"
        Me.colTipoA.Name = "colTipoA"
        Me.colTipoA.Visible = True
        Me.colTipoA.VisibleIndex = 10
        Me.colTipoA.Width = 133
        '
        'colPopulacaoCobertaAAp
        '
        Me.colPopulacaoCobertaAAp.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaAAp.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaAAp.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaAAp.Caption = resources.GetString("colPopulacaoCobertaAAp.Caption")
        Me.colPopulacaoCobertaAAp.FieldName = "PopulacaoCobertaA"
        Me.colPopulacaoCobertaAAp.Name = "colPopulacaoCobertaAAp"
        Me.colPopulacaoCobertaAAp.Visible = True
        Me.colPopulacaoCobertaAAp.VisibleIndex = 11
        Me.colPopulacaoCobertaAAp.Width = 182
        '
        'colPopulacaoCobertaBA
        '
        Me.colPopulacaoCobertaBA.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaBA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaBA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaBA.Caption = resources.GetString("colPopulacaoCobertaBA.Caption")
        Me.colPopulacaoCobertaBA.FieldName = "EspecificacaoTipoCargoB"
        Me.colPopulacaoCobertaBA.Name = "colPopulacaoCobertaBA"
        Me.colPopulacaoCobertaBA.Visible = True
        Me.colPopulacaoCobertaBA.VisibleIndex = 12
        Me.colPopulacaoCobertaBA.Width = 338
        '
        'colTipoBeneficioA
        '
        Me.colTipoBeneficioA.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoBeneficioA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoBeneficioA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoBeneficioA.Caption = resources.GetString("colTipoBeneficioA.Caption")
        Me.colTipoBeneficioA.FieldName = "TipoBeneficio"
        Me.colTipoBeneficioA.Name = "colTipoBeneficioA"
        Me.colTipoBeneficioA.Visible = True
        Me.colTipoBeneficioA.VisibleIndex = 13
        Me.colTipoBeneficioA.Width = 538
        '
        'colMatriculaA
        '
        Me.colMatriculaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colMatriculaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMatriculaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colMatriculaA.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.colMatriculaA.FieldName = "Matricula"
        Me.colMatriculaA.Name = "colMatriculaA"
        Me.colMatriculaA.Visible = True
        Me.colMatriculaA.VisibleIndex = 14
        Me.colMatriculaA.Width = 150
        '
        'colCPFA
        '
        Me.colCPFA.AppearanceHeader.Options.UseTextOptions = True
        Me.colCPFA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCPFA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCPFA.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.colCPFA.FieldName = "CPF"
        Me.colCPFA.Name = "colCPFA"
        Me.colCPFA.Visible = True
        Me.colCPFA.VisibleIndex = 15
        Me.colCPFA.Width = 150
        '
        'colPISPASEPA
        '
        Me.colPISPASEPA.AppearanceHeader.Options.UseTextOptions = True
        Me.colPISPASEPA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPISPASEPA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPISPASEPA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPISPASEPA.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(PIS-PASEP)"
        Me.colPISPASEPA.FieldName = "PISPASEP"
        Me.colPISPASEPA.Name = "colPISPASEPA"
        Me.colPISPASEPA.Visible = True
        Me.colPISPASEPA.VisibleIndex = 16
        Me.colPISPASEPA.Width = 120
        '
        'colSexoA
        '
        Me.colSexoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colSexoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSexoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSexoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colSexoA.Caption = "<b>CÓDIGO DO SEXO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.colSexoA.FieldName = "Sexo"
        Me.colSexoA.Name = "colSexoA"
        Me.colSexoA.Visible = True
        Me.colSexoA.VisibleIndex = 17
        Me.colSexoA.Width = 100
        '
        'colEstadoCivilA
        '
        Me.colEstadoCivilA.AppearanceHeader.Options.UseTextOptions = True
        Me.colEstadoCivilA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEstadoCivilA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colEstadoCivilA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colEstadoCivilA.Caption = "<b>CÓDIGO DO ESTADO CIVIL DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - separado (a) judicialmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.colEstadoCivilA.FieldName = "EstadoCivil"
        Me.colEstadoCivilA.Name = "colEstadoCivilA"
        Me.colEstadoCivilA.Visible = True
        Me.colEstadoCivilA.VisibleIndex = 18
        Me.colEstadoCivilA.Width = 106
        '
        'colDataNascimentoA
        '
        Me.colDataNascimentoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoA.Caption = "<b>DATA NASCIMENTO DO APOSENTADO</b>"
        Me.colDataNascimentoA.FieldName = "DataNascimento"
        Me.colDataNascimentoA.Name = "colDataNascimentoA"
        Me.colDataNascimentoA.Visible = True
        Me.colDataNascimentoA.VisibleIndex = 19
        Me.colDataNascimentoA.Width = 116
        '
        'ColDataIngressoServicoPublicoA
        '
        Me.ColDataIngressoServicoPublicoA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoServicoPublicoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoServicoPublicoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoServicoPublicoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoServicoPublicoA.Caption = "<b>DATA DE INGRESSO NO SERVIÇO PÚBLICO</b>"
        Me.ColDataIngressoServicoPublicoA.FieldName = "DataIngressoServicoPublico"
        Me.ColDataIngressoServicoPublicoA.Name = "ColDataIngressoServicoPublicoA"
        Me.ColDataIngressoServicoPublicoA.Visible = True
        Me.ColDataIngressoServicoPublicoA.VisibleIndex = 21
        '
        'ColDataIngressoEnteA
        '
        Me.ColDataIngressoEnteA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoEnteA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoEnteA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoEnteA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoEnteA.Caption = "<b>DATA DE INGRESSO NO ENTE</b>"
        Me.ColDataIngressoEnteA.FieldName = "DataIngressoEnte"
        Me.ColDataIngressoEnteA.Name = "ColDataIngressoEnteA"
        Me.ColDataIngressoEnteA.Visible = True
        Me.ColDataIngressoEnteA.VisibleIndex = 20
        Me.ColDataIngressoEnteA.Width = 108
        '
        'colDataAposentadoriaA
        '
        Me.colDataAposentadoriaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataAposentadoriaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataAposentadoriaA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataAposentadoriaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataAposentadoriaA.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE APOSENTADORIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colDataAposentadoriaA.FieldName = "DataAposentadoria"
        Me.colDataAposentadoriaA.Name = "colDataAposentadoriaA"
        Me.colDataAposentadoriaA.Visible = True
        Me.colDataAposentadoriaA.VisibleIndex = 22
        Me.colDataAposentadoriaA.Width = 127
        '
        'colValorAposentadoriaA
        '
        Me.colValorAposentadoriaA.AppearanceCell.Options.UseTextOptions = True
        Me.colValorAposentadoriaA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorAposentadoriaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorAposentadoriaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorAposentadoriaA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorAposentadoriaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorAposentadoriaA.Caption = "<b>VALOR MENSAL DO BENEFÍCIO DE APOSENTADORIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colValorAposentadoriaA.FieldName = "ValorAposentadoria"
        Me.colValorAposentadoriaA.Name = "colValorAposentadoriaA"
        Me.colValorAposentadoriaA.Visible = True
        Me.colValorAposentadoriaA.VisibleIndex = 23
        Me.colValorAposentadoriaA.Width = 125
        '
        'colValorContribuicaoA
        '
        Me.colValorContribuicaoA.AppearanceCell.Options.UseTextOptions = True
        Me.colValorContribuicaoA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorContribuicaoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorContribuicaoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorContribuicaoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorContribuicaoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorContribuicaoA.Caption = "<b>VALOR MENSAL DA CONTRIBUIÇÃO  PREVIDENCIÁRIA</b>"
        Me.colValorContribuicaoA.FieldName = "ValorContribuicao"
        Me.colValorContribuicaoA.Name = "colValorContribuicaoA"
        Me.colValorContribuicaoA.Visible = True
        Me.colValorContribuicaoA.VisibleIndex = 24
        Me.colValorContribuicaoA.Width = 159
        '
        'colValorCompensacaoA
        '
        Me.colValorCompensacaoA.AppearanceCell.Options.UseTextOptions = True
        Me.colValorCompensacaoA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorCompensacaoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorCompensacaoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorCompensacaoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorCompensacaoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorCompensacaoA.Caption = "<b>VALOR MENSAL DA COMPENSAÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor em R$)"
        Me.colValorCompensacaoA.FieldName = "ValorMensalCompensacao"
        Me.colValorCompensacaoA.Name = "colValorCompensacaoA"
        Me.colValorCompensacaoA.Visible = True
        Me.colValorCompensacaoA.VisibleIndex = 25
        Me.colValorCompensacaoA.Width = 180
        '
        'colIdentificadorParidadeA
        '
        Me.colIdentificadorParidadeA.AppearanceHeader.Options.UseTextOptions = True
        Me.colIdentificadorParidadeA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIdentificadorParidadeA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIdentificadorParidadeA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colIdentificadorParidadeA.Caption = "<b>IDENTIFICADOR DE PARIDADE COM SERVIDORES ATIVOS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Não"
        Me.colIdentificadorParidadeA.FieldName = "IdentificadorParidade"
        Me.colIdentificadorParidadeA.Name = "colIdentificadorParidadeA"
        Me.colIdentificadorParidadeA.Visible = True
        Me.colIdentificadorParidadeA.VisibleIndex = 26
        Me.colIdentificadorParidadeA.Width = 143
        '
        'colCondicaoAposentadoA
        '
        Me.colCondicaoAposentadoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoAposentadoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoAposentadoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoAposentadoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoAposentadoA.Caption = "<b>CÓDIGO DA CONDIÇÃO DO APOSENTADO </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoAposentadoA.FieldName = "CondicaoAposentado"
        Me.colCondicaoAposentadoA.Name = "colCondicaoAposentadoA"
        Me.colCondicaoAposentadoA.Visible = True
        Me.colCondicaoAposentadoA.VisibleIndex = 27
        Me.colCondicaoAposentadoA.Width = 101
        '
        'colNumeroDependentesA
        '
        Me.colNumeroDependentesA.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNumeroDependentesA.Caption = "<b>NÚMERO DE DEPENDENTES DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(habilitados para benefício de pensão por morte)"
        Me.colNumeroDependentesA.FieldName = "NumeroDependentes"
        Me.colNumeroDependentesA.Name = "colNumeroDependentesA"
        Me.colNumeroDependentesA.Visible = True
        Me.colNumeroDependentesA.VisibleIndex = 28
        Me.colNumeroDependentesA.Width = 166
        '
        'ColTempoContServAntRPPS1A
        '
        Me.ColTempoContServAntRPPS1A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContServAntRPPS1A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContServAntRPPS1A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContServAntRPPS1A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContServAntRPPS1A.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA MUNICIPAL"", AN" &
    "TERIOR À ADMISSÃO NO ENTE </b>(em dias)"
        Me.ColTempoContServAntRPPS1A.FieldName = "TempoContribuicaoAntRPPS1"
        Me.ColTempoContServAntRPPS1A.Name = "ColTempoContServAntRPPS1A"
        Me.ColTempoContServAntRPPS1A.Visible = True
        Me.ColTempoContServAntRPPS1A.VisibleIndex = 29
        Me.ColTempoContServAntRPPS1A.Width = 181
        '
        'ColTempoContServAntRPPS2A
        '
        Me.ColTempoContServAntRPPS2A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContServAntRPPS2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContServAntRPPS2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContServAntRPPS2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContServAntRPPS2A.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA ESTADUAL"", ANT" &
    "ERIOR À ADMISSÃO NO ENTE </b>(em dias)"
        Me.ColTempoContServAntRPPS2A.FieldName = "TempoContribuicaoAntRPPS2"
        Me.ColTempoContServAntRPPS2A.Name = "ColTempoContServAntRPPS2A"
        Me.ColTempoContServAntRPPS2A.Visible = True
        Me.ColTempoContServAntRPPS2A.VisibleIndex = 30
        Me.ColTempoContServAntRPPS2A.Width = 183
        '
        'ColTempoContServAntRPPS3A
        '
        Me.ColTempoContServAntRPPS3A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContServAntRPPS3A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContServAntRPPS3A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContServAntRPPS3A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContServAntRPPS3A.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA FEDERAL"", ANTE" &
    "RIOR À ADMISSÃO NO ENTE </b>(em dias)"
        Me.ColTempoContServAntRPPS3A.FieldName = "TempoContribuicaoAntRPPS3"
        Me.ColTempoContServAntRPPS3A.Name = "ColTempoContServAntRPPS3A"
        Me.ColTempoContServAntRPPS3A.Visible = True
        Me.ColTempoContServAntRPPS3A.VisibleIndex = 31
        Me.ColTempoContServAntRPPS3A.Width = 184
        '
        'ColPrevidenciaComplementarA
        '
        Me.ColPrevidenciaComplementarA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarA.Caption = "<b>INDICADOR DE PREVIDÊNCIA COMPLEMENTAR</b>(aposentado sujeito ao teto do RGPS e" &
    "m decorrência de instituição pelo ente de regime de previdência complementar)<br" &
    ">1 - Sim<br>2 - Não"
        Me.ColPrevidenciaComplementarA.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarA.Name = "ColPrevidenciaComplementarA"
        Me.ColPrevidenciaComplementarA.Visible = True
        Me.ColPrevidenciaComplementarA.VisibleIndex = 32
        Me.ColPrevidenciaComplementarA.Width = 155
        '
        'ColTetoConstitucionalRemA
        '
        Me.ColTetoConstitucionalRemA.AppearanceCell.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColTetoConstitucionalRemA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalRemA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalRemA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalRemA.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO</b>(DOS SERVIDORES DO RESPECTIVO" &
    " PODER)"
        Me.ColTetoConstitucionalRemA.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalRemA.Name = "ColTetoConstitucionalRemA"
        Me.ColTetoConstitucionalRemA.Visible = True
        Me.ColTetoConstitucionalRemA.VisibleIndex = 33
        Me.ColTetoConstitucionalRemA.Width = 172
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pensionistasGridControl)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(793, 438)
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
        Me.pensionistasGridControl.Size = New System.Drawing.Size(787, 432)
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
        Me.pensionistasGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoReferenciaP, Me.ColMesP, Me.ColCodigoEnteIBGEP, Me.ColNomeEnteP, Me.ColUFEnteP, Me.colComposicaoMassaP, Me.colComposicaoMassa2P, Me.colCNPJPens, Me.colNomeEntidadeP, Me.colPoderP, Me.colTipoP, Me.colIndentificacaoInstituidorA1P, Me.colInstituidorMatriculaA2P, Me.colInstituidorCPFA3P, Me.colInstituidorPISA4P, Me.ColInstituidorSexoP, Me.colInstituidorDataNascimentoA5P, Me.ColInstituidorDataFalecimentoA6P, Me.colPensionistaCPFB1P, Me.colPensionistaMatriculaPensB1P, Me.colPensionistaSexoB3P, Me.colPensionistaNascimento, Me.ColTipoRelacaoPensSegB5P, Me.colInicioPensao, Me.colValorBeneficio, Me.ColValorTotalPensaoP, Me.ColValorPercentualQuota, Me.colValorContribuicao, Me.colValorProRata, Me.colIdentificadorParidade1, Me.colCondicaoPensionista, Me.colDuracaoBeneficio, Me.ColTempoDeducaoBeneficioP, Me.ColPrevidenciaComplementarP, Me.ColTetoConstitucionalRemuneratorioP})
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
        Me.pensionistasGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colValorProRata, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoReferenciaP
        '
        Me.ColAnoReferenciaP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoReferenciaP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoReferenciaP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoReferenciaP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoReferenciaP.Caption = "<b>ANO DE REFERÊNCIA</b> (ANO DO EXERCÍCIO DA DRAA)"
        Me.ColAnoReferenciaP.FieldName = "Ano"
        Me.ColAnoReferenciaP.Name = "ColAnoReferenciaP"
        Me.ColAnoReferenciaP.Visible = True
        Me.ColAnoReferenciaP.VisibleIndex = 0
        Me.ColAnoReferenciaP.Width = 99
        '
        'ColMesP
        '
        Me.ColMesP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMesP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMesP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMesP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMesP.Caption = "<b>MÊS DE REFERÊNCIA</b> (MÊS DO EXERCÍCIO DA DRAA)"
        Me.ColMesP.FieldName = "Mes"
        Me.ColMesP.Name = "ColMesP"
        Me.ColMesP.Visible = True
        Me.ColMesP.VisibleIndex = 1
        Me.ColMesP.Width = 85
        '
        'ColCodigoEnteIBGEP
        '
        Me.ColCodigoEnteIBGEP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCodigoEnteIBGEP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCodigoEnteIBGEP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCodigoEnteIBGEP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCodigoEnteIBGEP.Caption = "<b>CODIGO DO ENTE NO IBGE</b>"
        Me.ColCodigoEnteIBGEP.FieldName = "CodigoEnteIBGE"
        Me.ColCodigoEnteIBGEP.Name = "ColCodigoEnteIBGEP"
        Me.ColCodigoEnteIBGEP.Visible = True
        Me.ColCodigoEnteIBGEP.VisibleIndex = 2
        '
        'ColNomeEnteP
        '
        Me.ColNomeEnteP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEnteP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEnteP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEnteP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEnteP.Caption = "<b>NOME DO ENTE</b>"
        Me.ColNomeEnteP.FieldName = "NomeEnte"
        Me.ColNomeEnteP.Name = "ColNomeEnteP"
        Me.ColNomeEnteP.Visible = True
        Me.ColNomeEnteP.VisibleIndex = 3
        Me.ColNomeEnteP.Width = 97
        '
        'ColUFEnteP
        '
        Me.ColUFEnteP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColUFEnteP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColUFEnteP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColUFEnteP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColUFEnteP.Caption = "<b>SIGLA DA UF DO ENTE</b>"
        Me.ColUFEnteP.FieldName = "UFEnte"
        Me.ColUFEnteP.Name = "ColUFEnteP"
        Me.ColUFEnteP.Visible = True
        Me.ColUFEnteP.VisibleIndex = 4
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
        Me.colComposicaoMassaP.VisibleIndex = 5
        Me.colComposicaoMassaP.Width = 141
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
        Me.colComposicaoMassa2P.VisibleIndex = 6
        Me.colComposicaoMassa2P.Width = 181
        '
        'colCNPJPens
        '
        Me.colCNPJPens.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJPens.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJPens.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJPens.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJPens.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade que realiza o pagamento da pensão por morte, conform" &
    "e informado no DIPR e DRAA)"
        Me.colCNPJPens.FieldName = "CNPJ"
        Me.colCNPJPens.Name = "colCNPJPens"
        Me.colCNPJPens.Visible = True
        Me.colCNPJPens.VisibleIndex = 7
        Me.colCNPJPens.Width = 153
        '
        'colNomeEntidadeP
        '
        Me.colNomeEntidadeP.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeEntidadeP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeEntidadeP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeEntidadeP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeEntidadeP.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.colNomeEntidadeP.FieldName = "NomeEntidade"
        Me.colNomeEntidadeP.Name = "colNomeEntidadeP"
        Me.colNomeEntidadeP.Visible = True
        Me.colNomeEntidadeP.VisibleIndex = 8
        Me.colNomeEntidadeP.Width = 115
        '
        'colPoderP
        '
        Me.colPoderP.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoderP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoderP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoderP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoderP.Caption = "<b>CÓDIGO DO PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.colPoderP.FieldName = "Poder"
        Me.colPoderP.Name = "colPoderP"
        Me.colPoderP.Visible = True
        Me.colPoderP.VisibleIndex = 9
        Me.colPoderP.Width = 133
        '
        'colTipoP
        '
        Me.colTipoP.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoP.Caption = "<b>CÓDIGO DO TIPO DE PODER</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta"
        Me.colTipoP.FieldName = "Tipo"
        Me.colTipoP.Name = "colTipoP"
        Me.colTipoP.Visible = True
        Me.colTipoP.VisibleIndex = 10
        Me.colTipoP.Width = 144
        '
        'colIndentificacaoInstituidorA1P
        '
        Me.colIndentificacaoInstituidorA1P.AppearanceHeader.Options.UseTextOptions = True
        Me.colIndentificacaoInstituidorA1P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIndentificacaoInstituidorA1P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colIndentificacaoInstituidorA1P.Caption = "<b>CÓDIGO DO TIPO DE INSTITUIDOR</b><br>1 - Civis - Servidores Ativos<br>2 - Civis -" &
    " Aposentados<br>3 - Militares - Ativos<br>4 - Militares - Inativos (Reserva ou Re" &
    "forma)"
        Me.colIndentificacaoInstituidorA1P.FieldName = "IndentificacaoInstituidorA1"
        Me.colIndentificacaoInstituidorA1P.Name = "colIndentificacaoInstituidorA1P"
        Me.colIndentificacaoInstituidorA1P.Visible = True
        Me.colIndentificacaoInstituidorA1P.VisibleIndex = 11
        Me.colIndentificacaoInstituidorA1P.Width = 183
        '
        'colInstituidorMatriculaA2P
        '
        Me.colInstituidorMatriculaA2P.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorMatriculaA2P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorMatriculaA2P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorMatriculaA2P.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b><br>(matrícula)"
        Me.colInstituidorMatriculaA2P.FieldName = "InstituidorMatricula"
        Me.colInstituidorMatriculaA2P.Name = "colInstituidorMatriculaA2P"
        Me.colInstituidorMatriculaA2P.Visible = True
        Me.colInstituidorMatriculaA2P.VisibleIndex = 12
        Me.colInstituidorMatriculaA2P.Width = 164
        '
        'colInstituidorCPFA3P
        '
        Me.colInstituidorCPFA3P.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorCPFA3P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorCPFA3P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorCPFA3P.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b><br>(CPF)"
        Me.colInstituidorCPFA3P.FieldName = "InstituidorCPF"
        Me.colInstituidorCPFA3P.Name = "colInstituidorCPFA3P"
        Me.colInstituidorCPFA3P.Visible = True
        Me.colInstituidorCPFA3P.VisibleIndex = 13
        Me.colInstituidorCPFA3P.Width = 164
        '
        'colInstituidorPISA4P
        '
        Me.colInstituidorPISA4P.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorPISA4P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorPISA4P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInstituidorPISA4P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorPISA4P.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b><br>(PIS-PASEP)"
        Me.colInstituidorPISA4P.FieldName = "InstituidorPIS"
        Me.colInstituidorPISA4P.Name = "colInstituidorPISA4P"
        Me.colInstituidorPISA4P.Visible = True
        Me.colInstituidorPISA4P.VisibleIndex = 14
        Me.colInstituidorPISA4P.Width = 180
        '
        'ColInstituidorSexoP
        '
        Me.ColInstituidorSexoP.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInstituidorSexoP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInstituidorSexoP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColInstituidorSexoP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInstituidorSexoP.Caption = "<b>CÓDIGO DO SEXO DO INSTITUIDOR DA PENSÃO</b><br>1 - Feminino<br>2 - Masculino"
        Me.ColInstituidorSexoP.FieldName = "InstituidorSexo"
        Me.ColInstituidorSexoP.Name = "ColInstituidorSexoP"
        Me.ColInstituidorSexoP.Visible = True
        Me.ColInstituidorSexoP.VisibleIndex = 15
        Me.ColInstituidorSexoP.Width = 127
        '
        'colInstituidorDataNascimentoA5P
        '
        Me.colInstituidorDataNascimentoA5P.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorDataNascimentoA5P.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorDataNascimentoA5P.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInstituidorDataNascimentoA5P.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
    End Sub

End Class
