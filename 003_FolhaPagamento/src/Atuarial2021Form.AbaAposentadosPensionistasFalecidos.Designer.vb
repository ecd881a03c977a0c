Partial Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2021Form))
        Me.ColDataIngressoServicoPublicoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoServicoPublicoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoServicoPublicoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoServicoPublicoAF.Caption = "<b>DATA DE INGRESSO NO SERVIÇO PÚBLICO</b>"
        Me.ColDataIngressoServicoPublicoAF.FieldName = "DataIngressoServicoPublico"
        Me.ColDataIngressoServicoPublicoAF.Name = "ColDataIngressoServicoPublicoAF"
        Me.ColDataIngressoServicoPublicoAF.Visible = True
        Me.ColDataIngressoServicoPublicoAF.VisibleIndex = 23
        Me.ColDataIngressoServicoPublicoAF.Width = 116
        '
        'ColDataIngressoEnteAF
        '
        Me.ColDataIngressoEnteAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoEnteAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoEnteAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoEnteAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoEnteAF.Caption = "<b>DATA DE INGRESSO NO ENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColDataIngressoEnteAF.FieldName = "DataIngressoEnte"
        Me.ColDataIngressoEnteAF.Name = "ColDataIngressoEnteAF"
        Me.ColDataIngressoEnteAF.Visible = True
        Me.ColDataIngressoEnteAF.VisibleIndex = 24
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
        Me.ColDataIngressoCarreiraAtualAF.VisibleIndex = 25
        Me.ColDataIngressoCarreiraAtualAF.Width = 119
        '
        'ColIdentificacaoCarreiraAF
        '
        Me.ColIdentificacaoCarreiraAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColIdentificacaoCarreiraAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColIdentificacaoCarreiraAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColIdentificacaoCarreiraAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColIdentificacaoCarreiraAF.Caption = "<b>NOME DA CARREIRA ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColIdentificacaoCarreiraAF.FieldName = "NomeCarreira"
        Me.ColIdentificacaoCarreiraAF.Name = "ColIdentificacaoCarreiraAF"
        Me.ColIdentificacaoCarreiraAF.Visible = True
        Me.ColIdentificacaoCarreiraAF.VisibleIndex = 26
        Me.ColIdentificacaoCarreiraAF.Width = 119
        '
        'ColDataExercicioCargoAF
        '
        Me.ColDataExercicioCargoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataExercicioCargoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataExercicioCargoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataExercicioCargoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataExercicioCargoAF.Caption = "<b>DATA DE INÍCIO DE EXERCÍCIO NO CARGO ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColDataExercicioCargoAF.FieldName = "DataExercicioCargo"
        Me.ColDataExercicioCargoAF.Name = "ColDataExercicioCargoAF"
        Me.ColDataExercicioCargoAF.Visible = True
        Me.ColDataExercicioCargoAF.VisibleIndex = 27
        Me.ColDataExercicioCargoAF.Width = 119
        '
        'ColNomeCargoAF
        '
        Me.ColNomeCargoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeCargoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeCargoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeCargoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeCargoAF.Caption = "<b>NOME DO CARGO ATUAL</b>"
        Me.ColNomeCargoAF.FieldName = "NomeCargo"
        Me.ColNomeCargoAF.Name = "ColNomeCargoAF"
        Me.ColNomeCargoAF.Visible = True
        Me.ColNomeCargoAF.VisibleIndex = 28
        Me.ColNomeCargoAF.Width = 152
        '
        'ColBaseCalculoMensalAF
        '
        Me.ColBaseCalculoMensalAF.AppearanceCell.Options.UseTextOptions = True
        Me.ColBaseCalculoMensalAF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColBaseCalculoMensalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColBaseCalculoMensalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColBaseCalculoMensalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColBaseCalculoMensalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColBaseCalculoMensalAF.Caption = "<b>BASE DE CÁLCULO MENSAL DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Valor Bruto da Remuneração de Contribuição em R$)"
        Me.ColBaseCalculoMensalAF.FieldName = "BaseCalculoMensal"
        Me.ColBaseCalculoMensalAF.Name = "ColBaseCalculoMensalAF"
        Me.ColBaseCalculoMensalAF.Visible = True
        Me.ColBaseCalculoMensalAF.VisibleIndex = 29
        Me.ColBaseCalculoMensalAF.Width = 156
        '
        'ColRemuneracaoMensalAF
        '
        Me.ColRemuneracaoMensalAF.AppearanceCell.Options.UseTextOptions = True
        Me.ColRemuneracaoMensalAF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColRemuneracaoMensalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColRemuneracaoMensalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColRemuneracaoMensalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColRemuneracaoMensalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColRemuneracaoMensalAF.Caption = "<b>REMUNERAÇÃO MENSAL TOTAL DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Valor Bruto Total da Remuneração em R$)"
        Me.ColRemuneracaoMensalAF.FieldName = "RemuneracaoMensal"
        Me.ColRemuneracaoMensalAF.Name = "ColRemuneracaoMensalAF"
        Me.ColRemuneracaoMensalAF.Visible = True
        Me.ColRemuneracaoMensalAF.VisibleIndex = 30
        Me.ColRemuneracaoMensalAF.Width = 161
        '
        'ColContribuicaoMensalAF
        '
        Me.ColContribuicaoMensalAF.AppearanceCell.Options.UseTextOptions = True
        Me.ColContribuicaoMensalAF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColContribuicaoMensalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColContribuicaoMensalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColContribuicaoMensalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColContribuicaoMensalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColContribuicaoMensalAF.Caption = "<b>CONTRIBUIÇÃO MENSAL </b>"
        Me.ColContribuicaoMensalAF.FieldName = "ContribuicaoMensal"
        Me.ColContribuicaoMensalAF.Name = "ColContribuicaoMensalAF"
        Me.ColContribuicaoMensalAF.Visible = True
        Me.ColContribuicaoMensalAF.VisibleIndex = 31
        Me.ColContribuicaoMensalAF.Width = 160
        '
        'ColTempoContribuicaoAntRGPSAF
        '
        Me.ColTempoContribuicaoAntRGPSAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContribuicaoAntRGPSAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContribuicaoAntRGPSAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContribuicaoAntRGPSAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContribuicaoAntRGPSAF.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA O RGPS, ANTERIOR À ADMISSÃO NO ENTE</b><" & _
    "br>(em dias)"
        Me.ColTempoContribuicaoAntRGPSAF.FieldName = "TempoContribuicaoAntRGPS"
        Me.ColTempoContribuicaoAntRGPSAF.Name = "ColTempoContribuicaoAntRGPSAF"
        Me.ColTempoContribuicaoAntRGPSAF.Visible = True
        Me.ColTempoContribuicaoAntRGPSAF.VisibleIndex = 32
        Me.ColTempoContribuicaoAntRGPSAF.Width = 186
        '
        'ColTempoContribuicaoAntRPPSMunicipalAF
        '
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA MUNICIPAL"", ANTERIOR" & _
    " À ADMISSÃO NO ENTE </b><br>(em dias)"
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.FieldName = "TempoContribuicaoAntRPPSMunicipal"
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.Name = "ColTempoContribuicaoAntRPPSMunicipalAF"
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.Visible = True
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.VisibleIndex = 33
        Me.ColTempoContribuicaoAntRPPSMunicipalAF.Width = 181
        '
        'ColTempoContribuicaoAntRPPSEstadualAF
        '
        Me.ColTempoContribuicaoAntRPPSEstadualAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContribuicaoAntRPPSEstadualAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContribuicaoAntRPPSEstadualAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContribuicaoAntRPPSEstadualAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContribuicaoAntRPPSEstadualAF.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA ESTADUAL"", ANTERIOR" & _
    " À ADMISSÃO NO ENTE </b>"
        Me.ColTempoContribuicaoAntRPPSEstadualAF.FieldName = "TempoContribuicaoAntRPPSEstadual"
        Me.ColTempoContribuicaoAntRPPSEstadualAF.Name = "ColTempoContribuicaoAntRPPSEstadualAF"
        Me.ColTempoContribuicaoAntRPPSEstadualAF.Visible = True
        Me.ColTempoContribuicaoAntRPPSEstadualAF.VisibleIndex = 34
        Me.ColTempoContribuicaoAntRPPSEstadualAF.Width = 167
        '
        'ColTempoContribuicaoAntRPPSFederalAF
        '
        Me.ColTempoContribuicaoAntRPPSFederalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContribuicaoAntRPPSFederalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContribuicaoAntRPPSFederalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContribuicaoAntRPPSFederalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContribuicaoAntRPPSFederalAF.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR PARA OUTROS ""RPPS DA ESFERA FEDERAL"", ANTERIOR " & _
    "À ADMISSÃO NO ENTE </b>"
        Me.ColTempoContribuicaoAntRPPSFederalAF.FieldName = "TempoContribuicaoAntRPPSFederal"
        Me.ColTempoContribuicaoAntRPPSFederalAF.Name = "ColTempoContribuicaoAntRPPSFederalAF"
        Me.ColTempoContribuicaoAntRPPSFederalAF.Visible = True
        Me.ColTempoContribuicaoAntRPPSFederalAF.VisibleIndex = 35
        Me.ColTempoContribuicaoAntRPPSFederalAF.Width = 157
        '
        'ColSeguradoAbonoPermanenciaAF
        '
        Me.ColSeguradoAbonoPermanenciaAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSeguradoAbonoPermanenciaAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSeguradoAbonoPermanenciaAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSeguradoAbonoPermanenciaAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSeguradoAbonoPermanenciaAF.Caption = "<b>INDICADOR DE RECEBIMENTO DE ABONO DE PERMANÊNCIA</b>1 - Sim<br>2 - Não"
        Me.ColSeguradoAbonoPermanenciaAF.FieldName = "SeguradoAbonoPermanencia"
        Me.ColSeguradoAbonoPermanenciaAF.Name = "ColSeguradoAbonoPermanenciaAF"
        Me.ColSeguradoAbonoPermanenciaAF.Visible = True
        Me.ColSeguradoAbonoPermanenciaAF.VisibleIndex = 37
        Me.ColSeguradoAbonoPermanenciaAF.Width = 93
        '
        'ColDataInicioAboPermAF
        '
        Me.ColDataInicioAboPermAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataInicioAboPermAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataInicioAboPermAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataInicioAboPermAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataInicioAboPermAF.Caption = "<b>DATA DE INÍCIO DE RECEBIMENTO DO ABONO DE PERMANÊNCIA</b>dd/mm/aaaa"
        Me.ColDataInicioAboPermAF.FieldName = "DataInicioAboPerm"
        Me.ColDataInicioAboPermAF.Name = "ColDataInicioAboPermAF"
        Me.ColDataInicioAboPermAF.Visible = True
        Me.ColDataInicioAboPermAF.VisibleIndex = 38
        Me.ColDataInicioAboPermAF.Width = 113
        '
        'ColPrevidenciaComplementarAF
        '
        Me.ColPrevidenciaComplementarAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarAF.Caption = "<b>INDICADOR DE PREVIDÊNCIA COMPLEMENTAR</b><br>(servidor sujeito ao teto do RGPS e" & _
    "m decorrência de instituição pelo ente de regime de previdência complementar)<br" & _
    ">1 - Sim<br>2 - Não"
        Me.ColPrevidenciaComplementarAF.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarAF.Name = "ColPrevidenciaComplementarAF"
        Me.ColPrevidenciaComplementarAF.Visible = True
        Me.ColPrevidenciaComplementarAF.VisibleIndex = 39
        Me.ColPrevidenciaComplementarAF.Width = 137
        '
        'ColTetoConstitucionalAF
        '
        Me.ColTetoConstitucionalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalAF.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO</b> (DOS SERVIDORES DO RESPECTIVO" & _
    " PODER)<br>(Art. 37, XI, da CF)<br>Em R$"
        Me.ColTetoConstitucionalAF.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalAF.Name = "ColTetoConstitucionalAF"
        Me.ColTetoConstitucionalAF.Visible = True
        Me.ColTetoConstitucionalAF.VisibleIndex = 40
        Me.ColTetoConstitucionalAF.Width = 137
        '
        'ColNumeroDependentesAF
        '
        Me.ColNumeroDependentesAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNumeroDependentesAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNumeroDependentesAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNumeroDependentesAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNumeroDependentesAF.Caption = "<b>NÚMERO DE DEPENDENTES DO SERVIDOR</b>  (Incluindo o cônjuge)"
        Me.ColNumeroDependentesAF.FieldName = "NumeroDependentes"
        Me.ColNumeroDependentesAF.Name = "ColNumeroDependentesAF"
        Me.ColNumeroDependentesAF.Visible = True
        Me.ColNumeroDependentesAF.VisibleIndex = 36
        Me.ColNumeroDependentesAF.Width = 110
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.aposentadoFalecidosGridControl)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(793, 438)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Aposentados falecidos"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'aposentadoFalecidosGridControl
        '
        Me.aposentadoFalecidosGridControl.DataSource = Me.AtuarialAposentadosFalecidosBindingSource
        Me.aposentadoFalecidosGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.aposentadoFalecidosGridControl.Location = New System.Drawing.Point(3, 3)
        Me.aposentadoFalecidosGridControl.MainView = Me.aposentadoFalecidosGridView
        Me.aposentadoFalecidosGridControl.Name = "aposentadoFalecidosGridControl"
        Me.aposentadoFalecidosGridControl.Size = New System.Drawing.Size(787, 432)
        Me.aposentadoFalecidosGridControl.TabIndex = 26
        Me.aposentadoFalecidosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.aposentadoFalecidosGridView})
        '
        'AtuarialAposentadosFalecidosBindingSource
        '
        Me.AtuarialAposentadosFalecidosBindingSource.DataSource = GetType(Business.AtuarialAposentadosFalecidos)
        '
        'aposentadoFalecidosGridView
        '
        Me.aposentadoFalecidosGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.aposentadoFalecidosGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.aposentadoFalecidosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoAposF, Me.ColMesApoF, Me.ColCodigoEnteIBGEApoF, Me.ColNomeEnteApoF, Me.ColUFEnteApoF, Me.ColComposicaoMassaApoF, Me.ColComposicaoMassa2ApoF, Me.ColCNPJApoF, Me.ColNomeEntidadeApoF, Me.ColPoderApoF, Me.ColTipoApoF, Me.ColPopulacaoCobertaAApoF, Me.ColEspecificacaoTipoCargoBApoF, Me.ColTipoBeneficioApoF, Me.ColMatriculaApoF, Me.ColCPFApoF, Me.ColPISPASEPApoF, Me.ColSexoApoF, Me.ColEstadoCivilApoF, Me.ColDataNascimentoApoF, Me.ColSituacaoApoF, Me.ColDataSituacaoApoF, Me.ColDataIngressoServicoPublicoApoF, Me.ColDataIngressoEnteApoF, Me.ColDataAposentadoriaApoF, Me.ColValorAposentadoriaApoF, Me.ColValorContribuicaoApoF, Me.ColIdentificadorParidadeApoF, Me.ColCondicaoAposentadoApoF, Me.ColValorMensalCompensacaoApoF, Me.ColPrevidenciaComplementarApoF, Me.ColTetoConstitucionalApoF, Me.ColNumeroDependentesApoF})
        Me.aposentadoFalecidosGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.aposentadoFalecidosGridView.GridControl = Me.aposentadoFalecidosGridControl
        Me.aposentadoFalecidosGridView.Name = "aposentadoFalecidosGridView"
        Me.aposentadoFalecidosGridView.OptionsBehavior.Editable = False
        Me.aposentadoFalecidosGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.aposentadoFalecidosGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.aposentadoFalecidosGridView.OptionsView.ColumnAutoWidth = False
        Me.aposentadoFalecidosGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.aposentadoFalecidosGridView.OptionsView.ShowAutoFilterRow = True
        Me.aposentadoFalecidosGridView.OptionsView.ShowGroupPanel = False
        Me.aposentadoFalecidosGridView.OptionsView.ShowIndicator = False
        Me.aposentadoFalecidosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.ColDataNascimentoApoF, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoAposF
        '
        Me.ColAnoAposF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoAposF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoAposF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoAposF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoAposF.Caption = "<b>ANO DE REFERÊNCIA</b> (ANO DO EXERCÍCIO DA DRAA)"
        Me.ColAnoAposF.FieldName = "Ano"
        Me.ColAnoAposF.Name = "ColAnoAposF"
        Me.ColAnoAposF.Visible = True
        Me.ColAnoAposF.VisibleIndex = 0
        Me.ColAnoAposF.Width = 90
        '
        'ColMesApoF
        '
        Me.ColMesApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMesApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMesApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMesApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMesApoF.Caption = "<b>MÊS DE REFERÊNCIA</b> (MÊS DO EXERCÍCIO DA DRAA)"
        Me.ColMesApoF.FieldName = "Mes"
        Me.ColMesApoF.Name = "ColMesApoF"
        Me.ColMesApoF.Visible = True
        Me.ColMesApoF.VisibleIndex = 1
        Me.ColMesApoF.Width = 78
        '
        'ColCodigoEnteIBGEApoF
        '
        Me.ColCodigoEnteIBGEApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCodigoEnteIBGEApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCodigoEnteIBGEApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCodigoEnteIBGEApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCodigoEnteIBGEApoF.Caption = "<b>CODIGO DO ENTE NO IBGE</b>"
        Me.ColCodigoEnteIBGEApoF.FieldName = "CodigoEnteIBGE"
        Me.ColCodigoEnteIBGEApoF.Name = "ColCodigoEnteIBGEApoF"
        Me.ColCodigoEnteIBGEApoF.Visible = True
        Me.ColCodigoEnteIBGEApoF.VisibleIndex = 2
        '
        'ColNomeEnteApoF
        '
        Me.ColNomeEnteApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEnteApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEnteApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEnteApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEnteApoF.Caption = "<b>NOME DO ENTE</b>"
        Me.ColNomeEnteApoF.FieldName = "NomeEnte"
        Me.ColNomeEnteApoF.Name = "ColNomeEnteApoF"
        Me.ColNomeEnteApoF.Visible = True
        Me.ColNomeEnteApoF.VisibleIndex = 3
        Me.ColNomeEnteApoF.Width = 127
        '
        'ColUFEnteApoF
        '
        Me.ColUFEnteApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColUFEnteApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColUFEnteApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColUFEnteApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColUFEnteApoF.Caption = "<b>SIGLA DA UF DO ENTE</b>"
        Me.ColUFEnteApoF.FieldName = "UFEnte"
        Me.ColUFEnteApoF.Name = "ColUFEnteApoF"
        Me.ColUFEnteApoF.Visible = True
        Me.ColUFEnteApoF.VisibleIndex = 4
        '
        'ColComposicaoMassaApoF
        '
        Me.ColComposicaoMassaApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassaApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassaApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassaApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassaApoF.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.ColComposicaoMassaApoF.FieldName = "ComposicaoMassa"
        Me.ColComposicaoMassaApoF.Name = "ColComposicaoMassaApoF"
        Me.ColComposicaoMassaApoF.Visible = True
        Me.ColComposicaoMassaApoF.VisibleIndex = 5
        Me.ColComposicaoMassaApoF.Width = 121
        '
        'ColComposicaoMassa2ApoF
        '
        Me.ColComposicaoMassa2ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassa2ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassa2ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassa2ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassa2ApoF.Caption = resources.GetString("ColComposicaoMassa2ApoF.Caption")
        Me.ColComposicaoMassa2ApoF.FieldName = "ComposicaoMassa2"
        Me.ColComposicaoMassa2ApoF.Name = "ColComposicaoMassa2ApoF"
        Me.ColComposicaoMassa2ApoF.Visible = True
        Me.ColComposicaoMassa2ApoF.VisibleIndex = 6
        Me.ColComposicaoMassa2ApoF.Width = 160
        '
        'ColCNPJApoF
        '
        Me.ColCNPJApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJApoF.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade que realiza o pagamento da aposentadoria, conforme i" & _
    "nformado no DIPR e DRAA)"
        Me.ColCNPJApoF.FieldName = "CNPJ"
        Me.ColCNPJApoF.Name = "ColCNPJApoF"
        Me.ColCNPJApoF.Visible = True
        Me.ColCNPJApoF.VisibleIndex = 7
        Me.ColCNPJApoF.Width = 163
        '
        'ColNomeEntidadeApoF
        '
        Me.ColNomeEntidadeApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEntidadeApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEntidadeApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEntidadeApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEntidadeApoF.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.ColNomeEntidadeApoF.FieldName = "NomeEntidade"
        Me.ColNomeEntidadeApoF.Name = "ColNomeEntidadeApoF"
        Me.ColNomeEntidadeApoF.Visible = True
        Me.ColNomeEntidadeApoF.VisibleIndex = 8
        Me.ColNomeEntidadeApoF.Width = 164
        '
        'ColPoderApoF
        '
        Me.ColPoderApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPoderApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPoderApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPoderApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPoderApoF.Caption = "<b>CÓDIGO DO PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministér" & _
    "io Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.ColPoderApoF.FieldName = "Poder"
        Me.ColPoderApoF.Name = "ColPoderApoF"
        Me.ColPoderApoF.Visible = True
        Me.ColPoderApoF.VisibleIndex = 9
        Me.ColPoderApoF.Width = 150
        '
        'ColTipoApoF
        '
        Me.ColTipoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoApoF.Caption = "<b>CÓDIGO DO TIPO DE PODER</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Di" & _
    "reta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColTipoApoF.FieldName = "Tipo"
        Me.ColTipoApoF.Name = "ColTipoApoF"
        Me.ColTipoApoF.Visible = True
        Me.ColTipoApoF.VisibleIndex = 10
        Me.ColTipoApoF.Width = 133
        '
        'ColPopulacaoCobertaAApoF
        '
        Me.ColPopulacaoCobertaAApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPopulacaoCobertaAApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPopulacaoCobertaAApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPopulacaoCobertaAApoF.Caption = resources.GetString("ColPopulacaoCobertaAApoF.Caption")
        Me.ColPopulacaoCobertaAApoF.FieldName = "PopulacaoCobertaA"
        Me.ColPopulacaoCobertaAApoF.Name = "ColPopulacaoCobertaAApoF"
        Me.ColPopulacaoCobertaAApoF.Visible = True
        Me.ColPopulacaoCobertaAApoF.VisibleIndex = 11
        Me.ColPopulacaoCobertaAApoF.Width = 214
        '
        'ColEspecificacaoTipoCargoBApoF
        '
        Me.ColEspecificacaoTipoCargoBApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColEspecificacaoTipoCargoBApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColEspecificacaoTipoCargoBApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColEspecificacaoTipoCargoBApoF.Caption = resources.GetString("ColEspecificacaoTipoCargoBApoF.Caption")
        Me.ColEspecificacaoTipoCargoBApoF.FieldName = "EspecificacaoTipoCargoB"
        Me.ColEspecificacaoTipoCargoBApoF.Name = "ColEspecificacaoTipoCargoBApoF"
        Me.ColEspecificacaoTipoCargoBApoF.Visible = True
        Me.ColEspecificacaoTipoCargoBApoF.VisibleIndex = 12
        Me.ColEspecificacaoTipoCargoBApoF.Width = 334
        '
        'ColTipoBeneficioApoF
        '
        Me.ColTipoBeneficioApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoBeneficioApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoBeneficioApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoBeneficioApoF.Caption = resources.GetString("ColTipoBeneficioApoF.Caption")
        Me.ColTipoBeneficioApoF.FieldName = "TipoBeneficio"
        Me.ColTipoBeneficioApoF.Name = "ColTipoBeneficioApoF"
        Me.ColTipoBeneficioApoF.Visible = True
        Me.ColTipoBeneficioApoF.VisibleIndex = 13
        Me.ColTipoBeneficioApoF.Width = 529
        '
        'ColMatriculaApoF
        '
        Me.ColMatriculaApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMatriculaApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMatriculaApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMatriculaApoF.Caption = "<b>IDENTIFICAÇÃO DO  APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.ColMatriculaApoF.FieldName = "Matricula"
        Me.ColMatriculaApoF.Name = "ColMatriculaApoF"
        Me.ColMatriculaApoF.Visible = True
        Me.ColMatriculaApoF.VisibleIndex = 14
        Me.ColMatriculaApoF.Width = 150
        '
        'ColCPFApoF
        '
        Me.ColCPFApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCPFApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCPFApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCPFApoF.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.ColCPFApoF.FieldName = "CPF"
        Me.ColCPFApoF.Name = "ColCPFApoF"
        Me.ColCPFApoF.Visible = True
        Me.ColCPFApoF.VisibleIndex = 15
        Me.ColCPFApoF.Width = 150
        '
        'ColPISPASEPApoF
        '
        Me.ColPISPASEPApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPISPASEPApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPISPASEPApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPISPASEPApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPISPASEPApoF.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(PIS-PASEP)"
        Me.ColPISPASEPApoF.FieldName = "PISPASEP"
        Me.ColPISPASEPApoF.Name = "ColPISPASEPApoF"
        Me.ColPISPASEPApoF.Visible = True
        Me.ColPISPASEPApoF.VisibleIndex = 16
        Me.ColPISPASEPApoF.Width = 120
        '
        'ColSexoApoF
        '
        Me.ColSexoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSexoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSexoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSexoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSexoApoF.Caption = "<b>CÓDIGO DO SEXO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - M" & _
    "asculino"
        Me.ColSexoApoF.FieldName = "Sexo"
        Me.ColSexoApoF.Name = "ColSexoApoF"
        Me.ColSexoApoF.Visible = True
        Me.ColSexoApoF.VisibleIndex = 17
        Me.ColSexoApoF.Width = 100
        '
        'ColEstadoCivilApoF
        '
        Me.ColEstadoCivilApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColEstadoCivilApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColEstadoCivilApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColEstadoCivilApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColEstadoCivilApoF.Caption = "<b>CÓDIGO DO ESTADO CIVIL DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & _
    " - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - separado (a) judicialment" & _
    "e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união est" & _
    "ável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.ColEstadoCivilApoF.FieldName = "EstadoCivil"
        Me.ColEstadoCivilApoF.Name = "ColEstadoCivilApoF"
        Me.ColEstadoCivilApoF.Visible = True
        Me.ColEstadoCivilApoF.VisibleIndex = 18
        Me.ColEstadoCivilApoF.Width = 136
        '
        'ColDataNascimentoApoF
        '
        Me.ColDataNascimentoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoApoF.Caption = "<b>DATA DE NASCIMENTO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoApoF.FieldName = "DataNascimento"
        Me.ColDataNascimentoApoF.Name = "ColDataNascimentoApoF"
        Me.ColDataNascimentoApoF.Visible = True
        Me.ColDataNascimentoApoF.VisibleIndex = 19
        Me.ColDataNascimentoApoF.Width = 150
        '
        'ColSituacaoApoF
        '
        Me.ColSituacaoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSituacaoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSituacaoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSituacaoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSituacaoApoF.Caption = resources.GetString("ColSituacaoApoF.Caption")
        Me.ColSituacaoApoF.FieldName = "Situacao"
        Me.ColSituacaoApoF.Name = "ColSituacaoApoF"
        Me.ColSituacaoApoF.Visible = True
        Me.ColSituacaoApoF.VisibleIndex = 20
        Me.ColSituacaoApoF.Width = 148
        '
        'ColDataSituacaoApoF
        '
        Me.ColDataSituacaoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataSituacaoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataSituacaoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataSituacaoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataSituacaoApoF.Caption = "<b>DATA DA SITUAÇÃO </b><br>dd/mm/aaaa"
        Me.ColDataSituacaoApoF.FieldName = "DataSituacao"
        Me.ColDataSituacaoApoF.Name = "ColDataSituacaoApoF"
        Me.ColDataSituacaoApoF.Visible = True
        Me.ColDataSituacaoApoF.VisibleIndex = 21
        Me.ColDataSituacaoApoF.Width = 133
        '
        'ColDataIngressoServicoPublicoApoF
        '
        Me.ColDataIngressoServicoPublicoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoServicoPublicoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoServicoPublicoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoServicoPublicoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoServicoPublicoApoF.Caption = "<b>DATA DE INGRESSO NO SERVIÇO PÚBLICO</b>"
        Me.ColDataIngressoServicoPublicoApoF.FieldName = "DataIngressoServicoPublico"
        Me.ColDataIngressoServicoPublicoApoF.Name = "ColDataIngressoServicoPublicoApoF"
        Me.ColDataIngressoServicoPublicoApoF.Visible = True
        Me.ColDataIngressoServicoPublicoApoF.VisibleIndex = 22
        Me.ColDataIngressoServicoPublicoApoF.Width = 113
        '
        'ColDataIngressoEnteApoF
        '
        Me.ColDataIngressoEnteApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoEnteApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoEnteApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoEnteApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoEnteApoF.Caption = "<b>DATA DE INGRESSO NO ENTE</b><br>dd/mm/aaaa"
        Me.ColDataIngressoEnteApoF.FieldName = "DataIngressoEnte"
        Me.ColDataIngressoEnteApoF.Name = "ColDataIngressoEnteApoF"
        Me.ColDataIngressoEnteApoF.Visible = True
        Me.ColDataIngressoEnteApoF.VisibleIndex = 23
        Me.ColDataIngressoEnteApoF.Width = 119
        '
        'ColDataAposentadoriaApoF
        '
        Me.ColDataAposentadoriaApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataAposentadoriaApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataAposentadoriaApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataAposentadoriaApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataAposentadoriaApoF.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE APOSENTADORIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColDataAposentadoriaApoF.FieldName = "DataAposentadoria"
        Me.ColDataAposentadoriaApoF.Name = "ColDataAposentadoriaApoF"
        Me.ColDataAposentadoriaApoF.Visible = True
        Me.ColDataAposentadoriaApoF.VisibleIndex = 24
        Me.ColDataAposentadoriaApoF.Width = 127
        '
        'ColValorAposentadoriaApoF
        '
        Me.ColValorAposentadoriaApoF.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorAposentadoriaApoF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorAposentadoriaApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorAposentadoriaApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorAposentadoriaApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorAposentadoriaApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorAposentadoriaApoF.Caption = "<b>VALOR MENSAL DO BENEFÍCIO DE APOSENTADORIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor bruto em R$)"
        Me.ColValorAposentadoriaApoF.FieldName = "ValorAposentadoria"
        Me.ColValorAposentadoriaApoF.Name = "ColValorAposentadoriaApoF"
        Me.ColValorAposentadoriaApoF.Visible = True
        Me.ColValorAposentadoriaApoF.VisibleIndex = 25
        Me.ColValorAposentadoriaApoF.Width = 125
        '
        'ColValorContribuicaoApoF
        '
        Me.ColValorContribuicaoApoF.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorContribuicaoApoF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorContribuicaoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorContribuicaoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorContribuicaoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorContribuicaoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorContribuicaoApoF.Caption = "<b>VALOR MENSAL DA CONTRIBUIÇÃO  PREVIDENCIÁRIA</b>"
        Me.ColValorContribuicaoApoF.FieldName = "ValorContribuicao"
        Me.ColValorContribuicaoApoF.Name = "ColValorContribuicaoApoF"
        Me.ColValorContribuicaoApoF.Visible = True
        Me.ColValorContribuicaoApoF.VisibleIndex = 26
        Me.ColValorContribuicaoApoF.Width = 113
        '
        'ColIdentificadorParidadeApoF
        '
        Me.ColIdentificadorParidadeApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColIdentificadorParidadeApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColIdentificadorParidadeApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColIdentificadorParidadeApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColIdentificadorParidadeApoF.Caption = "<b>INDICADOR DE PARIDADE COM SERVIDORES ATIVOS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Não"
        Me.ColIdentificadorParidadeApoF.FieldName = "IdentificadorParidade"
        Me.ColIdentificadorParidadeApoF.Name = "ColIdentificadorParidadeApoF"
        Me.ColIdentificadorParidadeApoF.Visible = True
        Me.ColIdentificadorParidadeApoF.VisibleIndex = 28
        Me.ColIdentificadorParidadeApoF.Width = 143
        '
        'ColCondicaoAposentadoApoF
        '
        Me.ColCondicaoAposentadoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoAposentadoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoAposentadoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoAposentadoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoAposentadoApoF.Caption = "<b>CÓDIGO DA CONDIÇÃO DO APOSENTADO </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoAposentadoApoF.FieldName = "CondicaoAposentado"
        Me.ColCondicaoAposentadoApoF.Name = "ColCondicaoAposentadoApoF"
        Me.ColCondicaoAposentadoApoF.Visible = True
        Me.ColCondicaoAposentadoApoF.VisibleIndex = 29
        Me.ColCondicaoAposentadoApoF.Width = 101
        '
        'ColValorMensalCompensacaoApoF
        '
        Me.ColValorMensalCompensacaoApoF.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorMensalCompensacaoApoF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorMensalCompensacaoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorMensalCompensacaoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorMensalCompensacaoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorMensalCompensacaoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorMensalCompensacaoApoF.Caption = "<b>VALOR MENSAL DA COMPENSAÇÃO PREVIDENCIÁRIA</b><br>(valor em R$)"
        Me.ColValorMensalCompensacaoApoF.FieldName = "ValorMensalCompensacao"
        Me.ColValorMensalCompensacaoApoF.Name = "ColValorMensalCompensacaoApoF"
        Me.ColValorMensalCompensacaoApoF.Visible = True
        Me.ColValorMensalCompensacaoApoF.VisibleIndex = 27
        Me.ColValorMensalCompensacaoApoF.Width = 120
        '
        'ColPrevidenciaComplementarApoF
        '
        Me.ColPrevidenciaComplementarApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarApoF.Caption = "<b>INDICADOR DE PREVIDÊNCIA COMPLEMENTAR</b>(aposentado sujeito ao teto do RGPS em " & _
    "decorrência de instituição pelo ente de regime de previdência complementar)<br>1" & _
    " - Sim<br>2 - Não"
        Me.ColPrevidenciaComplementarApoF.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarApoF.Name = "ColPrevidenciaComplementarApoF"
        Me.ColPrevidenciaComplementarApoF.Visible = True
        Me.ColPrevidenciaComplementarApoF.VisibleIndex = 30
        Me.ColPrevidenciaComplementarApoF.Width = 158
        '
        'ColTetoConstitucionalApoF
        '
        Me.ColTetoConstitucionalApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalApoF.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO</b>(DOS SERVIDORES DO RESPECTIVO " & _
    "PODER)<br>(Art. 37, XI, da CF)<br>Em R$"
        Me.ColTetoConstitucionalApoF.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalApoF.Name = "ColTetoConstitucionalApoF"
        Me.ColTetoConstitucionalApoF.Visible = True
        Me.ColTetoConstitucionalApoF.VisibleIndex = 31
        Me.ColTetoConstitucionalApoF.Width = 172
        '
        'ColNumeroDependentesApoF
        '
        Me.ColNumeroDependentesApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNumeroDependentesApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNumeroDependentesApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNumeroDependentesApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNumeroDependentesApoF.Caption = "<b>NÚMERO DE DEPENDENTES DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(habilitados para benefício de pens" & _
    "ão por morte)"
        Me.ColNumeroDependentesApoF.FieldName = "NumeroDependentes"
        Me.ColNumeroDependentesApoF.Name = "ColNumeroDependentesApoF"
        Me.ColNumeroDependentesApoF.Visible = True
        Me.ColNumeroDependentesApoF.VisibleIndex = 32
        Me.ColNumeroDependentesApoF.Width = 166
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.pensionistaFalecidosGridControl)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(793, 438)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Pensionistas falecidos"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'pensionistaFalecidosGridControl
        '
        Me.pensionistaFalecidosGridControl.DataSource = Me.AtuarialPensionistaFalecidosBindingSource
        Me.pensionistaFalecidosGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pensionistaFalecidosGridControl.Location = New System.Drawing.Point(3, 3)
        Me.pensionistaFalecidosGridControl.MainView = Me.pensionistaFalecidosGridView
        Me.pensionistaFalecidosGridControl.Name = "pensionistaFalecidosGridControl"
        Me.pensionistaFalecidosGridControl.Size = New System.Drawing.Size(787, 432)
        Me.pensionistaFalecidosGridControl.TabIndex = 26
        Me.pensionistaFalecidosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.pensionistaFalecidosGridView})
        '
        'AtuarialPensionistaFalecidosBindingSource
        '
        Me.AtuarialPensionistaFalecidosBindingSource.DataSource = GetType(Business.AtuarialPensionistaFalecidos)
        '
        'pensionistaFalecidosGridView
        '
        Me.pensionistaFalecidosGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pensionistaFalecidosGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.pensionistaFalecidosGridView.ColumnPanelRowHeight = 150
        Me.pensionistaFalecidosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoPF, Me.ColMesPF, Me.ColCodigoEnteIBGEPF, Me.ColNomeEntePF, Me.ColUFEntePF, Me.ColComposicaoMassaPF, Me.ColComposicaoMassa2PF, Me.ColCNPJPF, Me.ColNomeEntidadePF, Me.ColPoderPF, Me.ColTipoPF, Me.ColIndentificacaoInstituidorA1PF, Me.ColInstituidorMatriculaA2PF, Me.ColInstituidorCPFA3PF, Me.ColInstituidorPISA4PF, Me.ColInstituidordataNascimentoA5PF, Me.ColInstituidorDataFalecimentoA6PF, Me.ColPensionistaCPFB1PF, Me.ColPensionistaMatriculaB2PF, Me.CoPensionistaSexoB3PF, Me.ColPensionistaNascimentoB4PF, Me.ColSituacaoB5PF, Me.ColDataSituacaoB6PF, Me.ColTipoRelecaoPenSegB7PF, Me.ColInicioPensaoPF, Me.ColValorBeneficioPF, Me.ColValorTotalPensaoPF, Me.ColValorPercentualQuotaPF, Me.ColValorContribuicaoPF, Me.ColValorMensalCompensacaoPF, Me.ColIdentificadorParidadePF, Me.ColCondicaoPensionistaPF, Me.ColDuracaoBeneficioPF, Me.ColTempoDeducaoBeneficioPF, Me.ColPrevidenciaComplementarPF, Me.ColTetoConstitucionalPF})
        Me.pensionistaFalecidosGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.pensionistaFalecidosGridView.GridControl = Me.pensionistaFalecidosGridControl
        Me.pensionistaFalecidosGridView.Name = "pensionistaFalecidosGridView"
        Me.pensionistaFalecidosGridView.OptionsBehavior.Editable = False
        Me.pensionistaFalecidosGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.pensionistaFalecidosGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.pensionistaFalecidosGridView.OptionsView.ColumnAutoWidth = False
        Me.pensionistaFalecidosGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.pensionistaFalecidosGridView.OptionsView.ShowAutoFilterRow = True
        Me.pensionistaFalecidosGridView.OptionsView.ShowGroupPanel = False
        Me.pensionistaFalecidosGridView.OptionsView.ShowIndicator = False
        Me.pensionistaFalecidosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.ColCondicaoPensionistaPF, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoPF
        '
        Me.ColAnoPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoPF.Caption = "<b>ANO DE REFERÊNCIA</b> (ANO DO EXERCÍCIO DA DRAA)"
        Me.ColAnoPF.FieldName = "Ano"
        Me.ColAnoPF.Name = "ColAnoPF"
        Me.ColAnoPF.Visible = True
        Me.ColAnoPF.VisibleIndex = 0
        Me.ColAnoPF.Width = 102
        '
        'ColMesPF
        '
        Me.ColMesPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMesPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMesPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMesPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMesPF.Caption = "<b>MÊS DE REFERÊNCIA</b> (MÊS DO EXERCÍCIO DA DRAA)"
        Me.ColMesPF.FieldName = "Mes"
        Me.ColMesPF.Name = "ColMesPF"
        Me.ColMesPF.Visible = True
        Me.ColMesPF.VisibleIndex = 1
        Me.ColMesPF.Width = 82
        '
        'ColCodigoEnteIBGEPF
        '
        Me.ColCodigoEnteIBGEPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCodigoEnteIBGEPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCodigoEnteIBGEPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCodigoEnteIBGEPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCodigoEnteIBGEPF.Caption = "<b>CODIGO DO ENTE NO IBGE</b>"
        Me.ColCodigoEnteIBGEPF.FieldName = "CodigoEnteIBGE"
        Me.ColCodigoEnteIBGEPF.Name = "ColCodigoEnteIBGEPF"
        Me.ColCodigoEnteIBGEPF.Visible = True
        Me.ColCodigoEnteIBGEPF.VisibleIndex = 2
        '
        'ColNomeEntePF
        '
        Me.ColNomeEntePF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEntePF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEntePF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEntePF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEntePF.Caption = "<b>NOME DO ENTE</b>"
        Me.ColNomeEntePF.FieldName = "NomeEnte"
        Me.ColNomeEntePF.Name = "ColNomeEntePF"
        Me.ColNomeEntePF.Visible = True
        Me.ColNomeEntePF.VisibleIndex = 3
        '
        'ColUFEntePF
        '
        Me.ColUFEntePF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColUFEntePF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColUFEntePF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColUFEntePF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColUFEntePF.Caption = "<b>SIGLA DA UF DO ENTE</b>"
        Me.ColUFEntePF.FieldName = "UFEnte"
        Me.ColUFEntePF.Name = "ColUFEntePF"
        Me.ColUFEntePF.Visible = True
        Me.ColUFEntePF.VisibleIndex = 4
        '
        'ColComposicaoMassaPF
        '
        Me.ColComposicaoMassaPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassaPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassaPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassaPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassaPF.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.ColComposicaoMassaPF.FieldName = "ComposicaoMassa"
        Me.ColComposicaoMassaPF.Name = "ColComposicaoMassaPF"
        Me.ColComposicaoMassaPF.Visible = True
        Me.ColComposicaoMassaPF.VisibleIndex = 5
        Me.ColComposicaoMassaPF.Width = 162
        '
        'ColComposicaoMassa2PF
        '
        Me.ColComposicaoMassa2PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassa2PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassa2PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassa2PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassa2PF.Caption = resources.GetString("ColComposicaoMassa2PF.Caption")
        Me.ColComposicaoMassa2PF.FieldName = "ComposicaoMassa2"
        Me.ColComposicaoMassa2PF.Name = "ColComposicaoMassa2PF"
        Me.ColComposicaoMassa2PF.Visible = True
        Me.ColComposicaoMassa2PF.VisibleIndex = 6
        Me.ColComposicaoMassa2PF.Width = 181
        '
        'ColCNPJPF
        '
        Me.ColCNPJPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJPF.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade que realiza o pagamento da pensão por mo" & _
    "rte, conforme informado no DIPR e DRAA)"
    End Sub
End Class
