Partial Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2020Form))
        Me.ColPrevidenciaComplementar.Caption = "<b>PREVIDÊNCIA COMPLEMENTAR</b><br>(servidor sujeito ao teto do RGPS em decorrência de instituição pelo ente de regime de previdência complementar)<br>1 - Sim<br>2 - Não"
        Me.ColPrevidenciaComplementar.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementar.Name = "ColPrevidenciaComplementar"
        Me.ColPrevidenciaComplementar.Visible = True
        Me.ColPrevidenciaComplementar.VisibleIndex = 29
        Me.ColPrevidenciaComplementar.Width = 137
        Me.ColTetoConstitucionalRemuneratorio.AppearanceCell.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemuneratorio.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColTetoConstitucionalRemuneratorio.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemuneratorio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalRemuneratorio.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalRemuneratorio.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalRemuneratorio.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO</b> (DOS SERVIDORES DO RESPECTIVO" & _
    " PODER)<br>(Art. 37, XI, da CF)<br>Em R$"
        Me.ColTetoConstitucionalRemuneratorio.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalRemuneratorio.Name = "ColTetoConstitucionalRemuneratorio"
        Me.ColTetoConstitucionalRemuneratorio.Visible = True
        Me.ColTetoConstitucionalRemuneratorio.VisibleIndex = 30
        Me.ColTetoConstitucionalRemuneratorio.Width = 137
        Me.colTempoContribAntRGPS.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRGPS.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO ENTE PARA O RG" & _
    "PS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(em dias)"
        Me.colTempoContribAntRGPS.FieldName = "TempoContribuicaoAntRGPS"
        Me.colTempoContribAntRGPS.Name = "colTempoContribAntRGPS"
        Me.colTempoContribAntRGPS.Visible = True
        Me.colTempoContribAntRGPS.VisibleIndex = 31
        Me.colTempoContribAntRGPS.Width = 142
        Me.colTempoContribAntRPPS1.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRPPS1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRPPS1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRPPS1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRPPS1.Caption = "<b>RPPS1</b> - TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO EN" & _
    "TE PARA OUTROS RPPS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(em dias)"
        Me.colTempoContribAntRPPS1.FieldName = "TempoContribuicaoAntRPPS1"
        Me.colTempoContribAntRPPS1.Name = "colTempoContribAntRPPS1"
        Me.colTempoContribAntRPPS1.Visible = True
        Me.colTempoContribAntRPPS1.VisibleIndex = 32
        Me.colTempoContribAntRPPS1.Width = 136
        Me.ColCNPJEnteFedRelContRPPS1.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJEnteFedRelContRPPS1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJEnteFedRelContRPPS1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJEnteFedRelContRPPS1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJEnteFedRelContRPPS1.Caption = "<b>RRPS 1</b> (CNPJ DO ENTE FEDERATIVO RELATIVO AO TEMPO DE CONTRIBUIÇÃO DO SERVI" & _
    "DOR ATIVO EM OUTRO RPPS)"
        Me.ColCNPJEnteFedRelContRPPS1.FieldName = "CNPJEnteFederativoRPPS1"
        Me.ColCNPJEnteFedRelContRPPS1.Name = "ColCNPJEnteFedRelContRPPS1"
        Me.ColCNPJEnteFedRelContRPPS1.Visible = True
        Me.ColCNPJEnteFedRelContRPPS1.VisibleIndex = 33
        Me.ColCNPJEnteFedRelContRPPS1.Width = 134
        Me.colTempoContribAntRPPS2.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRPPS2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRPPS2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRPPS2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRPPS2.Caption = "<b>RPPS2</b> - TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO EN" & _
    "TE PARA OUTROS RPPS<br>(em dias)"
        Me.colTempoContribAntRPPS2.FieldName = "TempoContribuicaoAntRPPS2"
        Me.colTempoContribAntRPPS2.Name = "colTempoContribAntRPPS2"
        Me.colTempoContribAntRPPS2.Visible = True
        Me.colTempoContribAntRPPS2.VisibleIndex = 34
        Me.colTempoContribAntRPPS2.Width = 130
        Me.ColCNPJEnteFedRelContRPPS2.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJEnteFedRelContRPPS2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJEnteFedRelContRPPS2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJEnteFedRelContRPPS2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJEnteFedRelContRPPS2.Caption = "<b>RRPS 2</b> (CNPJ DO ENTE FEDERATIVO RELATIVO AO TEMPO DE CONTRIBUIÇÃO DO SERVI" & _
    "DOR ATIVO EM OUTRO RPPS)"
        Me.ColCNPJEnteFedRelContRPPS2.FieldName = "CNPJEnteFederativoRPPS2"
        Me.ColCNPJEnteFedRelContRPPS2.Name = "ColCNPJEnteFedRelContRPPS2"
        Me.ColCNPJEnteFedRelContRPPS2.Visible = True
        Me.ColCNPJEnteFedRelContRPPS2.VisibleIndex = 35
        Me.ColCNPJEnteFedRelContRPPS2.Width = 133
        Me.colTempoContribAntRPPS3.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRPPS3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRPPS3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRPPS3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRPPS3.Caption = "<b>RPPS3</b> - TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO EN" & _
    "TE PARA OUTROS RPPS<br>(em dias)"
        Me.colTempoContribAntRPPS3.FieldName = "TempoContribuicaoAntRPPS3"
        Me.colTempoContribAntRPPS3.Name = "colTempoContribAntRPPS3"
        Me.colTempoContribAntRPPS3.Visible = True
        Me.colTempoContribAntRPPS3.VisibleIndex = 36
        Me.colTempoContribAntRPPS3.Width = 133
        Me.ColCNPJEnteFedRelContRPPS3.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJEnteFedRelContRPPS3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJEnteFedRelContRPPS3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJEnteFedRelContRPPS3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJEnteFedRelContRPPS3.Caption = "<b>RRPS 3</b> (CNPJ DO ENTE FEDERATIVO RELATIVO AO TEMPO DE CONTRIBUIÇÃO DO SERVI" & _
    "DOR ATIVO EM OUTRO RPPS)"
        Me.ColCNPJEnteFedRelContRPPS3.FieldName = "CNPJEnteFederativoRPPS3"
        Me.ColCNPJEnteFedRelContRPPS3.Name = "ColCNPJEnteFedRelContRPPS3"
        Me.ColCNPJEnteFedRelContRPPS3.Visible = True
        Me.ColCNPJEnteFedRelContRPPS3.VisibleIndex = 37
        Me.ColCNPJEnteFedRelContRPPS3.Width = 126
        Me.colNumeroDependentes.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNumeroDependentes.Caption = "<b>NÚMERO DE DEPENDENTES DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(que poderã" & _
    "o vir a receber o benefício de pensão por morte)"
        Me.colNumeroDependentes.FieldName = "NumeroDependentes"
        Me.colNumeroDependentes.Name = "colNumeroDependentes"
        Me.colNumeroDependentes.Visible = True
        Me.colNumeroDependentes.VisibleIndex = 38
        Me.colNumeroDependentes.Width = 142
        Me.colDataNascimentoDependenteD1.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD1.Caption = "<b>D1 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD1.FieldName = "DataNascimentoDependenteD1"
        Me.colDataNascimentoDependenteD1.Name = "colDataNascimentoDependenteD1"
        Me.colDataNascimentoDependenteD1.Visible = True
        Me.colDataNascimentoDependenteD1.VisibleIndex = 39
        Me.colDataNascimentoDependenteD1.Width = 84
        Me.colCondicaoDependenteD1.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD1.Caption = "<b>D1 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD1.FieldName = "CondicaoDependenteD1"
        Me.colCondicaoDependenteD1.Name = "colCondicaoDependenteD1"
        Me.colCondicaoDependenteD1.Visible = True
        Me.colCondicaoDependenteD1.VisibleIndex = 40
        Me.colCondicaoDependenteD1.Width = 113
        Me.colTipoDependenciaD1.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoDependenciaD1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoDependenciaD1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTipoDependenciaD1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoDependenciaD1.Caption = resources.GetString("colTipoDependenciaD1.Caption")
        Me.colTipoDependenciaD1.FieldName = "TipoDependenciaD1"
        Me.colTipoDependenciaD1.Name = "colTipoDependenciaD1"
        Me.colTipoDependenciaD1.Visible = True
        Me.colTipoDependenciaD1.VisibleIndex = 41
        Me.colTipoDependenciaD1.Width = 204
        Me.colDataNascimentoDependenteD2.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD2.Caption = "<b>D2 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD2.FieldName = "DataNascimentoDependenteD2"
        Me.colDataNascimentoDependenteD2.Name = "colDataNascimentoDependenteD2"
        Me.colDataNascimentoDependenteD2.Visible = True
        Me.colDataNascimentoDependenteD2.VisibleIndex = 42
        Me.colDataNascimentoDependenteD2.Width = 97
        Me.colCondicaoDependenteD2.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD2.Caption = "<b>D2 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD2.FieldName = "CondicaoDependenteD2"
        Me.colCondicaoDependenteD2.Name = "colCondicaoDependenteD2"
        Me.colCondicaoDependenteD2.Visible = True
        Me.colCondicaoDependenteD2.VisibleIndex = 43
        Me.colCondicaoDependenteD2.Width = 111
        Me.colTipoDependenciaD2.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoDependenciaD2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoDependenciaD2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTipoDependenciaD2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoDependenciaD2.Caption = resources.GetString("colTipoDependenciaD2.Caption")
        Me.colTipoDependenciaD2.FieldName = "TipoDependenciaD2"
        Me.colTipoDependenciaD2.Name = "colTipoDependenciaD2"
        Me.colTipoDependenciaD2.Visible = True
        Me.colTipoDependenciaD2.VisibleIndex = 44
        Me.colTipoDependenciaD2.Width = 181
        Me.colDataNascimentoDependenteD3.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD3.Caption = "<b>D3 - DATA DE NASCIMENTO DEPENDENTE </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD3.FieldName = "DataNascimentoDependenteD3"
        Me.colDataNascimentoDependenteD3.Name = "colDataNascimentoDependenteD3"
        Me.colDataNascimentoDependenteD3.Visible = True
        Me.colDataNascimentoDependenteD3.VisibleIndex = 45
        Me.colDataNascimentoDependenteD3.Width = 94
        Me.colCondicaoDependenteD3.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD3.Caption = "<b>D3 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD3.FieldName = "CondicaoDependenteD3"
        Me.colCondicaoDependenteD3.Name = "colCondicaoDependenteD3"
        Me.colCondicaoDependenteD3.Visible = True
        Me.colCondicaoDependenteD3.VisibleIndex = 46
        Me.colCondicaoDependenteD3.Width = 125
        Me.colTipoDependenciaD3.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoDependenciaD3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoDependenciaD3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTipoDependenciaD3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoDependenciaD3.Caption = resources.GetString("colTipoDependenciaD3.Caption")
        Me.colTipoDependenciaD3.FieldName = "TipoDependenciaD3"
        Me.colTipoDependenciaD3.Name = "colTipoDependenciaD3"
        Me.colTipoDependenciaD3.Visible = True
        Me.colTipoDependenciaD3.VisibleIndex = 47
        Me.colTipoDependenciaD3.Width = 199
        Me.colDataNascimentoDependenteD4.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD4.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD4.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD4.Caption = "<b>D4 - DATA DE NASCIMENTO DEPENDENTE </b><br>dd/mm/aaaa"
        Me.colDataNascimentoDependenteD4.FieldName = "DataNascimentoDependenteD4"
        Me.colDataNascimentoDependenteD4.Name = "colDataNascimentoDependenteD4"
        Me.colDataNascimentoDependenteD4.Visible = True
        Me.colDataNascimentoDependenteD4.VisibleIndex = 48
        Me.colDataNascimentoDependenteD4.Width = 112
        Me.colCondicaoDependenteD4.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD4.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD4.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD4.Caption = "<b>D4 - CONDIÇÃO DO  DEPENDENTE</b><br>1 - Válido<br>2 - Inválido"
        Me.colCondicaoDependenteD4.FieldName = "CondicaoDependenteD4"
        Me.colCondicaoDependenteD4.Name = "colCondicaoDependenteD4"
        Me.colCondicaoDependenteD4.Visible = True
        Me.colCondicaoDependenteD4.VisibleIndex = 49
        Me.colCondicaoDependenteD4.Width = 127
        Me.colTipoDependenciaD4.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoDependenciaD4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoDependenciaD4.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTipoDependenciaD4.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoDependenciaD4.Caption = resources.GetString("colTipoDependenciaD4.Caption")
        Me.colTipoDependenciaD4.FieldName = "TipoDependenciaD4"
        Me.colTipoDependenciaD4.Name = "colTipoDependenciaD4"
        Me.colTipoDependenciaD4.Visible = True
        Me.colTipoDependenciaD4.VisibleIndex = 50
        Me.colTipoDependenciaD4.Width = 199
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.aposentadosGridControl)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(793, 425)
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
        Me.aposentadosGridControl.Size = New System.Drawing.Size(787, 419)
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
        Me.aposentadosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAnoA, Me.ColMesA, Me.colComposicaoMassaA, Me.colComposicaoMassa2A, Me.colCNPJA, Me.colNomeEntidadeA, Me.colPoderA, Me.colTipoA, Me.colPopulacaoCobertaAAp, Me.colPopulacaoCobertaBA, Me.colTipoBeneficioA, Me.colMatriculaA, Me.colCPFA, Me.colPISPASEPA, Me.colSexoA, Me.colEstadoCivilA, Me.colDataNascimentoA, Me.ColDataIngressoEnteA, Me.colDataAposentadoriaA, Me.colValorAposentadoriaA, Me.colValorContribuicaoA, Me.colIdentificadorParidadeA, Me.colCondicaoAposentadoA, Me.colValorCompensacaoA, Me.ColPrevidenciaComplementarA, Me.ColTetoConstitucionalRemA, Me.ColTempoContServAntRPPS1A, Me.ColCNPJEnteFederativoRPPS1A, Me.ColTempoContServAntRPPS2A, Me.ColCNPJEnteFederativoRPPS2A, Me.ColTempoContServAntRPPS3A, Me.ColCNPJEnteFederativoRPPS3A, Me.colNumeroDependentesA, Me.colDataNascimentoDependenteD1A, Me.colCondicaoConjugeD1A, Me.ColTipoDependenciaD1A, Me.colDataNascimentoDependenteD2A, Me.colCondicaoDependenteD2A, Me.ColTipoDependenciaD2A, Me.colDataNascimentoDependenteD3A, Me.colCondicaoDependenteD3A, Me.ColTipoDependenciaD3A, Me.colDataNascimentoDependenteD4A, Me.colCondicaoDependenteD4A, Me.ColTipoDependenciaD4A})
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
        Me.aposentadosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colTipoBeneficioA, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAnoA
        '
        Me.ColAnoA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAnoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAnoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAnoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAnoA.Caption = "<b>ANO DE REFERÊNCIA</b>(20XX)"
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
        Me.ColMesA.Caption = "<b>MÊS</b><br>(jan =01; <br>fev = 02...)"
        Me.ColMesA.FieldName = "Mes"
        Me.ColMesA.Name = "ColMesA"
        Me.ColMesA.Visible = True
        Me.ColMesA.VisibleIndex = 1
        Me.ColMesA.Width = 68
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
        Me.colComposicaoMassaA.VisibleIndex = 2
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
        Me.colComposicaoMassa2A.VisibleIndex = 3
        Me.colComposicaoMassa2A.Width = 160
        '
        'colCNPJA
        '
        Me.colCNPJA.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJA.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade que realiza o pagamento da aposentadoria, conforme informad" & _
    "o no DIPR e DRAA)"
        Me.colCNPJA.FieldName = "CNPJ"
        Me.colCNPJA.Name = "colCNPJA"
        Me.colCNPJA.Visible = True
        Me.colCNPJA.VisibleIndex = 4
        Me.colCNPJA.Width = 180
        '
        'colNomeEntidadeA
        '
        Me.colNomeEntidadeA.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeEntidadeA.Caption = "<b>DENOMINAÇÃO DO ÓRGÃO/ENTIDADE</b>"
        Me.colNomeEntidadeA.FieldName = "NomeEntidade"
        Me.colNomeEntidadeA.Name = "colNomeEntidadeA"
        Me.colNomeEntidadeA.Visible = True
        Me.colNomeEntidadeA.VisibleIndex = 5
        Me.colNomeEntidadeA.Width = 113
        '
        'colPoderA
        '
        Me.colPoderA.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoderA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoderA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoderA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoderA.Caption = "<b>""PODER""</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.colPoderA.FieldName = "Poder"
        Me.colPoderA.Name = "colPoderA"
        Me.colPoderA.Visible = True
        Me.colPoderA.VisibleIndex = 6
        Me.colPoderA.Width = 150
        '
        'colTipoA
        '
        Me.colTipoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoA.Caption = "<b>""TIPO""</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colTipoA.FieldName = "Tipo"
        Me.colTipoA.Name = "colTipoA"
        Me.colTipoA.Visible = True
        Me.colTipoA.VisibleIndex = 7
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
        Me.colPopulacaoCobertaAAp.VisibleIndex = 8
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
        Me.colPopulacaoCobertaBA.VisibleIndex = 9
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
        Me.colTipoBeneficioA.VisibleIndex = 10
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
        Me.colMatriculaA.VisibleIndex = 11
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
        Me.colCPFA.VisibleIndex = 12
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
        Me.colPISPASEPA.VisibleIndex = 13
        Me.colPISPASEPA.Width = 120
        '
        'colSexoA
        '
        Me.colSexoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colSexoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSexoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSexoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colSexoA.Caption = "<b>SEXO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.colSexoA.FieldName = "Sexo"
        Me.colSexoA.Name = "colSexoA"
        Me.colSexoA.Visible = True
        Me.colSexoA.VisibleIndex = 14
        Me.colSexoA.Width = 100
        '
        'colEstadoCivilA
        '
        Me.colEstadoCivilA.AppearanceHeader.Options.UseTextOptions = True
        Me.colEstadoCivilA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEstadoCivilA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colEstadoCivilA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colEstadoCivilA.Caption = "<b>ESTADO CIVIL DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - s" & _
    "eparado (a) judicialmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.colEstadoCivilA.FieldName = "EstadoCivil"
        Me.colEstadoCivilA.Name = "colEstadoCivilA"
        Me.colEstadoCivilA.Visible = True
        Me.colEstadoCivilA.VisibleIndex = 15
        Me.colEstadoCivilA.Width = 100
        '
        'colDataNascimentoA
        '
        Me.colDataNascimentoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoA.Caption = "<b>DATA NASCIMENTO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoA.FieldName = "DataNascimento"
        Me.colDataNascimentoA.Name = "colDataNascimentoA"
        Me.colDataNascimentoA.Visible = True
        Me.colDataNascimentoA.VisibleIndex = 16
        Me.colDataNascimentoA.Width = 150
        '
        'ColDataIngressoEnteA
        '
        Me.ColDataIngressoEnteA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoEnteA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoEnteA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoEnteA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoEnteA.Caption = "<b>DATA DE INGRESSO NO ENTE</b><br>dd/mm/aaaa"
        Me.ColDataIngressoEnteA.FieldName = "DataIngressoEnte"
        Me.ColDataIngressoEnteA.Name = "ColDataIngressoEnteA"
        Me.ColDataIngressoEnteA.Visible = True
        Me.ColDataIngressoEnteA.VisibleIndex = 17
        Me.ColDataIngressoEnteA.Width = 119
        '
        'colDataAposentadoriaA
        '
        Me.colDataAposentadoriaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataAposentadoriaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataAposentadoriaA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataAposentadoriaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataAposentadoriaA.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE APOSENTADORIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataAposentadoriaA.FieldName = "DataAposentadoria"
        Me.colDataAposentadoriaA.Name = "colDataAposentadoriaA"
        Me.colDataAposentadoriaA.Visible = True
        Me.colDataAposentadoriaA.VisibleIndex = 18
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
        Me.colValorAposentadoriaA.Caption = "<b>VALOR MENSAL DO BENEFÍCIO DE APOSENTADORIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor bruto em R$)"
        Me.colValorAposentadoriaA.FieldName = "ValorAposentadoria"
        Me.colValorAposentadoriaA.Name = "colValorAposentadoriaA"
        Me.colValorAposentadoriaA.Visible = True
        Me.colValorAposentadoriaA.VisibleIndex = 19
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
        Me.colValorContribuicaoA.Caption = resources.GetString("colValorContribuicaoA.Caption")
        Me.colValorContribuicaoA.FieldName = "ValorContribuicao"
        Me.colValorContribuicaoA.Name = "colValorContribuicaoA"
        Me.colValorContribuicaoA.Visible = True
        Me.colValorContribuicaoA.VisibleIndex = 20
        Me.colValorContribuicaoA.Width = 207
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
        Me.colIdentificadorParidadeA.VisibleIndex = 21
        Me.colIdentificadorParidadeA.Width = 143
        '
        'colCondicaoAposentadoA
        '
        Me.colCondicaoAposentadoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoAposentadoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoAposentadoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoAposentadoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoAposentadoA.Caption = "<b>CONDIÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoAposentadoA.FieldName = "CondicaoAposentado"
        Me.colCondicaoAposentadoA.Name = "colCondicaoAposentadoA"
        Me.colCondicaoAposentadoA.Visible = True
        Me.colCondicaoAposentadoA.VisibleIndex = 22
        Me.colCondicaoAposentadoA.Width = 101
        '
        'colValorCompensacaoA
        '
        Me.colValorCompensacaoA.AppearanceCell.Options.UseTextOptions = True
        Me.colValorCompensacaoA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorCompensacaoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorCompensacaoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorCompensacaoA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorCompensacaoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorCompensacaoA.Caption = "<b>VALOR PRÓ-RATA MENSAL RECEBIDO DE COMPENSAÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor em R$)"
        Me.colValorCompensacaoA.FieldName = "ValorProRataMensal"
        Me.colValorCompensacaoA.Name = "colValorCompensacaoA"
        Me.colValorCompensacaoA.Visible = True
        Me.colValorCompensacaoA.VisibleIndex = 23
        Me.colValorCompensacaoA.Width = 180
        '
        'ColPrevidenciaComplementarA
        '
        Me.ColPrevidenciaComplementarA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementarA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementarA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementarA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColPrevidenciaComplementarA.Caption = "<b>PREVIDÊNCIA COMPLEMENTAR</b>(aposentado sujeito ao teto do RGPS em decorrência" & _
    " de instituição pelo ente de regime de previdência complementar)<br>1 - Sim<br>2 " & _
    "- Não"
        Me.ColPrevidenciaComplementarA.FieldName = "PrevidenciaComplementar"
        Me.ColPrevidenciaComplementarA.Name = "ColPrevidenciaComplementarA"
        Me.ColPrevidenciaComplementarA.Visible = True
        Me.ColPrevidenciaComplementarA.VisibleIndex = 24
        Me.ColPrevidenciaComplementarA.Width = 158
        '
        'ColTetoConstitucionalRemA
        '
        Me.ColTetoConstitucionalRemA.AppearanceCell.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColTetoConstitucionalRemA.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTetoConstitucionalRemA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTetoConstitucionalRemA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTetoConstitucionalRemA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTetoConstitucionalRemA.Caption = "<b>TETO CONSTITUCIONAL REMUNERATÓRIO ESPECÍFICO</b>(DOS SERVIDORES DO RESPECTIVO" & _
    " PODER)<br>(Art. 37, XI, da CF)<br>Em R$"
        Me.ColTetoConstitucionalRemA.FieldName = "TetoConstitucional"
        Me.ColTetoConstitucionalRemA.Name = "ColTetoConstitucionalRemA"
        Me.ColTetoConstitucionalRemA.Visible = True
        Me.ColTetoConstitucionalRemA.VisibleIndex = 25
        Me.ColTetoConstitucionalRemA.Width = 172
        '
        'ColTempoContServAntRPPS1A
        '
        Me.ColTempoContServAntRPPS1A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContServAntRPPS1A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContServAntRPPS1A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContServAntRPPS1A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContServAntRPPS1A.Caption = "<b>RPPS1 - TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO ENTE P" & _
    "ARA OUTROS RPPS</b>(em dias)"
        Me.ColTempoContServAntRPPS1A.FieldName = "TempoContribuicaoAntRPPS1"
        Me.ColTempoContServAntRPPS1A.Name = "ColTempoContServAntRPPS1A"
        Me.ColTempoContServAntRPPS1A.Visible = True
        Me.ColTempoContServAntRPPS1A.VisibleIndex = 26
        Me.ColTempoContServAntRPPS1A.Width = 181
        '
        'ColCNPJEnteFederativoRPPS1A
        '
        Me.ColCNPJEnteFederativoRPPS1A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJEnteFederativoRPPS1A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJEnteFederativoRPPS1A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJEnteFederativoRPPS1A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJEnteFederativoRPPS1A.Caption = "<b>RRPS 1 (CNPJ DO ENTE FEDERATIVO RELATIVO AO TEMPO DE CONTRIBUIÇÃO DO SERVIDOR " & _
    "ATIVO EM OUTRO RPPS)</b>"
        Me.ColCNPJEnteFederativoRPPS1A.FieldName = "CNPJEnteFederativoRPPS1"
        Me.ColCNPJEnteFederativoRPPS1A.Name = "ColCNPJEnteFederativoRPPS1A"
        Me.ColCNPJEnteFederativoRPPS1A.Visible = True
        Me.ColCNPJEnteFederativoRPPS1A.VisibleIndex = 27
        Me.ColCNPJEnteFederativoRPPS1A.Width = 175
        '
        'ColTempoContServAntRPPS2A
        '
        Me.ColTempoContServAntRPPS2A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContServAntRPPS2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContServAntRPPS2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContServAntRPPS2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContServAntRPPS2A.Caption = "<b>RPPS2 - TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO ENTE P" & _
    "ARA OUTROS RPPS</b>(em dias)"
        Me.ColTempoContServAntRPPS2A.FieldName = "TempoContribuicaoAntRPPS2"
        Me.ColTempoContServAntRPPS2A.Name = "ColTempoContServAntRPPS2A"
        Me.ColTempoContServAntRPPS2A.Visible = True
        Me.ColTempoContServAntRPPS2A.VisibleIndex = 28
        Me.ColTempoContServAntRPPS2A.Width = 183
        '
        'ColCNPJEnteFederativoRPPS2A
        '
        Me.ColCNPJEnteFederativoRPPS2A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJEnteFederativoRPPS2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJEnteFederativoRPPS2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJEnteFederativoRPPS2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJEnteFederativoRPPS2A.Caption = "<b>RRPS 2 (CNPJ DO ENTE FEDERATIVO RELATIVO AO TEMPO DE CONTRIBUIÇÃO DO SERVIDOR " & _
    "ATIVO EM OUTRO RPPS)</b>"
        Me.ColCNPJEnteFederativoRPPS2A.FieldName = "CNPJEnteFederativoRPPS2"
        Me.ColCNPJEnteFederativoRPPS2A.Name = "ColCNPJEnteFederativoRPPS2A"
        Me.ColCNPJEnteFederativoRPPS2A.Visible = True
        Me.ColCNPJEnteFederativoRPPS2A.VisibleIndex = 29
        Me.ColCNPJEnteFederativoRPPS2A.Width = 174
        '
        'ColTempoContServAntRPPS3A
        '
        Me.ColTempoContServAntRPPS3A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTempoContServAntRPPS3A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTempoContServAntRPPS3A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTempoContServAntRPPS3A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTempoContServAntRPPS3A.Caption = "<b>RPPS3 - TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO ENTE P" & _
    "ARA OUTROS RPPS</b>(em dias)"
        Me.ColTempoContServAntRPPS3A.FieldName = "TempoContribuicaoAntRPPS3"
        Me.ColTempoContServAntRPPS3A.Name = "ColTempoContServAntRPPS3A"
        Me.ColTempoContServAntRPPS3A.Visible = True
        Me.ColTempoContServAntRPPS3A.VisibleIndex = 30
        Me.ColTempoContServAntRPPS3A.Width = 184
        '
        'ColCNPJEnteFederativoRPPS3A
        '
        Me.ColCNPJEnteFederativoRPPS3A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCNPJEnteFederativoRPPS3A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCNPJEnteFederativoRPPS3A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCNPJEnteFederativoRPPS3A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCNPJEnteFederativoRPPS3A.Caption = "<b>RRPS 3 (CNPJ DO ENTE FEDERATIVO RELATIVO AO TEMPO DE CONTRIBUIÇÃO DO SERVIDOR A" & _
    "TIVO EM OUTRO RPPS)</b>"
        Me.ColCNPJEnteFederativoRPPS3A.FieldName = "CNPJEnteFederativoRPPS3"
        Me.ColCNPJEnteFederativoRPPS3A.Name = "ColCNPJEnteFederativoRPPS3A"
        Me.ColCNPJEnteFederativoRPPS3A.Visible = True
        Me.ColCNPJEnteFederativoRPPS3A.VisibleIndex = 31
        Me.ColCNPJEnteFederativoRPPS3A.Width = 176
        '
        'colNumeroDependentesA
        '
        Me.colNumeroDependentesA.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNumeroDependentesA.Caption = "<b>NÚMERO DE DEPENDENTES DO APOSENTADO / MILITAR INATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(que poderã" & _
    "o vir a receber o benefício de pensão por morte)"
        Me.colNumeroDependentesA.FieldName = "NumeroDependentes"
        Me.colNumeroDependentesA.Name = "colNumeroDependentesA"
        Me.colNumeroDependentesA.Visible = True
        Me.colNumeroDependentesA.VisibleIndex = 32
        Me.colNumeroDependentesA.Width = 166
        '
        'colDataNascimentoDependenteD1A
        '
        Me.colDataNascimentoDependenteD1A.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD1A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD1A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD1A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD1A.Caption = "<b>D1 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD1A.FieldName = "DataNascimentoDependenteD1"
        Me.colDataNascimentoDependenteD1A.Name = "colDataNascimentoDependenteD1A"
        Me.colDataNascimentoDependenteD1A.Visible = True
        Me.colDataNascimentoDependenteD1A.VisibleIndex = 33
        Me.colDataNascimentoDependenteD1A.Width = 130
        '
        'colCondicaoConjugeD1A
        '
        Me.colCondicaoConjugeD1A.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoConjugeD1A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoConjugeD1A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoConjugeD1A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoConjugeD1A.Caption = "<b>D1 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoConjugeD1A.FieldName = "CondicaoDependenteD1"
        Me.colCondicaoConjugeD1A.Name = "colCondicaoConjugeD1A"
        Me.colCondicaoConjugeD1A.Visible = True
        Me.colCondicaoConjugeD1A.VisibleIndex = 34
        Me.colCondicaoConjugeD1A.Width = 120
        '
        'ColTipoDependenciaD1A
        '
        Me.ColTipoDependenciaD1A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD1A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD1A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD1A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD1A.Caption = resources.GetString("ColTipoDependenciaD1A.Caption")
        Me.ColTipoDependenciaD1A.FieldName = "TipoDependenciaD1"
        Me.ColTipoDependenciaD1A.Name = "ColTipoDependenciaD1A"
        Me.ColTipoDependenciaD1A.Visible = True
        Me.ColTipoDependenciaD1A.VisibleIndex = 35
        Me.ColTipoDependenciaD1A.Width = 191
        '
        'colDataNascimentoDependenteD2A
        '
        Me.colDataNascimentoDependenteD2A.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD2A.Caption = "<b>D2 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD2A.FieldName = "DataNascimentoDependenteD2"
        Me.colDataNascimentoDependenteD2A.Name = "colDataNascimentoDependenteD2A"
        Me.colDataNascimentoDependenteD2A.Visible = True
        Me.colDataNascimentoDependenteD2A.VisibleIndex = 36
        Me.colDataNascimentoDependenteD2A.Width = 98
        '
        'colCondicaoDependenteD2A
        '
        Me.colCondicaoDependenteD2A.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD2A.Caption = "<b>D2 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD2A.FieldName = "CondicaoDependenteD2"
        Me.colCondicaoDependenteD2A.Name = "colCondicaoDependenteD2A"
        Me.colCondicaoDependenteD2A.Visible = True
        Me.colCondicaoDependenteD2A.VisibleIndex = 37
        Me.colCondicaoDependenteD2A.Width = 113
        '
        'ColTipoDependenciaD2A
        '
        Me.ColTipoDependenciaD2A.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTipoDependenciaD2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTipoDependenciaD2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColTipoDependenciaD2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColTipoDependenciaD2A.Caption = resources.GetString("ColTipoDependenciaD2A.Caption")
        Me.ColTipoDependenciaD2A.FieldName = "TipoDependenciaD2"
        Me.ColTipoDependenciaD2A.Name = "ColTipoDependenciaD2A"
        Me.ColTipoDependenciaD2A.Visible = True
        Me.ColTipoDependenciaD2A.VisibleIndex = 38
        Me.ColTipoDependenciaD2A.Width = 184
        '
        'colDataNascimentoDependenteD3A
        '
        Me.colDataNascimentoDependenteD3A.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD3A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD3A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD3A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD3A.Caption = "<b>D3 - DATA DE NASCIMENTO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD3A.FieldName = "DataNascimentoDependenteD3"
        Me.colDataNascimentoDependenteD3A.Name = "colDataNascimentoDependenteD3A"
        Me.colDataNascimentoDependenteD3A.Visible = True
        Me.colDataNascimentoDependenteD3A.VisibleIndex = 39
        Me.colDataNascimentoDependenteD3A.Width = 98
        '
        'colCondicaoDependenteD3A
        '
        Me.colCondicaoDependenteD3A.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD3A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD3A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD3A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD3A.Caption = "<b>D3 - CONDIÇÃO DO  DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD3A.FieldName = "CondicaoDependenteD3"
        Me.colCondicaoDependenteD3A.Name = "colCondicaoDependenteD3A"
        Me.colCondicaoDependenteD3A.Visible = True
        Me.colCondicaoDependenteD3A.VisibleIndex = 40
        Me.colCondicaoDependenteD3A.Width = 119
    End Sub

End Class
