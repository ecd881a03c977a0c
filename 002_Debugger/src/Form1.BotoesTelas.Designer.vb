Partial Class Form1
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cagedButton = New System.Windows.Forms.Button()
        Me.dirfButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RelatorioItemAdicionalTempoServicoFormButton = New System.Windows.Forms.Button()
        Me.ManutencaoLancamentosVariaveisFormButton = New System.Windows.Forms.Button()
        Me.PrevidenciaComplementarFormButton = New System.Windows.Forms.Button()
        Me.ManutencaoEsocialFormButton = New System.Windows.Forms.Button()
        Me.TrabalhadorPrevidenciaComplementarFormButton = New System.Windows.Forms.Button()
        Me.IntegracaoSIAMCFormButton = New System.Windows.Forms.Button()
        Me.FourPrevFormButton = New System.Windows.Forms.Button()
        Me.SuporteFormButton = New System.Windows.Forms.Button()
        Me.ManutencaoPelvivoFormButton = New System.Windows.Forms.Button()
        Me.FGTSDigitalFormButton = New System.Windows.Forms.Button()
        Me.DesoneracaoFormButton = New System.Windows.Forms.Button()
        Me.CronogramaRatFapFormButton = New System.Windows.Forms.Button()
        Me.CalculoRescisaoFormButton = New System.Windows.Forms.Button()
        Me.RelatorioRegimePrevidenciarioFormButton = New System.Windows.Forms.Button()
        Me.RelatorioCNHFormButton = New System.Windows.Forms.Button()
        Me.RelatorioFolhaAutonomoFormButton = New System.Windows.Forms.Button()
        Me.ClonarFuncionarioFormButton = New System.Windows.Forms.Button()
        Me.TrabalhadorSindicatoFormButton = New System.Windows.Forms.Button()
        Me.TempoAnteriorFormButton = New System.Windows.Forms.Button()
        Me.TrabalhadorBeneficioPrevidenciarioFormButton = New System.Windows.Forms.Button()
        Me.TrabalhadorAdmissaoFormButton = New System.Windows.Forms.Button()
        Me.FrmRelAbonadaButton = New System.Windows.Forms.Button()
        Me.CalculoPeriodosFormButton = New System.Windows.Forms.Button()
        Me.LogFormButton = New System.Windows.Forms.Button()
        Me.calculoButton = New System.Windows.Forms.Button()
        Me.RelatorioIRRFFormButton = New System.Windows.Forms.Button()
        Me.FPPE65Button = New System.Windows.Forms.Button()
        Me.SiopeRelatoriosFormButton = New System.Windows.Forms.Button()
        Me.FrmRelFaltasAfastButton = New System.Windows.Forms.Button()
        Me.FPPE45Button = New System.Windows.Forms.Button()
        Me.IntegracaoConsigNetFormButton = New System.Windows.Forms.Button()
        Me.FPPE96Button = New System.Windows.Forms.Button()
        Me.FrmLotacaoButton = New System.Windows.Forms.Button()
        Me.FrmHistoricoFaixaButton = New System.Windows.Forms.Button()
        Me.FrmManutencaoConvenioButton = New System.Windows.Forms.Button()
        Me.TrabalhadorJornadaFormButton = New System.Windows.Forms.Button()
        Me.SituacaoFeriasFormButton = New System.Windows.Forms.Button()
        Me.CronogramaEsocialFormButton = New System.Windows.Forms.Button()
        Me.CSVFormButton = New System.Windows.Forms.Button()
        Me.FichaContagemTempoFormButton = New System.Windows.Forms.Button()
        Me.RelatorioGeralFuncionarioFormButton = New System.Windows.Forms.Button()
        Me.ControleFeriasFormButton = New System.Windows.Forms.Button()
        Me.ResumoDepartamentoFormButton = New System.Windows.Forms.Button()
        Me.equipamentoProtecaoIndividualButton = New System.Windows.Forms.Button()
        Me.ExameMedicosFormButton = New System.Windows.Forms.Button()
        Me.ConvocacaoExameFormButton = New System.Windows.Forms.Button()
        Me.CIPAFormButton = New System.Windows.Forms.Button()
        Me.CadastroCargoFormButton = New System.Windows.Forms.Button()
        Me.LíquidosFormButton = New System.Windows.Forms.Button()
        Me.ArquivoRetornoBancoFormButton = New System.Windows.Forms.Button()
        Me.ItemFormButton = New System.Windows.Forms.Button()
        Me.AmbienteTrabalhoFormButton = New System.Windows.Forms.Button()
        Me.DedicacaoExclusivaFormButton = New System.Windows.Forms.Button()
        Me.CadastroCursoFormButton = New System.Windows.Forms.Button()
        Me.entidadeFormButton = New System.Windows.Forms.Button()
        Me.ProgressaoHorizontalFormButton = New System.Windows.Forms.Button()
        Me.CadastroCargosFuncoesFormButton = New System.Windows.Forms.Button()
        Me.lancamentoFaltasButton = New System.Windows.Forms.Button()
        Me.CadastroPensaoFormButton = New System.Windows.Forms.Button()
        Me.bloqueioItemFormButton = New System.Windows.Forms.Button()
        Me.FichaFinanceiraFormButton = New System.Windows.Forms.Button()
        Me.lancamentosFixosForButton = New System.Windows.Forms.Button()
        Me.LancamentosVariaveisButton = New System.Windows.Forms.Button()
        Me.atuarial2021Button = New System.Windows.Forms.Button()
        Me.TransparenciaFormButton = New System.Windows.Forms.Button()
        Me.RelatorioFolhaPagamentoFormButton = New System.Windows.Forms.Button()
        Me.ManadButton = New System.Windows.Forms.Button()
        Me.CadastroAutonomoFormButton = New System.Windows.Forms.Button()
        Me.ExclusaoCalculoFormButton = New System.Windows.Forms.Button()
        Me.tomadorObrasMovimentoFormButton = New System.Windows.Forms.Button()
        Me.tomadorObrasFormButton = New System.Windows.Forms.Button()
        Me.backupDiarioFormButton = New System.Windows.Forms.Button()
        Me.noticiaFormButton = New System.Windows.Forms.Button()
        Me.CATAtestadoFormButton = New System.Windows.Forms.Button()
        Me.SESMTFormButton = New System.Windows.Forms.Button()
        Me.cadastroExameFormButton = New System.Windows.Forms.Button()
        Me.CATFormButton = New System.Windows.Forms.Button()
        Me.cadastroRiscoFormButton = New System.Windows.Forms.Button()
        Me.RPPSButton = New System.Windows.Forms.Button()
        Me.CondAmbTrabButton = New System.Windows.Forms.Button()
        Me.TreinamentosButton = New System.Windows.Forms.Button()
        Me.ResponsavelTreinamentoButton = New System.Windows.Forms.Button()
        Me.RespPCMSOButton = New System.Windows.Forms.Button()
        Me.TrabalhadorReintegracaoButton = New System.Windows.Forms.Button()
        Me.PCMSOExamesOcupacionaisButton = New System.Windows.Forms.Button()
        Me.RespRecAmbButton = New System.Windows.Forms.Button()
        Me.TrabAmbTrabButton = New System.Windows.Forms.Button()
        Me.ExameToxicologicoButton = New System.Windows.Forms.Button()
        Me.cadastroLaboratorioButton = New System.Windows.Forms.Button()
        Me.ReciboPagamentoButton = New System.Windows.Forms.Button()
        Me.trabalhadorEstagioButton = New System.Windows.Forms.Button()
        Me.consultaCalculoButton = New System.Windows.Forms.Button()
        Me.itemeSocialButton = New System.Windows.Forms.Button()
        Me.EstagioProbatorioButton = New System.Windows.Forms.Button()
        Me.webServidorButton = New System.Windows.Forms.Button()
        Me.relacaoItemButton = New System.Windows.Forms.Button()
        Me.siscaaButton = New System.Windows.Forms.Button()
        Me.planoSaudeButton = New System.Windows.Forms.Button()
        Me.liberarSistemaButton = New System.Windows.Forms.Button()
        Me.departamentoButton = New System.Windows.Forms.Button()
        Me.atosNormativosButton = New System.Windows.Forms.Button()
        Me.FaixaSalarialButton = New System.Windows.Forms.Button()
        Me.AdvertenciasFormButton = New System.Windows.Forms.Button()
        Me.HorarioButton = New System.Windows.Forms.Button()
        Me.localTrabalhoButton = New System.Windows.Forms.Button()
        Me.cboButton = New System.Windows.Forms.Button()
        Me.ComprovanteRendimentoFormButton = New System.Windows.Forms.Button()
        Me.atuarialButton = New System.Windows.Forms.Button()
        Me.elementoDespesaButton = New System.Windows.Forms.Button()
        Me.fichaDespesaButton = New System.Windows.Forms.Button()
        Me.fichaReceitaButton = New System.Windows.Forms.Button()
        Me.dependenteButton = New System.Windows.Forms.Button()
        Me.InformacaoEmpregadorFormButton = New System.Windows.Forms.Button()
        Me.raisButton = New System.Windows.Forms.Button()
        Me.carreirasPublicasButton = New System.Windows.Forms.Button()
        Me.sindicatoButton = New System.Windows.Forms.Button()
        Me.ProcessoButton = New System.Windows.Forms.Button()
        Me.AgenciaFormButton = New System.Windows.Forms.Button()
        Me.JornadaTrabalhoButton = New System.Windows.Forms.Button()
        Me.profissionalSaudeButton = New System.Windows.Forms.Button()
        Me.tipoAfastamentoButton = New System.Windows.Forms.Button()
        Me.RelatorioFormButton = New System.Windows.Forms.Button()
        Me.secretariaButton = New System.Windows.Forms.Button()
        Me.FTPButton = New System.Windows.Forms.Button()
        Me.audespButton = New System.Windows.Forms.Button()
        Me.servicoSaudeButton = New System.Windows.Forms.Button()
        Me.responsavelMonitoracaoButton = New System.Windows.Forms.Button()
        Me.backupButton = New System.Windows.Forms.Button()
        Me.manutencaoButton = New System.Windows.Forms.Button()
        Me.baseEncargoButton = New System.Windows.Forms.Button()
        Me.movimentoReaberturaButton = New System.Windows.Forms.Button()
        Me.LeiauteBancarioFormButton = New System.Windows.Forms.Button()
        Me.contasEntidadeButton = New System.Windows.Forms.Button()
        Me.convenioButton = New System.Windows.Forms.Button()
        Me.ConcursoFormButton = New System.Windows.Forms.Button()
        Me.movimentoCadastroButton = New System.Windows.Forms.Button()
        Me.contaEconomicaButton = New System.Windows.Forms.Button()
        Me.substituicaoButton = New System.Windows.Forms.Button()
        Me.rhResponsavelButton = New System.Windows.Forms.Button()
        Me.rhControleButton = New System.Windows.Forms.Button()
        Me.feriadoButton = New System.Windows.Forms.Button()
        Me.fornecedorButton = New System.Windows.Forms.Button()
        Me.especialidadeButton = New System.Windows.Forms.Button()
        Me.informacaoEletronicaButton = New System.Windows.Forms.Button()
        Me.FirmaFormButton = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TempoCovidButton = New System.Windows.Forms.Button()
        Me.BancoHorasButton = New System.Windows.Forms.Button()
        Me.AberturaContaCSVButton = New System.Windows.Forms.Button()
        Me.SiopeDadosFormButton = New System.Windows.Forms.Button()
        Me.ManutencaoGeralFormButton = New System.Windows.Forms.Button()
        Me.INSSFormButton = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ManutencaoContabilButton = New System.Windows.Forms.Button()
        Me.TesteFormButton = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cagedButton
        '
        Me.cagedButton.Location = New System.Drawing.Point(16, 18)
        Me.cagedButton.Name = "cagedButton"
        Me.cagedButton.Size = New System.Drawing.Size(112, 23)
        Me.cagedButton.TabIndex = 0
        Me.cagedButton.Text = "Paremetros Caged"
        Me.cagedButton.UseVisualStyleBackColor = True
        '
        'dirfButton
        '
        Me.dirfButton.Location = New System.Drawing.Point(134, 18)
        Me.dirfButton.Name = "dirfButton"
        Me.dirfButton.Size = New System.Drawing.Size(112, 23)
        Me.dirfButton.TabIndex = 1
        Me.dirfButton.Text = "Dirf"
        Me.dirfButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RelatorioItemAdicionalTempoServicoFormButton)
        Me.GroupBox1.Controls.Add(Me.ManutencaoLancamentosVariaveisFormButton)
        Me.GroupBox1.Controls.Add(Me.PrevidenciaComplementarFormButton)
        Me.GroupBox1.Controls.Add(Me.ManutencaoEsocialFormButton)
        Me.GroupBox1.Controls.Add(Me.TrabalhadorPrevidenciaComplementarFormButton)
        Me.GroupBox1.Controls.Add(Me.IntegracaoSIAMCFormButton)
        Me.GroupBox1.Controls.Add(Me.FourPrevFormButton)
        Me.GroupBox1.Controls.Add(Me.SuporteFormButton)
        Me.GroupBox1.Controls.Add(Me.ManutencaoPelvivoFormButton)
        Me.GroupBox1.Controls.Add(Me.FGTSDigitalFormButton)
        Me.GroupBox1.Controls.Add(Me.DesoneracaoFormButton)
        Me.GroupBox1.Controls.Add(Me.CronogramaRatFapFormButton)
        Me.GroupBox1.Controls.Add(Me.CalculoRescisaoFormButton)
        Me.GroupBox1.Controls.Add(Me.RelatorioRegimePrevidenciarioFormButton)
        Me.GroupBox1.Controls.Add(Me.RelatorioCNHFormButton)
        Me.GroupBox1.Controls.Add(Me.RelatorioFolhaAutonomoFormButton)
        Me.GroupBox1.Controls.Add(Me.ClonarFuncionarioFormButton)
        Me.GroupBox1.Controls.Add(Me.TrabalhadorSindicatoFormButton)
        Me.GroupBox1.Controls.Add(Me.TempoAnteriorFormButton)
        Me.GroupBox1.Controls.Add(Me.TrabalhadorBeneficioPrevidenciarioFormButton)
        Me.GroupBox1.Controls.Add(Me.TrabalhadorAdmissaoFormButton)
        Me.GroupBox1.Controls.Add(Me.FrmRelAbonadaButton)
        Me.GroupBox1.Controls.Add(Me.CalculoPeriodosFormButton)
        Me.GroupBox1.Controls.Add(Me.LogFormButton)
        Me.GroupBox1.Controls.Add(Me.calculoButton)
        Me.GroupBox1.Controls.Add(Me.RelatorioIRRFFormButton)
        Me.GroupBox1.Controls.Add(Me.FPPE65Button)
        Me.GroupBox1.Controls.Add(Me.SiopeRelatoriosFormButton)
        Me.GroupBox1.Controls.Add(Me.FrmRelFaltasAfastButton)
        Me.GroupBox1.Controls.Add(Me.FPPE45Button)
        Me.GroupBox1.Controls.Add(Me.IntegracaoConsigNetFormButton)
        Me.GroupBox1.Controls.Add(Me.FPPE96Button)
        Me.GroupBox1.Controls.Add(Me.FrmLotacaoButton)
        Me.GroupBox1.Controls.Add(Me.FrmHistoricoFaixaButton)
        Me.GroupBox1.Controls.Add(Me.FrmManutencaoConvenioButton)
        Me.GroupBox1.Controls.Add(Me.TrabalhadorJornadaFormButton)
        Me.GroupBox1.Controls.Add(Me.SituacaoFeriasFormButton)
        Me.GroupBox1.Controls.Add(Me.CronogramaEsocialFormButton)
        Me.GroupBox1.Controls.Add(Me.CSVFormButton)
        Me.GroupBox1.Controls.Add(Me.FichaContagemTempoFormButton)
        Me.GroupBox1.Controls.Add(Me.RelatorioGeralFuncionarioFormButton)
        Me.GroupBox1.Controls.Add(Me.ControleFeriasFormButton)
        Me.GroupBox1.Controls.Add(Me.ResumoDepartamentoFormButton)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(833, 318)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Desenvolvimento Marcos T"
        '
        'RelatorioItemAdicionalTempoServicoFormButton
        '
        Me.RelatorioItemAdicionalTempoServicoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelatorioItemAdicionalTempoServicoFormButton.Location = New System.Drawing.Point(6, 194)
        Me.RelatorioItemAdicionalTempoServicoFormButton.Name = "RelatorioItemAdicionalTempoServicoFormButton"
        Me.RelatorioItemAdicionalTempoServicoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.RelatorioItemAdicionalTempoServicoFormButton.TabIndex = 133
        Me.RelatorioItemAdicionalTempoServicoFormButton.Text = "Rel Item Adi Tem"
        Me.RelatorioItemAdicionalTempoServicoFormButton.UseVisualStyleBackColor = True
        '
        'ManutencaoLancamentosVariaveisFormButton
        '
        Me.ManutencaoLancamentosVariaveisFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManutencaoLancamentosVariaveisFormButton.Location = New System.Drawing.Point(714, 165)
        Me.ManutencaoLancamentosVariaveisFormButton.Name = "ManutencaoLancamentosVariaveisFormButton"
        Me.ManutencaoLancamentosVariaveisFormButton.Size = New System.Drawing.Size(113, 23)
        Me.ManutencaoLancamentosVariaveisFormButton.TabIndex = 132
        Me.ManutencaoLancamentosVariaveisFormButton.Text = "M. Lanc. Variaveis"
        Me.ManutencaoLancamentosVariaveisFormButton.UseVisualStyleBackColor = True
        '
        'PrevidenciaComplementarFormButton
        '
        Me.PrevidenciaComplementarFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrevidenciaComplementarFormButton.Location = New System.Drawing.Point(598, 165)
        Me.PrevidenciaComplementarFormButton.Name = "PrevidenciaComplementarFormButton"
        Me.PrevidenciaComplementarFormButton.Size = New System.Drawing.Size(113, 23)
        Me.PrevidenciaComplementarFormButton.TabIndex = 131
        Me.PrevidenciaComplementarFormButton.Text = "Prev Complementar"
        Me.PrevidenciaComplementarFormButton.UseVisualStyleBackColor = True
        '
        'ManutencaoEsocialFormButton
        '
        Me.ManutencaoEsocialFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManutencaoEsocialFormButton.Location = New System.Drawing.Point(479, 165)
        Me.ManutencaoEsocialFormButton.Name = "ManutencaoEsocialFormButton"
        Me.ManutencaoEsocialFormButton.Size = New System.Drawing.Size(113, 23)
        Me.ManutencaoEsocialFormButton.TabIndex = 130
        Me.ManutencaoEsocialFormButton.Text = "Manutenção Esocial"
        Me.ManutencaoEsocialFormButton.UseVisualStyleBackColor = True
        '
        'TrabalhadorPrevidenciaComplementarFormButton
        '
        Me.TrabalhadorPrevidenciaComplementarFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrabalhadorPrevidenciaComplementarFormButton.Location = New System.Drawing.Point(360, 165)
        Me.TrabalhadorPrevidenciaComplementarFormButton.Name = "TrabalhadorPrevidenciaComplementarFormButton"
        Me.TrabalhadorPrevidenciaComplementarFormButton.Size = New System.Drawing.Size(113, 23)
        Me.TrabalhadorPrevidenciaComplementarFormButton.TabIndex = 129
        Me.TrabalhadorPrevidenciaComplementarFormButton.Text = "Trabalhador Prev"
        Me.TrabalhadorPrevidenciaComplementarFormButton.UseVisualStyleBackColor = True
        '
        'IntegracaoSIAMCFormButton
        '
        Me.IntegracaoSIAMCFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntegracaoSIAMCFormButton.Location = New System.Drawing.Point(242, 165)
        Me.IntegracaoSIAMCFormButton.Name = "IntegracaoSIAMCFormButton"
        Me.IntegracaoSIAMCFormButton.Size = New System.Drawing.Size(112, 23)
        Me.IntegracaoSIAMCFormButton.TabIndex = 128
        Me.IntegracaoSIAMCFormButton.Text = "Integracao SIAMC"
        Me.IntegracaoSIAMCFormButton.UseVisualStyleBackColor = True
        '
        'FourPrevFormButton
        '
        Me.FourPrevFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourPrevFormButton.Location = New System.Drawing.Point(124, 165)
        Me.FourPrevFormButton.Name = "FourPrevFormButton"
        Me.FourPrevFormButton.Size = New System.Drawing.Size(112, 23)
        Me.FourPrevFormButton.TabIndex = 127
        Me.FourPrevFormButton.Text = "FOURPREV"
        Me.FourPrevFormButton.UseVisualStyleBackColor = True
        '
        'SuporteFormButton
        '
        Me.SuporteFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuporteFormButton.Location = New System.Drawing.Point(6, 165)
        Me.SuporteFormButton.Name = "SuporteFormButton"
        Me.SuporteFormButton.Size = New System.Drawing.Size(112, 23)
        Me.SuporteFormButton.TabIndex = 126
        Me.SuporteFormButton.Text = "Suporte"
        Me.SuporteFormButton.UseVisualStyleBackColor = True
        '
        'ManutencaoPelvivoFormButton
        '
        Me.ManutencaoPelvivoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManutencaoPelvivoFormButton.Location = New System.Drawing.Point(714, 136)
        Me.ManutencaoPelvivoFormButton.Name = "ManutencaoPelvivoFormButton"
        Me.ManutencaoPelvivoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ManutencaoPelvivoFormButton.TabIndex = 125
        Me.ManutencaoPelvivoFormButton.Text = "Manutenção"
        Me.ManutencaoPelvivoFormButton.UseVisualStyleBackColor = True
        '
        'FGTSDigitalFormButton
        '
        Me.FGTSDigitalFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FGTSDigitalFormButton.Location = New System.Drawing.Point(596, 136)
        Me.FGTSDigitalFormButton.Name = "FGTSDigitalFormButton"
        Me.FGTSDigitalFormButton.Size = New System.Drawing.Size(112, 23)
        Me.FGTSDigitalFormButton.TabIndex = 124
        Me.FGTSDigitalFormButton.Text = "FGTS Digital"
        Me.FGTSDigitalFormButton.UseVisualStyleBackColor = True
        '
        'DesoneracaoFormButton
        '
        Me.DesoneracaoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DesoneracaoFormButton.Location = New System.Drawing.Point(478, 136)
        Me.DesoneracaoFormButton.Name = "DesoneracaoFormButton"
        Me.DesoneracaoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.DesoneracaoFormButton.TabIndex = 123
        Me.DesoneracaoFormButton.Text = "Desoneração"
        Me.DesoneracaoFormButton.UseVisualStyleBackColor = True
        '
        'CronogramaRatFapFormButton
        '
        Me.CronogramaRatFapFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CronogramaRatFapFormButton.Location = New System.Drawing.Point(243, 136)
        Me.CronogramaRatFapFormButton.Name = "CronogramaRatFapFormButton"
        Me.CronogramaRatFapFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CronogramaRatFapFormButton.TabIndex = 122
        Me.CronogramaRatFapFormButton.Text = "Cronog Rat Fap"
        Me.CronogramaRatFapFormButton.UseVisualStyleBackColor = True
        '
        'CalculoRescisaoFormButton
        '
        Me.CalculoRescisaoFormButton.Location = New System.Drawing.Point(360, 136)
        Me.CalculoRescisaoFormButton.Name = "CalculoRescisaoFormButton"
        Me.CalculoRescisaoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CalculoRescisaoFormButton.TabIndex = 121
        Me.CalculoRescisaoFormButton.Text = "Calculo Rescisao"
        Me.CalculoRescisaoFormButton.UseVisualStyleBackColor = True
        '
        'RelatorioRegimePrevidenciarioFormButton
        '
        Me.RelatorioRegimePrevidenciarioFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelatorioRegimePrevidenciarioFormButton.Location = New System.Drawing.Point(124, 136)
        Me.RelatorioRegimePrevidenciarioFormButton.Name = "RelatorioRegimePrevidenciarioFormButton"
        Me.RelatorioRegimePrevidenciarioFormButton.Size = New System.Drawing.Size(112, 23)
        Me.RelatorioRegimePrevidenciarioFormButton.TabIndex = 120
        Me.RelatorioRegimePrevidenciarioFormButton.Text = "Rel RegimePrev"
        Me.RelatorioRegimePrevidenciarioFormButton.UseVisualStyleBackColor = True
        '
        'RelatorioCNHFormButton
        '
        Me.RelatorioCNHFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelatorioCNHFormButton.Location = New System.Drawing.Point(6, 136)
        Me.RelatorioCNHFormButton.Name = "RelatorioCNHFormButton"
        Me.RelatorioCNHFormButton.Size = New System.Drawing.Size(112, 23)
        Me.RelatorioCNHFormButton.TabIndex = 119
        Me.RelatorioCNHFormButton.Text = "Relatorio CNH"
        Me.RelatorioCNHFormButton.UseVisualStyleBackColor = True
        '
        'RelatorioFolhaAutonomoFormButton
        '
        Me.RelatorioFolhaAutonomoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelatorioFolhaAutonomoFormButton.Location = New System.Drawing.Point(714, 107)
        Me.RelatorioFolhaAutonomoFormButton.Name = "RelatorioFolhaAutonomoFormButton"
        Me.RelatorioFolhaAutonomoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.RelatorioFolhaAutonomoFormButton.TabIndex = 118
        Me.RelatorioFolhaAutonomoFormButton.Text = "Relatorio Autonomo"
        Me.RelatorioFolhaAutonomoFormButton.UseVisualStyleBackColor = True
        '
        'ClonarFuncionarioFormButton
        '
        Me.ClonarFuncionarioFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClonarFuncionarioFormButton.Location = New System.Drawing.Point(596, 107)
        Me.ClonarFuncionarioFormButton.Name = "ClonarFuncionarioFormButton"
        Me.ClonarFuncionarioFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ClonarFuncionarioFormButton.TabIndex = 117
        Me.ClonarFuncionarioFormButton.Text = "Clonar Funcionario"
        Me.ClonarFuncionarioFormButton.UseVisualStyleBackColor = True
        '
        'TrabalhadorSindicatoFormButton
        '
        Me.TrabalhadorSindicatoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrabalhadorSindicatoFormButton.Location = New System.Drawing.Point(478, 107)
        Me.TrabalhadorSindicatoFormButton.Name = "TrabalhadorSindicatoFormButton"
        Me.TrabalhadorSindicatoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.TrabalhadorSindicatoFormButton.TabIndex = 116
        Me.TrabalhadorSindicatoFormButton.Text = "Filiação Sindical"
        Me.TrabalhadorSindicatoFormButton.UseVisualStyleBackColor = True
        '
        'TempoAnteriorFormButton
        '
        Me.TempoAnteriorFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TempoAnteriorFormButton.Location = New System.Drawing.Point(242, 107)
        Me.TempoAnteriorFormButton.Name = "TempoAnteriorFormButton"
        Me.TempoAnteriorFormButton.Size = New System.Drawing.Size(112, 23)
        Me.TempoAnteriorFormButton.TabIndex = 115
        Me.TempoAnteriorFormButton.Text = "Tempo Anterior"
        Me.TempoAnteriorFormButton.UseVisualStyleBackColor = True
        '
        'TrabalhadorBeneficioPrevidenciarioFormButton
        '
        Me.TrabalhadorBeneficioPrevidenciarioFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrabalhadorBeneficioPrevidenciarioFormButton.Location = New System.Drawing.Point(124, 107)
        Me.TrabalhadorBeneficioPrevidenciarioFormButton.Name = "TrabalhadorBeneficioPrevidenciarioFormButton"
        Me.TrabalhadorBeneficioPrevidenciarioFormButton.Size = New System.Drawing.Size(112, 23)
        Me.TrabalhadorBeneficioPrevidenciarioFormButton.TabIndex = 114
        Me.TrabalhadorBeneficioPrevidenciarioFormButton.Text = "Trab. Beneficio"
        Me.TrabalhadorBeneficioPrevidenciarioFormButton.UseVisualStyleBackColor = True
        '
        'TrabalhadorAdmissaoFormButton
        '
        Me.TrabalhadorAdmissaoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrabalhadorAdmissaoFormButton.Location = New System.Drawing.Point(6, 107)
        Me.TrabalhadorAdmissaoFormButton.Name = "TrabalhadorAdmissaoFormButton"
        Me.TrabalhadorAdmissaoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.TrabalhadorAdmissaoFormButton.TabIndex = 113
        Me.TrabalhadorAdmissaoFormButton.Text = "Trab. Admissao"
        Me.TrabalhadorAdmissaoFormButton.UseVisualStyleBackColor = True
        '
        'FrmRelAbonadaButton
        '
        Me.FrmRelAbonadaButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmRelAbonadaButton.Location = New System.Drawing.Point(714, 78)
        Me.FrmRelAbonadaButton.Name = "FrmRelAbonadaButton"
        Me.FrmRelAbonadaButton.Size = New System.Drawing.Size(112, 23)
        Me.FrmRelAbonadaButton.TabIndex = 112
        Me.FrmRelAbonadaButton.Text = "Faltas Abono"
        Me.FrmRelAbonadaButton.UseVisualStyleBackColor = True
        '
        'CalculoPeriodosFormButton
        '
        Me.CalculoPeriodosFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculoPeriodosFormButton.Location = New System.Drawing.Point(596, 78)
        Me.CalculoPeriodosFormButton.Name = "CalculoPeriodosFormButton"
        Me.CalculoPeriodosFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CalculoPeriodosFormButton.TabIndex = 111
        Me.CalculoPeriodosFormButton.Text = "Calculo periodo"
        Me.CalculoPeriodosFormButton.UseVisualStyleBackColor = True
        '
        'LogFormButton
        '
        Me.LogFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogFormButton.Location = New System.Drawing.Point(361, 78)
        Me.LogFormButton.Name = "LogFormButton"
        Me.LogFormButton.Size = New System.Drawing.Size(112, 23)
        Me.LogFormButton.TabIndex = 110
        Me.LogFormButton.Text = "Log Calculo"
        Me.LogFormButton.UseVisualStyleBackColor = True
        '
        'calculoButton
        '
        Me.calculoButton.Location = New System.Drawing.Point(360, 107)
        Me.calculoButton.Name = "calculoButton"
        Me.calculoButton.Size = New System.Drawing.Size(112, 23)
        Me.calculoButton.TabIndex = 25
        Me.calculoButton.Text = "CALCULO"
        Me.calculoButton.UseVisualStyleBackColor = True
        '
        'RelatorioIRRFFormButton
        '
        Me.RelatorioIRRFFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelatorioIRRFFormButton.Location = New System.Drawing.Point(477, 78)
        Me.RelatorioIRRFFormButton.Name = "RelatorioIRRFFormButton"
        Me.RelatorioIRRFFormButton.Size = New System.Drawing.Size(112, 23)
        Me.RelatorioIRRFFormButton.TabIndex = 109
        Me.RelatorioIRRFFormButton.Text = "Relatorio IRRF"
        Me.RelatorioIRRFFormButton.UseVisualStyleBackColor = True
        '
        'FPPE65Button
        '
        Me.FPPE65Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FPPE65Button.Location = New System.Drawing.Point(124, 78)
        Me.FPPE65Button.Name = "FPPE65Button"
        Me.FPPE65Button.Size = New System.Drawing.Size(112, 23)
        Me.FPPE65Button.TabIndex = 108
        Me.FPPE65Button.Text = "MSG Holerith"
        Me.FPPE65Button.UseVisualStyleBackColor = True
        '
        'SiopeRelatoriosFormButton
        '
        Me.SiopeRelatoriosFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SiopeRelatoriosFormButton.Location = New System.Drawing.Point(242, 78)
        Me.SiopeRelatoriosFormButton.Name = "SiopeRelatoriosFormButton"
        Me.SiopeRelatoriosFormButton.Size = New System.Drawing.Size(112, 23)
        Me.SiopeRelatoriosFormButton.TabIndex = 107
        Me.SiopeRelatoriosFormButton.Text = "SiopeRelatorios"
        Me.SiopeRelatoriosFormButton.UseVisualStyleBackColor = True
        '
        'FrmRelFaltasAfastButton
        '
        Me.FrmRelFaltasAfastButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmRelFaltasAfastButton.Location = New System.Drawing.Point(6, 78)
        Me.FrmRelFaltasAfastButton.Name = "FrmRelFaltasAfastButton"
        Me.FrmRelFaltasAfastButton.Size = New System.Drawing.Size(112, 23)
        Me.FrmRelFaltasAfastButton.TabIndex = 106
        Me.FrmRelFaltasAfastButton.Text = "RelFaltasAfast"
        Me.FrmRelFaltasAfastButton.UseVisualStyleBackColor = True
        '
        'FPPE45Button
        '
        Me.FPPE45Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FPPE45Button.Location = New System.Drawing.Point(714, 49)
        Me.FPPE45Button.Name = "FPPE45Button"
        Me.FPPE45Button.Size = New System.Drawing.Size(112, 23)
        Me.FPPE45Button.TabIndex = 105
        Me.FPPE45Button.Text = "Funcionario"
        Me.FPPE45Button.UseVisualStyleBackColor = True
        '
        'IntegracaoConsigNetFormButton
        '
        Me.IntegracaoConsigNetFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntegracaoConsigNetFormButton.Location = New System.Drawing.Point(596, 49)
        Me.IntegracaoConsigNetFormButton.Name = "IntegracaoConsigNetFormButton"
        Me.IntegracaoConsigNetFormButton.Size = New System.Drawing.Size(112, 23)
        Me.IntegracaoConsigNetFormButton.TabIndex = 104
        Me.IntegracaoConsigNetFormButton.Text = "Consig Net"
        Me.IntegracaoConsigNetFormButton.UseVisualStyleBackColor = True
        '
        'FPPE96Button
        '
        Me.FPPE96Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FPPE96Button.Location = New System.Drawing.Point(478, 49)
        Me.FPPE96Button.Name = "FPPE96Button"
        Me.FPPE96Button.Size = New System.Drawing.Size(112, 23)
        Me.FPPE96Button.TabIndex = 103
        Me.FPPE96Button.Text = "INSS/RPPS"
        Me.FPPE96Button.UseVisualStyleBackColor = True
        '
        'FrmLotacaoButton
        '
        Me.FrmLotacaoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmLotacaoButton.Location = New System.Drawing.Point(360, 49)
        Me.FrmLotacaoButton.Name = "FrmLotacaoButton"
        Me.FrmLotacaoButton.Size = New System.Drawing.Size(112, 23)
        Me.FrmLotacaoButton.TabIndex = 102
        Me.FrmLotacaoButton.Text = "Lotação"
        Me.FrmLotacaoButton.UseVisualStyleBackColor = True
        '
        'FrmHistoricoFaixaButton
        '
        Me.FrmHistoricoFaixaButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmHistoricoFaixaButton.Location = New System.Drawing.Point(242, 49)
        Me.FrmHistoricoFaixaButton.Name = "FrmHistoricoFaixaButton"
        Me.FrmHistoricoFaixaButton.Size = New System.Drawing.Size(112, 23)
        Me.FrmHistoricoFaixaButton.TabIndex = 101
        Me.FrmHistoricoFaixaButton.Text = "Historico Faixa"
        Me.FrmHistoricoFaixaButton.UseVisualStyleBackColor = True
        '
        'FrmManutencaoConvenioButton
        '
        Me.FrmManutencaoConvenioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmManutencaoConvenioButton.Location = New System.Drawing.Point(124, 49)
        Me.FrmManutencaoConvenioButton.Name = "FrmManutencaoConvenioButton"
        Me.FrmManutencaoConvenioButton.Size = New System.Drawing.Size(112, 23)
        Me.FrmManutencaoConvenioButton.TabIndex = 99
        Me.FrmManutencaoConvenioButton.Text = "Manu Conv"
        Me.FrmManutencaoConvenioButton.UseVisualStyleBackColor = True
        '
        'TrabalhadorJornadaFormButton
        '
        Me.TrabalhadorJornadaFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrabalhadorJornadaFormButton.Location = New System.Drawing.Point(6, 49)
        Me.TrabalhadorJornadaFormButton.Name = "TrabalhadorJornadaFormButton"
        Me.TrabalhadorJornadaFormButton.Size = New System.Drawing.Size(112, 23)
        Me.TrabalhadorJornadaFormButton.TabIndex = 98
        Me.TrabalhadorJornadaFormButton.Text = "TrabalhadorJornada"
        Me.TrabalhadorJornadaFormButton.UseVisualStyleBackColor = True
        '
        'SituacaoFeriasFormButton
        '
        Me.SituacaoFeriasFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SituacaoFeriasFormButton.Location = New System.Drawing.Point(478, 20)
        Me.SituacaoFeriasFormButton.Name = "SituacaoFeriasFormButton"
        Me.SituacaoFeriasFormButton.Size = New System.Drawing.Size(112, 23)
        Me.SituacaoFeriasFormButton.TabIndex = 97
        Me.SituacaoFeriasFormButton.Text = "Situacao Ferias"
        Me.SituacaoFeriasFormButton.UseVisualStyleBackColor = True
        '
        'CronogramaEsocialFormButton
        '
        Me.CronogramaEsocialFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CronogramaEsocialFormButton.Location = New System.Drawing.Point(360, 20)
        Me.CronogramaEsocialFormButton.Name = "CronogramaEsocialFormButton"
        Me.CronogramaEsocialFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CronogramaEsocialFormButton.TabIndex = 96
        Me.CronogramaEsocialFormButton.Text = "Cronograma Esocial"
        Me.CronogramaEsocialFormButton.UseVisualStyleBackColor = True
        '
        'CSVFormButton
        '
        Me.CSVFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSVFormButton.Location = New System.Drawing.Point(124, 20)
        Me.CSVFormButton.Name = "CSVFormButton"
        Me.CSVFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CSVFormButton.TabIndex = 95
        Me.CSVFormButton.Text = "CSV"
        Me.CSVFormButton.UseVisualStyleBackColor = True
        '
        'FichaContagemTempoFormButton
        '
        Me.FichaContagemTempoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FichaContagemTempoFormButton.Location = New System.Drawing.Point(6, 20)
        Me.FichaContagemTempoFormButton.Name = "FichaContagemTempoFormButton"
        Me.FichaContagemTempoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.FichaContagemTempoFormButton.TabIndex = 94
        Me.FichaContagemTempoFormButton.Text = "ContagemTempo"
        Me.FichaContagemTempoFormButton.UseVisualStyleBackColor = True
        '
        'RelatorioGeralFuncionarioFormButton
        '
        Me.RelatorioGeralFuncionarioFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelatorioGeralFuncionarioFormButton.Location = New System.Drawing.Point(242, 20)
        Me.RelatorioGeralFuncionarioFormButton.Name = "RelatorioGeralFuncionarioFormButton"
        Me.RelatorioGeralFuncionarioFormButton.Size = New System.Drawing.Size(112, 23)
        Me.RelatorioGeralFuncionarioFormButton.TabIndex = 93
        Me.RelatorioGeralFuncionarioFormButton.Text = "Relatório Geral"
        Me.RelatorioGeralFuncionarioFormButton.UseVisualStyleBackColor = True
        '
        'ControleFeriasFormButton
        '
        Me.ControleFeriasFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ControleFeriasFormButton.Location = New System.Drawing.Point(714, 20)
        Me.ControleFeriasFormButton.Name = "ControleFeriasFormButton"
        Me.ControleFeriasFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ControleFeriasFormButton.TabIndex = 90
        Me.ControleFeriasFormButton.Text = "Controle Ferias"
        Me.ControleFeriasFormButton.UseVisualStyleBackColor = True
        '
        'ResumoDepartamentoFormButton
        '
        Me.ResumoDepartamentoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResumoDepartamentoFormButton.Location = New System.Drawing.Point(596, 20)
        Me.ResumoDepartamentoFormButton.Name = "ResumoDepartamentoFormButton"
        Me.ResumoDepartamentoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ResumoDepartamentoFormButton.TabIndex = 92
        Me.ResumoDepartamentoFormButton.Text = "Resumo Dep."
        Me.ResumoDepartamentoFormButton.UseVisualStyleBackColor = True
        '
        'equipamentoProtecaoIndividualButton
        '
        Me.equipamentoProtecaoIndividualButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.equipamentoProtecaoIndividualButton.Location = New System.Drawing.Point(124, 19)
        Me.equipamentoProtecaoIndividualButton.Name = "equipamentoProtecaoIndividualButton"
        Me.equipamentoProtecaoIndividualButton.Size = New System.Drawing.Size(112, 23)
        Me.equipamentoProtecaoIndividualButton.TabIndex = 97
        Me.equipamentoProtecaoIndividualButton.Text = "EPI"
        Me.equipamentoProtecaoIndividualButton.UseVisualStyleBackColor = True
        '
        'ExameMedicosFormButton
        '
        Me.ExameMedicosFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExameMedicosFormButton.Location = New System.Drawing.Point(360, 19)
        Me.ExameMedicosFormButton.Name = "ExameMedicosFormButton"
        Me.ExameMedicosFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ExameMedicosFormButton.TabIndex = 96
        Me.ExameMedicosFormButton.Text = "ExameMedicos"
        Me.ExameMedicosFormButton.UseVisualStyleBackColor = True
        '
        'ConvocacaoExameFormButton
        '
        Me.ConvocacaoExameFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvocacaoExameFormButton.Location = New System.Drawing.Point(242, 19)
        Me.ConvocacaoExameFormButton.Name = "ConvocacaoExameFormButton"
        Me.ConvocacaoExameFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ConvocacaoExameFormButton.TabIndex = 95
        Me.ConvocacaoExameFormButton.Text = "Convocação Exame"
        Me.ConvocacaoExameFormButton.UseVisualStyleBackColor = True
        '
        'CIPAFormButton
        '
        Me.CIPAFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CIPAFormButton.Location = New System.Drawing.Point(6, 19)
        Me.CIPAFormButton.Name = "CIPAFormButton"
        Me.CIPAFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CIPAFormButton.TabIndex = 94
        Me.CIPAFormButton.Text = "CIPA"
        Me.CIPAFormButton.UseVisualStyleBackColor = True
        '
        'CadastroCargoFormButton
        '
        Me.CadastroCargoFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CadastroCargoFormButton.Location = New System.Drawing.Point(478, 19)
        Me.CadastroCargoFormButton.Name = "CadastroCargoFormButton"
        Me.CadastroCargoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CadastroCargoFormButton.TabIndex = 93
        Me.CadastroCargoFormButton.Text = "Cadastro de Cargo"
        Me.CadastroCargoFormButton.UseVisualStyleBackColor = True
        '
        'LíquidosFormButton
        '
        Me.LíquidosFormButton.Location = New System.Drawing.Point(133, 426)
        Me.LíquidosFormButton.Name = "LíquidosFormButton"
        Me.LíquidosFormButton.Size = New System.Drawing.Size(112, 23)
        Me.LíquidosFormButton.TabIndex = 91
        Me.LíquidosFormButton.Text = "Líquidos"
        Me.LíquidosFormButton.UseVisualStyleBackColor = True
        '
        'ArquivoRetornoBancoFormButton
        '
        Me.ArquivoRetornoBancoFormButton.Location = New System.Drawing.Point(15, 426)
        Me.ArquivoRetornoBancoFormButton.Name = "ArquivoRetornoBancoFormButton"
        Me.ArquivoRetornoBancoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ArquivoRetornoBancoFormButton.TabIndex = 89
        Me.ArquivoRetornoBancoFormButton.Text = "ArquivoRetorno"
        Me.ArquivoRetornoBancoFormButton.UseVisualStyleBackColor = True
        '
        'ItemFormButton
        '
        Me.ItemFormButton.Location = New System.Drawing.Point(723, 396)
        Me.ItemFormButton.Name = "ItemFormButton"
        Me.ItemFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ItemFormButton.TabIndex = 88
        Me.ItemFormButton.Text = "Itens"
        Me.ItemFormButton.UseVisualStyleBackColor = True
        '
        'AmbienteTrabalhoFormButton
        '
        Me.AmbienteTrabalhoFormButton.Location = New System.Drawing.Point(606, 396)
        Me.AmbienteTrabalhoFormButton.Name = "AmbienteTrabalhoFormButton"
        Me.AmbienteTrabalhoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.AmbienteTrabalhoFormButton.TabIndex = 87
        Me.AmbienteTrabalhoFormButton.Text = "AmbienteTrabalho"
        Me.AmbienteTrabalhoFormButton.UseVisualStyleBackColor = True
        '
        'DedicacaoExclusivaFormButton
        '
        Me.DedicacaoExclusivaFormButton.Location = New System.Drawing.Point(488, 396)
        Me.DedicacaoExclusivaFormButton.Name = "DedicacaoExclusivaFormButton"
        Me.DedicacaoExclusivaFormButton.Size = New System.Drawing.Size(112, 23)
        Me.DedicacaoExclusivaFormButton.TabIndex = 86
        Me.DedicacaoExclusivaFormButton.Text = "DedicacaoExclusiva"
        Me.DedicacaoExclusivaFormButton.UseVisualStyleBackColor = True
        '
        'CadastroCursoFormButton
        '
        Me.CadastroCursoFormButton.Location = New System.Drawing.Point(370, 396)
        Me.CadastroCursoFormButton.Name = "CadastroCursoFormButton"
        Me.CadastroCursoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CadastroCursoFormButton.TabIndex = 85
        Me.CadastroCursoFormButton.Text = "Cadastro Curso"
        Me.CadastroCursoFormButton.UseVisualStyleBackColor = True
        '
        'entidadeFormButton
        '
        Me.entidadeFormButton.Location = New System.Drawing.Point(252, 396)
        Me.entidadeFormButton.Name = "entidadeFormButton"
        Me.entidadeFormButton.Size = New System.Drawing.Size(112, 23)
        Me.entidadeFormButton.TabIndex = 84
        Me.entidadeFormButton.Text = "Entidade "
        Me.entidadeFormButton.UseVisualStyleBackColor = True
        '
        'ProgressaoHorizontalFormButton
        '
        Me.ProgressaoHorizontalFormButton.Location = New System.Drawing.Point(133, 397)
        Me.ProgressaoHorizontalFormButton.Name = "ProgressaoHorizontalFormButton"
        Me.ProgressaoHorizontalFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ProgressaoHorizontalFormButton.TabIndex = 83
        Me.ProgressaoHorizontalFormButton.Text = "Prog. Horizontal"
        Me.ProgressaoHorizontalFormButton.UseVisualStyleBackColor = True
        '
        'CadastroCargosFuncoesFormButton
        '
        Me.CadastroCargosFuncoesFormButton.Location = New System.Drawing.Point(15, 397)
        Me.CadastroCargosFuncoesFormButton.Name = "CadastroCargosFuncoesFormButton"
        Me.CadastroCargosFuncoesFormButton.Size = New System.Drawing.Size(112, 22)
        Me.CadastroCargosFuncoesFormButton.TabIndex = 82
        Me.CadastroCargosFuncoesFormButton.Text = "Cargos Funções"
        Me.CadastroCargosFuncoesFormButton.UseVisualStyleBackColor = True
        '
        'lancamentoFaltasButton
        '
        Me.lancamentoFaltasButton.Location = New System.Drawing.Point(606, 367)
        Me.lancamentoFaltasButton.Name = "lancamentoFaltasButton"
        Me.lancamentoFaltasButton.Size = New System.Drawing.Size(112, 23)
        Me.lancamentoFaltasButton.TabIndex = 81
        Me.lancamentoFaltasButton.Text = "Lançamento Faltas"
        Me.lancamentoFaltasButton.UseVisualStyleBackColor = True
        '
        'CadastroPensaoFormButton
        '
        Me.CadastroPensaoFormButton.Location = New System.Drawing.Point(488, 367)
        Me.CadastroPensaoFormButton.Name = "CadastroPensaoFormButton"
        Me.CadastroPensaoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CadastroPensaoFormButton.TabIndex = 80
        Me.CadastroPensaoFormButton.Text = "Cadastro Pensao"
        Me.CadastroPensaoFormButton.UseVisualStyleBackColor = True
        '
        'bloqueioItemFormButton
        '
        Me.bloqueioItemFormButton.Location = New System.Drawing.Point(370, 367)
        Me.bloqueioItemFormButton.Name = "bloqueioItemFormButton"
        Me.bloqueioItemFormButton.Size = New System.Drawing.Size(112, 23)
        Me.bloqueioItemFormButton.TabIndex = 79
        Me.bloqueioItemFormButton.Text = "Bloqueio Item"
        Me.bloqueioItemFormButton.UseVisualStyleBackColor = True
        '
        'FichaFinanceiraFormButton
        '
        Me.FichaFinanceiraFormButton.Location = New System.Drawing.Point(253, 367)
        Me.FichaFinanceiraFormButton.Name = "FichaFinanceiraFormButton"
        Me.FichaFinanceiraFormButton.Size = New System.Drawing.Size(112, 23)
        Me.FichaFinanceiraFormButton.TabIndex = 78
        Me.FichaFinanceiraFormButton.Text = "Ficha Financeira"
        Me.FichaFinanceiraFormButton.UseVisualStyleBackColor = True
        '
        'lancamentosFixosForButton
        '
        Me.lancamentosFixosForButton.Location = New System.Drawing.Point(134, 368)
        Me.lancamentosFixosForButton.Name = "lancamentosFixosForButton"
        Me.lancamentosFixosForButton.Size = New System.Drawing.Size(112, 23)
        Me.lancamentosFixosForButton.TabIndex = 77
        Me.lancamentosFixosForButton.Text = "Lancamento Fixo"
        Me.lancamentosFixosForButton.UseVisualStyleBackColor = True
        '
        'LancamentosVariaveisButton
        '
        Me.LancamentosVariaveisButton.Location = New System.Drawing.Point(16, 368)
        Me.LancamentosVariaveisButton.Name = "LancamentosVariaveisButton"
        Me.LancamentosVariaveisButton.Size = New System.Drawing.Size(112, 23)
        Me.LancamentosVariaveisButton.TabIndex = 73
        Me.LancamentosVariaveisButton.Text = "Lanc.Variaveis"
        Me.LancamentosVariaveisButton.UseVisualStyleBackColor = True
        '
        'atuarial2021Button
        '
        Me.atuarial2021Button.Location = New System.Drawing.Point(723, 367)
        Me.atuarial2021Button.Name = "atuarial2021Button"
        Me.atuarial2021Button.Size = New System.Drawing.Size(112, 23)
        Me.atuarial2021Button.TabIndex = 49
        Me.atuarial2021Button.Text = "Atuarial 2021"
        Me.atuarial2021Button.UseVisualStyleBackColor = True
        '
        'TransparenciaFormButton
        '
        Me.TransparenciaFormButton.Location = New System.Drawing.Point(723, 338)
        Me.TransparenciaFormButton.Name = "TransparenciaFormButton"
        Me.TransparenciaFormButton.Size = New System.Drawing.Size(112, 23)
        Me.TransparenciaFormButton.TabIndex = 76
        Me.TransparenciaFormButton.Text = "Transparencia"
        Me.TransparenciaFormButton.UseVisualStyleBackColor = True
        '
        'RelatorioFolhaPagamentoFormButton
        '
        Me.RelatorioFolhaPagamentoFormButton.Location = New System.Drawing.Point(605, 338)
        Me.RelatorioFolhaPagamentoFormButton.Name = "RelatorioFolhaPagamentoFormButton"
        Me.RelatorioFolhaPagamentoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.RelatorioFolhaPagamentoFormButton.TabIndex = 75
        Me.RelatorioFolhaPagamentoFormButton.Text = "Relatorio Folha"
        Me.RelatorioFolhaPagamentoFormButton.UseVisualStyleBackColor = True
        '
        'ManadButton
        '
        Me.ManadButton.Location = New System.Drawing.Point(487, 337)
        Me.ManadButton.Name = "ManadButton"
        Me.ManadButton.Size = New System.Drawing.Size(112, 23)
        Me.ManadButton.TabIndex = 74
        Me.ManadButton.Text = "MANAD / SRP"
        Me.ManadButton.UseVisualStyleBackColor = True
        '
        'CadastroAutonomoFormButton
        '
        Me.CadastroAutonomoFormButton.Location = New System.Drawing.Point(252, 338)
        Me.CadastroAutonomoFormButton.Name = "CadastroAutonomoFormButton"
        Me.CadastroAutonomoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CadastroAutonomoFormButton.TabIndex = 72
        Me.CadastroAutonomoFormButton.Text = "Cad. Autonomo"
        Me.CadastroAutonomoFormButton.UseVisualStyleBackColor = True
        '
        'ExclusaoCalculoFormButton
        '
        Me.ExclusaoCalculoFormButton.Location = New System.Drawing.Point(134, 339)
        Me.ExclusaoCalculoFormButton.Name = "ExclusaoCalculoFormButton"
        Me.ExclusaoCalculoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ExclusaoCalculoFormButton.TabIndex = 71
        Me.ExclusaoCalculoFormButton.Text = "ExclusaoCalculo"
        Me.ExclusaoCalculoFormButton.UseVisualStyleBackColor = True
        '
        'tomadorObrasMovimentoFormButton
        '
        Me.tomadorObrasMovimentoFormButton.Location = New System.Drawing.Point(369, 338)
        Me.tomadorObrasMovimentoFormButton.Name = "tomadorObrasMovimentoFormButton"
        Me.tomadorObrasMovimentoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.tomadorObrasMovimentoFormButton.TabIndex = 70
        Me.tomadorObrasMovimentoFormButton.Text = "Tom Obras Mov"
        Me.tomadorObrasMovimentoFormButton.UseVisualStyleBackColor = True
        '
        'tomadorObrasFormButton
        '
        Me.tomadorObrasFormButton.Location = New System.Drawing.Point(16, 339)
        Me.tomadorObrasFormButton.Name = "tomadorObrasFormButton"
        Me.tomadorObrasFormButton.Size = New System.Drawing.Size(112, 23)
        Me.tomadorObrasFormButton.TabIndex = 69
        Me.tomadorObrasFormButton.Text = "Tomador Obras"
        Me.tomadorObrasFormButton.UseVisualStyleBackColor = True
        '
        'backupDiarioFormButton
        '
        Me.backupDiarioFormButton.Location = New System.Drawing.Point(723, 309)
        Me.backupDiarioFormButton.Name = "backupDiarioFormButton"
        Me.backupDiarioFormButton.Size = New System.Drawing.Size(112, 23)
        Me.backupDiarioFormButton.TabIndex = 68
        Me.backupDiarioFormButton.Text = "BACKUP DIARIO"
        Me.backupDiarioFormButton.UseVisualStyleBackColor = True
        '
        'noticiaFormButton
        '
        Me.noticiaFormButton.Location = New System.Drawing.Point(487, 308)
        Me.noticiaFormButton.Name = "noticiaFormButton"
        Me.noticiaFormButton.Size = New System.Drawing.Size(112, 23)
        Me.noticiaFormButton.TabIndex = 67
        Me.noticiaFormButton.Text = "Noticia"
        Me.noticiaFormButton.UseVisualStyleBackColor = True
        '
        'CATAtestadoFormButton
        '
        Me.CATAtestadoFormButton.Location = New System.Drawing.Point(370, 309)
        Me.CATAtestadoFormButton.Name = "CATAtestadoFormButton"
        Me.CATAtestadoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CATAtestadoFormButton.TabIndex = 66
        Me.CATAtestadoFormButton.Text = "CAT Atestado"
        Me.CATAtestadoFormButton.UseVisualStyleBackColor = True
        '
        'SESMTFormButton
        '
        Me.SESMTFormButton.Location = New System.Drawing.Point(252, 308)
        Me.SESMTFormButton.Name = "SESMTFormButton"
        Me.SESMTFormButton.Size = New System.Drawing.Size(112, 23)
        Me.SESMTFormButton.TabIndex = 65
        Me.SESMTFormButton.Text = "SESMT"
        Me.SESMTFormButton.UseVisualStyleBackColor = True
        '
        'cadastroExameFormButton
        '
        Me.cadastroExameFormButton.Location = New System.Drawing.Point(16, 281)
        Me.cadastroExameFormButton.Name = "cadastroExameFormButton"
        Me.cadastroExameFormButton.Size = New System.Drawing.Size(112, 23)
        Me.cadastroExameFormButton.TabIndex = 64
        Me.cadastroExameFormButton.Text = "CadastroExame"
        Me.cadastroExameFormButton.UseVisualStyleBackColor = True
        '
        'CATFormButton
        '
        Me.CATFormButton.Location = New System.Drawing.Point(134, 310)
        Me.CATFormButton.Name = "CATFormButton"
        Me.CATFormButton.Size = New System.Drawing.Size(112, 23)
        Me.CATFormButton.TabIndex = 63
        Me.CATFormButton.Text = "CAT"
        Me.CATFormButton.UseVisualStyleBackColor = True
        '
        'cadastroRiscoFormButton
        '
        Me.cadastroRiscoFormButton.Location = New System.Drawing.Point(16, 310)
        Me.cadastroRiscoFormButton.Name = "cadastroRiscoFormButton"
        Me.cadastroRiscoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.cadastroRiscoFormButton.TabIndex = 62
        Me.cadastroRiscoFormButton.Text = "CadastroRisco"
        Me.cadastroRiscoFormButton.UseVisualStyleBackColor = True
        '
        'RPPSButton
        '
        Me.RPPSButton.Location = New System.Drawing.Point(605, 308)
        Me.RPPSButton.Name = "RPPSButton"
        Me.RPPSButton.Size = New System.Drawing.Size(112, 23)
        Me.RPPSButton.TabIndex = 61
        Me.RPPSButton.Text = "RPPS"
        Me.RPPSButton.UseVisualStyleBackColor = True
        '
        'CondAmbTrabButton
        '
        Me.CondAmbTrabButton.Location = New System.Drawing.Point(488, 279)
        Me.CondAmbTrabButton.Name = "CondAmbTrabButton"
        Me.CondAmbTrabButton.Size = New System.Drawing.Size(112, 23)
        Me.CondAmbTrabButton.TabIndex = 60
        Me.CondAmbTrabButton.Text = "CondAmbTrab"
        Me.CondAmbTrabButton.UseVisualStyleBackColor = True
        '
        'TreinamentosButton
        '
        Me.TreinamentosButton.Location = New System.Drawing.Point(370, 280)
        Me.TreinamentosButton.Name = "TreinamentosButton"
        Me.TreinamentosButton.Size = New System.Drawing.Size(112, 23)
        Me.TreinamentosButton.TabIndex = 59
        Me.TreinamentosButton.Text = "Treinamentos"
        Me.TreinamentosButton.UseVisualStyleBackColor = True
        '
        'ResponsavelTreinamentoButton
        '
        Me.ResponsavelTreinamentoButton.Location = New System.Drawing.Point(253, 280)
        Me.ResponsavelTreinamentoButton.Name = "ResponsavelTreinamentoButton"
        Me.ResponsavelTreinamentoButton.Size = New System.Drawing.Size(112, 23)
        Me.ResponsavelTreinamentoButton.TabIndex = 58
        Me.ResponsavelTreinamentoButton.Text = "RespTreinamento"
        Me.ResponsavelTreinamentoButton.UseVisualStyleBackColor = True
        '
        'RespPCMSOButton
        '
        Me.RespPCMSOButton.Location = New System.Drawing.Point(134, 281)
        Me.RespPCMSOButton.Name = "RespPCMSOButton"
        Me.RespPCMSOButton.Size = New System.Drawing.Size(112, 23)
        Me.RespPCMSOButton.TabIndex = 57
        Me.RespPCMSOButton.Text = "RespPCMSO"
        Me.RespPCMSOButton.UseVisualStyleBackColor = True
        '
        'TrabalhadorReintegracaoButton
        '
        Me.TrabalhadorReintegracaoButton.Location = New System.Drawing.Point(16, 251)
        Me.TrabalhadorReintegracaoButton.Name = "TrabalhadorReintegracaoButton"
        Me.TrabalhadorReintegracaoButton.Size = New System.Drawing.Size(112, 23)
        Me.TrabalhadorReintegracaoButton.TabIndex = 56
        Me.TrabalhadorReintegracaoButton.Text = "Trab.Reintegracao"
        Me.TrabalhadorReintegracaoButton.UseVisualStyleBackColor = True
        '
        'PCMSOExamesOcupacionaisButton
        '
        Me.PCMSOExamesOcupacionaisButton.Location = New System.Drawing.Point(134, 252)
        Me.PCMSOExamesOcupacionaisButton.Name = "PCMSOExamesOcupacionaisButton"
        Me.PCMSOExamesOcupacionaisButton.Size = New System.Drawing.Size(112, 23)
        Me.PCMSOExamesOcupacionaisButton.TabIndex = 55
        Me.PCMSOExamesOcupacionaisButton.Text = "PCMSOE.Ocupacionais"
        Me.PCMSOExamesOcupacionaisButton.UseVisualStyleBackColor = True
        '
        'RespRecAmbButton
        '
        Me.RespRecAmbButton.Location = New System.Drawing.Point(252, 251)
        Me.RespRecAmbButton.Name = "RespRecAmbButton"
        Me.RespRecAmbButton.Size = New System.Drawing.Size(112, 23)
        Me.RespRecAmbButton.TabIndex = 54
        Me.RespRecAmbButton.Text = "RespRecAmb"
        Me.RespRecAmbButton.UseVisualStyleBackColor = True
        '
        'TrabAmbTrabButton
        '
        Me.TrabAmbTrabButton.Location = New System.Drawing.Point(370, 251)
        Me.TrabAmbTrabButton.Name = "TrabAmbTrabButton"
        Me.TrabAmbTrabButton.Size = New System.Drawing.Size(112, 23)
        Me.TrabAmbTrabButton.TabIndex = 53
        Me.TrabAmbTrabButton.Text = "TrabAmbTrab"
        Me.TrabAmbTrabButton.UseVisualStyleBackColor = True
        '
        'ExameToxicologicoButton
        '
        Me.ExameToxicologicoButton.Location = New System.Drawing.Point(487, 251)
        Me.ExameToxicologicoButton.Name = "ExameToxicologicoButton"
        Me.ExameToxicologicoButton.Size = New System.Drawing.Size(112, 23)
        Me.ExameToxicologicoButton.TabIndex = 52
        Me.ExameToxicologicoButton.Text = "Exame Toxico"
        Me.ExameToxicologicoButton.UseVisualStyleBackColor = True
        '
        'cadastroLaboratorioButton
        '
        Me.cadastroLaboratorioButton.Location = New System.Drawing.Point(605, 279)
        Me.cadastroLaboratorioButton.Name = "cadastroLaboratorioButton"
        Me.cadastroLaboratorioButton.Size = New System.Drawing.Size(112, 23)
        Me.cadastroLaboratorioButton.TabIndex = 51
        Me.cadastroLaboratorioButton.Text = "Cad. Laboratório"
        Me.cadastroLaboratorioButton.UseVisualStyleBackColor = True
        '
        'ReciboPagamentoButton
        '
        Me.ReciboPagamentoButton.Location = New System.Drawing.Point(723, 279)
        Me.ReciboPagamentoButton.Name = "ReciboPagamentoButton"
        Me.ReciboPagamentoButton.Size = New System.Drawing.Size(112, 23)
        Me.ReciboPagamentoButton.TabIndex = 50
        Me.ReciboPagamentoButton.Text = "Recibo Pagamento"
        Me.ReciboPagamentoButton.UseVisualStyleBackColor = True
        '
        'trabalhadorEstagioButton
        '
        Me.trabalhadorEstagioButton.Location = New System.Drawing.Point(605, 250)
        Me.trabalhadorEstagioButton.Name = "trabalhadorEstagioButton"
        Me.trabalhadorEstagioButton.Size = New System.Drawing.Size(112, 23)
        Me.trabalhadorEstagioButton.TabIndex = 49
        Me.trabalhadorEstagioButton.Text = "Trabalhador Estagio"
        Me.trabalhadorEstagioButton.UseVisualStyleBackColor = True
        '
        'consultaCalculoButton
        '
        Me.consultaCalculoButton.Location = New System.Drawing.Point(723, 250)
        Me.consultaCalculoButton.Name = "consultaCalculoButton"
        Me.consultaCalculoButton.Size = New System.Drawing.Size(112, 23)
        Me.consultaCalculoButton.TabIndex = 48
        Me.consultaCalculoButton.Text = "Consulta Calculo"
        Me.consultaCalculoButton.UseVisualStyleBackColor = True
        '
        'itemeSocialButton
        '
        Me.itemeSocialButton.Location = New System.Drawing.Point(134, 223)
        Me.itemeSocialButton.Name = "itemeSocialButton"
        Me.itemeSocialButton.Size = New System.Drawing.Size(112, 23)
        Me.itemeSocialButton.TabIndex = 45
        Me.itemeSocialButton.Text = "Item eSocial"
        Me.itemeSocialButton.UseVisualStyleBackColor = True
        '
        'EstagioProbatorioButton
        '
        Me.EstagioProbatorioButton.Location = New System.Drawing.Point(487, 222)
        Me.EstagioProbatorioButton.Name = "EstagioProbatorioButton"
        Me.EstagioProbatorioButton.Size = New System.Drawing.Size(112, 23)
        Me.EstagioProbatorioButton.TabIndex = 44
        Me.EstagioProbatorioButton.Text = "EstagioProbatorio"
        Me.EstagioProbatorioButton.UseVisualStyleBackColor = True
        '
        'webServidorButton
        '
        Me.webServidorButton.Location = New System.Drawing.Point(253, 222)
        Me.webServidorButton.Name = "webServidorButton"
        Me.webServidorButton.Size = New System.Drawing.Size(112, 23)
        Me.webServidorButton.TabIndex = 43
        Me.webServidorButton.Text = "WebServidor"
        Me.webServidorButton.UseVisualStyleBackColor = True
        '
        'relacaoItemButton
        '
        Me.relacaoItemButton.Location = New System.Drawing.Point(16, 223)
        Me.relacaoItemButton.Name = "relacaoItemButton"
        Me.relacaoItemButton.Size = New System.Drawing.Size(112, 22)
        Me.relacaoItemButton.TabIndex = 1
        Me.relacaoItemButton.Text = "Relacao Item"
        Me.relacaoItemButton.UseVisualStyleBackColor = True
        '
        'siscaaButton
        '
        Me.siscaaButton.Location = New System.Drawing.Point(371, 222)
        Me.siscaaButton.Name = "siscaaButton"
        Me.siscaaButton.Size = New System.Drawing.Size(112, 23)
        Me.siscaaButton.TabIndex = 30
        Me.siscaaButton.Text = "SISCAA"
        Me.siscaaButton.UseVisualStyleBackColor = True
        '
        'planoSaudeButton
        '
        Me.planoSaudeButton.Location = New System.Drawing.Point(488, 164)
        Me.planoSaudeButton.Name = "planoSaudeButton"
        Me.planoSaudeButton.Size = New System.Drawing.Size(112, 23)
        Me.planoSaudeButton.TabIndex = 42
        Me.planoSaudeButton.Text = "PlanoSaude"
        Me.planoSaudeButton.UseVisualStyleBackColor = True
        '
        'liberarSistemaButton
        '
        Me.liberarSistemaButton.Location = New System.Drawing.Point(606, 164)
        Me.liberarSistemaButton.Name = "liberarSistemaButton"
        Me.liberarSistemaButton.Size = New System.Drawing.Size(112, 23)
        Me.liberarSistemaButton.TabIndex = 41
        Me.liberarSistemaButton.Text = "LiberacaoSistema"
        Me.liberarSistemaButton.UseVisualStyleBackColor = True
        '
        'departamentoButton
        '
        Me.departamentoButton.Location = New System.Drawing.Point(723, 164)
        Me.departamentoButton.Name = "departamentoButton"
        Me.departamentoButton.Size = New System.Drawing.Size(112, 23)
        Me.departamentoButton.TabIndex = 40
        Me.departamentoButton.Text = "Departamento"
        Me.departamentoButton.UseVisualStyleBackColor = True
        '
        'atosNormativosButton
        '
        Me.atosNormativosButton.Location = New System.Drawing.Point(370, 191)
        Me.atosNormativosButton.Name = "atosNormativosButton"
        Me.atosNormativosButton.Size = New System.Drawing.Size(112, 23)
        Me.atosNormativosButton.TabIndex = 36
        Me.atosNormativosButton.Text = "Atos Normativos"
        Me.atosNormativosButton.UseVisualStyleBackColor = True
        '
        'FaixaSalarialButton
        '
        Me.FaixaSalarialButton.Location = New System.Drawing.Point(252, 192)
        Me.FaixaSalarialButton.Name = "FaixaSalarialButton"
        Me.FaixaSalarialButton.Size = New System.Drawing.Size(112, 22)
        Me.FaixaSalarialButton.TabIndex = 36
        Me.FaixaSalarialButton.Text = "FaixaSalarial"
        Me.FaixaSalarialButton.UseVisualStyleBackColor = True
        '
        'AdvertenciasFormButton
        '
        Me.AdvertenciasFormButton.Location = New System.Drawing.Point(16, 192)
        Me.AdvertenciasFormButton.Name = "AdvertenciasFormButton"
        Me.AdvertenciasFormButton.Size = New System.Drawing.Size(112, 23)
        Me.AdvertenciasFormButton.TabIndex = 39
        Me.AdvertenciasFormButton.Text = "Advertencias"
        Me.AdvertenciasFormButton.UseVisualStyleBackColor = True
        '
        'HorarioButton
        '
        Me.HorarioButton.Location = New System.Drawing.Point(134, 193)
        Me.HorarioButton.Name = "HorarioButton"
        Me.HorarioButton.Size = New System.Drawing.Size(112, 23)
        Me.HorarioButton.TabIndex = 13
        Me.HorarioButton.Text = "Cadastro Horário"
        Me.HorarioButton.UseVisualStyleBackColor = True
        '
        'localTrabalhoButton
        '
        Me.localTrabalhoButton.Location = New System.Drawing.Point(723, 135)
        Me.localTrabalhoButton.Name = "localTrabalhoButton"
        Me.localTrabalhoButton.Size = New System.Drawing.Size(112, 23)
        Me.localTrabalhoButton.TabIndex = 38
        Me.localTrabalhoButton.Text = "Local Trabalho"
        Me.localTrabalhoButton.UseVisualStyleBackColor = True
        '
        'cboButton
        '
        Me.cboButton.Location = New System.Drawing.Point(606, 135)
        Me.cboButton.Name = "cboButton"
        Me.cboButton.Size = New System.Drawing.Size(112, 23)
        Me.cboButton.TabIndex = 37
        Me.cboButton.Text = "CBO"
        Me.cboButton.UseVisualStyleBackColor = True
        '
        'ComprovanteRendimentoFormButton
        '
        Me.ComprovanteRendimentoFormButton.Location = New System.Drawing.Point(488, 105)
        Me.ComprovanteRendimentoFormButton.Name = "ComprovanteRendimentoFormButton"
        Me.ComprovanteRendimentoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ComprovanteRendimentoFormButton.TabIndex = 34
        Me.ComprovanteRendimentoFormButton.Text = "Comp.Rendimento"
        Me.ComprovanteRendimentoFormButton.UseVisualStyleBackColor = True
        '
        'atuarialButton
        '
        Me.atuarialButton.Location = New System.Drawing.Point(606, 106)
        Me.atuarialButton.Name = "atuarialButton"
        Me.atuarialButton.Size = New System.Drawing.Size(112, 23)
        Me.atuarialButton.TabIndex = 31
        Me.atuarialButton.Text = "ATUARIAL"
        Me.atuarialButton.UseVisualStyleBackColor = True
        '
        'elementoDespesaButton
        '
        Me.elementoDespesaButton.Location = New System.Drawing.Point(488, 18)
        Me.elementoDespesaButton.Name = "elementoDespesaButton"
        Me.elementoDespesaButton.Size = New System.Drawing.Size(112, 22)
        Me.elementoDespesaButton.TabIndex = 3
        Me.elementoDespesaButton.Text = "Elemento"
        Me.elementoDespesaButton.UseVisualStyleBackColor = True
        '
        'fichaDespesaButton
        '
        Me.fichaDespesaButton.Location = New System.Drawing.Point(488, 76)
        Me.fichaDespesaButton.Name = "fichaDespesaButton"
        Me.fichaDespesaButton.Size = New System.Drawing.Size(112, 23)
        Me.fichaDespesaButton.TabIndex = 35
        Me.fichaDespesaButton.Text = "Ficha Despesa"
        Me.fichaDespesaButton.UseVisualStyleBackColor = True
        '
        'fichaReceitaButton
        '
        Me.fichaReceitaButton.Location = New System.Drawing.Point(723, 107)
        Me.fichaReceitaButton.Name = "fichaReceitaButton"
        Me.fichaReceitaButton.Size = New System.Drawing.Size(112, 22)
        Me.fichaReceitaButton.TabIndex = 2
        Me.fichaReceitaButton.Text = "FichaReceita"
        Me.fichaReceitaButton.UseVisualStyleBackColor = True
        '
        'dependenteButton
        '
        Me.dependenteButton.Location = New System.Drawing.Point(370, 18)
        Me.dependenteButton.Name = "dependenteButton"
        Me.dependenteButton.Size = New System.Drawing.Size(112, 23)
        Me.dependenteButton.TabIndex = 5
        Me.dependenteButton.Text = "Dependente"
        Me.dependenteButton.UseVisualStyleBackColor = True
        '
        'InformacaoEmpregadorFormButton
        '
        Me.InformacaoEmpregadorFormButton.Location = New System.Drawing.Point(252, 46)
        Me.InformacaoEmpregadorFormButton.Name = "InformacaoEmpregadorFormButton"
        Me.InformacaoEmpregadorFormButton.Size = New System.Drawing.Size(112, 23)
        Me.InformacaoEmpregadorFormButton.TabIndex = 6
        Me.InformacaoEmpregadorFormButton.Text = "Informação Emp"
        Me.InformacaoEmpregadorFormButton.UseVisualStyleBackColor = True
        '
        'raisButton
        '
        Me.raisButton.Location = New System.Drawing.Point(252, 18)
        Me.raisButton.Name = "raisButton"
        Me.raisButton.Size = New System.Drawing.Size(112, 23)
        Me.raisButton.TabIndex = 7
        Me.raisButton.Text = "Rais"
        Me.raisButton.UseVisualStyleBackColor = True
        '
        'carreirasPublicasButton
        '
        Me.carreirasPublicasButton.Location = New System.Drawing.Point(134, 76)
        Me.carreirasPublicasButton.Name = "carreirasPublicasButton"
        Me.carreirasPublicasButton.Size = New System.Drawing.Size(112, 23)
        Me.carreirasPublicasButton.TabIndex = 8
        Me.carreirasPublicasButton.Text = "Carreiras Publicas"
        Me.carreirasPublicasButton.UseVisualStyleBackColor = True
        '
        'sindicatoButton
        '
        Me.sindicatoButton.Location = New System.Drawing.Point(16, 76)
        Me.sindicatoButton.Name = "sindicatoButton"
        Me.sindicatoButton.Size = New System.Drawing.Size(112, 23)
        Me.sindicatoButton.TabIndex = 9
        Me.sindicatoButton.Text = "Sindicato"
        Me.sindicatoButton.UseVisualStyleBackColor = True
        '
        'ProcessoButton
        '
        Me.ProcessoButton.Location = New System.Drawing.Point(16, 48)
        Me.ProcessoButton.Name = "ProcessoButton"
        Me.ProcessoButton.Size = New System.Drawing.Size(112, 23)
        Me.ProcessoButton.TabIndex = 10
        Me.ProcessoButton.Text = "Processo"
        Me.ProcessoButton.UseVisualStyleBackColor = True
        '
        'AgenciaFormButton
        '
        Me.AgenciaFormButton.Location = New System.Drawing.Point(134, 47)
        Me.AgenciaFormButton.Name = "AgenciaFormButton"
        Me.AgenciaFormButton.Size = New System.Drawing.Size(112, 23)
        Me.AgenciaFormButton.TabIndex = 11
        Me.AgenciaFormButton.Text = "AGENCIA"
        Me.AgenciaFormButton.UseVisualStyleBackColor = True
        '
        'JornadaTrabalhoButton
        '
        Me.JornadaTrabalhoButton.Location = New System.Drawing.Point(370, 47)
        Me.JornadaTrabalhoButton.Name = "JornadaTrabalhoButton"
        Me.JornadaTrabalhoButton.Size = New System.Drawing.Size(112, 23)
        Me.JornadaTrabalhoButton.TabIndex = 12
        Me.JornadaTrabalhoButton.Text = "Jornada Trabalho"
        Me.JornadaTrabalhoButton.UseVisualStyleBackColor = True
        '
        'profissionalSaudeButton
        '
        Me.profissionalSaudeButton.Location = New System.Drawing.Point(134, 105)
        Me.profissionalSaudeButton.Name = "profissionalSaudeButton"
        Me.profissionalSaudeButton.Size = New System.Drawing.Size(112, 23)
        Me.profissionalSaudeButton.TabIndex = 14
        Me.profissionalSaudeButton.Text = "Profissional Saude"
        Me.profissionalSaudeButton.UseVisualStyleBackColor = True
        '
        'tipoAfastamentoButton
        '
        Me.tipoAfastamentoButton.Location = New System.Drawing.Point(252, 76)
        Me.tipoAfastamentoButton.Name = "tipoAfastamentoButton"
        Me.tipoAfastamentoButton.Size = New System.Drawing.Size(112, 23)
        Me.tipoAfastamentoButton.TabIndex = 15
        Me.tipoAfastamentoButton.Text = "Tipo Afastamento"
        Me.tipoAfastamentoButton.UseVisualStyleBackColor = True
        '
        'RelatorioFormButton
        '
        Me.RelatorioFormButton.Location = New System.Drawing.Point(370, 76)
        Me.RelatorioFormButton.Name = "RelatorioFormButton"
        Me.RelatorioFormButton.Size = New System.Drawing.Size(112, 23)
        Me.RelatorioFormButton.TabIndex = 16
        Me.RelatorioFormButton.Text = "Relatorio"
        Me.RelatorioFormButton.UseVisualStyleBackColor = True
        '
        'secretariaButton
        '
        Me.secretariaButton.Location = New System.Drawing.Point(16, 105)
        Me.secretariaButton.Name = "secretariaButton"
        Me.secretariaButton.Size = New System.Drawing.Size(112, 23)
        Me.secretariaButton.TabIndex = 17
        Me.secretariaButton.Text = "Cadastro Secretaria"
        Me.secretariaButton.UseVisualStyleBackColor = True
        '
        'FTPButton
        '
        Me.FTPButton.Location = New System.Drawing.Point(134, 134)
        Me.FTPButton.Name = "FTPButton"
        Me.FTPButton.Size = New System.Drawing.Size(112, 23)
        Me.FTPButton.TabIndex = 18
        Me.FTPButton.Text = "FTP"
        Me.FTPButton.UseVisualStyleBackColor = True
        '
        'audespButton
        '
        Me.audespButton.Location = New System.Drawing.Point(252, 105)
        Me.audespButton.Name = "audespButton"
        Me.audespButton.Size = New System.Drawing.Size(112, 23)
        Me.audespButton.TabIndex = 19
        Me.audespButton.Text = "AUDESP"
        Me.audespButton.UseVisualStyleBackColor = True
        '
        'servicoSaudeButton
        '
        Me.servicoSaudeButton.Location = New System.Drawing.Point(370, 105)
        Me.servicoSaudeButton.Name = "servicoSaudeButton"
        Me.servicoSaudeButton.Size = New System.Drawing.Size(112, 23)
        Me.servicoSaudeButton.TabIndex = 20
        Me.servicoSaudeButton.Text = "Servico de Saude"
        Me.servicoSaudeButton.UseVisualStyleBackColor = True
        '
        'responsavelMonitoracaoButton
        '
        Me.responsavelMonitoracaoButton.Location = New System.Drawing.Point(370, 133)
        Me.responsavelMonitoracaoButton.Name = "responsavelMonitoracaoButton"
        Me.responsavelMonitoracaoButton.Size = New System.Drawing.Size(112, 23)
        Me.responsavelMonitoracaoButton.TabIndex = 21
        Me.responsavelMonitoracaoButton.Text = "Resp. Monitoracao"
        Me.responsavelMonitoracaoButton.UseVisualStyleBackColor = True
        '
        'backupButton
        '
        Me.backupButton.Location = New System.Drawing.Point(252, 134)
        Me.backupButton.Name = "backupButton"
        Me.backupButton.Size = New System.Drawing.Size(112, 23)
        Me.backupButton.TabIndex = 22
        Me.backupButton.Text = "BACKUP"
        Me.backupButton.UseVisualStyleBackColor = True
        '
        'manutencaoButton
        '
        Me.manutencaoButton.Location = New System.Drawing.Point(134, 163)
        Me.manutencaoButton.Name = "manutencaoButton"
        Me.manutencaoButton.Size = New System.Drawing.Size(112, 23)
        Me.manutencaoButton.TabIndex = 23
        Me.manutencaoButton.Text = "MANUTENÇÃO"
        Me.manutencaoButton.UseVisualStyleBackColor = True
        '
        'baseEncargoButton
        '
        Me.baseEncargoButton.Location = New System.Drawing.Point(16, 134)
        Me.baseEncargoButton.Name = "baseEncargoButton"
        Me.baseEncargoButton.Size = New System.Drawing.Size(112, 23)
        Me.baseEncargoButton.TabIndex = 24
        Me.baseEncargoButton.Text = "Base Encargo"
        Me.baseEncargoButton.UseVisualStyleBackColor = True
        '
        'movimentoReaberturaButton
        '
        Me.movimentoReaberturaButton.Location = New System.Drawing.Point(723, 221)
        Me.movimentoReaberturaButton.Name = "movimentoReaberturaButton"
        Me.movimentoReaberturaButton.Size = New System.Drawing.Size(112, 23)
        Me.movimentoReaberturaButton.TabIndex = 26
        Me.movimentoReaberturaButton.Text = "MOVIMENTO"
        Me.movimentoReaberturaButton.UseVisualStyleBackColor = True
        '
        'LeiauteBancarioFormButton
        '
        Me.LeiauteBancarioFormButton.Location = New System.Drawing.Point(252, 163)
        Me.LeiauteBancarioFormButton.Name = "LeiauteBancarioFormButton"
        Me.LeiauteBancarioFormButton.Size = New System.Drawing.Size(112, 23)
        Me.LeiauteBancarioFormButton.TabIndex = 27
        Me.LeiauteBancarioFormButton.Text = "Leiautes Bancário"
        Me.LeiauteBancarioFormButton.UseVisualStyleBackColor = True
        '
        'contasEntidadeButton
        '
        Me.contasEntidadeButton.Location = New System.Drawing.Point(606, 18)
        Me.contasEntidadeButton.Name = "contasEntidadeButton"
        Me.contasEntidadeButton.Size = New System.Drawing.Size(112, 23)
        Me.contasEntidadeButton.TabIndex = 28
        Me.contasEntidadeButton.Text = "Contas Entidade"
        Me.contasEntidadeButton.UseVisualStyleBackColor = True
        '
        'convenioButton
        '
        Me.convenioButton.Location = New System.Drawing.Point(16, 163)
        Me.convenioButton.Name = "convenioButton"
        Me.convenioButton.Size = New System.Drawing.Size(112, 23)
        Me.convenioButton.TabIndex = 29
        Me.convenioButton.Text = "Convenio"
        Me.convenioButton.UseVisualStyleBackColor = True
        '
        'ConcursoFormButton
        '
        Me.ConcursoFormButton.Location = New System.Drawing.Point(723, 47)
        Me.ConcursoFormButton.Name = "ConcursoFormButton"
        Me.ConcursoFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ConcursoFormButton.TabIndex = 32
        Me.ConcursoFormButton.Text = "CONCURSO"
        Me.ConcursoFormButton.UseVisualStyleBackColor = True
        '
        'movimentoCadastroButton
        '
        Me.movimentoCadastroButton.Location = New System.Drawing.Point(723, 18)
        Me.movimentoCadastroButton.Name = "movimentoCadastroButton"
        Me.movimentoCadastroButton.Size = New System.Drawing.Size(112, 23)
        Me.movimentoCadastroButton.TabIndex = 33
        Me.movimentoCadastroButton.Text = "Cadastro Movimento"
        Me.movimentoCadastroButton.UseVisualStyleBackColor = True
        '
        'contaEconomicaButton
        '
        Me.contaEconomicaButton.Location = New System.Drawing.Point(488, 47)
        Me.contaEconomicaButton.Name = "contaEconomicaButton"
        Me.contaEconomicaButton.Size = New System.Drawing.Size(112, 23)
        Me.contaEconomicaButton.TabIndex = 40
        Me.contaEconomicaButton.Text = "ContaEconomica"
        Me.contaEconomicaButton.UseVisualStyleBackColor = True
        '
        'substituicaoButton
        '
        Me.substituicaoButton.Location = New System.Drawing.Point(606, 47)
        Me.substituicaoButton.Name = "substituicaoButton"
        Me.substituicaoButton.Size = New System.Drawing.Size(112, 23)
        Me.substituicaoButton.TabIndex = 41
        Me.substituicaoButton.Text = "Substituição"
        Me.substituicaoButton.UseVisualStyleBackColor = True
        '
        'rhResponsavelButton
        '
        Me.rhResponsavelButton.Location = New System.Drawing.Point(606, 76)
        Me.rhResponsavelButton.Name = "rhResponsavelButton"
        Me.rhResponsavelButton.Size = New System.Drawing.Size(112, 23)
        Me.rhResponsavelButton.TabIndex = 42
        Me.rhResponsavelButton.Text = "RHResponsavel"
        Me.rhResponsavelButton.UseVisualStyleBackColor = True
        '
        'rhControleButton
        '
        Me.rhControleButton.Location = New System.Drawing.Point(723, 77)
        Me.rhControleButton.Name = "rhControleButton"
        Me.rhControleButton.Size = New System.Drawing.Size(112, 23)
        Me.rhControleButton.TabIndex = 43
        Me.rhControleButton.Text = "RHControle"
        Me.rhControleButton.UseVisualStyleBackColor = True
        '
        'feriadoButton
        '
        Me.feriadoButton.Location = New System.Drawing.Point(723, 193)
        Me.feriadoButton.Name = "feriadoButton"
        Me.feriadoButton.Size = New System.Drawing.Size(112, 22)
        Me.feriadoButton.TabIndex = 44
        Me.feriadoButton.Text = "Feriado"
        Me.feriadoButton.UseVisualStyleBackColor = True
        '
        'fornecedorButton
        '
        Me.fornecedorButton.Location = New System.Drawing.Point(606, 193)
        Me.fornecedorButton.Name = "fornecedorButton"
        Me.fornecedorButton.Size = New System.Drawing.Size(112, 22)
        Me.fornecedorButton.TabIndex = 45
        Me.fornecedorButton.Text = "Fornecedor"
        Me.fornecedorButton.UseVisualStyleBackColor = True
        '
        'especialidadeButton
        '
        Me.especialidadeButton.Location = New System.Drawing.Point(488, 192)
        Me.especialidadeButton.Name = "especialidadeButton"
        Me.especialidadeButton.Size = New System.Drawing.Size(112, 22)
        Me.especialidadeButton.TabIndex = 46
        Me.especialidadeButton.Text = "Especialidade"
        Me.especialidadeButton.UseVisualStyleBackColor = True
        '
        'informacaoEletronicaButton
        '
        Me.informacaoEletronicaButton.Location = New System.Drawing.Point(488, 134)
        Me.informacaoEletronicaButton.Name = "informacaoEletronicaButton"
        Me.informacaoEletronicaButton.Size = New System.Drawing.Size(112, 23)
        Me.informacaoEletronicaButton.TabIndex = 47
        Me.informacaoEletronicaButton.Text = "InformacaoEletronica"
        Me.informacaoEletronicaButton.UseVisualStyleBackColor = True
        '
        'FirmaFormButton
        '
        Me.FirmaFormButton.Location = New System.Drawing.Point(605, 220)
        Me.FirmaFormButton.Name = "FirmaFormButton"
        Me.FirmaFormButton.Size = New System.Drawing.Size(112, 23)
        Me.FirmaFormButton.TabIndex = 48
        Me.FirmaFormButton.Text = "FIRMA"
        Me.FirmaFormButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CIPAFormButton)
        Me.GroupBox2.Controls.Add(Me.equipamentoProtecaoIndividualButton)
        Me.GroupBox2.Controls.Add(Me.ExameMedicosFormButton)
        Me.GroupBox2.Controls.Add(Me.ConvocacaoExameFormButton)
        Me.GroupBox2.Controls.Add(Me.CadastroCargoFormButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 330)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(833, 59)
        Me.GroupBox2.TabIndex = 95
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Desenvolvimento Paulo Kimura"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(856, 490)
        Me.TabControl1.TabIndex = 96
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(848, 464)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Telas Novas"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TempoCovidButton)
        Me.GroupBox3.Controls.Add(Me.BancoHorasButton)
        Me.GroupBox3.Controls.Add(Me.AberturaContaCSVButton)
        Me.GroupBox3.Controls.Add(Me.SiopeDadosFormButton)
        Me.GroupBox3.Controls.Add(Me.ManutencaoGeralFormButton)
        Me.GroupBox3.Controls.Add(Me.INSSFormButton)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 395)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(833, 61)
        Me.GroupBox3.TabIndex = 95
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Desenvolvimento Ferreira"
        '
        'TempoCovidButton
        '
        Me.TempoCovidButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TempoCovidButton.Location = New System.Drawing.Point(599, 20)
        Me.TempoCovidButton.Name = "TempoCovidButton"
        Me.TempoCovidButton.Size = New System.Drawing.Size(112, 23)
        Me.TempoCovidButton.TabIndex = 106
        Me.TempoCovidButton.Text = "TempoCovid"
        Me.TempoCovidButton.UseVisualStyleBackColor = True
        '
        'BancoHorasButton
        '
        Me.BancoHorasButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BancoHorasButton.Location = New System.Drawing.Point(481, 20)
        Me.BancoHorasButton.Name = "BancoHorasButton"
        Me.BancoHorasButton.Size = New System.Drawing.Size(111, 23)
        Me.BancoHorasButton.TabIndex = 98
        Me.BancoHorasButton.Text = "Banco de Horas"
        Me.BancoHorasButton.UseVisualStyleBackColor = True
        '
        'AberturaContaCSVButton
        '
        Me.AberturaContaCSVButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AberturaContaCSVButton.Location = New System.Drawing.Point(364, 20)
        Me.AberturaContaCSVButton.Name = "AberturaContaCSVButton"
        Me.AberturaContaCSVButton.Size = New System.Drawing.Size(111, 23)
        Me.AberturaContaCSVButton.TabIndex = 97
        Me.AberturaContaCSVButton.Text = "Abertura Conta CSV"
        Me.AberturaContaCSVButton.UseVisualStyleBackColor = True
        '
        'SiopeDadosFormButton
        '
        Me.SiopeDadosFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SiopeDadosFormButton.Location = New System.Drawing.Point(245, 20)
        Me.SiopeDadosFormButton.Name = "SiopeDadosFormButton"
        Me.SiopeDadosFormButton.Size = New System.Drawing.Size(112, 23)
        Me.SiopeDadosFormButton.TabIndex = 96
        Me.SiopeDadosFormButton.Text = "SIOPE Dados"
        Me.SiopeDadosFormButton.UseVisualStyleBackColor = True
        '
        'ManutencaoGeralFormButton
        '
        Me.ManutencaoGeralFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManutencaoGeralFormButton.Location = New System.Drawing.Point(127, 20)
        Me.ManutencaoGeralFormButton.Name = "ManutencaoGeralFormButton"
        Me.ManutencaoGeralFormButton.Size = New System.Drawing.Size(112, 23)
        Me.ManutencaoGeralFormButton.TabIndex = 95
        Me.ManutencaoGeralFormButton.Text = "Manutencao Geral"
        Me.ManutencaoGeralFormButton.UseVisualStyleBackColor = True
        '
        'INSSFormButton
        '
        Me.INSSFormButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INSSFormButton.Location = New System.Drawing.Point(6, 20)
        Me.INSSFormButton.Name = "INSSFormButton"
        Me.INSSFormButton.Size = New System.Drawing.Size(112, 23)
        Me.INSSFormButton.TabIndex = 94
        Me.INSSFormButton.Text = "INSS"
        Me.INSSFormButton.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.ManutencaoContabilButton)
        Me.TabPage2.Controls.Add(Me.TesteFormButton)
        Me.TabPage2.Controls.Add(Me.cagedButton)
        Me.TabPage2.Controls.Add(Me.sindicatoButton)
        Me.TabPage2.Controls.Add(Me.atuarial2021Button)
        Me.TabPage2.Controls.Add(Me.ProcessoButton)
        Me.TabPage2.Controls.Add(Me.AmbienteTrabalhoFormButton)
        Me.TabPage2.Controls.Add(Me.secretariaButton)
        Me.TabPage2.Controls.Add(Me.lancamentoFaltasButton)
        Me.TabPage2.Controls.Add(Me.LíquidosFormButton)
        Me.TabPage2.Controls.Add(Me.ItemFormButton)
        Me.TabPage2.Controls.Add(Me.DedicacaoExclusivaFormButton)
        Me.TabPage2.Controls.Add(Me.FirmaFormButton)
        Me.TabPage2.Controls.Add(Me.relacaoItemButton)
        Me.TabPage2.Controls.Add(Me.TransparenciaFormButton)
        Me.TabPage2.Controls.Add(Me.baseEncargoButton)
        Me.TabPage2.Controls.Add(Me.RelatorioFolhaPagamentoFormButton)
        Me.TabPage2.Controls.Add(Me.CadastroCursoFormButton)
        Me.TabPage2.Controls.Add(Me.fornecedorButton)
        Me.TabPage2.Controls.Add(Me.convenioButton)
        Me.TabPage2.Controls.Add(Me.feriadoButton)
        Me.TabPage2.Controls.Add(Me.TrabalhadorReintegracaoButton)
        Me.TabPage2.Controls.Add(Me.departamentoButton)
        Me.TabPage2.Controls.Add(Me.ArquivoRetornoBancoFormButton)
        Me.TabPage2.Controls.Add(Me.liberarSistemaButton)
        Me.TabPage2.Controls.Add(Me.entidadeFormButton)
        Me.TabPage2.Controls.Add(Me.backupDiarioFormButton)
        Me.TabPage2.Controls.Add(Me.cadastroRiscoFormButton)
        Me.TabPage2.Controls.Add(Me.RPPSButton)
        Me.TabPage2.Controls.Add(Me.CadastroPensaoFormButton)
        Me.TabPage2.Controls.Add(Me.rhControleButton)
        Me.TabPage2.Controls.Add(Me.cadastroExameFormButton)
        Me.TabPage2.Controls.Add(Me.rhResponsavelButton)
        Me.TabPage2.Controls.Add(Me.tomadorObrasMovimentoFormButton)
        Me.TabPage2.Controls.Add(Me.cboButton)
        Me.TabPage2.Controls.Add(Me.AdvertenciasFormButton)
        Me.TabPage2.Controls.Add(Me.localTrabalhoButton)
        Me.TabPage2.Controls.Add(Me.bloqueioItemFormButton)
        Me.TabPage2.Controls.Add(Me.fichaReceitaButton)
        Me.TabPage2.Controls.Add(Me.tomadorObrasFormButton)
        Me.TabPage2.Controls.Add(Me.atuarialButton)
        Me.TabPage2.Controls.Add(Me.ProgressaoHorizontalFormButton)
        Me.TabPage2.Controls.Add(Me.ReciboPagamentoButton)
        Me.TabPage2.Controls.Add(Me.FichaFinanceiraFormButton)
        Me.TabPage2.Controls.Add(Me.cadastroLaboratorioButton)
        Me.TabPage2.Controls.Add(Me.LancamentosVariaveisButton)
        Me.TabPage2.Controls.Add(Me.substituicaoButton)
        Me.TabPage2.Controls.Add(Me.informacaoEletronicaButton)
        Me.TabPage2.Controls.Add(Me.movimentoCadastroButton)
        Me.TabPage2.Controls.Add(Me.CadastroCargosFuncoesFormButton)
        Me.TabPage2.Controls.Add(Me.ConcursoFormButton)
        Me.TabPage2.Controls.Add(Me.dirfButton)
        Me.TabPage2.Controls.Add(Me.contasEntidadeButton)
        Me.TabPage2.Controls.Add(Me.trabalhadorEstagioButton)
        Me.TabPage2.Controls.Add(Me.especialidadeButton)
        Me.TabPage2.Controls.Add(Me.movimentoReaberturaButton)
        Me.TabPage2.Controls.Add(Me.carreirasPublicasButton)
        Me.TabPage2.Controls.Add(Me.consultaCalculoButton)
        Me.TabPage2.Controls.Add(Me.ManadButton)
        Me.TabPage2.Controls.Add(Me.AgenciaFormButton)
        Me.TabPage2.Controls.Add(Me.profissionalSaudeButton)
        Me.TabPage2.Controls.Add(Me.lancamentosFixosForButton)
        Me.TabPage2.Controls.Add(Me.CadastroAutonomoFormButton)
        Me.TabPage2.Controls.Add(Me.FTPButton)
        Me.TabPage2.Controls.Add(Me.elementoDespesaButton)
        Me.TabPage2.Controls.Add(Me.manutencaoButton)
        Me.TabPage2.Controls.Add(Me.itemeSocialButton)
        Me.TabPage2.Controls.Add(Me.PCMSOExamesOcupacionaisButton)
        Me.TabPage2.Controls.Add(Me.noticiaFormButton)
        Me.TabPage2.Controls.Add(Me.RespPCMSOButton)
        Me.TabPage2.Controls.Add(Me.CATFormButton)
        Me.TabPage2.Controls.Add(Me.CATAtestadoFormButton)
        Me.TabPage2.Controls.Add(Me.HorarioButton)
        Me.TabPage2.Controls.Add(Me.SESMTFormButton)
        Me.TabPage2.Controls.Add(Me.ExclusaoCalculoFormButton)
        Me.TabPage2.Controls.Add(Me.FaixaSalarialButton)
        Me.TabPage2.Controls.Add(Me.raisButton)
        Me.TabPage2.Controls.Add(Me.planoSaudeButton)
        Me.TabPage2.Controls.Add(Me.dependenteButton)
        Me.TabPage2.Controls.Add(Me.InformacaoEmpregadorFormButton)
        Me.TabPage2.Controls.Add(Me.JornadaTrabalhoButton)
        Me.TabPage2.Controls.Add(Me.tipoAfastamentoButton)
        Me.TabPage2.Controls.Add(Me.atosNormativosButton)
        Me.TabPage2.Controls.Add(Me.RelatorioFormButton)
        Me.TabPage2.Controls.Add(Me.audespButton)
        Me.TabPage2.Controls.Add(Me.fichaDespesaButton)
        Me.TabPage2.Controls.Add(Me.servicoSaudeButton)
        Me.TabPage2.Controls.Add(Me.ResponsavelTreinamentoButton)
        Me.TabPage2.Controls.Add(Me.responsavelMonitoracaoButton)
        Me.TabPage2.Controls.Add(Me.TreinamentosButton)
        Me.TabPage2.Controls.Add(Me.backupButton)
        Me.TabPage2.Controls.Add(Me.CondAmbTrabButton)
        Me.TabPage2.Controls.Add(Me.webServidorButton)
        Me.TabPage2.Controls.Add(Me.siscaaButton)
        Me.TabPage2.Controls.Add(Me.EstagioProbatorioButton)
        Me.TabPage2.Controls.Add(Me.ComprovanteRendimentoFormButton)
        Me.TabPage2.Controls.Add(Me.LeiauteBancarioFormButton)
        Me.TabPage2.Controls.Add(Me.contaEconomicaButton)
        Me.TabPage2.Controls.Add(Me.RespRecAmbButton)
        Me.TabPage2.Controls.Add(Me.ExameToxicologicoButton)
        Me.TabPage2.Controls.Add(Me.TrabAmbTrabButton)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(848, 464)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Telas Antigas"
        '
        'ManutencaoContabilButton
        '
        Me.ManutencaoContabilButton.Location = New System.Drawing.Point(371, 164)
        Me.ManutencaoContabilButton.Name = "ManutencaoContabilButton"
        Me.ManutencaoContabilButton.Size = New System.Drawing.Size(112, 23)
        Me.ManutencaoContabilButton.TabIndex = 93
        Me.ManutencaoContabilButton.Text = "Manu Contabil"
        Me.ManutencaoContabilButton.UseVisualStyleBackColor = True
        '
        'TesteFormButton
        '
        Me.TesteFormButton.Location = New System.Drawing.Point(251, 426)
        Me.TesteFormButton.Name = "TesteFormButton"
        Me.TesteFormButton.Size = New System.Drawing.Size(112, 23)
        Me.TesteFormButton.TabIndex = 92
        Me.TesteFormButton.Text = "Teste"
        Me.TesteFormButton.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(871, 506)
        Me.Panel1.TabIndex = 97
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 532)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teste Desenvolvimento"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
