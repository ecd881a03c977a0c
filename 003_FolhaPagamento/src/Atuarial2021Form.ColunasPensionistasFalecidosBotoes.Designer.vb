Partial Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2021Form))
        Me.ColCNPJPF.FieldName = "CNPJ"
        Me.ColCNPJPF.Name = "ColCNPJPF"
        Me.ColCNPJPF.Visible = True
        Me.ColCNPJPF.VisibleIndex = 7
        Me.ColCNPJPF.Width = 153
        Me.ColNomeEntidadePF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEntidadePF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEntidadePF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEntidadePF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEntidadePF.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.ColNomeEntidadePF.FieldName = "NomeEntidade"
        Me.ColNomeEntidadePF.Name = "ColNomeEntidadePF"
        Me.ColNomeEntidadePF.Visible = True
        Me.ColNomeEntidadePF.VisibleIndex = 8
        Me.ColNomeEntidadePF.Width = 115
        Me.ColPoderPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPoderPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPoderPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPoderPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPoderPF.Caption = "<b>CÓDIGO DO PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.ColPoderPF.FieldName = "Poder"
        Me.ColPoderPF.Name = "ColPoderPF"
        Me.ColPoderPF.Visible = True
        Me.ColPoderPF.VisibleIndex = 9
        Me.ColPoderPF.Width = 133
        Me.ColTipoPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoPF.Caption = "<b>CÓDIGO DO TIPO DE PODER</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta"
        Me.ColTipoPF.FieldName = "Tipo"
        Me.ColTipoPF.Name = "ColTipoPF"
        Me.ColTipoPF.Visible = True
        Me.ColTipoPF.VisibleIndex = 10
        Me.ColTipoPF.Width = 144
        Me.ColIndentificacaoInstituidorA1PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColIndentificacaoInstituidorA1PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColIndentificacaoInstituidorA1PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColIndentificacaoInstituidorA1PF.Caption = "<b>CÓDIGO DO TIPO DE INSTITUIDOR</b><br>1 - Civis - Servidores Ativos<br>2 - Civis " & _
            "- Aposentados<br>3 - Militares - Ativos<br>4 - Militares - Inativos (Reserva ou Ref" & _
            "orma)"
        Me.ColIndentificacaoInstituidorA1PF.FieldName = "IndentificacaoInstituidorA1"
        Me.ColIndentificacaoInstituidorA1PF.Name = "ColIndentificacaoInstituidorA1PF"
        Me.ColIndentificacaoInstituidorA1PF.Visible = True
        Me.ColIndentificacaoInstituidorA1PF.VisibleIndex = 11
        Me.ColIndentificacaoInstituidorA1PF.Width = 183
        Me.ColInstituidorMatriculaA2PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInstituidorMatriculaA2PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInstituidorMatriculaA2PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInstituidorMatriculaA2PF.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b><br>(matrícula)"
        Me.ColInstituidorMatriculaA2PF.FieldName = "InstituidorMatricula"
        Me.ColInstituidorMatriculaA2PF.Name = "ColInstituidorMatriculaA2PF"
        Me.ColInstituidorMatriculaA2PF.Visible = True
        Me.ColInstituidorMatriculaA2PF.VisibleIndex = 12
        Me.ColInstituidorMatriculaA2PF.Width = 164
        Me.ColInstituidorCPFA3PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInstituidorCPFA3PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInstituidorCPFA3PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInstituidorCPFA3PF.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b><br>(CPF)"
        Me.ColInstituidorCPFA3PF.FieldName = "InstituidorCPF"
        Me.ColInstituidorCPFA3PF.Name = "ColInstituidorCPFA3PF"
        Me.ColInstituidorCPFA3PF.Visible = True
        Me.ColInstituidorCPFA3PF.VisibleIndex = 13
        Me.ColInstituidorCPFA3PF.Width = 164
        Me.ColInstituidorPISA4PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInstituidorPISA4PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInstituidorPISA4PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColInstituidorPISA4PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInstituidorPISA4PF.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b><br>(PIS-PASEP)"
        Me.ColInstituidorPISA4PF.FieldName = "InstituidorPIS"
        Me.ColInstituidorPISA4PF.Name = "ColInstituidorPISA4PF"
        Me.ColInstituidorPISA4PF.Visible = True
        Me.ColInstituidorPISA4PF.VisibleIndex = 14
        Me.ColInstituidorPISA4PF.Width = 180
        Me.ColInstituidordataNascimentoA5PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInstituidordataNascimentoA5PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInstituidordataNascimentoA5PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColInstituidordataNascimentoA5PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInstituidordataNascimentoA5PF.Caption = "<b>DATA DE NASCIMENTO DO INSTITUIDOR DA PENSÃO</b>"
        Me.ColInstituidordataNascimentoA5PF.FieldName = "InstituidorDataNascimento"
        Me.ColInstituidordataNascimentoA5PF.Name = "ColInstituidordataNascimentoA5PF"
        Me.ColInstituidordataNascimentoA5PF.Visible = True
        Me.ColInstituidordataNascimentoA5PF.VisibleIndex = 15
        Me.ColInstituidordataNascimentoA5PF.Width = 129
        Me.ColInstituidorDataFalecimentoA6PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInstituidorDataFalecimentoA6PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInstituidorDataFalecimentoA6PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColInstituidorDataFalecimentoA6PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInstituidorDataFalecimentoA6PF.Caption = "<b>DATA DO FALECIMENTO DO INSTITUIDOR DA PENSÃO</b>"
        Me.ColInstituidorDataFalecimentoA6PF.FieldName = "InstituidorDataFalecimento"
        Me.ColInstituidorDataFalecimentoA6PF.Name = "ColInstituidorDataFalecimentoA6PF"
        Me.ColInstituidorDataFalecimentoA6PF.Visible = True
        Me.ColInstituidorDataFalecimentoA6PF.VisibleIndex = 16
        Me.ColInstituidorDataFalecimentoA6PF.Width = 133
        Me.ColPensionistaCPFB1PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPensionistaCPFB1PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPensionistaCPFB1PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPensionistaCPFB1PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPensionistaCPFB1PF.Caption = "<b> IDENTIFICAÇÃO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.ColPensionistaCPFB1PF.FieldName = "PensionistaCPF"
        Me.ColPensionistaCPFB1PF.Name = "ColPensionistaCPFB1PF"
        Me.ColPensionistaCPFB1PF.Visible = True
        Me.ColPensionistaCPFB1PF.VisibleIndex = 17
        Me.ColPensionistaCPFB1PF.Width = 142
        Me.ColPensionistaMatriculaB2PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPensionistaMatriculaB2PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPensionistaMatriculaB2PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPensionistaMatriculaB2PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPensionistaMatriculaB2PF.Caption = "<b>IDENTIFICAÇÃO DO PENSIONISTA</b><br>(MATRÍCULA)"
        Me.ColPensionistaMatriculaB2PF.FieldName = "PensionistaMatricula"
        Me.ColPensionistaMatriculaB2PF.Name = "ColPensionistaMatriculaB2PF"
        Me.ColPensionistaMatriculaB2PF.Visible = True
        Me.ColPensionistaMatriculaB2PF.VisibleIndex = 18
        Me.ColPensionistaMatriculaB2PF.Width = 127
        Me.CoPensionistaSexoB3PF.AppearanceHeader.Options.UseTextOptions = True
        Me.CoPensionistaSexoB3PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CoPensionistaSexoB3PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.CoPensionistaSexoB3PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.CoPensionistaSexoB3PF.Caption = "<b>CÓDIGO DO SEXO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.CoPensionistaSexoB3PF.FieldName = "PensionistaSexo"
        Me.CoPensionistaSexoB3PF.Name = "CoPensionistaSexoB3PF"
        Me.CoPensionistaSexoB3PF.Visible = True
        Me.CoPensionistaSexoB3PF.VisibleIndex = 19
        Me.CoPensionistaSexoB3PF.Width = 161
        Me.ColPensionistaNascimentoB4PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPensionistaNascimentoB4PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPensionistaNascimentoB4PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPensionistaNascimentoB4PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPensionistaNascimentoB4PF.Caption = "<b>DATA DE NASCIMENTO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColPensionistaNascimentoB4PF.FieldName = "PensionistaNascimento"
        Me.ColPensionistaNascimentoB4PF.Name = "ColPensionistaNascimentoB4PF"
        Me.ColPensionistaNascimentoB4PF.Visible = True
        Me.ColPensionistaNascimentoB4PF.VisibleIndex = 20
        Me.ColPensionistaNascimentoB4PF.Width = 146
        Me.ColSituacaoB5PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSituacaoB5PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSituacaoB5PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSituacaoB5PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSituacaoB5PF.Caption = resources.GetString("ColSituacaoB5PF.Caption")
        Me.ColSituacaoB5PF.FieldName = "Situacao"
        Me.ColSituacaoB5PF.Name = "ColSituacaoB5PF"
        Me.ColSituacaoB5PF.Visible = True
        Me.ColSituacaoB5PF.VisibleIndex = 21
        Me.ColSituacaoB5PF.Width = 218
        Me.ColDataSituacaoB6PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataSituacaoB6PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataSituacaoB6PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataSituacaoB6PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataSituacaoB6PF.Caption = "<b>DATA DA SITUAÇÃO </b>"
        Me.ColDataSituacaoB6PF.FieldName = "DataSituacao"
        Me.ColDataSituacaoB6PF.Name = "ColDataSituacaoB6PF"
        Me.ColDataSituacaoB6PF.Visible = True
        Me.ColDataSituacaoB6PF.VisibleIndex = 22
        Me.ColDataSituacaoB6PF.Width = 134
        Me.ColTipoRelecaoPenSegB7PF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoRelecaoPenSegB7PF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoRelecaoPenSegB7PF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoRelecaoPenSegB7PF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoRelecaoPenSegB7PF.Caption = resources.GetString("ColTipoRelecaoPenSegB7PF.Caption")
        Me.ColTipoRelecaoPenSegB7PF.FieldName = "TipoRelacaoPenSeg"
        Me.ColTipoRelecaoPenSegB7PF.Name = "ColTipoRelecaoPenSegB7PF"
        Me.ColTipoRelecaoPenSegB7PF.Visible = True
        Me.ColTipoRelecaoPenSegB7PF.VisibleIndex = 23
        Me.ColTipoRelecaoPenSegB7PF.Width = 249
        Me.ColInicioPensaoPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColInicioPensaoPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColInicioPensaoPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColInicioPensaoPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColInicioPensaoPF.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE PENSÃO</b>"
        Me.ColInicioPensaoPF.FieldName = "InicioPensao"
        Me.ColInicioPensaoPF.Name = "ColInicioPensaoPF"
        Me.ColInicioPensaoPF.Visible = True
        Me.ColInicioPensaoPF.VisibleIndex = 24
        Me.ColInicioPensaoPF.Width = 129
        Me.ColValorBeneficioPF.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorBeneficioPF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorBeneficioPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorBeneficioPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorBeneficioPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorBeneficioPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorBeneficioPF.Caption = "<b>VALOR MENSAL DO BENEFÍCIO DE PENSÃO</b>"
        Me.ColValorBeneficioPF.FieldName = "ValorBeneficio"
        Me.ColValorBeneficioPF.Name = "ColValorBeneficioPF"
        Me.ColValorBeneficioPF.Visible = True
        Me.ColValorBeneficioPF.VisibleIndex = 25
        Me.ColValorBeneficioPF.Width = 167
        Me.ColValorTotalPensaoPF.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorTotalPensaoPF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorTotalPensaoPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorTotalPensaoPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorTotalPensaoPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorTotalPensaoPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorTotalPensaoPF.Caption = "<b>VALOR TOTAL DA PENSÃO</b>"
        Me.ColValorTotalPensaoPF.FieldName = "ValorTotalPensao"
        Me.ColValorTotalPensaoPF.Name = "ColValorTotalPensaoPF"
        Me.ColValorTotalPensaoPF.Visible = True
        Me.ColValorTotalPensaoPF.VisibleIndex = 26
        Me.ColValorTotalPensaoPF.Width = 160
        Me.ColValorPercentualQuotaPF.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorPercentualQuotaPF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorPercentualQuotaPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorPercentualQuotaPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorPercentualQuotaPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorPercentualQuotaPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorPercentualQuotaPF.Caption = "<b>VALOR PERCENTUAL DA QUOTA RECEBIDA PELO PENSIONISTA</b>"
        Me.ColValorPercentualQuotaPF.FieldName = "ValorPercentualQuota"
        Me.ColValorPercentualQuotaPF.Name = "ColValorPercentualQuotaPF"
        Me.ColValorPercentualQuotaPF.Visible = True
        Me.ColValorPercentualQuotaPF.VisibleIndex = 27
        Me.ColValorPercentualQuotaPF.Width = 152
        Me.ColValorContribuicaoPF.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorContribuicaoPF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorContribuicaoPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorContribuicaoPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorContribuicaoPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorContribuicaoPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorContribuicaoPF.Caption = resources.GetString("ColValorContribuicaoPF.Caption")
        Me.ColValorContribuicaoPF.FieldName = "ValorContribuicao"
        Me.ColValorContribuicaoPF.Name = "ColValorContribuicaoPF"
        Me.ColValorContribuicaoPF.Visible = True
        Me.ColValorContribuicaoPF.VisibleIndex = 28
        Me.ColValorContribuicaoPF.Width = 200
        Me.ColValorMensalCompensacaoPF.AppearanceCell.Options.UseTextOptions = True
        Me.ColValorMensalCompensacaoPF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColValorMensalCompensacaoPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColValorMensalCompensacaoPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColValorMensalCompensacaoPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColValorMensalCompensacaoPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColValorMensalCompensacaoPF.Caption = "<b>VALOR MENSAL DA COMPENSAÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ColValorMensalCompensacaoPF.FieldName = "ValorCompensacao"
        Me.ColValorMensalCompensacaoPF.Name = "ColValorMensalCompensacaoPF"
        Me.ColValorMensalCompensacaoPF.Visible = True
        Me.ColValorMensalCompensacaoPF.VisibleIndex = 29
        Me.ColValorMensalCompensacaoPF.Width = 118
        Me.ColIdentificadorParidadePF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColIdentificadorParidadePF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColIdentificadorParidadePF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColIdentificadorParidadePF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColIdentificadorParidadePF.Caption = "<b>INDICADOR DE PARIDADE COM SERVIDORES ATIVOS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Não"
        Me.ColIdentificadorParidadePF.FieldName = "IdentificadorParidade"
        Me.ColIdentificadorParidadePF.Name = "ColIdentificadorParidadePF"
        Me.ColIdentificadorParidadePF.Visible = True
        Me.ColIdentificadorParidadePF.VisibleIndex = 30
        Me.ColIdentificadorParidadePF.Width = 168
        Me.ColCondicaoPensionistaPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoPensionistaPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoPensionistaPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoPensionistaPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoPensionistaPF.Caption = "<b>CONDIÇÃO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoPensionistaPF.FieldName = "CondicaoPensionista"
        Me.ColCondicaoPensionistaPF.Name = "ColCondicaoPensionistaPF"
        Me.ColCondicaoPensionistaPF.Visible = True
        Me.ColCondicaoPensionistaPF.VisibleIndex = 31
        Me.ColCondicaoPensionistaPF.Width = 187
        Me.ColDuracaoBeneficioPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDuracaoBeneficioPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDuracaoBeneficioPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDuracaoBeneficioPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDuracaoBeneficioPF.Caption = "<b>DURAÇÃO DO BENEFÍCIO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Vitalício" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Temporário"
        Me.ColDuracaoBeneficioPF.FieldName = "DuracaoBeneficio"
        Me.ColDuracaoBeneficioPF.Name = "ColDuracaoBeneficioPF"
        Me.ColDuracaoBeneficioPF.Visible = True
        Me.ColDuracaoBeneficioPF.VisibleIndex = 32
        Me.ColDuracaoBeneficioPF.Width = 165
        Me.ColTempoDeducaoBeneficioPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoDeducaoBeneficioPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoDeducaoBeneficioPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoDeducaoBeneficioPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoDeducaoBeneficioPF.Caption = "<b>TEMPO DE DURAÇÃO DO BENEFÍCIO</b>"
        Me.ColTempoDeducaoBeneficioPF.FieldName = "TempoDeducaoBeneficio"
        Me.ColTempoDeducaoBeneficioPF.Name = "ColTempoDeducaoBeneficioPF"
        Me.ColTempoDeducaoBeneficioPF.Visible = True
        Me.ColTempoDeducaoBeneficioPF.VisibleIndex = 33
        Me.ColTempoDeducaoBeneficioPF.Width = 125
        Me.ColPrevidenciaComplementarPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarPF.Caption = "<b>INDICADOR DE PREVIDÊNCIA COMPLEMENTAR</b><br>(aposentado sujeito ao teto do RGPS" & _
            " em decorrência de instituição pelo ente de regime de previdência complementar)<" & _
            "br>1 - Sim<br>2 - Não"
        Me.ColPrevidenciaComplementarPF.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarPF.Name = "ColPrevidenciaComplementarPF"
        Me.ColPrevidenciaComplementarPF.Visible = True
        Me.ColPrevidenciaComplementarPF.VisibleIndex = 34
        Me.ColPrevidenciaComplementarPF.Width = 123
        Me.ColTetoConstitucionalPF.AppearanceCell.Options.UseTextOptions = True
        Me.ColTetoConstitucionalPF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColTetoConstitucionalPF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalPF.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO</b>  (DOS SERVIDORES DO RESPECTI" & _
            "VO PODER)<br>(Art. 37, XI, da CF)"
        Me.ColTetoConstitucionalPF.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalPF.Name = "ColTetoConstitucionalPF"
        Me.ColTetoConstitucionalPF.Visible = True
        Me.ColTetoConstitucionalPF.VisibleIndex = 35
        Me.ColTetoConstitucionalPF.Width = 148
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.consultarButton, Me.exportarButton, Me.ajudaButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(825, 25)
        Me.botoesToolStrip.TabIndex = 15
        Me.consultarButton.Image = My.Resources.Resources.pesquisarButton
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(78, 22)
        Me.consultarButton.Text = "&Consultar"
        Me.exportarButton.Enabled = False
        Me.exportarButton.Image = My.Resources.Resources.excel1
        Me.exportarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.exportarButton.Name = "exportarButton"
        Me.exportarButton.Size = New System.Drawing.Size(116, 22)
        Me.exportarButton.Text = "&Exportar Planilha"
        Me.ajudaButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ajudaButton.Image = My.Resources.Resources.info
        Me.ajudaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ajudaButton.Name = "ajudaButton"
        Me.ajudaButton.Size = New System.Drawing.Size(213, 22)
        Me.ajudaButton.Text = "Atuária - Leiautes - Demonstrativos"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 553)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Atuarial2021Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerador Atuarial - SPREV/MF [Atuarial2021Form]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.atuarialProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.ativosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialAtivosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ativosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.aposentadosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialAposentadosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aposentadosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.pensionistasGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialPensionistaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pensionistasGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.dependentesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialDependentesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dependentesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.ativoFalecidosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialAtivosFalecidosExoneradosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ativoFalecidosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.aposentadoFalecidosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialAposentadosFalecidosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aposentadoFalecidosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.pensionistaFalecidosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialPensionistaFalecidosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pensionistaFalecidosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
