Partial Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

    'NOTE: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2020Form))
        Me.ColNomeCargoAF.FieldName = "NomeCargo"
        Me.ColNomeCargoAF.Name = "ColNomeCargoAF"
        Me.ColNomeCargoAF.Visible = True
        Me.ColNomeCargoAF.VisibleIndex = 24
        Me.ColNomeCargoAF.Width = 152
        Me.ColBaseCalculoMensalAF.AppearanceCell.Options.UseTextOptions = True
        Me.ColBaseCalculoMensalAF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColBaseCalculoMensalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColBaseCalculoMensalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColBaseCalculoMensalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColBaseCalculoMensalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColBaseCalculoMensalAF.Caption = "<b>BASE DE CÁLCULO MENSAL DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Valor Bruto " &
    "da Remuneração de Contribuição em R$)"
        Me.ColBaseCalculoMensalAF.FieldName = "BaseCalculoMensal"
        Me.ColBaseCalculoMensalAF.Name = "ColBaseCalculoMensalAF"
        Me.ColBaseCalculoMensalAF.Visible = True
        Me.ColBaseCalculoMensalAF.VisibleIndex = 25
        Me.ColBaseCalculoMensalAF.Width = 156
        Me.ColRemuneracaoMensalAF.AppearanceCell.Options.UseTextOptions = True
        Me.ColRemuneracaoMensalAF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColRemuneracaoMensalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColRemuneracaoMensalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColRemuneracaoMensalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColRemuneracaoMensalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColRemuneracaoMensalAF.Caption = "<b>REMUNERAÇÃO MENSAL TOTAL DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Valor Bruto Total " &
    "da Remuneração em R$)"
        Me.ColRemuneracaoMensalAF.FieldName = "RemuneracaoMensal"
        Me.ColRemuneracaoMensalAF.Name = "ColRemuneracaoMensalAF"
        Me.ColRemuneracaoMensalAF.Visible = True
        Me.ColRemuneracaoMensalAF.VisibleIndex = 26
        Me.ColRemuneracaoMensalAF.Width = 161
        Me.ColContribuicaoMensalAF.AppearanceCell.Options.UseTextOptions = True
        Me.ColContribuicaoMensalAF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColContribuicaoMensalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColContribuicaoMensalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColContribuicaoMensalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColContribuicaoMensalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColContribuicaoMensalAF.Caption = "<b>CONTRIBUIÇÃO MENSAL </b>(valor da contribuição mensal do segurado para o RPPS na" &
    " competência da base de dados da avaliação atuarial)<br>(em R$)"
        Me.ColContribuicaoMensalAF.FieldName = "ContribuicaoMensal"
        Me.ColContribuicaoMensalAF.Name = "ColContribuicaoMensalAF"
        Me.ColContribuicaoMensalAF.Visible = True
        Me.ColContribuicaoMensalAF.VisibleIndex = 27
        Me.ColContribuicaoMensalAF.Width = 160
        Me.ColTempoContribuicaoAntRGPSAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContribuicaoAntRGPSAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContribuicaoAntRGPSAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContribuicaoAntRGPSAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContribuicaoAntRGPSAF.Caption = "<b>" & _
    "TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO ENTE PARA O RGPS</b" & _
    "><br>(em dias)"
        Me.ColTempoContribuicaoAntRGPSAF.FieldName = "TempoContribuicaoAntRGPS"
        Me.ColTempoContribuicaoAntRGPSAF.Name = "ColTempoContribuicaoAntRGPSAF"
        Me.ColTempoContribuicaoAntRGPSAF.Visible = True
        Me.ColTempoContribuicaoAntRGPSAF.VisibleIndex = 28
        Me.ColTempoContribuicaoAntRGPSAF.Width = 186
        Me.ColTempoContribuicaoAntRPPSAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContribuicaoAntRPPSAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContribuicaoAntRPPSAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContribuicaoAntRPPSAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContribuicaoAntRPPSAF.Caption = "<b>" & _
    "TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO ENTE PARA OUTROS R" & _
    "PPS</b><br>(em dias)"
        Me.ColTempoContribuicaoAntRPPSAF.FieldName = "TempoContribuicaoAntRPPS"
        Me.ColTempoContribuicaoAntRPPSAF.Name = "ColTempoContribuicaoAntRPPSAF"
        Me.ColTempoContribuicaoAntRPPSAF.Visible = True
        Me.ColTempoContribuicaoAntRPPSAF.VisibleIndex = 29
        Me.ColTempoContribuicaoAntRPPSAF.Width = 181
        Me.ColSeguradoAbonoPermanenciaAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSeguradoAbonoPermanenciaAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSeguradoAbonoPermanenciaAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSeguradoAbonoPermanenciaAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSeguradoAbonoPermanenciaAF.Caption = "<b>SEGURADO EM ABONO DE PERMANÊNC" & _
    "IA </b>1 - Sim<br>2 - Não"
        Me.ColSeguradoAbonoPermanenciaAF.FieldName = "SeguradoAbonoPermanencia"
        Me.ColSeguradoAbonoPermanenciaAF.Name = "ColSeguradoAbonoPermanenciaAF"
        Me.ColSeguradoAbonoPermanenciaAF.Visible = True
        Me.ColSeguradoAbonoPermanenciaAF.VisibleIndex = 30
        Me.ColSeguradoAbonoPermanenciaAF.Width = 88
        Me.ColDataInicioAboPermAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataInicioAboPermAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataInicioAboPermAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataInicioAboPermAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataInicioAboPermAF.Caption = "<b>DATA DE INÍCIO DE ABONO DE PERMANÊNCIA DO SERVIDOR ATIVO</b>dd/mm/aaaa"
        Me.ColDataInicioAboPermAF.FieldName = "DataInicioAboPerm"
        Me.ColDataInicioAboPermAF.Name = "ColDataInicioAboPermAF"
        Me.ColDataInicioAboPermAF.Visible = True
        Me.ColDataInicioAboPermAF.VisibleIndex = 31
        Me.ColDataInicioAboPermAF.Width = 113
        Me.ColPrevidenciaComplementarAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarAF.Caption = "<b>PREVIDÊNCIA COMPLEMENTAR</b><br>(servidor sujeito ao teto do RGPS em decorrência " &
    "de instituição pelo ente de regime de previdência complementar)<br>1 - Sim<br>2 - " &
    "Não"
        Me.ColPrevidenciaComplementarAF.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarAF.Name = "ColPrevidenciaComplementarAF"
        Me.ColPrevidenciaComplementarAF.Visible = True
        Me.ColPrevidenciaComplementarAF.VisibleIndex = 32
        Me.ColPrevidenciaComplementarAF.Width = 137
        Me.ColTetoConstitucionalAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalAF.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓR" & _
    "IO ESPECÍFICO</b> (DOS SERVIDORES DO RESPECTIVO PODER)<br>(Art. 37, XI, da CF)<br>" & _
    "Em R$"
        Me.ColTetoConstitucionalAF.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalAF.Name = "ColTetoConstitucionalAF"
        Me.ColTetoConstitucionalAF.Visible = True
        Me.ColTetoConstitucionalAF.VisibleIndex = 33
        Me.ColTetoConstitucionalAF.Width = 137
        Me.ColPodemSerInseridoAF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPodemSerInseridoAF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPodemSerInseridoAF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPodemSerInseridoAF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPodemSerInseridoAF.Caption = "<b>PODEM SER INSERIDOS QUANTOS DEPENDENTES</b>" & _
    "  FOREM NECESSÁRIOS, OBSERVANDO LEIAUTE COLUNAS D1, D2 E D3"
        Me.ColPodemSerInseridoAF.FieldName = "NumeroDependentes"
        Me.ColPodemSerInseridoAF.Name = "ColPodemSerInseridoAF"
        Me.ColPodemSerInseridoAF.Visible = True
        Me.ColPodemSerInseridoAF.VisibleIndex = 34
        Me.ColPodemSerInseridoAF.Width = 148
        Me.ColDataNascimentoDependenteD1AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD1AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoDependenteD1AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoDependenteD1AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoDependenteD1AF.Caption = "<b>D1 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoDependenteD1AF.FieldName = "DataNascimentoDependenteD1"
        Me.ColDataNascimentoDependenteD1AF.Name = "ColDataNascimentoDependenteD1AF"
        Me.ColDataNascimentoDependenteD1AF.Visible = True
        Me.ColDataNascimentoDependenteD1AF.VisibleIndex = 35
        Me.ColDataNascimentoDependenteD1AF.Width = 84
        Me.ColCondicaoDependenteD1AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoDependenteD1AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoDependenteD1AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoDependenteD1AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoDependenteD1AF.Caption = "<b>D1 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoDependenteD1AF.FieldName = "CondicaoDependenteD1"
        Me.ColCondicaoDependenteD1AF.Name = "ColCondicaoDependenteD1AF"
        Me.ColCondicaoDependenteD1AF.Visible = True
        Me.ColCondicaoDependenteD1AF.VisibleIndex = 36
        Me.ColCondicaoDependenteD1AF.Width = 113
        Me.ColTipoDependenciaD1AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD1AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD1AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD1AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD1AF.Caption = resources.GetString("ColTipoDependenciaD1AF.Caption")
        Me.ColTipoDependenciaD1AF.FieldName = "TipoDependenciaD1"
        Me.ColTipoDependenciaD1AF.Name = "ColTipoDependenciaD1AF"
        Me.ColTipoDependenciaD1AF.Visible = True
        Me.ColTipoDependenciaD1AF.VisibleIndex = 37
        Me.ColTipoDependenciaD1AF.Width = 204
        Me.ColDataNascimentoDependenteD2AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD2AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoDependenteD2AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoDependenteD2AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoDependenteD2AF.Caption = "<b>D2 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoDependenteD2AF.FieldName = "DataNascimentoDependenteD2"
        Me.ColDataNascimentoDependenteD2AF.Name = "ColDataNascimentoDependenteD2AF"
        Me.ColDataNascimentoDependenteD2AF.Visible = True
        Me.ColDataNascimentoDependenteD2AF.VisibleIndex = 38
        Me.ColDataNascimentoDependenteD2AF.Width = 97
        Me.ColCondicaoDependenteD2AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoDependenteD2AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoDependenteD2AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoDependenteD2AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoDependenteD2AF.Caption = "<b>D2 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoDependenteD2AF.FieldName = "CondicaoDependenteD2"
        Me.ColCondicaoDependenteD2AF.Name = "ColCondicaoDependenteD2AF"
        Me.ColCondicaoDependenteD2AF.Visible = True
        Me.ColCondicaoDependenteD2AF.VisibleIndex = 39
        Me.ColCondicaoDependenteD2AF.Width = 111
        Me.ColTipoDependenciaD2AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD2AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD2AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD2AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD2AF.Caption = resources.GetString("ColTipoDependenciaD2AF.Caption")
        Me.ColTipoDependenciaD2AF.FieldName = "TipoDependenciaD2"
        Me.ColTipoDependenciaD2AF.Name = "ColTipoDependenciaD2AF"
        Me.ColTipoDependenciaD2AF.Visible = True
        Me.ColTipoDependenciaD2AF.VisibleIndex = 40
        Me.ColTipoDependenciaD2AF.Width = 181
        Me.ColDataNascimentoDependenteD3AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD3AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoDependenteD3AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoDependenteD3AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoDependenteD3AF.Caption = "<b>D3 - DATA DE NASCIMENTO DEPENDENTE </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoDependenteD3AF.FieldName = "DataNascimentoDependenteD3"
        Me.ColDataNascimentoDependenteD3AF.Name = "ColDataNascimentoDependenteD3AF"
        Me.ColDataNascimentoDependenteD3AF.Visible = True
        Me.ColDataNascimentoDependenteD3AF.VisibleIndex = 41
        Me.ColDataNascimentoDependenteD3AF.Width = 94
        Me.ColCondicaoDependenteD3AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoDependenteD3AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoDependenteD3AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoDependenteD3AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoDependenteD3AF.Caption = "<b>D3 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoDependenteD3AF.FieldName = "CondicaoDependenteD3"
        Me.ColCondicaoDependenteD3AF.Name = "ColCondicaoDependenteD3AF"
        Me.ColCondicaoDependenteD3AF.Visible = True
        Me.ColCondicaoDependenteD3AF.VisibleIndex = 42
        Me.ColCondicaoDependenteD3AF.Width = 125
        Me.ColTipoDependenciaD3AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD3AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD3AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD3AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD3AF.Caption = resources.GetString("ColTipoDependenciaD3AF.Caption")
        Me.ColTipoDependenciaD3AF.FieldName = "TipoDependenciaD3"
        Me.ColTipoDependenciaD3AF.Name = "ColTipoDependenciaD3AF"
        Me.ColTipoDependenciaD3AF.Visible = True
        Me.ColTipoDependenciaD3AF.VisibleIndex = 43
        Me.ColTipoDependenciaD3AF.Width = 199
        Me.ColDataNascimentoDependenteD4AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD4AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoDependenteD4AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoDependenteD4AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoDependenteD4AF.Caption = "<b>D4 - DATA DE NASCIMENTO DEPENDENTE </b><br>dd/mm/aaaa"
        Me.ColDataNascimentoDependenteD4AF.FieldName = "DataNascimentoDependenteD4"
        Me.ColDataNascimentoDependenteD4AF.Name = "ColDataNascimentoDependenteD4AF"
        Me.ColDataNascimentoDependenteD4AF.Visible = True
        Me.ColDataNascimentoDependenteD4AF.VisibleIndex = 44
        Me.ColDataNascimentoDependenteD4AF.Width = 127
        Me.ColCondicaoDependenteD4AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoDependenteD4AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoDependenteD4AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoDependenteD4AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoDependenteD4AF.Caption = "<b>D4 - CONDIÇÃO DO " & Global.Microsoft.VisualBasic.ChrW(160) & "DEPENDENTE</b><br>1 - Válido<br>2 - Inv" &
    "álido"
        Me.ColCondicaoDependenteD4AF.FieldName = "CondicaoDependenteD4"
        Me.ColCondicaoDependenteD4AF.Name = "ColCondicaoDependenteD4AF"
        Me.ColCondicaoDependenteD4AF.Visible = True
        Me.ColCondicaoDependenteD4AF.VisibleIndex = 45
        Me.ColCondicaoDependenteD4AF.Width = 133
        Me.ColTipoDependenciaD4AF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD4AF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD4AF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD4AF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD4AF.Caption = resources.GetString("ColTipoDependenciaD4AF.Caption")
        Me.ColTipoDependenciaD4AF.FieldName = "TipoDependenciaD4"
        Me.ColTipoDependenciaD4AF.Name = "ColTipoDependenciaD4AF"
        Me.ColTipoDependenciaD4AF.Visible = True
        Me.ColTipoDependenciaD4AF.VisibleIndex = 46
        Me.ColTipoDependenciaD4AF.Width = 198
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.aposentadoFalecidosGridControl)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(793, 425)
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
        Me.aposentadoFalecidosGridControl.Size = New System.Drawing.Size(787, 419)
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
        Me.aposentadoFalecidosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoAposF, Me.ColMesApoF, Me.ColComposicaoMassaApoF, Me.ColComposicaoMassa2ApoF, Me.ColCNPJApoF, Me.ColNomeEntidadeApoF, Me.ColPoderApoF, Me.ColTipoApoF, Me.ColPopulacaoCobertaAApoF, Me.ColEspecificacaoTipoCargoBApoF, Me.ColTipoBeneficioApoF, Me.ColMatriculaApoF, Me.ColCPFApoF, Me.ColPISPASEPApoF, Me.ColSexoApoF, Me.ColEstadoCivilApoF, Me.ColDataNascimentoApoF, Me.ColSituacaoApoF, Me.ColDataSituacaoApoF, Me.ColDataIngressoEnteApoF, Me.ColDataAposentadoriaApoF, Me.ColValorAposentadoriaApoF, Me.ColValorContribuicaoApoF, Me.ColIdentificadorParidadeApoF, Me.ColCondicaoAposentadoApoF, Me.ColValorMensalCompensacaoApoF, Me.ColPrevidenciaComplementarApoF, Me.ColTetoConstitucionalApoF, Me.ColNumeroDependentesApoF, Me.ColDataNascimentoDependenteD1ApoF, Me.ColCondicaoDependenteD1ApoF, Me.ColTipoDependenciaD1ApoF, Me.ColDataNascimentoDependenteD2ApoF, Me.ColCondicaoDependenteD2ApoF, Me.ColTipoDependenciaD2ApoF, Me.ColDataNascimentoDependenteD3ApoF, Me.ColCondicaoDependenteD3ApoF, Me.ColTipoDependenciaD3ApoF, Me.ColDataNascimentoDependenteD4ApoF, Me.ColCondicaoDependenteD4ApoF, Me.ColTipoDependenciaD4ApoF})
        Me.aposentadoFalecidosGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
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
        Me.aposentadoFalecidosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.ColCondicaoAposentadoApoF, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoAposF
        '
        Me.ColAnoAposF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoAposF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoAposF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoAposF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoAposF.Caption = "<b>ANO DE REFERÊNCIA</b>(20XX)"
        Me.ColAnoAposF.FieldName = "Ano"
        Me.ColAnoAposF.Name = "ColAnoAposF"
        Me.ColAnoAposF.Visible = True
        Me.ColAnoAposF.VisibleIndex = 0
        Me.ColAnoAposF.Width = 121
        '
        'ColMesApoF
        '
        Me.ColMesApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMesApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMesApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMesApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMesApoF.Caption = "<b>MÊS</b><br>(jan =01; <br>fev = 02...)"
        Me.ColMesApoF.FieldName = "Mes"
        Me.ColMesApoF.Name = "ColMesApoF"
        Me.ColMesApoF.Visible = True
        Me.ColMesApoF.VisibleIndex = 1
        Me.ColMesApoF.Width = 68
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
        Me.ColComposicaoMassaApoF.VisibleIndex = 2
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
        Me.ColComposicaoMassa2ApoF.VisibleIndex = 3
        Me.ColComposicaoMassa2ApoF.Width = 160
        '
        'ColCNPJApoF
        '
        Me.ColCNPJApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJApoF.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade que realiza o pagamento da aposentadoria, conforme informa" &
    "do no DIPR e DRAA)"
        Me.ColCNPJApoF.FieldName = "CNPJ"
        Me.ColCNPJApoF.Name = "ColCNPJApoF"
        Me.ColCNPJApoF.Visible = True
        Me.ColCNPJApoF.VisibleIndex = 4
        Me.ColCNPJApoF.Width = 180
        '
        'ColNomeEntidadeApoF
        '
        Me.ColNomeEntidadeApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEntidadeApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEntidadeApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEntidadeApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEntidadeApoF.Caption = "<b>DENOMINAÇÃO DO ÓRGÃO/ENTIDADE</b>"
        Me.ColNomeEntidadeApoF.FieldName = "NomeEntidade"
        Me.ColNomeEntidadeApoF.Name = "ColNomeEntidadeApoF"
        Me.ColNomeEntidadeApoF.Visible = True
        Me.ColNomeEntidadeApoF.VisibleIndex = 5
        Me.ColNomeEntidadeApoF.Width = 113
        '
        'ColPoderApoF
        '
        Me.ColPoderApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPoderApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPoderApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPoderApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPoderApoF.Caption = "<b>""PODER""</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Leg" &
    "islativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério " &
    "Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.ColPoderApoF.FieldName = "Poder"
        Me.ColPoderApoF.Name = "ColPoderApoF"
        Me.ColPoderApoF.Visible = True
        Me.ColPoderApoF.VisibleIndex = 6
        Me.ColPoderApoF.Width = 150
        '
        'ColTipoApoF
        '
        Me.ColTipoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoApoF.Caption = "<b>""TIPO""</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 " &
    "- Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ColTipoApoF.FieldName = "Tipo"
        Me.ColTipoApoF.Name = "ColTipoApoF"
        Me.ColTipoApoF.Visible = True
        Me.ColTipoApoF.VisibleIndex = 7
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
        Me.ColPopulacaoCobertaAApoF.VisibleIndex = 8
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
        Me.ColEspecificacaoTipoCargoBApoF.VisibleIndex = 9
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
        Me.ColTipoBeneficioApoF.VisibleIndex = 10
        Me.ColTipoBeneficioApoF.Width = 529
        '
        'ColMatriculaApoF
        '
        Me.ColMatriculaApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMatriculaApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMatriculaApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMatriculaApoF.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO / MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.ColMatriculaApoF.FieldName = "Matricula"
        Me.ColMatriculaApoF.Name = "ColMatriculaApoF"
        Me.ColMatriculaApoF.Visible = True
        Me.ColMatriculaApoF.VisibleIndex = 11
        Me.ColMatriculaApoF.Width = 150
        '
        'ColCPFApoF
        '
        Me.ColCPFApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCPFApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCPFApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCPFApoF.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO / MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.ColCPFApoF.FieldName = "CPF"
        Me.ColCPFApoF.Name = "ColCPFApoF"
        Me.ColCPFApoF.Visible = True
        Me.ColCPFApoF.VisibleIndex = 12
        Me.ColCPFApoF.Width = 150
        '
        'ColPISPASEPApoF
        '
        Me.ColPISPASEPApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPISPASEPApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPISPASEPApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPISPASEPApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPISPASEPApoF.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO / MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(PIS-PASEP)"
        Me.ColPISPASEPApoF.FieldName = "PISPASEP"
        Me.ColPISPASEPApoF.Name = "ColPISPASEPApoF"
        Me.ColPISPASEPApoF.Visible = True
        Me.ColPISPASEPApoF.VisibleIndex = 13
        Me.ColPISPASEPApoF.Width = 120
        '
        'ColSexoApoF
        '
        Me.ColSexoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSexoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSexoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSexoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSexoApoF.Caption = "<b>SEXO DO APOSENTADO / MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Mascu" &
    "lino"
        Me.ColSexoApoF.FieldName = "Sexo"
        Me.ColSexoApoF.Name = "ColSexoApoF"
        Me.ColSexoApoF.Visible = True
        Me.ColSexoApoF.VisibleIndex = 14
        Me.ColSexoApoF.Width = 100
        '
        'ColEstadoCivilApoF
        '
        Me.ColEstadoCivilApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColEstadoCivilApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColEstadoCivilApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColEstadoCivilApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColEstadoCivilApoF.Caption = "<b>ESTADO CIVIL DO APOSENTADO / MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 -" &
    " casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - separado (a) judici" &
    "almente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união es" &
    "tável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.ColEstadoCivilApoF.FieldName = "EstadoCivil"
        Me.ColEstadoCivilApoF.Name = "ColEstadoCivilApoF"
        Me.ColEstadoCivilApoF.Visible = True
        Me.ColEstadoCivilApoF.VisibleIndex = 15
        Me.ColEstadoCivilApoF.Width = 136
        '
        'ColDataNascimentoApoF
        '
        Me.ColDataNascimentoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoApoF.Caption = "<b>DATA NASCIMENTO DO APOSENTADO / MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoApoF.FieldName = "DataNascimento"
        Me.ColDataNascimentoApoF.Name = "ColDataNascimentoApoF"
        Me.ColDataNascimentoApoF.Visible = True
        Me.ColDataNascimentoApoF.VisibleIndex = 16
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
        Me.ColSituacaoApoF.VisibleIndex = 17
        Me.ColSituacaoApoF.Width = 167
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
        Me.ColDataSituacaoApoF.VisibleIndex = 18
        Me.ColDataSituacaoApoF.Width = 133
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
        Me.ColDataIngressoEnteApoF.VisibleIndex = 19
        Me.ColDataIngressoEnteApoF.Width = 119
        '
        'ColDataAposentadoriaApoF
        '
        Me.ColDataAposentadoriaApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataAposentadoriaApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataAposentadoriaApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataAposentadoriaApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataAposentadoriaApoF.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE APOSENTADORIA /  INATIVIDADE DO MILITAR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataAposentadoriaApoF.FieldName = "DataAposentadoria"
        Me.ColDataAposentadoriaApoF.Name = "ColDataAposentadoriaApoF"
        Me.ColDataAposentadoriaApoF.Visible = True
        Me.ColDataAposentadoriaApoF.VisibleIndex = 20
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
        Me.ColValorAposentadoriaApoF.Caption = "<b>VALOR MENSAL DO BENEFÍCIO DE APOSENTADORIA /  INATIVIDADE DO MILITAR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor bruto em R$)"
        Me.ColValorAposentadoriaApoF.FieldName = "ValorAposentadoria"
        Me.ColValorAposentadoriaApoF.Name = "ColValorAposentadoriaApoF"
        Me.ColValorAposentadoriaApoF.Visible = True
        Me.ColValorAposentadoriaApoF.VisibleIndex = 21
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
        Me.ColValorContribuicaoApoF.Caption = "<b>CONTRIBUIÇÃO MENSAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor da contribuição mensal do aposentado/ militar inativo para o RPPS na compet" &
    "ência da base de dados da avaliação atuarial)<br>(em R$)"
        Me.ColValorContribuicaoApoF.FieldName = "ValorContribuicao"
        Me.ColValorContribuicaoApoF.Name = "ColValorContribuicaoApoF"
        Me.ColValorContribuicaoApoF.Visible = True
        Me.ColValorContribuicaoApoF.VisibleIndex = 22
        Me.ColValorContribuicaoApoF.Width = 207
        '
        'ColIdentificadorParidadeApoF
        '
        Me.ColIdentificadorParidadeApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColIdentificadorParidadeApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColIdentificadorParidadeApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColIdentificadorParidadeApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColIdentificadorParidadeApoF.Caption = "<b>IDENTIFICADOR DE PARIDADE COM SERVIDORES ATIVOS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Não"
        Me.ColIdentificadorParidadeApoF.FieldName = "IdentificadorParidade"
        Me.ColIdentificadorParidadeApoF.Name = "ColIdentificadorParidadeApoF"
        Me.ColIdentificadorParidadeApoF.Visible = True
        Me.ColIdentificadorParidadeApoF.VisibleIndex = 23
        Me.ColIdentificadorParidadeApoF.Width = 143
        '
        'ColCondicaoAposentadoApoF
        '
        Me.ColCondicaoAposentadoApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoAposentadoApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoAposentadoApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoAposentadoApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoAposentadoApoF.Caption = "<b>CONDIÇÃO DO APOSENTADO/ MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoAposentadoApoF.FieldName = "CondicaoAposentado"
        Me.ColCondicaoAposentadoApoF.Name = "ColCondicaoAposentadoApoF"
        Me.ColCondicaoAposentadoApoF.Visible = True
        Me.ColCondicaoAposentadoApoF.VisibleIndex = 24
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
        Me.ColValorMensalCompensacaoApoF.Caption = "<b>VALOR MENSAL RECEBIDO DE COMPENSAÇÃO PREVIDENCIÁRIA</b><br>(valor em R$)"
        Me.ColValorMensalCompensacaoApoF.FieldName = "ValorMensalCompensacao"
        Me.ColValorMensalCompensacaoApoF.Name = "ColValorMensalCompensacaoApoF"
        Me.ColValorMensalCompensacaoApoF.Visible = True
        Me.ColValorMensalCompensacaoApoF.VisibleIndex = 25
        Me.ColValorMensalCompensacaoApoF.Width = 120
        '
        'ColPrevidenciaComplementarApoF
        '
        Me.ColPrevidenciaComplementarApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarApoF.Caption = "<b>PREVIDÊNCIA COMPLEMENTAR</b>(aposentado sujeito ao teto do RGPS em decorrência d" &
    "e instituição pelo ente de regime de previdência complementar)<br>1 - Sim<br>2 - N" &
    "ão"
        Me.ColPrevidenciaComplementarApoF.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarApoF.Name = "ColPrevidenciaComplementarApoF"
        Me.ColPrevidenciaComplementarApoF.Visible = True
        Me.ColPrevidenciaComplementarApoF.VisibleIndex = 26
        Me.ColPrevidenciaComplementarApoF.Width = 158
        '
        'ColTetoConstitucionalApoF
        '
        Me.ColTetoConstitucionalApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalApoF.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓR" &
    "IO ESPECÍFICO</b>(DOS SERVIDORES DO RESPECTIVO PODER)<br>(Art. 37, XI, da CF)<br>Em" &
    " R$"
        Me.ColTetoConstitucionalApoF.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalApoF.Name = "ColTetoConstitucionalApoF"
        Me.ColTetoConstitucionalApoF.Visible = True
        Me.ColTetoConstitucionalApoF.VisibleIndex = 27
        Me.ColTetoConstitucionalApoF.Width = 172
        '
        'ColNumeroDependentesApoF
        '
        Me.ColNumeroDependentesApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNumeroDependentesApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNumeroDependentesApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNumeroDependentesApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNumeroDependentesApoF.Caption = "<b>NÚMERO DE DEPENDENTES DO APOSENTADO / MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(habilitados para benefício de pensão por mort" &
    "e)"
        Me.ColNumeroDependentesApoF.FieldName = "NumeroDependentes"
        Me.ColNumeroDependentesApoF.Name = "ColNumeroDependentesApoF"
        Me.ColNumeroDependentesApoF.Visible = True
        Me.ColNumeroDependentesApoF.VisibleIndex = 28
        Me.ColNumeroDependentesApoF.Width = 166
        '
        'ColDataNascimentoDependenteD1ApoF
        '
        Me.ColDataNascimentoDependenteD1ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD1ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoDependenteD1ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoDependenteD1ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoDependenteD1ApoF.Caption = "<b>D1 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoDependenteD1ApoF.FieldName = "DataNascimentoDependenteD1"
        Me.ColDataNascimentoDependenteD1ApoF.Name = "ColDataNascimentoDependenteD1ApoF"
        Me.ColDataNascimentoDependenteD1ApoF.Visible = True
        Me.ColDataNascimentoDependenteD1ApoF.VisibleIndex = 29
        Me.ColDataNascimentoDependenteD1ApoF.Width = 130
        '
        'ColCondicaoDependenteD1ApoF
        '
        Me.ColCondicaoDependenteD1ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoDependenteD1ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoDependenteD1ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoDependenteD1ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoDependenteD1ApoF.Caption = "<b>D1 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoDependenteD1ApoF.FieldName = "CondicaoDependenteD1"
        Me.ColCondicaoDependenteD1ApoF.Name = "ColCondicaoDependenteD1ApoF"
        Me.ColCondicaoDependenteD1ApoF.Visible = True
        Me.ColCondicaoDependenteD1ApoF.VisibleIndex = 30
        Me.ColCondicaoDependenteD1ApoF.Width = 120
        '
        'ColTipoDependenciaD1ApoF
        '
        Me.ColTipoDependenciaD1ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD1ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD1ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD1ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD1ApoF.Caption = resources.GetString("ColTipoDependenciaD1ApoF.Caption")
        Me.ColTipoDependenciaD1ApoF.FieldName = "TipoDependenciaD1"
        Me.ColTipoDependenciaD1ApoF.Name = "ColTipoDependenciaD1ApoF"
        Me.ColTipoDependenciaD1ApoF.Visible = True
        Me.ColTipoDependenciaD1ApoF.VisibleIndex = 31
        Me.ColTipoDependenciaD1ApoF.Width = 178
        '
        'ColDataNascimentoDependenteD2ApoF
        '
        Me.ColDataNascimentoDependenteD2ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD2ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoDependenteD2ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoDependenteD2ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoDependenteD2ApoF.Caption = "<b>D2 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoDependenteD2ApoF.FieldName = "DataNascimentoDependenteD2"
        Me.ColDataNascimentoDependenteD2ApoF.Name = "ColDataNascimentoDependenteD2ApoF"
        Me.ColDataNascimentoDependenteD2ApoF.Visible = True
        Me.ColDataNascimentoDependenteD2ApoF.VisibleIndex = 32
        Me.ColDataNascimentoDependenteD2ApoF.Width = 98
        '
        'ColCondicaoDependenteD2ApoF
        '
        Me.ColCondicaoDependenteD2ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoDependenteD2ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoDependenteD2ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoDependenteD2ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoDependenteD2ApoF.Caption = "<b>D2 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoDependenteD2ApoF.FieldName = "CondicaoDependenteD2"
        Me.ColCondicaoDependenteD2ApoF.Name = "ColCondicaoDependenteD2ApoF"
        Me.ColCondicaoDependenteD2ApoF.Visible = True
        Me.ColCondicaoDependenteD2ApoF.VisibleIndex = 33
        Me.ColCondicaoDependenteD2ApoF.Width = 113
        '
        'ColTipoDependenciaD2ApoF
        '
        Me.ColTipoDependenciaD2ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD2ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD2ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD2ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD2ApoF.Caption = resources.GetString("ColTipoDependenciaD2ApoF.Caption")
        Me.ColTipoDependenciaD2ApoF.FieldName = "TipoDependenciaD2"
        Me.ColTipoDependenciaD2ApoF.Name = "ColTipoDependenciaD2ApoF"
        Me.ColTipoDependenciaD2ApoF.Visible = True
        Me.ColTipoDependenciaD2ApoF.VisibleIndex = 34
        Me.ColTipoDependenciaD2ApoF.Width = 184
        '
        'ColDataNascimentoDependenteD3ApoF
        '
        Me.ColDataNascimentoDependenteD3ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD3ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataNascimentoDependenteD3ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataNascimentoDependenteD3ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataNascimentoDependenteD3ApoF.Caption = "<b>D3 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.ColDataNascimentoDependenteD3ApoF.FieldName = "DataNascimentoDependenteD3"
        Me.ColDataNascimentoDependenteD3ApoF.Name = "ColDataNascimentoDependenteD3ApoF"
        Me.ColDataNascimentoDependenteD3ApoF.Visible = True
        Me.ColDataNascimentoDependenteD3ApoF.VisibleIndex = 35
        Me.ColDataNascimentoDependenteD3ApoF.Width = 98
        '
        'ColCondicaoDependenteD3ApoF
        '
        Me.ColCondicaoDependenteD3ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCondicaoDependenteD3ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCondicaoDependenteD3ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCondicaoDependenteD3ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCondicaoDependenteD3ApoF.Caption = "<b>D3 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.ColCondicaoDependenteD3ApoF.FieldName = "CondicaoDependenteD3"
        Me.ColCondicaoDependenteD3ApoF.Name = "ColCondicaoDependenteD3ApoF"
        Me.ColCondicaoDependenteD3ApoF.Visible = True
        Me.ColCondicaoDependenteD3ApoF.VisibleIndex = 36
        Me.ColCondicaoDependenteD3ApoF.Width = 119
        '
        'ColTipoDependenciaD3ApoF
        '
        Me.ColTipoDependenciaD3ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD3ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD3ApoF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD3ApoF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD3ApoF.Caption = resources.GetString("ColTipoDependenciaD3ApoF.Caption")
        Me.ColTipoDependenciaD3ApoF.FieldName = "TipoDependenciaD3"
        Me.ColTipoDependenciaD3ApoF.Name = "ColTipoDependenciaD3ApoF"
        Me.ColTipoDependenciaD3ApoF.Visible = True
        Me.ColTipoDependenciaD3ApoF.VisibleIndex = 37
        Me.ColTipoDependenciaD3ApoF.Width = 183
        '
        'ColDataNascimentoDependenteD4ApoF
        '
        Me.ColDataNascimentoDependenteD4ApoF.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataNascimentoDependenteD4ApoF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    End Sub

End Class
