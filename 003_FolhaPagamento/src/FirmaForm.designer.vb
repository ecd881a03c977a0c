Partial Class FirmaForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FirmaForm))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.TabPrincipal = New System.Windows.Forms.TabControl()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.controlePontoComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.codigoCidadeEnderecoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLogadouroTextBox = New System.Windows.Forms.TextBox()
        Me.bairroTextBox = New System.Windows.Forms.TextBox()
        Me.codigoLogadouroTextBox = New System.Windows.Forms.TextBox()
        Me.dddTextBox = New System.Windows.Forms.TextBox()
        Me.enderecoTextBox = New System.Windows.Forms.TextBox()
        Me.telefoneTextBox = New System.Windows.Forms.TextBox()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.cidadeTextBox = New System.Windows.Forms.TextBox()
        Me.complementoTextBox = New System.Windows.Forms.TextBox()
        Me.ufTextBox = New System.Windows.Forms.TextBox()
        Me.cepTextBox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.emailFirmaTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pesquisaCNAEButton = New System.Windows.Forms.Button()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.descricaoCNAETextBox = New System.Windows.Forms.TextBox()
        Me.quantProprietarioTextBox = New System.Windows.Forms.TextBox()
        Me.codigoPrevFederalTextBox = New System.Windows.Forms.TextBox()
        Me.codigoSATTextBox = New System.Windows.Forms.TextBox()
        Me.codigoCEITextBox = New System.Windows.Forms.TextBox()
        Me.inscricaoEstadualTextBox = New System.Windows.Forms.TextBox()
        Me.codigoCNAETextBox = New System.Windows.Forms.TextBox()
        Me.codigoRETextBox = New System.Windows.Forms.TextBox()
        Me.tipoIdentificacaoTextBox = New System.Windows.Forms.TextBox()
        Me.arredondamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabGeral = New System.Windows.Forms.TabPage()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.backupDiarioAutomaticoCheckBox = New System.Windows.Forms.CheckBox()
        Me.contratacaoTabControl = New System.Windows.Forms.TabControl()
        Me.aprendizTabPage = New System.Windows.Forms.TabPage()
        Me.descricaoProcessoTextBox = New System.Windows.Forms.TextBox()
        Me.numeroProcessoTextBox = New System.Windows.Forms.TextBox()
        Me.realizaContratacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.CNJPEntidadeTextBox = New System.Windows.Forms.TextBox()
        Me.contratacaoAprendizComboBox = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.numeroProcessoJudicialApLabelLabel = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.deficienciaTabPage = New System.Windows.Forms.TabPage()
        Me.descricaoProcessoDefienciaTextBox = New System.Windows.Forms.TextBox()
        Me.numeroProcessoDeficienciaTextBox = New System.Windows.Forms.TextBox()
        Me.indicativoContratacaoDeficienciaComboBox = New System.Windows.Forms.ComboBox()
        Me.numeroProcessoJudicialDefLabel = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.periodoMomentoExcedeFaltaCheckBox = New System.Windows.Forms.CheckBox()
        Me.lancamentoAutomaticoCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataInicioContagemTextBox = New System.Windows.Forms.TextBox()
        Me.faltaPermitidaTextBox = New System.Windows.Forms.TextBox()
        Me.diaLicencaPremioTextBox = New System.Windows.Forms.TextBox()
        Me.anoLicencaPremioTextBox = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.liquidoRadioButton = New System.Windows.Forms.RadioButton()
        Me.brutoRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.smarPorcentagemTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.decimoTerceiroTextBox = New System.Windows.Forms.TextBox()
        Me.rescisaoTextBox = New System.Windows.Forms.TextBox()
        Me.FolhaMensalTextBox = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.faltaMesCorrenteCheckBox = New System.Windows.Forms.CheckBox()
        Me.lancamentoPeriodoPrescritoCheckBox = New System.Windows.Forms.CheckBox()
        Me.faltaFinalSemanaCheckBox = New System.Windows.Forms.CheckBox()
        Me.feriasAutomaticaCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.mensagemHollerithTextBox = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.porcentagem15TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem14TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem13TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem12TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem11TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem10TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem9TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem8TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem7TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem6TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem5TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem4TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem3TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem2TextBox = New System.Windows.Forms.TextBox()
        Me.porcentagem1TextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ano15TextBox = New System.Windows.Forms.TextBox()
        Me.ano14TextBox = New System.Windows.Forms.TextBox()
        Me.ano13TextBox = New System.Windows.Forms.TextBox()
        Me.ano12TextBox = New System.Windows.Forms.TextBox()
        Me.ano11TextBox = New System.Windows.Forms.TextBox()
        Me.ano10TextBox = New System.Windows.Forms.TextBox()
        Me.ano9TextBox = New System.Windows.Forms.TextBox()
        Me.ano8TextBox = New System.Windows.Forms.TextBox()
        Me.ano7TextBox = New System.Windows.Forms.TextBox()
        Me.ano6TextBox = New System.Windows.Forms.TextBox()
        Me.ano5TextBox = New System.Windows.Forms.TextBox()
        Me.ano4TextBox = New System.Windows.Forms.TextBox()
        Me.ano3TextBox = New System.Windows.Forms.TextBox()
        Me.ano2TextBox = New System.Windows.Forms.TextBox()
        Me.ano1TextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.cnpjSindicalTextBox = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TabPrevidencia = New System.Windows.Forms.TabPage()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.gerarObrigacoesPatronaisCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.DiferencaTetoComplementarCheck = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.DataComplementarTextBox = New System.Windows.Forms.TextBox()
        Me.FuncionalComplementarTextBox = New System.Windows.Forms.TextBox()
        Me.PatronalComplementarTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tipoPrevidenciaComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.INSSPatronalAdiantamentoComboBox = New System.Windows.Forms.ComboBox()
        Me.INSSDedusSalarioFamiliaComboBox = New System.Windows.Forms.ComboBox()
        Me.INSSPorcentagemPatronalTextBox = New System.Windows.Forms.TextBox()
        Me.INSSIsencaoPatronalComboBox = New System.Windows.Forms.ComboBox()
        Me.INSSGeraSalarioFamiliaSEFIPComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ratAjustadoTextBox = New System.Windows.Forms.TextBox()
        Me.aliquotaRATTextBox = New System.Windows.Forms.TextBox()
        Me.fapTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.deducoesSEFIPComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.RPPSBaseApenasIncidenteCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.RPPSPatronalValorTextBox = New System.Windows.Forms.TextBox()
        Me.RPPSdeficitAtuarialValorTextBox = New System.Windows.Forms.TextBox()
        Me.RPPSDeduzSalarioMaternidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.calculaProrrogSalMaternidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.RPPSPatronalAdiantamentoComboBox = New System.Windows.Forms.ComboBox()
        Me.RPPScalculaMaternidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.RPPSsalarioFamiliaTextBox = New System.Windows.Forms.TextBox()
        Me.RPPSdeficitAtuarialTextBox = New System.Windows.Forms.TextBox()
        Me.RPPStaxaAdministrativaTextBox = New System.Windows.Forms.TextBox()
        Me.RPPSPorcentagemPatronalTextBox = New System.Windows.Forms.TextBox()
        Me.RPPSInsencaoPatronalComboBox = New System.Windows.Forms.ComboBox()
        Me.RPPSDeduzSalarioFamiliaComboBox = New System.Windows.Forms.ComboBox()
        Me.RPPSrecolherFGTSComboBox = New System.Windows.Forms.ComboBox()
        Me.Tab13Salario = New System.Windows.Forms.TabPage()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.mesFechamentoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.deduzirApenasImpostoCheckBox = New System.Windows.Forms.CheckBox()
        Me.adiantamentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.obgPatronalCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TabCalculo = New System.Windows.Forms.TabPage()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.faixaPosteriorCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.quinquenioTextBox = New System.Windows.Forms.TextBox()
        Me.quinquenioPosteriorCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TabLotacoesTributaria = New System.Windows.Forms.TabPage()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.descricaoFPASTextBox = New System.Windows.Forms.TextBox()
        Me.codigoFPASTextBox = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ShapeContainer9 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame8 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.pescentucalFPASTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFPASTerceirosTextBox = New System.Windows.Forms.TextBox()
        Me.codigoFPASTerceirosTextBox = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.codigoEstabelecimentoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLotacaoTributariaTextBox = New System.Windows.Forms.TextBox()
        Me.lotacaoTributariaTextBox = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.nomeFirmaTextBox = New System.Windows.Forms.TextBox()
        Me.codigoFirmaTextBox = New System.Windows.Forms.TextBox()
        Me.cnpjTextBox = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.TabCadastro.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabGeral.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.contratacaoTabControl.SuspendLayout()
        Me.aprendizTabPage.SuspendLayout()
        Me.deficienciaTabPage.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPrevidencia.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.Tab13Salario.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabCalculo.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.TabLotacoesTributaria.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.TabPrincipal)
        Me.principalPanel.Controls.Add(Me.GroupBox19)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(846, 593)
        Me.principalPanel.TabIndex = 1
        'TabPrincipal
        Me.TabPrincipal.Controls.Add(Me.TabCadastro)
        Me.TabPrincipal.Controls.Add(Me.TabGeral)
        Me.TabPrincipal.Controls.Add(Me.TabPrevidencia)
        Me.TabPrincipal.Controls.Add(Me.Tab13Salario)
        Me.TabPrincipal.Controls.Add(Me.TabCalculo)
        Me.TabPrincipal.Controls.Add(Me.TabLotacoesTributaria)
        Me.TabPrincipal.Location = New System.Drawing.Point(10, 73)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.SelectedIndex = 0
        Me.TabPrincipal.Size = New System.Drawing.Size(826, 511)
        Me.TabPrincipal.TabIndex = 1
        'TabCadastro
        Me.TabCadastro.BackColor = System.Drawing.SystemColors.Control
        Me.TabCadastro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabCadastro.Controls.Add(Me.Label45)
        Me.TabCadastro.Controls.Add(Me.ShapeContainer1)
        Me.TabCadastro.Controls.Add(Me.GroupBox4)
        Me.TabCadastro.Controls.Add(Me.GroupBox3)
        Me.TabCadastro.Controls.Add(Me.GroupBox2)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 22)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(818, 485)
        Me.TabCadastro.TabIndex = 0
        Me.TabCadastro.Text = "01. Cadastro"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(704, 562)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(109, 13)
        Me.Label45.TabIndex = 35
        Me.Label45.Text = "* Campos obrigatórios"
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(810, 477)
        Me.ShapeContainer1.TabIndex = 36
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(-1, -1)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(811, 478)
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.controlePontoComboBox)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 343)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(798, 54)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo de Sistema de Controle de Ponto (RAIS e ESocial)"
        'controlePontoComboBox
        Me.controlePontoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.controlePontoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.controlePontoComboBox.FormattingEnabled = True
        Me.controlePontoComboBox.Items.AddRange(New Object() {"01 - Estabelecimento não adotou sistema de controle de ponto  porque em nenhum mês do ano-base possuía mais de 10 trabalhadores celetistas ativos.", "02 - Estabelecimento adotou sistema manual.", "03 - Estabelecimento adotou sistema mecânico.", "04 - Estabelecimento adotou Sistema de Registro Eletrônico de Ponto - SREP (Portaria 1.510/2009).", "05 - Estabelecimento adotou sistema não eletrônico alternativo previsto no art.1º da Portaria 373/2011.", "06 - Estabelecimento adotou sistema eletrônico alternativo previsto na Portaria 373/2011."})
        Me.controlePontoComboBox.Location = New System.Drawing.Point(12, 21)
        Me.controlePontoComboBox.Name = "controlePontoComboBox"
        Me.controlePontoComboBox.Size = New System.Drawing.Size(773, 21)
        Me.controlePontoComboBox.TabIndex = 0
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.GroupBox25)
        Me.GroupBox3.Controls.Add(Me.emailFirmaTextBox)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 157)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(798, 186)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados da Firma"
        'GroupBox25
        Me.GroupBox25.Controls.Add(Me.codigoCidadeEnderecoTextBox)
        Me.GroupBox25.Controls.Add(Me.descricaoLogadouroTextBox)
        Me.GroupBox25.Controls.Add(Me.bairroTextBox)
        Me.GroupBox25.Controls.Add(Me.codigoLogadouroTextBox)
        Me.GroupBox25.Controls.Add(Me.dddTextBox)
        Me.GroupBox25.Controls.Add(Me.enderecoTextBox)
        Me.GroupBox25.Controls.Add(Me.telefoneTextBox)
        Me.GroupBox25.Controls.Add(Me.numeroTextBox)
        Me.GroupBox25.Controls.Add(Me.cidadeTextBox)
        Me.GroupBox25.Controls.Add(Me.complementoTextBox)
        Me.GroupBox25.Controls.Add(Me.ufTextBox)
        Me.GroupBox25.Controls.Add(Me.cepTextBox)
        Me.GroupBox25.Controls.Add(Me.Label25)
        Me.GroupBox25.Controls.Add(Me.Label3)
        Me.GroupBox25.Controls.Add(Me.Label26)
        Me.GroupBox25.Controls.Add(Me.Label24)
        Me.GroupBox25.Controls.Add(Me.Label18)
        Me.GroupBox25.Controls.Add(Me.Label23)
        Me.GroupBox25.Controls.Add(Me.Label22)
        Me.GroupBox25.Controls.Add(Me.Label21)
        Me.GroupBox25.Controls.Add(Me.Label19)
        Me.GroupBox25.Controls.Add(Me.Label20)
        Me.GroupBox25.Location = New System.Drawing.Point(12, 64)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(777, 113)
        Me.GroupBox25.TabIndex = 2
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Endereço"
        'codigoCidadeEnderecoTextBox
        Me.codigoCidadeEnderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCidadeEnderecoTextBox.Location = New System.Drawing.Point(230, 80)
        Me.codigoCidadeEnderecoTextBox.MaxLength = 10
        Me.codigoCidadeEnderecoTextBox.Name = "codigoCidadeEnderecoTextBox"
        Me.codigoCidadeEnderecoTextBox.Size = New System.Drawing.Size(51, 21)
        Me.codigoCidadeEnderecoTextBox.TabIndex = 12
        'descricaoLogadouroTextBox
        Me.descricaoLogadouroTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoLogadouroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLogadouroTextBox.Location = New System.Drawing.Point(50, 36)
        Me.descricaoLogadouroTextBox.MaxLength = 14
        Me.descricaoLogadouroTextBox.Name = "descricaoLogadouroTextBox"
        Me.descricaoLogadouroTextBox.ReadOnly = True
        Me.descricaoLogadouroTextBox.Size = New System.Drawing.Size(113, 21)
        Me.descricaoLogadouroTextBox.TabIndex = 2
        'bairroTextBox
        Me.bairroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bairroTextBox.Location = New System.Drawing.Point(541, 36)
        Me.bairroTextBox.MaxLength = 30
        Me.bairroTextBox.Name = "bairroTextBox"
        Me.bairroTextBox.Size = New System.Drawing.Size(224, 21)
        Me.bairroTextBox.TabIndex = 8
        'codigoLogadouroTextBox
        Me.codigoLogadouroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoLogadouroTextBox.Location = New System.Drawing.Point(10, 36)
        Me.codigoLogadouroTextBox.MaxLength = 5
        Me.codigoLogadouroTextBox.Name = "codigoLogadouroTextBox"
        Me.codigoLogadouroTextBox.Size = New System.Drawing.Size(37, 21)
        Me.codigoLogadouroTextBox.TabIndex = 1
        Me.codigoLogadouroTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'dddTextBox
        Me.dddTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dddTextBox.Location = New System.Drawing.Point(634, 80)
        Me.dddTextBox.MaxLength = 2
        Me.dddTextBox.Name = "dddTextBox"
        Me.dddTextBox.Size = New System.Drawing.Size(28, 21)
        Me.dddTextBox.TabIndex = 19
        'enderecoTextBox
        Me.enderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enderecoTextBox.Location = New System.Drawing.Point(169, 36)
        Me.enderecoTextBox.MaxLength = 50
        Me.enderecoTextBox.Name = "enderecoTextBox"
        Me.enderecoTextBox.Size = New System.Drawing.Size(313, 21)
        Me.enderecoTextBox.TabIndex = 4
        'telefoneTextBox
        Me.telefoneTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.telefoneTextBox.Location = New System.Drawing.Point(665, 80)
        Me.telefoneTextBox.MaxLength = 8
        Me.telefoneTextBox.Name = "telefoneTextBox"
        Me.telefoneTextBox.Size = New System.Drawing.Size(100, 21)
        Me.telefoneTextBox.TabIndex = 21
        'numeroTextBox
        Me.numeroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroTextBox.Location = New System.Drawing.Point(488, 36)
        Me.numeroTextBox.MaxLength = 10
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(47, 21)
        Me.numeroTextBox.TabIndex = 6
        Me.numeroTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cidadeTextBox
        Me.cidadeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cidadeTextBox.Location = New System.Drawing.Point(284, 80)
        Me.cidadeTextBox.MaxLength = 30
        Me.cidadeTextBox.Name = "cidadeTextBox"
        Me.cidadeTextBox.ReadOnly = True
        Me.cidadeTextBox.Size = New System.Drawing.Size(218, 21)
        Me.cidadeTextBox.TabIndex = 13
        'complementoTextBox
        Me.complementoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.complementoTextBox.Location = New System.Drawing.Point(10, 80)
        Me.complementoTextBox.MaxLength = 30
        Me.complementoTextBox.Name = "complementoTextBox"
        Me.complementoTextBox.Size = New System.Drawing.Size(214, 21)
        Me.complementoTextBox.TabIndex = 10
        'ufTextBox
        Me.ufTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ufTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ufTextBox.Location = New System.Drawing.Point(505, 80)
        Me.ufTextBox.MaxLength = 2
        Me.ufTextBox.Name = "ufTextBox"
        Me.ufTextBox.ReadOnly = True
        Me.ufTextBox.Size = New System.Drawing.Size(28, 21)
        Me.ufTextBox.TabIndex = 15
        'cepTextBox
        Me.cepTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cepTextBox.Location = New System.Drawing.Point(539, 80)
        Me.cepTextBox.MaxLength = 9
        Me.cepTextBox.Name = "cepTextBox"
        Me.cepTextBox.Size = New System.Drawing.Size(89, 21)
        Me.cepTextBox.TabIndex = 17
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(631, 64)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(34, 13)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "DDD*"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Tipo de Logradouro*"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(538, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 13)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Bairro*"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(662, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 13)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "Telefone*"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(166, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 13)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Endereço*"
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(227, 64)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 13)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Cidade*"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(485, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Número*"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(536, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 13)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "CEP*"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(502, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "UF*"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(7, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Complemento"
        'emailFirmaTextBox
        Me.emailFirmaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.emailFirmaTextBox.Location = New System.Drawing.Point(12, 37)
        Me.emailFirmaTextBox.MaxLength = 50
        Me.emailFirmaTextBox.Name = "emailFirmaTextBox"
        Me.emailFirmaTextBox.Size = New System.Drawing.Size(387, 21)
        Me.emailFirmaTextBox.TabIndex = 1
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "E-Mail da Firma*"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.pesquisaCNAEButton)
        Me.GroupBox2.Controls.Add(Me.Label62)
        Me.GroupBox2.Controls.Add(Me.descricaoCNAETextBox)
        Me.GroupBox2.Controls.Add(Me.quantProprietarioTextBox)
        Me.GroupBox2.Controls.Add(Me.codigoPrevFederalTextBox)
        Me.GroupBox2.Controls.Add(Me.codigoSATTextBox)
        Me.GroupBox2.Controls.Add(Me.codigoCEITextBox)
        Me.GroupBox2.Controls.Add(Me.inscricaoEstadualTextBox)
        Me.GroupBox2.Controls.Add(Me.codigoCNAETextBox)
        Me.GroupBox2.Controls.Add(Me.codigoRETextBox)
        Me.GroupBox2.Controls.Add(Me.tipoIdentificacaoTextBox)
        Me.GroupBox2.Controls.Add(Me.arredondamentoTextBox)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(798, 150)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações Legais"
        'pesquisaCNAEButton
        Me.pesquisaCNAEButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesquisaCNAEButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisaCNAEButton.Location = New System.Drawing.Point(87, 118)
        Me.pesquisaCNAEButton.Name = "pesquisaCNAEButton"
        Me.pesquisaCNAEButton.Size = New System.Drawing.Size(29, 23)
        Me.pesquisaCNAEButton.TabIndex = 57589
        Me.pesquisaCNAEButton.UseVisualStyleBackColor = True
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(9, 100)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(86, 13)
        Me.Label62.TabIndex = 57586
        Me.Label62.Text = "Código C.N.A.E."
        'descricaoCNAETextBox
        Me.descricaoCNAETextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCNAETextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCNAETextBox.Location = New System.Drawing.Point(119, 119)
        Me.descricaoCNAETextBox.MaxLength = 255
        Me.descricaoCNAETextBox.Name = "descricaoCNAETextBox"
        Me.descricaoCNAETextBox.ReadOnly = True
        Me.descricaoCNAETextBox.Size = New System.Drawing.Size(669, 21)
        Me.descricaoCNAETextBox.TabIndex = 57588
        'quantProprietarioTextBox
        Me.quantProprietarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantProprietarioTextBox.Location = New System.Drawing.Point(585, 19)
        Me.quantProprietarioTextBox.MaxLength = 3
        Me.quantProprietarioTextBox.Name = "quantProprietarioTextBox"
        Me.quantProprietarioTextBox.Size = New System.Drawing.Size(50, 21)
        Me.quantProprietarioTextBox.TabIndex = 15
        'codigoPrevFederalTextBox
        Me.codigoPrevFederalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoPrevFederalTextBox.Location = New System.Drawing.Point(585, 46)
        Me.codigoPrevFederalTextBox.MaxLength = 2
        Me.codigoPrevFederalTextBox.Name = "codigoPrevFederalTextBox"
        Me.codigoPrevFederalTextBox.Size = New System.Drawing.Size(50, 21)
        Me.codigoPrevFederalTextBox.TabIndex = 17
        Me.codigoPrevFederalTextBox.Visible = False
        'codigoSATTextBox
        Me.codigoSATTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoSATTextBox.Location = New System.Drawing.Point(341, 73)
        Me.codigoSATTextBox.MaxLength = 6
        Me.codigoSATTextBox.Name = "codigoSATTextBox"
        Me.codigoSATTextBox.Size = New System.Drawing.Size(72, 21)
        Me.codigoSATTextBox.TabIndex = 13
        'codigoCEITextBox
        Me.codigoCEITextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCEITextBox.Location = New System.Drawing.Point(329, 45)
        Me.codigoCEITextBox.MaxLength = 12
        Me.codigoCEITextBox.Name = "codigoCEITextBox"
        Me.codigoCEITextBox.Size = New System.Drawing.Size(84, 21)
        Me.codigoCEITextBox.TabIndex = 11
        'inscricaoEstadualTextBox
        Me.inscricaoEstadualTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inscricaoEstadualTextBox.Location = New System.Drawing.Point(329, 18)
        Me.inscricaoEstadualTextBox.MaxLength = 12
        Me.inscricaoEstadualTextBox.Name = "inscricaoEstadualTextBox"
        Me.inscricaoEstadualTextBox.Size = New System.Drawing.Size(84, 21)
        Me.inscricaoEstadualTextBox.TabIndex = 9
        'codigoCNAETextBox
        Me.codigoCNAETextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCNAETextBox.Location = New System.Drawing.Point(12, 119)
        Me.codigoCNAETextBox.MaxLength = 7
        Me.codigoCNAETextBox.Name = "codigoCNAETextBox"
        Me.codigoCNAETextBox.Size = New System.Drawing.Size(72, 21)
        Me.codigoCNAETextBox.TabIndex = 7
        'codigoRETextBox
        Me.codigoRETextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoRETextBox.Location = New System.Drawing.Point(143, 73)
        Me.codigoRETextBox.MaxLength = 4
        Me.codigoRETextBox.Name = "codigoRETextBox"
        Me.codigoRETextBox.Size = New System.Drawing.Size(50, 21)
        Me.codigoRETextBox.TabIndex = 5
        'tipoIdentificacaoTextBox
        Me.tipoIdentificacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoIdentificacaoTextBox.Location = New System.Drawing.Point(164, 47)
        Me.tipoIdentificacaoTextBox.MaxLength = 1
        Me.tipoIdentificacaoTextBox.Name = "tipoIdentificacaoTextBox"
        Me.tipoIdentificacaoTextBox.Size = New System.Drawing.Size(29, 21)
        Me.tipoIdentificacaoTextBox.TabIndex = 3
        'arredondamentoTextBox
        Me.arredondamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.arredondamentoTextBox.Location = New System.Drawing.Point(164, 19)
        Me.arredondamentoTextBox.MaxLength = 1
        Me.arredondamentoTextBox.Name = "arredondamentoTextBox"
        Me.arredondamentoTextBox.Size = New System.Drawing.Size(29, 21)
        Me.arredondamentoTextBox.TabIndex = 1
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(451, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Quant. Proprietários"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(451, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Cód. Prev. Federal"
        Me.Label12.Visible = False
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(229, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Cód. Empresa SAT"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(229, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Cód. Empresa CEI"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(229, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Inscrição Estadual"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Cód. Atividade R.E."
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Tipo de Identificação"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Dígitos p/ Arredondamento"
        'TabGeral
        Me.TabGeral.BackColor = System.Drawing.SystemColors.Control
        Me.TabGeral.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabGeral.Controls.Add(Me.ShapeContainer2)
        Me.TabGeral.Controls.Add(Me.GroupBox13)
        Me.TabGeral.Controls.Add(Me.contratacaoTabControl)
        Me.TabGeral.Controls.Add(Me.GroupBox8)
        Me.TabGeral.Controls.Add(Me.GroupBox9)
        Me.TabGeral.Controls.Add(Me.GroupBox10)
        Me.TabGeral.Controls.Add(Me.GroupBox14)
        Me.TabGeral.Controls.Add(Me.GroupBox7)
        Me.TabGeral.Controls.Add(Me.GroupBox6)
        Me.TabGeral.Controls.Add(Me.GroupBox5)
        Me.TabGeral.Controls.Add(Me.GroupBox12)
        Me.TabGeral.Location = New System.Drawing.Point(4, 22)
        Me.TabGeral.Name = "TabGeral"
        Me.TabGeral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGeral.Size = New System.Drawing.Size(818, 485)
        Me.TabGeral.TabIndex = 1
        Me.TabGeral.Text = "02. Geral"
        Me.TabGeral.ToolTipText = "Geral"
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(810, 477)
        Me.ShapeContainer2.TabIndex = 12
        Me.ShapeContainer2.TabStop = False
        'principalFrame2
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(-1, -1)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Size = New System.Drawing.Size(811, 478)
        'GroupBox13
        Me.GroupBox13.Controls.Add(Me.backupDiarioAutomaticoCheckBox)
        Me.GroupBox13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(511, 156)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(233, 80)
        Me.GroupBox13.TabIndex = 5
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Backup Diário"
        'backupDiarioAutomaticoCheckBox
        Me.backupDiarioAutomaticoCheckBox.AutoSize = True
        Me.backupDiarioAutomaticoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.backupDiarioAutomaticoCheckBox.Location = New System.Drawing.Point(9, 23)
        Me.backupDiarioAutomaticoCheckBox.Name = "backupDiarioAutomaticoCheckBox"
        Me.backupDiarioAutomaticoCheckBox.Size = New System.Drawing.Size(207, 17)
        Me.backupDiarioAutomaticoCheckBox.TabIndex = 7
        Me.backupDiarioAutomaticoCheckBox.Text = "Não realizar Backup Diário Automático"
        Me.backupDiarioAutomaticoCheckBox.UseVisualStyleBackColor = True
        'contratacaoTabControl
        Me.contratacaoTabControl.Controls.Add(Me.aprendizTabPage)
        Me.contratacaoTabControl.Controls.Add(Me.deficienciaTabPage)
        Me.contratacaoTabControl.Location = New System.Drawing.Point(136, 309)
        Me.contratacaoTabControl.Name = "contratacaoTabControl"
        Me.contratacaoTabControl.SelectedIndex = 0
        Me.contratacaoTabControl.Size = New System.Drawing.Size(676, 169)
        Me.contratacaoTabControl.TabIndex = 11
        'aprendizTabPage
        Me.aprendizTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.aprendizTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aprendizTabPage.Controls.Add(Me.descricaoProcessoTextBox)
        Me.aprendizTabPage.Controls.Add(Me.numeroProcessoTextBox)
        Me.aprendizTabPage.Controls.Add(Me.realizaContratacaoComboBox)
        Me.aprendizTabPage.Controls.Add(Me.CNJPEntidadeTextBox)
        Me.aprendizTabPage.Controls.Add(Me.contratacaoAprendizComboBox)
        Me.aprendizTabPage.Controls.Add(Me.Label60)
        Me.aprendizTabPage.Controls.Add(Me.numeroProcessoJudicialApLabelLabel)
        Me.aprendizTabPage.Controls.Add(Me.Label61)
        Me.aprendizTabPage.Controls.Add(Me.Label1)
        Me.aprendizTabPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aprendizTabPage.Location = New System.Drawing.Point(4, 22)
        Me.aprendizTabPage.Name = "aprendizTabPage"
        Me.aprendizTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.aprendizTabPage.Size = New System.Drawing.Size(668, 143)
        Me.aprendizTabPage.TabIndex = 0
        Me.aprendizTabPage.Text = "Contratação de Aprendiz"
        'descricaoProcessoTextBox
        Me.descricaoProcessoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoProcessoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoProcessoTextBox.Location = New System.Drawing.Point(153, 69)
        Me.descricaoProcessoTextBox.MaxLength = 255
        Me.descricaoProcessoTextBox.Name = "descricaoProcessoTextBox"
        Me.descricaoProcessoTextBox.ReadOnly = True
        Me.descricaoProcessoTextBox.Size = New System.Drawing.Size(507, 21)
        Me.descricaoProcessoTextBox.TabIndex = 31
        'numeroProcessoTextBox
        Me.numeroProcessoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroProcessoTextBox.Location = New System.Drawing.Point(11, 69)
        Me.numeroProcessoTextBox.MaxLength = 20
        Me.numeroProcessoTextBox.Name = "numeroProcessoTextBox"
        Me.numeroProcessoTextBox.Size = New System.Drawing.Size(139, 21)
        Me.numeroProcessoTextBox.TabIndex = 30
        'realizaContratacaoComboBox
        Me.realizaContratacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.realizaContratacaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.realizaContratacaoComboBox.FormattingEnabled = True
        Me.realizaContratacaoComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.realizaContratacaoComboBox.Location = New System.Drawing.Point(11, 112)
        Me.realizaContratacaoComboBox.Name = "realizaContratacaoComboBox"
        Me.realizaContratacaoComboBox.Size = New System.Drawing.Size(554, 21)
        Me.realizaContratacaoComboBox.TabIndex = 33
        'CNJPEntidadeTextBox
        Me.CNJPEntidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNJPEntidadeTextBox.Location = New System.Drawing.Point(570, 112)
        Me.CNJPEntidadeTextBox.MaxLength = 14
        Me.CNJPEntidadeTextBox.Name = "CNJPEntidadeTextBox"
        Me.CNJPEntidadeTextBox.Size = New System.Drawing.Size(90, 21)
        Me.CNJPEntidadeTextBox.TabIndex = 34
        'contratacaoAprendizComboBox
        Me.contratacaoAprendizComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.contratacaoAprendizComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contratacaoAprendizComboBox.FormattingEnabled = True
        Me.contratacaoAprendizComboBox.Items.AddRange(New Object() {"0 - Dispensado de acordo com a lei", "1 - Dispensado, mesmo que partialmente, em virtude de processo judicial", "2 - Obrigado"})
        Me.contratacaoAprendizComboBox.Location = New System.Drawing.Point(11, 26)
        Me.contratacaoAprendizComboBox.Name = "contratacaoAprendizComboBox"
        Me.contratacaoAprendizComboBox.Size = New System.Drawing.Size(649, 21)
        Me.contratacaoAprendizComboBox.TabIndex = 28
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(567, 96)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(92, 13)
        Me.Label60.TabIndex = 35
        Me.Label60.Text = "CNPJ da Entidade"
        'numeroProcessoJudicialApLabelLabel
        Me.numeroProcessoJudicialApLabelLabel.AutoSize = True
        Me.numeroProcessoJudicialApLabelLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroProcessoJudicialApLabelLabel.Location = New System.Drawing.Point(8, 53)
        Me.numeroProcessoJudicialApLabelLabel.Name = "numeroProcessoJudicialApLabelLabel"
        Me.numeroProcessoJudicialApLabelLabel.Size = New System.Drawing.Size(142, 13)
        Me.numeroProcessoJudicialApLabelLabel.TabIndex = 29
        Me.numeroProcessoJudicialApLabelLabel.Text = "Número do Processo Judicial"
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(8, 96)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(557, 13)
        Me.Label61.TabIndex = 32
        Me.Label61.Text = "Realiza contratação de aprendiz por intermédio de entidade educativa sem fins luc" & _
    "rativos (art. 430, inciso II, CLT)."
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Indicativo de contratação de aprendiz"
        'deficienciaTabPage
        Me.deficienciaTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.deficienciaTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.deficienciaTabPage.Controls.Add(Me.descricaoProcessoDefienciaTextBox)
        Me.deficienciaTabPage.Controls.Add(Me.numeroProcessoDeficienciaTextBox)
        Me.deficienciaTabPage.Controls.Add(Me.indicativoContratacaoDeficienciaComboBox)
        Me.deficienciaTabPage.Controls.Add(Me.numeroProcessoJudicialDefLabel)
        Me.deficienciaTabPage.Controls.Add(Me.Label66)
        Me.deficienciaTabPage.Location = New System.Drawing.Point(4, 22)
        Me.deficienciaTabPage.Name = "deficienciaTabPage"
        Me.deficienciaTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.deficienciaTabPage.Size = New System.Drawing.Size(668, 143)
        Me.deficienciaTabPage.TabIndex = 1
        Me.deficienciaTabPage.Text = "Contratação de Pessoa com Deficiência"
        'descricaoProcessoDefienciaTextBox
        Me.descricaoProcessoDefienciaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoProcessoDefienciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoProcessoDefienciaTextBox.Location = New System.Drawing.Point(153, 69)
        Me.descricaoProcessoDefienciaTextBox.MaxLength = 255
        Me.descricaoProcessoDefienciaTextBox.Name = "descricaoProcessoDefienciaTextBox"
        Me.descricaoProcessoDefienciaTextBox.ReadOnly = True
        Me.descricaoProcessoDefienciaTextBox.Size = New System.Drawing.Size(507, 21)
        Me.descricaoProcessoDefienciaTextBox.TabIndex = 9
        'numeroProcessoDeficienciaTextBox
        Me.numeroProcessoDeficienciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroProcessoDeficienciaTextBox.Location = New System.Drawing.Point(11, 69)
        Me.numeroProcessoDeficienciaTextBox.MaxLength = 255
        Me.numeroProcessoDeficienciaTextBox.Name = "numeroProcessoDeficienciaTextBox"
        Me.numeroProcessoDeficienciaTextBox.Size = New System.Drawing.Size(139, 21)
        Me.numeroProcessoDeficienciaTextBox.TabIndex = 8
        'indicativoContratacaoDeficienciaComboBox
        Me.indicativoContratacaoDeficienciaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.indicativoContratacaoDeficienciaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.indicativoContratacaoDeficienciaComboBox.FormattingEnabled = True
        Me.indicativoContratacaoDeficienciaComboBox.Items.AddRange(New Object() {"0 - Dispensado de acordo com a lei", "1 - Dispensado, mesmo que partialmente, em virtude de processo judicial", "2 - Com exigibilidade suspensa, mesmo que parcialmente em virtude de Termo de Comp" & _
                    "romisso firmado com o Ministério do Trabalho", "9 - Obrigado"})
        Me.indicativoContratacaoDeficienciaComboBox.Location = New System.Drawing.Point(11, 26)
        Me.indicativoContratacaoDeficienciaComboBox.Name = "indicativoContratacaoDeficienciaComboBox"
        Me.indicativoContratacaoDeficienciaComboBox.Size = New System.Drawing.Size(649, 21)
        Me.indicativoContratacaoDeficienciaComboBox.TabIndex = 6
        'numeroProcessoJudicialDefLabel
        Me.numeroProcessoJudicialDefLabel.AutoSize = True
        Me.numeroProcessoJudicialDefLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroProcessoJudicialDefLabel.Location = New System.Drawing.Point(8, 53)
        Me.numeroProcessoJudicialDefLabel.Name = "numeroProcessoJudicialDefLabel"
        Me.numeroProcessoJudicialDefLabel.Size = New System.Drawing.Size(142, 13)
        Me.numeroProcessoJudicialDefLabel.TabIndex = 7
        Me.numeroProcessoJudicialDefLabel.Text = "Número do Processo Judicial"
        'Label66
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(8, 9)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(189, 13)
        Me.Label66.TabIndex = 5
        Me.Label66.Text = "Indicativo de contratação de aprendiz"
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.periodoMomentoExcedeFaltaCheckBox)
        Me.GroupBox8.Controls.Add(Me.lancamentoAutomaticoCheckBox)
        Me.GroupBox8.Controls.Add(Me.dataInicioContagemTextBox)
        Me.GroupBox8.Controls.Add(Me.faltaPermitidaTextBox)
        Me.GroupBox8.Controls.Add(Me.diaLicencaPremioTextBox)
        Me.GroupBox8.Controls.Add(Me.anoLicencaPremioTextBox)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(136, 65)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(669, 88)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Licença Prêmio"
        'periodoMomentoExcedeFaltaCheckBox
        Me.periodoMomentoExcedeFaltaCheckBox.AutoSize = True
        Me.periodoMomentoExcedeFaltaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoMomentoExcedeFaltaCheckBox.Location = New System.Drawing.Point(299, 41)
        Me.periodoMomentoExcedeFaltaCheckBox.Name = "periodoMomentoExcedeFaltaCheckBox"
        Me.periodoMomentoExcedeFaltaCheckBox.Size = New System.Drawing.Size(356, 17)
        Me.periodoMomentoExcedeFaltaCheckBox.TabIndex = 7
        Me.periodoMomentoExcedeFaltaCheckBox.Text = "Iniciar novo período no momento que exceder as faltas/Afastamento"
        Me.periodoMomentoExcedeFaltaCheckBox.UseVisualStyleBackColor = True
        'lancamentoAutomaticoCheckBox
        Me.lancamentoAutomaticoCheckBox.AutoSize = True
        Me.lancamentoAutomaticoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lancamentoAutomaticoCheckBox.Location = New System.Drawing.Point(299, 16)
        Me.lancamentoAutomaticoCheckBox.Name = "lancamentoAutomaticoCheckBox"
        Me.lancamentoAutomaticoCheckBox.Size = New System.Drawing.Size(141, 17)
        Me.lancamentoAutomaticoCheckBox.TabIndex = 6
        Me.lancamentoAutomaticoCheckBox.Text = "Lançamento Automático"
        Me.lancamentoAutomaticoCheckBox.UseVisualStyleBackColor = True
        'dataInicioContagemTextBox
        Me.dataInicioContagemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicioContagemTextBox.Location = New System.Drawing.Point(453, 63)
        Me.dataInicioContagemTextBox.MaxLength = 10
        Me.dataInicioContagemTextBox.Name = "dataInicioContagemTextBox"
        Me.dataInicioContagemTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataInicioContagemTextBox.TabIndex = 9
        'faltaPermitidaTextBox
        Me.faltaPermitidaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faltaPermitidaTextBox.Location = New System.Drawing.Point(256, 63)
        Me.faltaPermitidaTextBox.MaxLength = 3
        Me.faltaPermitidaTextBox.Name = "faltaPermitidaTextBox"
        Me.faltaPermitidaTextBox.Size = New System.Drawing.Size(25, 21)
        Me.faltaPermitidaTextBox.TabIndex = 5
        'diaLicencaPremioTextBox
        Me.diaLicencaPremioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.diaLicencaPremioTextBox.Location = New System.Drawing.Point(256, 38)
        Me.diaLicencaPremioTextBox.MaxLength = 3
        Me.diaLicencaPremioTextBox.Name = "diaLicencaPremioTextBox"
        Me.diaLicencaPremioTextBox.Size = New System.Drawing.Size(25, 21)
        Me.diaLicencaPremioTextBox.TabIndex = 4
        'anoLicencaPremioTextBox
        Me.anoLicencaPremioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoLicencaPremioTextBox.Location = New System.Drawing.Point(256, 14)
        Me.anoLicencaPremioTextBox.MaxLength = 2
        Me.anoLicencaPremioTextBox.Name = "anoLicencaPremioTextBox"
        Me.anoLicencaPremioTextBox.Size = New System.Drawing.Size(25, 21)
        Me.anoLicencaPremioTextBox.TabIndex = 3
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(299, 67)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(146, 13)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Data para início da contagem"
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(90, 67)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(160, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Quantidade de faltas permitidas"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(62, 42)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(188, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Quantidade de dias da Licença Prêmio"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(9, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(241, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Quantidade de anos para adquirir Licença Prêmio"
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.liquidoRadioButton)
        Me.GroupBox9.Controls.Add(Me.brutoRadioButton)
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(136, 156)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(76, 80)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Empenho"
        'liquidoRadioButton
        Me.liquidoRadioButton.AutoSize = True
        Me.liquidoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.liquidoRadioButton.Location = New System.Drawing.Point(9, 54)
        Me.liquidoRadioButton.Name = "liquidoRadioButton"
        Me.liquidoRadioButton.Size = New System.Drawing.Size(58, 17)
        Me.liquidoRadioButton.TabIndex = 1
        Me.liquidoRadioButton.Text = "Líquido"
        Me.liquidoRadioButton.UseVisualStyleBackColor = True
        'brutoRadioButton
        Me.brutoRadioButton.AutoSize = True
        Me.brutoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brutoRadioButton.Location = New System.Drawing.Point(10, 26)
        Me.brutoRadioButton.Name = "brutoRadioButton"
        Me.brutoRadioButton.Size = New System.Drawing.Size(51, 17)
        Me.brutoRadioButton.TabIndex = 0
        Me.brutoRadioButton.Text = "Bruto"
        Me.brutoRadioButton.UseVisualStyleBackColor = True
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.smarPorcentagemTextBox)
        Me.GroupBox10.Controls.Add(Me.GroupBox11)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(218, 156)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(287, 80)
        Me.GroupBox10.TabIndex = 5
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Integração SMAR"
        'smarPorcentagemTextBox
        Me.smarPorcentagemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.smarPorcentagemTextBox.Location = New System.Drawing.Point(8, 51)
        Me.smarPorcentagemTextBox.MaxLength = 4
        Me.smarPorcentagemTextBox.Name = "smarPorcentagemTextBox"
        Me.smarPorcentagemTextBox.Size = New System.Drawing.Size(67, 21)
        Me.smarPorcentagemTextBox.TabIndex = 1
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.decimoTerceiroTextBox)
        Me.GroupBox11.Controls.Add(Me.rescisaoTextBox)
        Me.GroupBox11.Controls.Add(Me.FolhaMensalTextBox)
        Me.GroupBox11.Controls.Add(Me.Label35)
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.GroupBox11.Controls.Add(Me.Label33)
        Me.GroupBox11.Location = New System.Drawing.Point(81, 13)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(200, 67)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Código da Folha/Projeto Social"
        'decimoTerceiroTextBox
        Me.decimoTerceiroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.decimoTerceiroTextBox.Location = New System.Drawing.Point(135, 37)
        Me.decimoTerceiroTextBox.MaxLength = 10
        Me.decimoTerceiroTextBox.Name = "decimoTerceiroTextBox"
        Me.decimoTerceiroTextBox.Size = New System.Drawing.Size(56, 21)
        Me.decimoTerceiroTextBox.TabIndex = 5
        'rescisaoTextBox
        Me.rescisaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rescisaoTextBox.Location = New System.Drawing.Point(83, 37)
        Me.rescisaoTextBox.MaxLength = 10
        Me.rescisaoTextBox.Name = "rescisaoTextBox"
        Me.rescisaoTextBox.Size = New System.Drawing.Size(46, 21)
        Me.rescisaoTextBox.TabIndex = 3
        'FolhaMensalTextBox
        Me.FolhaMensalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FolhaMensalTextBox.Location = New System.Drawing.Point(8, 38)
        Me.FolhaMensalTextBox.MaxLength = 10
        Me.FolhaMensalTextBox.Name = "FolhaMensalTextBox"
        Me.FolhaMensalTextBox.Size = New System.Drawing.Size(69, 21)
        Me.FolhaMensalTextBox.TabIndex = 1
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(132, 21)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 13)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "13º Salário"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(80, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Rescisão"
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Folha Mensal "
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(5, 35)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Porcentagem"
        'GroupBox14
        Me.GroupBox14.Controls.Add(Me.faltaMesCorrenteCheckBox)
        Me.GroupBox14.Controls.Add(Me.lancamentoPeriodoPrescritoCheckBox)
        Me.GroupBox14.Controls.Add(Me.faltaFinalSemanaCheckBox)
        Me.GroupBox14.Controls.Add(Me.feriasAutomaticaCheckBox)
        Me.GroupBox14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(136, 238)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(669, 65)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Férias"
        'faltaMesCorrenteCheckBox
        Me.faltaMesCorrenteCheckBox.AutoSize = True
        Me.faltaMesCorrenteCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faltaMesCorrenteCheckBox.Location = New System.Drawing.Point(259, 39)
        Me.faltaMesCorrenteCheckBox.Name = "faltaMesCorrenteCheckBox"
        Me.faltaMesCorrenteCheckBox.Size = New System.Drawing.Size(210, 17)
        Me.faltaMesCorrenteCheckBox.TabIndex = 3
        Me.faltaMesCorrenteCheckBox.Text = "Lançamento de faltas no mês corrente"
        Me.faltaMesCorrenteCheckBox.UseVisualStyleBackColor = True
        'lancamentoPeriodoPrescritoCheckBox
        Me.lancamentoPeriodoPrescritoCheckBox.AutoSize = True
        Me.lancamentoPeriodoPrescritoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lancamentoPeriodoPrescritoCheckBox.Location = New System.Drawing.Point(15, 39)
        Me.lancamentoPeriodoPrescritoCheckBox.Name = "lancamentoPeriodoPrescritoCheckBox"
        Me.lancamentoPeriodoPrescritoCheckBox.Size = New System.Drawing.Size(235, 17)
        Me.lancamentoPeriodoPrescritoCheckBox.TabIndex = 1
        Me.lancamentoPeriodoPrescritoCheckBox.Text = "Bloquear lançamento para período prescrito"
        Me.lancamentoPeriodoPrescritoCheckBox.UseVisualStyleBackColor = True
        'faltaFinalSemanaCheckBox
        Me.faltaFinalSemanaCheckBox.AutoSize = True
        Me.faltaFinalSemanaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faltaFinalSemanaCheckBox.Location = New System.Drawing.Point(259, 17)
        Me.faltaFinalSemanaCheckBox.Name = "faltaFinalSemanaCheckBox"
        Me.faltaFinalSemanaCheckBox.Size = New System.Drawing.Size(280, 17)
        Me.faltaFinalSemanaCheckBox.TabIndex = 2
        Me.faltaFinalSemanaCheckBox.Text = "Lançamento automático de desconto final de semana"
        Me.faltaFinalSemanaCheckBox.UseVisualStyleBackColor = True
        'feriasAutomaticaCheckBox
        Me.feriasAutomaticaCheckBox.AutoSize = True
        Me.feriasAutomaticaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.feriasAutomaticaCheckBox.Location = New System.Drawing.Point(15, 17)
        Me.feriasAutomaticaCheckBox.Name = "feriasAutomaticaCheckBox"
        Me.feriasAutomaticaCheckBox.Size = New System.Drawing.Size(185, 17)
        Me.feriasAutomaticaCheckBox.TabIndex = 0
        Me.feriasAutomaticaCheckBox.Text = "Lançamento de férias automático"
        Me.feriasAutomaticaCheckBox.UseVisualStyleBackColor = True
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.mensagemHollerithTextBox)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(136, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(669, 59)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Mensagem Hollerith/Recibo Geral"
        'mensagemHollerithTextBox
        Me.mensagemHollerithTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mensagemHollerithTextBox.Location = New System.Drawing.Point(8, 31)
        Me.mensagemHollerithTextBox.MaxLength = 255
        Me.mensagemHollerithTextBox.Name = "mensagemHollerithTextBox"
        Me.mensagemHollerithTextBox.Size = New System.Drawing.Size(649, 21)
        Me.mensagemHollerithTextBox.TabIndex = 1
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(5, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Mensagem"
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.porcentagem15TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem14TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem13TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem12TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem11TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem10TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem9TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem8TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem7TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem6TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem5TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem4TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem3TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem2TextBox)
        Me.GroupBox6.Controls.Add(Me.porcentagem1TextBox)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(71, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(59, 412)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " %"
        'porcentagem15TextBox
        Me.porcentagem15TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem15TextBox.Location = New System.Drawing.Point(8, 382)
        Me.porcentagem15TextBox.MaxLength = 4
        Me.porcentagem15TextBox.Name = "porcentagem15TextBox"
        Me.porcentagem15TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem15TextBox.TabIndex = 14
        'porcentagem14TextBox
        Me.porcentagem14TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem14TextBox.Location = New System.Drawing.Point(8, 356)
        Me.porcentagem14TextBox.MaxLength = 4
        Me.porcentagem14TextBox.Name = "porcentagem14TextBox"
        Me.porcentagem14TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem14TextBox.TabIndex = 13
        'porcentagem13TextBox
        Me.porcentagem13TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem13TextBox.Location = New System.Drawing.Point(8, 330)
        Me.porcentagem13TextBox.MaxLength = 4
        Me.porcentagem13TextBox.Name = "porcentagem13TextBox"
        Me.porcentagem13TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem13TextBox.TabIndex = 12
        'porcentagem12TextBox
        Me.porcentagem12TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem12TextBox.Location = New System.Drawing.Point(8, 305)
        Me.porcentagem12TextBox.MaxLength = 4
        Me.porcentagem12TextBox.Name = "porcentagem12TextBox"
        Me.porcentagem12TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem12TextBox.TabIndex = 11
        'porcentagem11TextBox
        Me.porcentagem11TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem11TextBox.Location = New System.Drawing.Point(8, 279)
        Me.porcentagem11TextBox.MaxLength = 4
        Me.porcentagem11TextBox.Name = "porcentagem11TextBox"
        Me.porcentagem11TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem11TextBox.TabIndex = 10
        'porcentagem10TextBox
        Me.porcentagem10TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem10TextBox.Location = New System.Drawing.Point(8, 255)
        Me.porcentagem10TextBox.MaxLength = 4
        Me.porcentagem10TextBox.Name = "porcentagem10TextBox"
        Me.porcentagem10TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem10TextBox.TabIndex = 9
        'porcentagem9TextBox
        Me.porcentagem9TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem9TextBox.Location = New System.Drawing.Point(8, 229)
        Me.porcentagem9TextBox.MaxLength = 4
        Me.porcentagem9TextBox.Name = "porcentagem9TextBox"
        Me.porcentagem9TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem9TextBox.TabIndex = 8
        'porcentagem8TextBox
        Me.porcentagem8TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem8TextBox.Location = New System.Drawing.Point(8, 202)
        Me.porcentagem8TextBox.MaxLength = 4
        Me.porcentagem8TextBox.Name = "porcentagem8TextBox"
        Me.porcentagem8TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem8TextBox.TabIndex = 7
        'porcentagem7TextBox
        Me.porcentagem7TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem7TextBox.Location = New System.Drawing.Point(8, 176)
        Me.porcentagem7TextBox.MaxLength = 4
        Me.porcentagem7TextBox.Name = "porcentagem7TextBox"
        Me.porcentagem7TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem7TextBox.TabIndex = 6
        'porcentagem6TextBox
        Me.porcentagem6TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem6TextBox.Location = New System.Drawing.Point(8, 149)
        Me.porcentagem6TextBox.MaxLength = 4
        Me.porcentagem6TextBox.Name = "porcentagem6TextBox"
        Me.porcentagem6TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem6TextBox.TabIndex = 5
        'porcentagem5TextBox
        Me.porcentagem5TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem5TextBox.Location = New System.Drawing.Point(8, 123)
        Me.porcentagem5TextBox.MaxLength = 4
        Me.porcentagem5TextBox.Name = "porcentagem5TextBox"
        Me.porcentagem5TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem5TextBox.TabIndex = 4
        'porcentagem4TextBox
        Me.porcentagem4TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem4TextBox.Location = New System.Drawing.Point(8, 99)
        Me.porcentagem4TextBox.MaxLength = 4
        Me.porcentagem4TextBox.Name = "porcentagem4TextBox"
        Me.porcentagem4TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem4TextBox.TabIndex = 3
        'porcentagem3TextBox
        Me.porcentagem3TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem3TextBox.Location = New System.Drawing.Point(8, 73)
        Me.porcentagem3TextBox.MaxLength = 4
        Me.porcentagem3TextBox.Name = "porcentagem3TextBox"
        Me.porcentagem3TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem3TextBox.TabIndex = 2
        'porcentagem2TextBox
        Me.porcentagem2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem2TextBox.Location = New System.Drawing.Point(8, 47)
        Me.porcentagem2TextBox.MaxLength = 4
        Me.porcentagem2TextBox.Name = "porcentagem2TextBox"
        Me.porcentagem2TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem2TextBox.TabIndex = 1
        'porcentagem1TextBox
        Me.porcentagem1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagem1TextBox.Location = New System.Drawing.Point(8, 21)
        Me.porcentagem1TextBox.MaxLength = 4
        Me.porcentagem1TextBox.Name = "porcentagem1TextBox"
        Me.porcentagem1TextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagem1TextBox.TabIndex = 0
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.ano15TextBox)
        Me.GroupBox5.Controls.Add(Me.ano14TextBox)
        Me.GroupBox5.Controls.Add(Me.ano13TextBox)
        Me.GroupBox5.Controls.Add(Me.ano12TextBox)
        Me.GroupBox5.Controls.Add(Me.ano11TextBox)
        Me.GroupBox5.Controls.Add(Me.ano10TextBox)
        Me.GroupBox5.Controls.Add(Me.ano9TextBox)
        Me.GroupBox5.Controls.Add(Me.ano8TextBox)
        Me.GroupBox5.Controls.Add(Me.ano7TextBox)
        Me.GroupBox5.Controls.Add(Me.ano6TextBox)
        Me.GroupBox5.Controls.Add(Me.ano5TextBox)
        Me.GroupBox5.Controls.Add(Me.ano4TextBox)
        Me.GroupBox5.Controls.Add(Me.ano3TextBox)
        Me.GroupBox5.Controls.Add(Me.ano2TextBox)
        Me.GroupBox5.Controls.Add(Me.ano1TextBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(57, 412)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ano"
        'ano15TextBox
        Me.ano15TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano15TextBox.Location = New System.Drawing.Point(7, 382)
        Me.ano15TextBox.MaxLength = 4
        Me.ano15TextBox.Name = "ano15TextBox"
        Me.ano15TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano15TextBox.TabIndex = 14
        'ano14TextBox
        Me.ano14TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano14TextBox.Location = New System.Drawing.Point(7, 356)
        Me.ano14TextBox.MaxLength = 4
        Me.ano14TextBox.Name = "ano14TextBox"
        Me.ano14TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano14TextBox.TabIndex = 13
        'ano13TextBox
        Me.ano13TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano13TextBox.Location = New System.Drawing.Point(7, 330)
        Me.ano13TextBox.MaxLength = 4
        Me.ano13TextBox.Name = "ano13TextBox"
        Me.ano13TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano13TextBox.TabIndex = 12
        'ano12TextBox
        Me.ano12TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano12TextBox.Location = New System.Drawing.Point(7, 305)
        Me.ano12TextBox.MaxLength = 4
        Me.ano12TextBox.Name = "ano12TextBox"
        Me.ano12TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano12TextBox.TabIndex = 11
        'ano11TextBox
        Me.ano11TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano11TextBox.Location = New System.Drawing.Point(7, 279)
        Me.ano11TextBox.MaxLength = 4
        Me.ano11TextBox.Name = "ano11TextBox"
        Me.ano11TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano11TextBox.TabIndex = 10
        'ano10TextBox
        Me.ano10TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano10TextBox.Location = New System.Drawing.Point(7, 255)
        Me.ano10TextBox.MaxLength = 4
        Me.ano10TextBox.Name = "ano10TextBox"
        Me.ano10TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano10TextBox.TabIndex = 9
        'ano9TextBox
        Me.ano9TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano9TextBox.Location = New System.Drawing.Point(7, 229)
        Me.ano9TextBox.MaxLength = 4
        Me.ano9TextBox.Name = "ano9TextBox"
        Me.ano9TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano9TextBox.TabIndex = 8
        'ano8TextBox
        Me.ano8TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano8TextBox.Location = New System.Drawing.Point(7, 202)
        Me.ano8TextBox.MaxLength = 4
        Me.ano8TextBox.Name = "ano8TextBox"
        Me.ano8TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano8TextBox.TabIndex = 7
        'ano7TextBox
        Me.ano7TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano7TextBox.Location = New System.Drawing.Point(7, 176)
        Me.ano7TextBox.MaxLength = 4
        Me.ano7TextBox.Name = "ano7TextBox"
        Me.ano7TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano7TextBox.TabIndex = 6
        'ano6TextBox
        Me.ano6TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano6TextBox.Location = New System.Drawing.Point(7, 149)
        Me.ano6TextBox.MaxLength = 4
        Me.ano6TextBox.Name = "ano6TextBox"
        Me.ano6TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano6TextBox.TabIndex = 5
        'ano5TextBox
        Me.ano5TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano5TextBox.Location = New System.Drawing.Point(7, 123)
        Me.ano5TextBox.MaxLength = 4
        Me.ano5TextBox.Name = "ano5TextBox"
        Me.ano5TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano5TextBox.TabIndex = 4
        'ano4TextBox
        Me.ano4TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano4TextBox.Location = New System.Drawing.Point(7, 99)
        Me.ano4TextBox.MaxLength = 4
        Me.ano4TextBox.Name = "ano4TextBox"
        Me.ano4TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano4TextBox.TabIndex = 3
        'ano3TextBox
        Me.ano3TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano3TextBox.Location = New System.Drawing.Point(7, 73)
        Me.ano3TextBox.MaxLength = 4
        Me.ano3TextBox.Name = "ano3TextBox"
        Me.ano3TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano3TextBox.TabIndex = 2
        'ano2TextBox
        Me.ano2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano2TextBox.Location = New System.Drawing.Point(7, 47)
        Me.ano2TextBox.MaxLength = 4
        Me.ano2TextBox.Name = "ano2TextBox"
        Me.ano2TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano2TextBox.TabIndex = 1
        'ano1TextBox
        Me.ano1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano1TextBox.Location = New System.Drawing.Point(7, 21)
        Me.ano1TextBox.MaxLength = 4
        Me.ano1TextBox.Name = "ano1TextBox"
        Me.ano1TextBox.Size = New System.Drawing.Size(43, 21)
        Me.ano1TextBox.TabIndex = 0
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.cnpjSindicalTextBox)
        Me.GroupBox12.Controls.Add(Me.Label36)
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(750, 156)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(55, 80)
        Me.GroupBox12.TabIndex = 6
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Informações Sindicais (RAIS)"
        Me.GroupBox12.Visible = False
        'cnpjSindicalTextBox
        Me.cnpjSindicalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnpjSindicalTextBox.Location = New System.Drawing.Point(15, 49)
        Me.cnpjSindicalTextBox.MaxLength = 14
        Me.cnpjSindicalTextBox.Name = "cnpjSindicalTextBox"
        Me.cnpjSindicalTextBox.Size = New System.Drawing.Size(230, 21)
        Me.cnpjSindicalTextBox.TabIndex = 0
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(12, 33)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(233, 13)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "CNPJ da Contribuição Sindical/C. S. Associativa"
        'TabPrevidencia
        Me.TabPrevidencia.BackColor = System.Drawing.SystemColors.Control
        Me.TabPrevidencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPrevidencia.Controls.Add(Me.ShapeContainer3)
        Me.TabPrevidencia.Controls.Add(Me.gerarObrigacoesPatronaisCheckBox)
        Me.TabPrevidencia.Controls.Add(Me.GroupBox21)
        Me.TabPrevidencia.Controls.Add(Me.GroupBox15)
        Me.TabPrevidencia.Controls.Add(Me.GroupBox17)
        Me.TabPrevidencia.Controls.Add(Me.GroupBox16)
        Me.TabPrevidencia.Location = New System.Drawing.Point(4, 22)
        Me.TabPrevidencia.Name = "TabPrevidencia"
        Me.TabPrevidencia.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPrevidencia.Size = New System.Drawing.Size(818, 485)
        Me.TabPrevidencia.TabIndex = 2
        Me.TabPrevidencia.Text = "03. Previdência"
        'ShapeContainer3
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(810, 477)
        Me.ShapeContainer3.TabIndex = 6
        Me.ShapeContainer3.TabStop = False
        'principalFrame3
        Me.principalFrame3.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame3.Location = New System.Drawing.Point(-1, -1)
        Me.principalFrame3.Name = "principalFrame3"
        Me.principalFrame3.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame3.Size = New System.Drawing.Size(811, 478)
        'gerarObrigacoesPatronaisCheckBox
        Me.gerarObrigacoesPatronaisCheckBox.AutoSize = True
        Me.gerarObrigacoesPatronaisCheckBox.Enabled = False
        Me.gerarObrigacoesPatronaisCheckBox.Location = New System.Drawing.Point(13, 369)
        Me.gerarObrigacoesPatronaisCheckBox.Name = "gerarObrigacoesPatronaisCheckBox"
        Me.gerarObrigacoesPatronaisCheckBox.Size = New System.Drawing.Size(227, 17)
        Me.gerarObrigacoesPatronaisCheckBox.TabIndex = 2
        Me.gerarObrigacoesPatronaisCheckBox.Text = "Gerar Retenção das Obrigações Patronais"
        Me.gerarObrigacoesPatronaisCheckBox.UseVisualStyleBackColor = True
        'GroupBox21
        Me.GroupBox21.Controls.Add(Me.Label73)
        Me.GroupBox21.Controls.Add(Me.DiferencaTetoComplementarCheck)
        Me.GroupBox21.Controls.Add(Me.Label8)
        Me.GroupBox21.Controls.Add(Me.Label63)
        Me.GroupBox21.Controls.Add(Me.DataComplementarTextBox)
        Me.GroupBox21.Controls.Add(Me.FuncionalComplementarTextBox)
        Me.GroupBox21.Controls.Add(Me.PatronalComplementarTextBox)
        Me.GroupBox21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(584, 58)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(226, 414)
        Me.GroupBox21.TabIndex = 5
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Complementar"
        'Label73
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(6, 72)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(60, 13)
        Me.Label73.TabIndex = 27
        Me.Label73.Text = "Data Inicial"
        'DiferencaTetoComplementarCheck
        Me.DiferencaTetoComplementarCheck.AutoSize = True
        Me.DiferencaTetoComplementarCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiferencaTetoComplementarCheck.Location = New System.Drawing.Point(9, 101)
        Me.DiferencaTetoComplementarCheck.Name = "DiferencaTetoComplementarCheck"
        Me.DiferencaTetoComplementarCheck.Size = New System.Drawing.Size(137, 17)
        Me.DiferencaTetoComplementarCheck.TabIndex = 26
        Me.DiferencaTetoComplementarCheck.Text = "Diferença Sobre o Teto"
        Me.DiferencaTetoComplementarCheck.UseVisualStyleBackColor = True
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Funcional (%)"
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(6, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(69, 13)
        Me.Label63.TabIndex = 22
        Me.Label63.Text = "Patronal (%)"
        'DataComplementarTextBox
        Me.DataComplementarTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataComplementarTextBox.Location = New System.Drawing.Point(94, 71)
        Me.DataComplementarTextBox.MaxLength = 15
        Me.DataComplementarTextBox.Name = "DataComplementarTextBox"
        Me.DataComplementarTextBox.Size = New System.Drawing.Size(98, 21)
        Me.DataComplementarTextBox.TabIndex = 28
        Me.DataComplementarTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'FuncionalComplementarTextBox
        Me.FuncionalComplementarTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuncionalComplementarTextBox.Location = New System.Drawing.Point(94, 44)
        Me.FuncionalComplementarTextBox.MaxLength = 5
        Me.FuncionalComplementarTextBox.Name = "FuncionalComplementarTextBox"
        Me.FuncionalComplementarTextBox.Size = New System.Drawing.Size(98, 21)
        Me.FuncionalComplementarTextBox.TabIndex = 25
        Me.FuncionalComplementarTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'PatronalComplementarTextBox
        Me.PatronalComplementarTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PatronalComplementarTextBox.Location = New System.Drawing.Point(94, 17)
        Me.PatronalComplementarTextBox.MaxLength = 5
        Me.PatronalComplementarTextBox.Name = "PatronalComplementarTextBox"
        Me.PatronalComplementarTextBox.Size = New System.Drawing.Size(98, 21)
        Me.PatronalComplementarTextBox.TabIndex = 23
        Me.PatronalComplementarTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox15
        Me.GroupBox15.Controls.Add(Me.Label37)
        Me.GroupBox15.Controls.Add(Me.tipoPrevidenciaComboBox)
        Me.GroupBox15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(288, 46)
        Me.GroupBox15.TabIndex = 0
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Previdência"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(12, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(115, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Regime de Previdência"
        'tipoPrevidenciaComboBox
        Me.tipoPrevidenciaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoPrevidenciaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoPrevidenciaComboBox.FormattingEnabled = True
        Me.tipoPrevidenciaComboBox.Items.AddRange(New Object() {"Geral", "Própria", "Mista"})
        Me.tipoPrevidenciaComboBox.Location = New System.Drawing.Point(162, 17)
        Me.tipoPrevidenciaComboBox.Name = "tipoPrevidenciaComboBox"
        Me.tipoPrevidenciaComboBox.Size = New System.Drawing.Size(98, 21)
        Me.tipoPrevidenciaComboBox.TabIndex = 1
        'GroupBox17
        Me.GroupBox17.Controls.Add(Me.Label53)
        Me.GroupBox17.Controls.Add(Me.Label52)
        Me.GroupBox17.Controls.Add(Me.Label51)
        Me.GroupBox17.Controls.Add(Me.Label50)
        Me.GroupBox17.Controls.Add(Me.Label49)
        Me.GroupBox17.Controls.Add(Me.INSSPatronalAdiantamentoComboBox)
        Me.GroupBox17.Controls.Add(Me.INSSDedusSalarioFamiliaComboBox)
        Me.GroupBox17.Controls.Add(Me.INSSPorcentagemPatronalTextBox)
        Me.GroupBox17.Controls.Add(Me.INSSIsencaoPatronalComboBox)
        Me.GroupBox17.Controls.Add(Me.INSSGeraSalarioFamiliaSEFIPComboBox)
        Me.GroupBox17.Controls.Add(Me.GroupBox20)
        Me.GroupBox17.Controls.Add(Me.GroupBox18)
        Me.GroupBox17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(6, 58)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(288, 305)
        Me.GroupBox17.TabIndex = 1
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "INSS"
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(12, 128)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(122, 13)
        Me.Label53.TabIndex = 8
        Me.Label53.Text = "Patronal Adiantam. 13º "
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 101)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(107, 13)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "Deduz Salário Família"
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(12, 47)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 13)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "Isenção Patronal"
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(12, 20)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(138, 13)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Porcentagem  Patronal (%)"
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(12, 74)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(156, 13)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "Gera Salário Família para SEFIP"
        'INSSPatronalAdiantamentoComboBox
        Me.INSSPatronalAdiantamentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.INSSPatronalAdiantamentoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INSSPatronalAdiantamentoComboBox.FormattingEnabled = True
        Me.INSSPatronalAdiantamentoComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.INSSPatronalAdiantamentoComboBox.Location = New System.Drawing.Point(176, 125)
        Me.INSSPatronalAdiantamentoComboBox.Name = "INSSPatronalAdiantamentoComboBox"
        Me.INSSPatronalAdiantamentoComboBox.Size = New System.Drawing.Size(84, 21)
        Me.INSSPatronalAdiantamentoComboBox.TabIndex = 9
        'INSSDedusSalarioFamiliaComboBox
        Me.INSSDedusSalarioFamiliaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.INSSDedusSalarioFamiliaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INSSDedusSalarioFamiliaComboBox.FormattingEnabled = True
        Me.INSSDedusSalarioFamiliaComboBox.Items.AddRange(New Object() {"Pessoal", "Obrigações", "Não Deduz"})
        Me.INSSDedusSalarioFamiliaComboBox.Location = New System.Drawing.Point(162, 98)
        Me.INSSDedusSalarioFamiliaComboBox.Name = "INSSDedusSalarioFamiliaComboBox"
        Me.INSSDedusSalarioFamiliaComboBox.Size = New System.Drawing.Size(98, 21)
        Me.INSSDedusSalarioFamiliaComboBox.TabIndex = 7
        'INSSPorcentagemPatronalTextBox
        Me.INSSPorcentagemPatronalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INSSPorcentagemPatronalTextBox.Location = New System.Drawing.Point(162, 17)
        Me.INSSPorcentagemPatronalTextBox.MaxLength = 5
        Me.INSSPorcentagemPatronalTextBox.Name = "INSSPorcentagemPatronalTextBox"
        Me.INSSPorcentagemPatronalTextBox.Size = New System.Drawing.Size(98, 21)
        Me.INSSPorcentagemPatronalTextBox.TabIndex = 1
        Me.INSSPorcentagemPatronalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'INSSIsencaoPatronalComboBox
        Me.INSSIsencaoPatronalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.INSSIsencaoPatronalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INSSIsencaoPatronalComboBox.FormattingEnabled = True
        Me.INSSIsencaoPatronalComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.INSSIsencaoPatronalComboBox.Location = New System.Drawing.Point(162, 44)
        Me.INSSIsencaoPatronalComboBox.Name = "INSSIsencaoPatronalComboBox"
        Me.INSSIsencaoPatronalComboBox.Size = New System.Drawing.Size(98, 21)
        Me.INSSIsencaoPatronalComboBox.TabIndex = 3
        'INSSGeraSalarioFamiliaSEFIPComboBox
        Me.INSSGeraSalarioFamiliaSEFIPComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.INSSGeraSalarioFamiliaSEFIPComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INSSGeraSalarioFamiliaSEFIPComboBox.FormattingEnabled = True
        Me.INSSGeraSalarioFamiliaSEFIPComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.INSSGeraSalarioFamiliaSEFIPComboBox.Location = New System.Drawing.Point(176, 71)
        Me.INSSGeraSalarioFamiliaSEFIPComboBox.Name = "INSSGeraSalarioFamiliaSEFIPComboBox"
        Me.INSSGeraSalarioFamiliaSEFIPComboBox.Size = New System.Drawing.Size(84, 21)
        Me.INSSGeraSalarioFamiliaSEFIPComboBox.TabIndex = 5
        'GroupBox20
        Me.GroupBox20.Controls.Add(Me.Label14)
        Me.GroupBox20.Controls.Add(Me.Label16)
        Me.GroupBox20.Controls.Add(Me.Label15)
        Me.GroupBox20.Controls.Add(Me.ratAjustadoTextBox)
        Me.GroupBox20.Controls.Add(Me.aliquotaRATTextBox)
        Me.GroupBox20.Controls.Add(Me.fapTextBox)
        Me.GroupBox20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(7, 152)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(273, 97)
        Me.GroupBox20.TabIndex = 10
        Me.GroupBox20.TabStop = False
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Alíquota RAT"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "GILRAT Ajustado"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "FAP"
        'ratAjustadoTextBox
        Me.ratAjustadoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ratAjustadoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ratAjustadoTextBox.Location = New System.Drawing.Point(190, 68)
        Me.ratAjustadoTextBox.MaxLength = 5
        Me.ratAjustadoTextBox.Name = "ratAjustadoTextBox"
        Me.ratAjustadoTextBox.ReadOnly = True
        Me.ratAjustadoTextBox.Size = New System.Drawing.Size(66, 21)
        Me.ratAjustadoTextBox.TabIndex = 5
        Me.ratAjustadoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'aliquotaRATTextBox
        Me.aliquotaRATTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aliquotaRATTextBox.Location = New System.Drawing.Point(190, 14)
        Me.aliquotaRATTextBox.MaxLength = 5
        Me.aliquotaRATTextBox.Name = "aliquotaRATTextBox"
        Me.aliquotaRATTextBox.Size = New System.Drawing.Size(66, 21)
        Me.aliquotaRATTextBox.TabIndex = 1
        Me.aliquotaRATTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'fapTextBox
        Me.fapTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fapTextBox.Location = New System.Drawing.Point(190, 41)
        Me.fapTextBox.MaxLength = 6
        Me.fapTextBox.Name = "fapTextBox"
        Me.fapTextBox.Size = New System.Drawing.Size(66, 21)
        Me.fapTextBox.TabIndex = 3
        Me.fapTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox18
        Me.GroupBox18.Controls.Add(Me.Label54)
        Me.GroupBox18.Controls.Add(Me.deducoesSEFIPComboBox)
        Me.GroupBox18.Enabled = False
        Me.GroupBox18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(7, 255)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(270, 43)
        Me.GroupBox18.TabIndex = 11
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Relatório"
        Me.GroupBox18.Visible = False
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(5, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(124, 13)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Mostrar deduções SEFIP"
        'deducoesSEFIPComboBox
        Me.deducoesSEFIPComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.deducoesSEFIPComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deducoesSEFIPComboBox.FormattingEnabled = True
        Me.deducoesSEFIPComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.deducoesSEFIPComboBox.Location = New System.Drawing.Point(187, 17)
        Me.deducoesSEFIPComboBox.Name = "deducoesSEFIPComboBox"
        Me.deducoesSEFIPComboBox.Size = New System.Drawing.Size(66, 21)
        Me.deducoesSEFIPComboBox.TabIndex = 1
        'GroupBox16
        Me.GroupBox16.Controls.Add(Me.Label75)
        Me.GroupBox16.Controls.Add(Me.Label74)
        Me.GroupBox16.Controls.Add(Me.Label56)
        Me.GroupBox16.Controls.Add(Me.RPPSBaseApenasIncidenteCheckBox)
        Me.GroupBox16.Controls.Add(Me.Label64)
        Me.GroupBox16.Controls.Add(Me.Label44)
        Me.GroupBox16.Controls.Add(Me.Label48)
        Me.GroupBox16.Controls.Add(Me.Label47)
        Me.GroupBox16.Controls.Add(Me.Label46)
        Me.GroupBox16.Controls.Add(Me.Label43)
        Me.GroupBox16.Controls.Add(Me.Label42)
        Me.GroupBox16.Controls.Add(Me.Label41)
        Me.GroupBox16.Controls.Add(Me.Label40)
        Me.GroupBox16.Controls.Add(Me.Label39)
        Me.GroupBox16.Controls.Add(Me.Label38)
        Me.GroupBox16.Controls.Add(Me.RPPSPatronalValorTextBox)
        Me.GroupBox16.Controls.Add(Me.RPPSdeficitAtuarialValorTextBox)
        Me.GroupBox16.Controls.Add(Me.RPPSDeduzSalarioMaternidadeComboBox)
        Me.GroupBox16.Controls.Add(Me.calculaProrrogSalMaternidadeComboBox)
        Me.GroupBox16.Controls.Add(Me.RPPSPatronalAdiantamentoComboBox)
        Me.GroupBox16.Controls.Add(Me.RPPScalculaMaternidadeComboBox)
        Me.GroupBox16.Controls.Add(Me.RPPSsalarioFamiliaTextBox)
        Me.GroupBox16.Controls.Add(Me.RPPSdeficitAtuarialTextBox)
        Me.GroupBox16.Controls.Add(Me.RPPStaxaAdministrativaTextBox)
        Me.GroupBox16.Controls.Add(Me.RPPSPorcentagemPatronalTextBox)
        Me.GroupBox16.Controls.Add(Me.RPPSInsencaoPatronalComboBox)
        Me.GroupBox16.Controls.Add(Me.RPPSDeduzSalarioFamiliaComboBox)
        Me.GroupBox16.Controls.Add(Me.RPPSrecolherFGTSComboBox)
        Me.GroupBox16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(300, 58)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(278, 414)
        Me.GroupBox16.TabIndex = 3
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "RPPS"
        'Label75
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(14, 48)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(82, 13)
        Me.Label75.TabIndex = 31
        Me.Label75.Text = "Patronal (Valor)"
        'Label74
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(14, 127)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(115, 26)
        Me.Label74.TabIndex = 25
        Me.Label74.Text = "Contribuição Adicional" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Déficit Atuarial (Valor)"
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(14, 187)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(135, 13)
        Me.Label56.TabIndex = 22
        Me.Label56.Text = "Deduz Salário Maternidade"
        'RPPSBaseApenasIncidenteCheckBox
        Me.RPPSBaseApenasIncidenteCheckBox.AutoSize = True
        Me.RPPSBaseApenasIncidenteCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSBaseApenasIncidenteCheckBox.Location = New System.Drawing.Point(17, 382)
        Me.RPPSBaseApenasIncidenteCheckBox.Name = "RPPSBaseApenasIncidenteCheckBox"
        Me.RPPSBaseApenasIncidenteCheckBox.Size = New System.Drawing.Size(218, 17)
        Me.RPPSBaseApenasIncidenteCheckBox.TabIndex = 21
        Me.RPPSBaseApenasIncidenteCheckBox.Text = "Mostrar base apenas do que é incidente"
        Me.RPPSBaseApenasIncidenteCheckBox.UseVisualStyleBackColor = True
        Me.RPPSBaseApenasIncidenteCheckBox.Visible = False
        'Label64
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(14, 322)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(156, 13)
        Me.Label64.TabIndex = 17
        Me.Label64.Text = "Calcula Prorrog S. Maternidade"
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(223, 268)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(30, 13)
        Me.Label44.TabIndex = 14
        Me.Label44.Text = "anos"
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(14, 348)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(122, 13)
        Me.Label48.TabIndex = 19
        Me.Label48.Text = "Patronal Adiantam. 13º "
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(14, 295)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(139, 13)
        Me.Label47.TabIndex = 15
        Me.Label47.Text = "Calcula Salário Maternidade"
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(14, 268)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(99, 13)
        Me.Label46.TabIndex = 12
        Me.Label46.Text = "Salário Família até*"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(14, 214)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 13)
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "Isenção Patronal"
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(14, 241)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(73, 13)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "Recolhe FGTS"
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(14, 160)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(107, 13)
        Me.Label41.TabIndex = 6
        Me.Label41.Text = "Deduz Salário Família"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(14, 94)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(112, 26)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "Contribuição Adicional" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Déficit Atuarial (%)"
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(14, 75)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(124, 13)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Taxa Administrativa (%)"
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(14, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 13)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Porcentagem Patronal (%)"
        'RPPSPatronalValorTextBox
        Me.RPPSPatronalValorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSPatronalValorTextBox.Location = New System.Drawing.Point(161, 45)
        Me.RPPSPatronalValorTextBox.MaxLength = 10
        Me.RPPSPatronalValorTextBox.Name = "RPPSPatronalValorTextBox"
        Me.RPPSPatronalValorTextBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSPatronalValorTextBox.TabIndex = 32
        Me.RPPSPatronalValorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'RPPSdeficitAtuarialValorTextBox
        Me.RPPSdeficitAtuarialValorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSdeficitAtuarialValorTextBox.Location = New System.Drawing.Point(161, 130)
        Me.RPPSdeficitAtuarialValorTextBox.MaxLength = 10
        Me.RPPSdeficitAtuarialValorTextBox.Name = "RPPSdeficitAtuarialValorTextBox"
        Me.RPPSdeficitAtuarialValorTextBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSdeficitAtuarialValorTextBox.TabIndex = 26
        Me.RPPSdeficitAtuarialValorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'RPPSDeduzSalarioMaternidadeComboBox
        Me.RPPSDeduzSalarioMaternidadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RPPSDeduzSalarioMaternidadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSDeduzSalarioMaternidadeComboBox.FormattingEnabled = True
        Me.RPPSDeduzSalarioMaternidadeComboBox.Items.AddRange(New Object() {"Pessoal", "Obrigações", "Não Deduz"})
        Me.RPPSDeduzSalarioMaternidadeComboBox.Location = New System.Drawing.Point(161, 184)
        Me.RPPSDeduzSalarioMaternidadeComboBox.Name = "RPPSDeduzSalarioMaternidadeComboBox"
        Me.RPPSDeduzSalarioMaternidadeComboBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSDeduzSalarioMaternidadeComboBox.TabIndex = 23
        'calculaProrrogSalMaternidadeComboBox
        Me.calculaProrrogSalMaternidadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.calculaProrrogSalMaternidadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calculaProrrogSalMaternidadeComboBox.FormattingEnabled = True
        Me.calculaProrrogSalMaternidadeComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.calculaProrrogSalMaternidadeComboBox.Location = New System.Drawing.Point(184, 319)
        Me.calculaProrrogSalMaternidadeComboBox.Name = "calculaProrrogSalMaternidadeComboBox"
        Me.calculaProrrogSalMaternidadeComboBox.Size = New System.Drawing.Size(75, 21)
        Me.calculaProrrogSalMaternidadeComboBox.TabIndex = 18
        'RPPSPatronalAdiantamentoComboBox
        Me.RPPSPatronalAdiantamentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RPPSPatronalAdiantamentoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSPatronalAdiantamentoComboBox.FormattingEnabled = True
        Me.RPPSPatronalAdiantamentoComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.RPPSPatronalAdiantamentoComboBox.Location = New System.Drawing.Point(161, 346)
        Me.RPPSPatronalAdiantamentoComboBox.Name = "RPPSPatronalAdiantamentoComboBox"
        Me.RPPSPatronalAdiantamentoComboBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSPatronalAdiantamentoComboBox.TabIndex = 20
        'RPPScalculaMaternidadeComboBox
        Me.RPPScalculaMaternidadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RPPScalculaMaternidadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPScalculaMaternidadeComboBox.FormattingEnabled = True
        Me.RPPScalculaMaternidadeComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.RPPScalculaMaternidadeComboBox.Location = New System.Drawing.Point(184, 292)
        Me.RPPScalculaMaternidadeComboBox.Name = "RPPScalculaMaternidadeComboBox"
        Me.RPPScalculaMaternidadeComboBox.Size = New System.Drawing.Size(75, 21)
        Me.RPPScalculaMaternidadeComboBox.TabIndex = 16
        'RPPSsalarioFamiliaTextBox
        Me.RPPSsalarioFamiliaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSsalarioFamiliaTextBox.Location = New System.Drawing.Point(119, 265)
        Me.RPPSsalarioFamiliaTextBox.MaxLength = 3
        Me.RPPSsalarioFamiliaTextBox.Name = "RPPSsalarioFamiliaTextBox"
        Me.RPPSsalarioFamiliaTextBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSsalarioFamiliaTextBox.TabIndex = 13
        Me.RPPSsalarioFamiliaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'RPPSdeficitAtuarialTextBox
        Me.RPPSdeficitAtuarialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSdeficitAtuarialTextBox.Location = New System.Drawing.Point(161, 99)
        Me.RPPSdeficitAtuarialTextBox.MaxLength = 5
        Me.RPPSdeficitAtuarialTextBox.Name = "RPPSdeficitAtuarialTextBox"
        Me.RPPSdeficitAtuarialTextBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSdeficitAtuarialTextBox.TabIndex = 5
        Me.RPPSdeficitAtuarialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'RPPStaxaAdministrativaTextBox
        Me.RPPStaxaAdministrativaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPStaxaAdministrativaTextBox.Location = New System.Drawing.Point(161, 72)
        Me.RPPStaxaAdministrativaTextBox.MaxLength = 5
        Me.RPPStaxaAdministrativaTextBox.Name = "RPPStaxaAdministrativaTextBox"
        Me.RPPStaxaAdministrativaTextBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPStaxaAdministrativaTextBox.TabIndex = 3
        Me.RPPStaxaAdministrativaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'RPPSPorcentagemPatronalTextBox
        Me.RPPSPorcentagemPatronalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSPorcentagemPatronalTextBox.Location = New System.Drawing.Point(161, 18)
        Me.RPPSPorcentagemPatronalTextBox.MaxLength = 5
        Me.RPPSPorcentagemPatronalTextBox.Name = "RPPSPorcentagemPatronalTextBox"
        Me.RPPSPorcentagemPatronalTextBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSPorcentagemPatronalTextBox.TabIndex = 1
        Me.RPPSPorcentagemPatronalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'RPPSInsencaoPatronalComboBox
        Me.RPPSInsencaoPatronalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RPPSInsencaoPatronalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSInsencaoPatronalComboBox.FormattingEnabled = True
        Me.RPPSInsencaoPatronalComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.RPPSInsencaoPatronalComboBox.Location = New System.Drawing.Point(161, 211)
        Me.RPPSInsencaoPatronalComboBox.Name = "RPPSInsencaoPatronalComboBox"
        Me.RPPSInsencaoPatronalComboBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSInsencaoPatronalComboBox.TabIndex = 9
        'RPPSDeduzSalarioFamiliaComboBox
        Me.RPPSDeduzSalarioFamiliaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RPPSDeduzSalarioFamiliaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSDeduzSalarioFamiliaComboBox.FormattingEnabled = True
        Me.RPPSDeduzSalarioFamiliaComboBox.Items.AddRange(New Object() {"Pessoal", "Obrigações", "Não Deduz"})
        Me.RPPSDeduzSalarioFamiliaComboBox.Location = New System.Drawing.Point(161, 157)
        Me.RPPSDeduzSalarioFamiliaComboBox.Name = "RPPSDeduzSalarioFamiliaComboBox"
        Me.RPPSDeduzSalarioFamiliaComboBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSDeduzSalarioFamiliaComboBox.TabIndex = 7
        'RPPSrecolherFGTSComboBox
        Me.RPPSrecolherFGTSComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RPPSrecolherFGTSComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPSrecolherFGTSComboBox.FormattingEnabled = True
        Me.RPPSrecolherFGTSComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.RPPSrecolherFGTSComboBox.Location = New System.Drawing.Point(161, 238)
        Me.RPPSrecolherFGTSComboBox.Name = "RPPSrecolherFGTSComboBox"
        Me.RPPSrecolherFGTSComboBox.Size = New System.Drawing.Size(98, 21)
        Me.RPPSrecolherFGTSComboBox.TabIndex = 11
        'Tab13Salario
        Me.Tab13Salario.BackColor = System.Drawing.SystemColors.Control
        Me.Tab13Salario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tab13Salario.Controls.Add(Me.ShapeContainer4)
        Me.Tab13Salario.Controls.Add(Me.GroupBox22)
        Me.Tab13Salario.Controls.Add(Me.GroupBox1)
        Me.Tab13Salario.Location = New System.Drawing.Point(4, 22)
        Me.Tab13Salario.Name = "Tab13Salario"
        Me.Tab13Salario.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab13Salario.Size = New System.Drawing.Size(818, 485)
        Me.Tab13Salario.TabIndex = 3
        Me.Tab13Salario.Text = "04. 13º Salário"
        'ShapeContainer4
        Me.ShapeContainer4.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame4})
        Me.ShapeContainer4.Size = New System.Drawing.Size(810, 477)
        Me.ShapeContainer4.TabIndex = 2
        Me.ShapeContainer4.TabStop = False
        'principalFrame4
        Me.principalFrame4.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame4.Location = New System.Drawing.Point(-1, -1)
        Me.principalFrame4.Name = "principalFrame4"
        Me.principalFrame4.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame4.Size = New System.Drawing.Size(811, 573)
        'GroupBox22
        Me.GroupBox22.Controls.Add(Me.mesFechamentoComboBox)
        Me.GroupBox22.Controls.Add(Me.Label67)
        Me.GroupBox22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(408, 9)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(397, 122)
        Me.GroupBox22.TabIndex = 1
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Fechamento 13º Salário"
        'mesFechamentoComboBox
        Me.mesFechamentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesFechamentoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesFechamentoComboBox.FormattingEnabled = True
        Me.mesFechamentoComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.mesFechamentoComboBox.Location = New System.Drawing.Point(21, 40)
        Me.mesFechamentoComboBox.Name = "mesFechamentoComboBox"
        Me.mesFechamentoComboBox.Size = New System.Drawing.Size(110, 21)
        Me.mesFechamentoComboBox.TabIndex = 1
        'Label67
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(18, 24)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(107, 13)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "Mês do fechamento*"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.deduzirApenasImpostoCheckBox)
        Me.GroupBox1.Controls.Add(Me.adiantamentoCheckBox)
        Me.GroupBox1.Controls.Add(Me.obgPatronalCheckBox)
        Me.GroupBox1.Controls.Add(Me.Label65)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(390, 122)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Adiantamento 13º Salário (1º Parcela)"
        'deduzirApenasImpostoCheckBox
        Me.deduzirApenasImpostoCheckBox.AutoSize = True
        Me.deduzirApenasImpostoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deduzirApenasImpostoCheckBox.Location = New System.Drawing.Point(15, 66)
        Me.deduzirApenasImpostoCheckBox.Name = "deduzirApenasImpostoCheckBox"
        Me.deduzirApenasImpostoCheckBox.Size = New System.Drawing.Size(312, 17)
        Me.deduzirApenasImpostoCheckBox.TabIndex = 3
        Me.deduzirApenasImpostoCheckBox.Text = "Deduzir Apenas Imposto de Renda no Adiantamento de 13º"
        Me.deduzirApenasImpostoCheckBox.UseVisualStyleBackColor = True
        'adiantamentoCheckBox
        Me.adiantamentoCheckBox.AutoSize = True
        Me.adiantamentoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adiantamentoCheckBox.Location = New System.Drawing.Point(15, 43)
        Me.adiantamentoCheckBox.Name = "adiantamentoCheckBox"
        Me.adiantamentoCheckBox.Size = New System.Drawing.Size(274, 17)
        Me.adiantamentoCheckBox.TabIndex = 1
        Me.adiantamentoCheckBox.Text = "Calcular Adiantamento do 13º salário sem deduções"
        Me.adiantamentoCheckBox.UseVisualStyleBackColor = True
        'obgPatronalCheckBox
        Me.obgPatronalCheckBox.AutoSize = True
        Me.obgPatronalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.obgPatronalCheckBox.Location = New System.Drawing.Point(15, 21)
        Me.obgPatronalCheckBox.Name = "obgPatronalCheckBox"
        Me.obgPatronalCheckBox.Size = New System.Drawing.Size(169, 17)
        Me.obgPatronalCheckBox.TabIndex = 0
        Me.obgPatronalCheckBox.Text = "Calcular Obrigações Patronais"
        Me.obgPatronalCheckBox.UseVisualStyleBackColor = True
        'Label65
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Blue
        Me.Label65.Location = New System.Drawing.Point(12, 99)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(153, 13)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "*Apenas Rotina de 13º Salário"
        'TabCalculo
        Me.TabCalculo.BackColor = System.Drawing.SystemColors.Control
        Me.TabCalculo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabCalculo.Controls.Add(Me.ShapeContainer5)
        Me.TabCalculo.Controls.Add(Me.GroupBox23)
        Me.TabCalculo.Controls.Add(Me.GroupBox24)
        Me.TabCalculo.Location = New System.Drawing.Point(4, 22)
        Me.TabCalculo.Name = "TabCalculo"
        Me.TabCalculo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCalculo.Size = New System.Drawing.Size(818, 485)
        Me.TabCalculo.TabIndex = 4
        Me.TabCalculo.Text = "05. Cálculo"
        'ShapeContainer5
        Me.ShapeContainer5.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame5})
        Me.ShapeContainer5.Size = New System.Drawing.Size(810, 477)
        Me.ShapeContainer5.TabIndex = 2
        Me.ShapeContainer5.TabStop = False
        'principalFrame5
        Me.principalFrame5.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame5.Location = New System.Drawing.Point(-1, -1)
        Me.principalFrame5.Name = "principalFrame5"
        Me.principalFrame5.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame5.Size = New System.Drawing.Size(811, 573)
        'GroupBox23
        Me.GroupBox23.Controls.Add(Me.faixaPosteriorCheckBox)
        Me.GroupBox23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(414, 9)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(391, 80)
        Me.GroupBox23.TabIndex = 1
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Progressão por faixa salarial"
        'faixaPosteriorCheckBox
        Me.faixaPosteriorCheckBox.AutoSize = True
        Me.faixaPosteriorCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaPosteriorCheckBox.Location = New System.Drawing.Point(16, 25)
        Me.faixaPosteriorCheckBox.Name = "faixaPosteriorCheckBox"
        Me.faixaPosteriorCheckBox.Size = New System.Drawing.Size(318, 17)
        Me.faixaPosteriorCheckBox.TabIndex = 0
        Me.faixaPosteriorCheckBox.Text = "Considerar aniversário na competência posterior à admissão."
        Me.faixaPosteriorCheckBox.UseVisualStyleBackColor = True
        'GroupBox24
        Me.GroupBox24.Controls.Add(Me.quinquenioTextBox)
        Me.GroupBox24.Controls.Add(Me.quinquenioPosteriorCheckBox)
        Me.GroupBox24.Controls.Add(Me.Label68)
        Me.GroupBox24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(396, 80)
        Me.GroupBox24.TabIndex = 0
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Quinquênio"
        'quinquenioTextBox
        Me.quinquenioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quinquenioTextBox.Location = New System.Drawing.Point(76, 22)
        Me.quinquenioTextBox.MaxLength = 4
        Me.quinquenioTextBox.Name = "quinquenioTextBox"
        Me.quinquenioTextBox.Size = New System.Drawing.Size(43, 21)
        Me.quinquenioTextBox.TabIndex = 1
        Me.quinquenioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'quinquenioPosteriorCheckBox
        Me.quinquenioPosteriorCheckBox.AutoSize = True
        Me.quinquenioPosteriorCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quinquenioPosteriorCheckBox.Location = New System.Drawing.Point(15, 49)
        Me.quinquenioPosteriorCheckBox.Name = "quinquenioPosteriorCheckBox"
        Me.quinquenioPosteriorCheckBox.Size = New System.Drawing.Size(318, 17)
        Me.quinquenioPosteriorCheckBox.TabIndex = 2
        Me.quinquenioPosteriorCheckBox.Text = "Considerar aniversário na competência posterior à admissão."
        Me.quinquenioPosteriorCheckBox.UseVisualStyleBackColor = True
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(12, 25)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(58, 13)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "Percentual"
        'TabLotacoesTributaria
        Me.TabLotacoesTributaria.BackColor = System.Drawing.SystemColors.Control
        Me.TabLotacoesTributaria.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabLotacoesTributaria.Controls.Add(Me.TabControl)
        Me.TabLotacoesTributaria.Controls.Add(Me.Label4)
        Me.TabLotacoesTributaria.Controls.Add(Me.ShapeContainer6)
        Me.TabLotacoesTributaria.Controls.Add(Me.codigoEstabelecimentoTextBox)
        Me.TabLotacoesTributaria.Controls.Add(Me.descricaoLotacaoTributariaTextBox)
        Me.TabLotacoesTributaria.Controls.Add(Me.lotacaoTributariaTextBox)
        Me.TabLotacoesTributaria.Controls.Add(Me.Label55)
        Me.TabLotacoesTributaria.Controls.Add(Me.Label69)
        Me.TabLotacoesTributaria.Location = New System.Drawing.Point(4, 22)
        Me.TabLotacoesTributaria.Name = "TabLotacoesTributaria"
        Me.TabLotacoesTributaria.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLotacoesTributaria.Size = New System.Drawing.Size(818, 485)
        Me.TabLotacoesTributaria.TabIndex = 5
        Me.TabLotacoesTributaria.Text = "06. Lotações Tributárias"
        'TabControl
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Location = New System.Drawing.Point(18, 90)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(787, 280)
        Me.TabControl.TabIndex = 3
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.ShapeContainer8)
        Me.TabPage1.Controls.Add(Me.descricaoFPASTextBox)
        Me.TabPage1.Controls.Add(Me.codigoFPASTextBox)
        Me.TabPage1.Controls.Add(Me.Label70)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(779, 254)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "06.1. FPAS"
        'ShapeContainer8
        Me.ShapeContainer8.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer8.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame7})
        Me.ShapeContainer8.Size = New System.Drawing.Size(771, 246)
        Me.ShapeContainer8.TabIndex = 4
        Me.ShapeContainer8.TabStop = False
        'principalFrame7
        Me.principalFrame7.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame7.Location = New System.Drawing.Point(0, 0)
        Me.principalFrame7.Name = "principalFrame7"
        Me.principalFrame7.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame7.Size = New System.Drawing.Size(772, 247)
        'descricaoFPASTextBox
        Me.descricaoFPASTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.descricaoFPASTextBox.Location = New System.Drawing.Point(100, 24)
        Me.descricaoFPASTextBox.MaxLength = 255
        Me.descricaoFPASTextBox.Multiline = True
        Me.descricaoFPASTextBox.Name = "descricaoFPASTextBox"
        Me.descricaoFPASTextBox.ReadOnly = True
        Me.descricaoFPASTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.descricaoFPASTextBox.Size = New System.Drawing.Size(655, 151)
        Me.descricaoFPASTextBox.TabIndex = 2
        'codigoFPASTextBox
        Me.codigoFPASTextBox.Location = New System.Drawing.Point(23, 24)
        Me.codigoFPASTextBox.MaxLength = 255
        Me.codigoFPASTextBox.Name = "codigoFPASTextBox"
        Me.codigoFPASTextBox.Size = New System.Drawing.Size(74, 21)
        Me.codigoFPASTextBox.TabIndex = 1
        Me.codigoFPASTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(20, 8)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(46, 13)
        Me.Label70.TabIndex = 0
        Me.Label70.Text = "Código*"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(663, 235)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "* Campos obrigatórios"
        'TabPage2
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.ShapeContainer9)
        Me.TabPage2.Controls.Add(Me.pescentucalFPASTextBox)
        Me.TabPage2.Controls.Add(Me.descricaoFPASTerceirosTextBox)
        Me.TabPage2.Controls.Add(Me.codigoFPASTerceirosTextBox)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(779, 254)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "06.2. FPAS Terceiros"
        'ShapeContainer9
        Me.ShapeContainer9.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer9.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer9.Name = "ShapeContainer9"
        Me.ShapeContainer9.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame8})
        Me.ShapeContainer9.Size = New System.Drawing.Size(771, 246)
        Me.ShapeContainer9.TabIndex = 5
        Me.ShapeContainer9.TabStop = False
        'principalFrame8
        Me.principalFrame8.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame8.Location = New System.Drawing.Point(0, 0)
        Me.principalFrame8.Name = "principalFrame8"
        Me.principalFrame8.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame8.Size = New System.Drawing.Size(772, 247)
        'pescentucalFPASTextBox
        Me.pescentucalFPASTextBox.Location = New System.Drawing.Point(27, 154)
        Me.pescentucalFPASTextBox.MaxLength = 4
        Me.pescentucalFPASTextBox.Name = "pescentucalFPASTextBox"
        Me.pescentucalFPASTextBox.Size = New System.Drawing.Size(67, 21)
        Me.pescentucalFPASTextBox.TabIndex = 4
        Me.pescentucalFPASTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'descricaoFPASTerceirosTextBox
        Me.descricaoFPASTerceirosTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.descricaoFPASTerceirosTextBox.Location = New System.Drawing.Point(100, 24)
        Me.descricaoFPASTerceirosTextBox.MaxLength = 255
        Me.descricaoFPASTerceirosTextBox.Multiline = True
        Me.descricaoFPASTerceirosTextBox.Name = "descricaoFPASTerceirosTextBox"
        Me.descricaoFPASTerceirosTextBox.ReadOnly = True
        Me.descricaoFPASTerceirosTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.descricaoFPASTerceirosTextBox.Size = New System.Drawing.Size(655, 151)
        Me.descricaoFPASTerceirosTextBox.TabIndex = 2
        'codigoFPASTerceirosTextBox
        Me.codigoFPASTerceirosTextBox.Location = New System.Drawing.Point(23, 24)
        Me.codigoFPASTerceirosTextBox.MaxLength = 255
        Me.codigoFPASTerceirosTextBox.Name = "codigoFPASTerceirosTextBox"
        Me.codigoFPASTerceirosTextBox.Size = New System.Drawing.Size(74, 21)
        Me.codigoFPASTerceirosTextBox.TabIndex = 1
        Me.codigoFPASTerceirosTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label72
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(24, 138)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(46, 13)
        Me.Label72.TabIndex = 3
        Me.Label72.Text = "Alíquota"
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(20, 8)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(40, 13)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Código"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(770, 561)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "S-1020"
        'ShapeContainer6
        Me.ShapeContainer6.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame6})
        Me.ShapeContainer6.Size = New System.Drawing.Size(810, 477)
        Me.ShapeContainer6.TabIndex = 7
        Me.ShapeContainer6.TabStop = False
        'principalFrame6
        Me.principalFrame6.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame6.Location = New System.Drawing.Point(0, 0)
        Me.principalFrame6.Name = "principalFrame6"
        Me.principalFrame6.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame6.Size = New System.Drawing.Size(811, 508)
        'codigoEstabelecimentoTextBox
        Me.codigoEstabelecimentoTextBox.Location = New System.Drawing.Point(611, 29)
        Me.codigoEstabelecimentoTextBox.MaxLength = 2
        Me.codigoEstabelecimentoTextBox.Name = "codigoEstabelecimentoTextBox"
        Me.codigoEstabelecimentoTextBox.Size = New System.Drawing.Size(41, 21)
        Me.codigoEstabelecimentoTextBox.TabIndex = 6
        Me.codigoEstabelecimentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'descricaoLotacaoTributariaTextBox
        Me.descricaoLotacaoTributariaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.descricaoLotacaoTributariaTextBox.Location = New System.Drawing.Point(74, 28)
        Me.descricaoLotacaoTributariaTextBox.MaxLength = 255
        Me.descricaoLotacaoTributariaTextBox.Multiline = True
        Me.descricaoLotacaoTributariaTextBox.Name = "descricaoLotacaoTributariaTextBox"
        Me.descricaoLotacaoTributariaTextBox.ReadOnly = True
        Me.descricaoLotacaoTributariaTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.descricaoLotacaoTributariaTextBox.Size = New System.Drawing.Size(531, 47)
        Me.descricaoLotacaoTributariaTextBox.TabIndex = 2
        'lotacaoTributariaTextBox
        Me.lotacaoTributariaTextBox.Location = New System.Drawing.Point(18, 28)
        Me.lotacaoTributariaTextBox.MaxLength = 255
        Me.lotacaoTributariaTextBox.Name = "lotacaoTributariaTextBox"
        Me.lotacaoTributariaTextBox.Size = New System.Drawing.Size(50, 21)
        Me.lotacaoTributariaTextBox.TabIndex = 1
        Me.lotacaoTributariaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(608, 12)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(190, 13)
        Me.Label55.TabIndex = 5
        Me.Label55.Text = "Código do Estabelecimento (e-Social)*"
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(15, 12)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(138, 13)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Tipo de Lotação Tributária*"
        'GroupBox19
        Me.GroupBox19.Controls.Add(Me.ShapeContainer7)
        Me.GroupBox19.Controls.Add(Me.nomeFirmaTextBox)
        Me.GroupBox19.Controls.Add(Me.codigoFirmaTextBox)
        Me.GroupBox19.Controls.Add(Me.cnpjTextBox)
        Me.GroupBox19.Controls.Add(Me.Label59)
        Me.GroupBox19.Controls.Add(Me.Label58)
        Me.GroupBox19.Controls.Add(Me.Label57)
        Me.GroupBox19.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(822, 62)
        Me.GroupBox19.TabIndex = 0
        Me.GroupBox19.TabStop = False
        'ShapeContainer7
        Me.ShapeContainer7.Location = New System.Drawing.Point(3, 17)
        Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame1})
        Me.ShapeContainer7.Size = New System.Drawing.Size(816, 42)
        Me.ShapeContainer7.TabIndex = 6
        Me.ShapeContainer7.TabStop = False
        'principalFrame1
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(-3, -9)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Size = New System.Drawing.Size(823, 54)
        'nomeFirmaTextBox
        Me.nomeFirmaTextBox.Location = New System.Drawing.Point(68, 31)
        Me.nomeFirmaTextBox.Name = "nomeFirmaTextBox"
        Me.nomeFirmaTextBox.Size = New System.Drawing.Size(633, 21)
        Me.nomeFirmaTextBox.TabIndex = 3
        'codigoFirmaTextBox
        Me.codigoFirmaTextBox.Location = New System.Drawing.Point(12, 31)
        Me.codigoFirmaTextBox.Name = "codigoFirmaTextBox"
        Me.codigoFirmaTextBox.Size = New System.Drawing.Size(50, 21)
        Me.codigoFirmaTextBox.TabIndex = 1
        'cnpjTextBox
        Me.cnpjTextBox.Location = New System.Drawing.Point(707, 31)
        Me.cnpjTextBox.MaxLength = 14
        Me.cnpjTextBox.Name = "cnpjTextBox"
        Me.cnpjTextBox.Size = New System.Drawing.Size(103, 21)
        Me.cnpjTextBox.TabIndex = 5
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(704, 14)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(38, 13)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "CNPJ*"
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(65, 14)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(69, 13)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Nome Firma*"
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(9, 14)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(46, 13)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Código*"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(871, 25)
        Me.botoesToolStrip.TabIndex = 0
        'novoButton
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        Me.novoButton.ToolTipText = "Novo (Alt+N)"
        Me.novoButton.Visible = False
        'alterarButton
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        Me.alterarButton.ToolTipText = "Alterar (Alt+A)"
        'salvarButton
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.salvarButton.ToolTipText = "Salvar (Alt+S)"
        'excluirButton
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        Me.excluirButton.ToolTipText = "Excluir (Alt+E)"
        Me.excluirButton.Visible = False
        'cancelarButton
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        Me.cancelarButton.ToolTipText = "Cancelar (Alt+C)"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'ultimoButton
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        Me.ultimoButton.Visible = False
        'proximoButton
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        Me.proximoButton.Visible = False
        'anteriorButton
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        Me.anteriorButton.Visible = False
        'primeiroButton
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        Me.primeiroButton.Visible = False
        'pesquisarButton
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        Me.pesquisarButton.ToolTipText = "Pesquisar (Alt+P)"
        Me.pesquisarButton.Visible = False
        'imprimirButton
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.ToolTipText = "Imprimir (Alt+I)"
        'FirmaForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 631)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FirmaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Firma  [FirmaForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.TabPrincipal.ResumeLayout(False)
        Me.TabCadastro.ResumeLayout(False)
        Me.TabCadastro.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabGeral.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.contratacaoTabControl.ResumeLayout(False)
        Me.aprendizTabPage.ResumeLayout(False)
        Me.aprendizTabPage.PerformLayout()
        Me.deficienciaTabPage.ResumeLayout(False)
        Me.deficienciaTabPage.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPrevidencia.ResumeLayout(False)
        Me.TabPrevidencia.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.Tab13Salario.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabCalculo.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.TabLotacoesTributaria.ResumeLayout(False)
        Me.TabLotacoesTributaria.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
