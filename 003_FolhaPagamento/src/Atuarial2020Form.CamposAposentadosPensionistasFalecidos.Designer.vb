Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Partial Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColCPFApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColPISPASEPApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColSexoApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColEstadoCivilApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataNascimentoApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataIngressoEnteApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataAposentadoriaApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColValorAposentadoriaApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColValorContribuicaoApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColIdentificadorParidadeApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCondicaoAposentadoApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColPrevidenciaComplementarApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTetoConstitucionalApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColNumeroDependentesApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataNascimentoDependenteD1ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCondicaoDependenteD1ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTipoDependenciaD1ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataNascimentoDependenteD2ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCondicaoDependenteD2ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTipoDependenciaD2ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataNascimentoDependenteD3ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCondicaoDependenteD3ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTipoDependenciaD3ApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents pensionistaFalecidosGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents pensionistaFalecidosGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColAnoPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColMesPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColComposicaoMassaPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColComposicaoMassa2PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCNPJPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColPoderPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTipoPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColIndentificacaoInstituidorA1PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColInstituidorMatriculaA2PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColInstituidorCPFA3PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColInstituidorPISA4PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColInstituidordataNascimentoA5PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColInstituidorDataFalecimentoA6PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColPensionistaCPFB1PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColPensionistaMatriculaB2PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CoPensionistaSexoB3PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColPensionistaNascimentoB4PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTipoRelecaoPenSegB7PF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColInicioPensaoPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColValorBeneficioPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColValorTotalPensaoPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColValorPercentualQuotaPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColValorContribuicaoPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColValorMensalCompensacaoPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColIdentificadorParidadePF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCondicaoPensionistaPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDuracaoBeneficioPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTempoDeducaoBeneficioPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColPrevidenciaComplementarPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTetoConstitucionalPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColSituacaoApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDataSituacaoApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AtuarialAtivosFalecidosExoneradosBindingSource As BindingSource
    Friend WithEvents ColTempoContribuicaoAntRGPSAF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColTempoContribuicaoAntRPPSAF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AtuarialAposentadosFalecidosBindingSource As BindingSource
    Friend WithEvents ColValorMensalCompensacaoApoF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AtuarialPensionistaFalecidosBindingSource As BindingSource
    Friend WithEvents ColNomeEntidadePF As GridColumn
    Friend WithEvents ColSituacaoB5PF As GridColumn
    Friend WithEvents ColDataSituacaoB6PF As GridColumn
End Class
