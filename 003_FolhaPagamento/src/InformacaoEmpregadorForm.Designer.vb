<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InformacaoEmpregadorForm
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.classificacaoTextBox = New System.Windows.Forms.TextBox()
        Me.classificacaoLabel = New System.Windows.Forms.Label()
        Me.naturezaTextBox = New System.Windows.Forms.TextBox()
        Me.naturezaLabel = New System.Windows.Forms.Label()
        Me.municipioTextBox = New System.Windows.Forms.TextBox()
        Me.municipioLabel = New System.Windows.Forms.Label()
        Me.contatoTextBox = New System.Windows.Forms.TextBox()
        Me.contatoLabel = New System.Windows.Forms.Label()
        Me.ufTextBox = New System.Windows.Forms.TextBox()
        Me.ufLabel = New System.Windows.Forms.Label()
        Me.cnpjEmpregadorTextBox = New System.Windows.Forms.TextBox()
        Me.cnpjEmpregadorLabel = New System.Windows.Forms.Label()
        Me.razaoSocialTextBox = New System.Windows.Forms.TextBox()
        Me.razaoSocialLabel = New System.Windows.Forms.Label()
        Me.nomeEnteTextBox = New System.Windows.Forms.TextBox()
        Me.nomeEnteLabel = New System.Windows.Forms.Label()
        Me.cooperativaComboBox = New System.Windows.Forms.ComboBox()
        Me.cooperativaLabel = New System.Windows.Forms.Label()
        Me.construtoraComboBox = New System.Windows.Forms.ComboBox()
        Me.construtoraLabel = New System.Windows.Forms.Label()
        Me.desoneracaoComboBox = New System.Windows.Forms.ComboBox()
        Me.desoneracaoLabel = New System.Windows.Forms.Label()
        Me.situacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        Me.subtetoComboBox = New System.Windows.Forms.ComboBox()
        Me.subtetoLabel = New System.Windows.Forms.Label()
        Me.valorSubtetoTextBox = New System.Windows.Forms.TextBox()
        Me.valorSubtetoLabel = New System.Windows.Forms.Label()
        Me.ambienteComboBox = New System.Windows.Forms.ComboBox()
        Me.ambienteLabel = New System.Windows.Forms.Label()
        Me.versaoTextBox = New System.Windows.Forms.TextBox()
        Me.versaoLabel = New System.Windows.Forms.Label()
        Me.siafiTextBox = New System.Windows.Forms.TextBox()
        Me.siafiLabel = New System.Windows.Forms.Label()
        Me.nrRegEttTextBox = New System.Windows.Forms.TextBox()
        Me.nrRegEttLabel = New System.Windows.Forms.Label()
        Me.cnpjEFRTextBox = New System.Windows.Forms.TextBox()
        Me.cnpjEFRLabel = New System.Windows.Forms.Label()
        Me.caminhoXMLTextBox = New System.Windows.Forms.TextBox()
        Me.caminhoXMLLabel = New System.Windows.Forms.Label()
        Me.multTabRubrCheckBox = New System.Windows.Forms.CheckBox()
        Me.indEntEdCheckBox = New System.Windows.Forms.CheckBox()
        Me.indEttCheckBox = New System.Windows.Forms.CheckBox()
        Me.ideEFRCheckBox = New System.Windows.Forms.CheckBox()
        Me.rppsCheckBox = New System.Windows.Forms.CheckBox()
        Me.parcelaUnica13CheckBox = New System.Windows.Forms.CheckBox()
        Me.geraApenas13CheckBox = New System.Windows.Forms.CheckBox()
        Me.gera13AnoCheckBox = New System.Windows.Forms.CheckBox()
        Me.gera13AnoAdiantamentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoGeraAdiantamento13CheckBox = New System.Windows.Forms.CheckBox()
        Me.naoGeraFeriasCheckBox = New System.Windows.Forms.CheckBox()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.alterarButton, Me.salvarButton, Me.cancelarButton, Me.toolStripSeparator1})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(660, 25)
        Me.botoesToolStrip.TabIndex = 0
        'alterarButton
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        'salvarButton
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        'cancelarButton
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'classificacaoLabel
        Me.classificacaoLabel.AutoSize = True
        Me.classificacaoLabel.Location = New System.Drawing.Point(8, 4)
        Me.classificacaoLabel.Name = "classificacaoLabel"
        Me.classificacaoLabel.Text = "Classif. Tributária*"
        'classificacaoTextBox
        Me.classificacaoTextBox.MaxLength = 2
        Me.classificacaoTextBox.Location = New System.Drawing.Point(8, 20)
        Me.classificacaoTextBox.Name = "classificacaoTextBox"
        Me.classificacaoTextBox.Size = New System.Drawing.Size(110, 21)
        Me.classificacaoTextBox.TabIndex = 2
        'naturezaLabel
        Me.naturezaLabel.AutoSize = True
        Me.naturezaLabel.Location = New System.Drawing.Point(126, 4)
        Me.naturezaLabel.Name = "naturezaLabel"
        Me.naturezaLabel.Text = "Natureza Jurídica*"
        'naturezaTextBox
        Me.naturezaTextBox.MaxLength = 5
        Me.naturezaTextBox.Location = New System.Drawing.Point(126, 20)
        Me.naturezaTextBox.Name = "naturezaTextBox"
        Me.naturezaTextBox.Size = New System.Drawing.Size(110, 21)
        Me.naturezaTextBox.TabIndex = 4
        'municipioLabel
        Me.municipioLabel.AutoSize = True
        Me.municipioLabel.Location = New System.Drawing.Point(244, 4)
        Me.municipioLabel.Name = "municipioLabel"
        Me.municipioLabel.Text = "Cód. Município*"
        'municipioTextBox
        Me.municipioTextBox.MaxLength = 10
        Me.municipioTextBox.Location = New System.Drawing.Point(244, 20)
        Me.municipioTextBox.Name = "municipioTextBox"
        Me.municipioTextBox.Size = New System.Drawing.Size(110, 21)
        Me.municipioTextBox.TabIndex = 6
        'contatoLabel
        Me.contatoLabel.AutoSize = True
        Me.contatoLabel.Location = New System.Drawing.Point(362, 4)
        Me.contatoLabel.Name = "contatoLabel"
        Me.contatoLabel.Text = "Contato"
        'contatoTextBox
        Me.contatoTextBox.MaxLength = 9
        Me.contatoTextBox.Location = New System.Drawing.Point(362, 20)
        Me.contatoTextBox.Name = "contatoTextBox"
        Me.contatoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.contatoTextBox.TabIndex = 8
        'ufLabel
        Me.ufLabel.AutoSize = True
        Me.ufLabel.Location = New System.Drawing.Point(450, 4)
        Me.ufLabel.Name = "ufLabel"
        Me.ufLabel.Text = "UF"
        'ufTextBox
        Me.ufTextBox.MaxLength = 2
        Me.ufTextBox.Location = New System.Drawing.Point(450, 20)
        Me.ufTextBox.Name = "ufTextBox"
        Me.ufTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ufTextBox.TabIndex = 10
        'cnpjEmpregadorLabel
        Me.cnpjEmpregadorLabel.AutoSize = True
        Me.cnpjEmpregadorLabel.Location = New System.Drawing.Point(8, 44)
        Me.cnpjEmpregadorLabel.Name = "cnpjEmpregadorLabel"
        Me.cnpjEmpregadorLabel.Text = "CNPJ Empregador"
        'cnpjEmpregadorTextBox
        Me.cnpjEmpregadorTextBox.MaxLength = 14
        Me.cnpjEmpregadorTextBox.Location = New System.Drawing.Point(8, 60)
        Me.cnpjEmpregadorTextBox.Name = "cnpjEmpregadorTextBox"
        Me.cnpjEmpregadorTextBox.Size = New System.Drawing.Size(140, 21)
        Me.cnpjEmpregadorTextBox.TabIndex = 12
        'razaoSocialLabel
        Me.razaoSocialLabel.AutoSize = True
        Me.razaoSocialLabel.Location = New System.Drawing.Point(156, 44)
        Me.razaoSocialLabel.Name = "razaoSocialLabel"
        Me.razaoSocialLabel.Text = "Razão Social"
        'razaoSocialTextBox
        Me.razaoSocialTextBox.MaxLength = 50
        Me.razaoSocialTextBox.Location = New System.Drawing.Point(156, 60)
        Me.razaoSocialTextBox.Name = "razaoSocialTextBox"
        Me.razaoSocialTextBox.Size = New System.Drawing.Size(300, 21)
        Me.razaoSocialTextBox.TabIndex = 14
        'nomeEnteLabel
        Me.nomeEnteLabel.AutoSize = True
        Me.nomeEnteLabel.Location = New System.Drawing.Point(464, 44)
        Me.nomeEnteLabel.Name = "nomeEnteLabel"
        Me.nomeEnteLabel.Text = "Nome do Ente"
        'nomeEnteTextBox
        Me.nomeEnteTextBox.MaxLength = 50
        Me.nomeEnteTextBox.Location = New System.Drawing.Point(464, 60)
        Me.nomeEnteTextBox.Name = "nomeEnteTextBox"
        Me.nomeEnteTextBox.Size = New System.Drawing.Size(150, 21)
        Me.nomeEnteTextBox.TabIndex = 16
        'cooperativaLabel
        Me.cooperativaLabel.AutoSize = True
        Me.cooperativaLabel.Location = New System.Drawing.Point(8, 84)
        Me.cooperativaLabel.Name = "cooperativaLabel"
        Me.cooperativaLabel.Text = "Cooperativa"
        'cooperativaComboBox
        Me.cooperativaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cooperativaComboBox.Items.AddRange(New Object() {"0 - Não é cooperativa", "1 - Cooperativa de trabalho", "2 - Cooperativa de produção", "3 - Outras cooperativas"})
        Me.cooperativaComboBox.Location = New System.Drawing.Point(8, 100)
        Me.cooperativaComboBox.Name = "cooperativaComboBox"
        Me.cooperativaComboBox.Size = New System.Drawing.Size(200, 21)
        Me.cooperativaComboBox.TabIndex = 18
        'construtoraLabel
        Me.construtoraLabel.AutoSize = True
        Me.construtoraLabel.Location = New System.Drawing.Point(216, 84)
        Me.construtoraLabel.Name = "construtoraLabel"
        Me.construtoraLabel.Text = "Construtora"
        'construtoraComboBox
        Me.construtoraComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.construtoraComboBox.Items.AddRange(New Object() {"0 - Não é construtora", "1 - Empresa construtora"})
        Me.construtoraComboBox.Location = New System.Drawing.Point(216, 100)
        Me.construtoraComboBox.Name = "construtoraComboBox"
        Me.construtoraComboBox.Size = New System.Drawing.Size(200, 21)
        Me.construtoraComboBox.TabIndex = 20
        'desoneracaoLabel
        Me.desoneracaoLabel.AutoSize = True
        Me.desoneracaoLabel.Location = New System.Drawing.Point(424, 84)
        Me.desoneracaoLabel.Name = "desoneracaoLabel"
        Me.desoneracaoLabel.Text = "Desoneração"
        'desoneracaoComboBox
        Me.desoneracaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.desoneracaoComboBox.Items.AddRange(New Object() {"0 - Não aplicável", "1 - Empresa enquadrada (Lei 12.546/2011)", "2 - Município enquadrado (Lei 8.212/1991)"})
        Me.desoneracaoComboBox.Location = New System.Drawing.Point(424, 100)
        Me.desoneracaoComboBox.Name = "desoneracaoComboBox"
        Me.desoneracaoComboBox.Size = New System.Drawing.Size(200, 21)
        Me.desoneracaoComboBox.TabIndex = 22
        'situacaoLabel
        Me.situacaoLabel.AutoSize = True
        Me.situacaoLabel.Location = New System.Drawing.Point(8, 124)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Text = "Situação PJ"
        'situacaoComboBox
        Me.situacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.situacaoComboBox.Items.AddRange(New Object() {"0 - Situação normal", "1 - Extinção", "2 - Fusão", "3 - Cisão", "4 - Incorporação"})
        Me.situacaoComboBox.Location = New System.Drawing.Point(8, 140)
        Me.situacaoComboBox.Name = "situacaoComboBox"
        Me.situacaoComboBox.Size = New System.Drawing.Size(200, 21)
        Me.situacaoComboBox.TabIndex = 24
        'subtetoLabel
        Me.subtetoLabel.AutoSize = True
        Me.subtetoLabel.Location = New System.Drawing.Point(216, 124)
        Me.subtetoLabel.Name = "subtetoLabel"
        Me.subtetoLabel.Text = "Subteto"
        'subtetoComboBox
        Me.subtetoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.subtetoComboBox.Items.AddRange(New Object() {"1 - Executivo", "2 - Judiciário", "3 - Legislativo", "9 - Todos os poderes"})
        Me.subtetoComboBox.Location = New System.Drawing.Point(216, 140)
        Me.subtetoComboBox.Name = "subtetoComboBox"
        Me.subtetoComboBox.Size = New System.Drawing.Size(200, 21)
        Me.subtetoComboBox.TabIndex = 26
        'valorSubtetoLabel
        Me.valorSubtetoLabel.AutoSize = True
        Me.valorSubtetoLabel.Location = New System.Drawing.Point(424, 124)
        Me.valorSubtetoLabel.Name = "valorSubtetoLabel"
        Me.valorSubtetoLabel.Text = "Valor Subteto"
        'valorSubtetoTextBox
        Me.valorSubtetoTextBox.MaxLength = 14
        Me.valorSubtetoTextBox.Location = New System.Drawing.Point(424, 140)
        Me.valorSubtetoTextBox.Name = "valorSubtetoTextBox"
        Me.valorSubtetoTextBox.Size = New System.Drawing.Size(100, 21)
        Me.valorSubtetoTextBox.TabIndex = 28
        'ambienteLabel
        Me.ambienteLabel.AutoSize = True
        Me.ambienteLabel.Location = New System.Drawing.Point(8, 164)
        Me.ambienteLabel.Name = "ambienteLabel"
        Me.ambienteLabel.Text = "Ambiente"
        'ambienteComboBox
        Me.ambienteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ambienteComboBox.Items.AddRange(New Object() {"1 - Produção", "2 - Produção restrita"})
        Me.ambienteComboBox.Location = New System.Drawing.Point(8, 180)
        Me.ambienteComboBox.Name = "ambienteComboBox"
        Me.ambienteComboBox.Size = New System.Drawing.Size(200, 21)
        Me.ambienteComboBox.TabIndex = 30
        'versaoLabel
        Me.versaoLabel.AutoSize = True
        Me.versaoLabel.Location = New System.Drawing.Point(216, 164)
        Me.versaoLabel.Name = "versaoLabel"
        Me.versaoLabel.Text = "Versão eSocial"
        'versaoTextBox
        Me.versaoTextBox.MaxLength = 15
        Me.versaoTextBox.Location = New System.Drawing.Point(216, 180)
        Me.versaoTextBox.Name = "versaoTextBox"
        Me.versaoTextBox.Size = New System.Drawing.Size(100, 21)
        Me.versaoTextBox.TabIndex = 32
        'siafiLabel
        Me.siafiLabel.AutoSize = True
        Me.siafiLabel.Location = New System.Drawing.Point(324, 164)
        Me.siafiLabel.Name = "siafiLabel"
        Me.siafiLabel.Text = "SIAFI"
        'siafiTextBox
        Me.siafiTextBox.MaxLength = 50
        Me.siafiTextBox.Location = New System.Drawing.Point(324, 180)
        Me.siafiTextBox.Name = "siafiTextBox"
        Me.siafiTextBox.Size = New System.Drawing.Size(150, 21)
        Me.siafiTextBox.TabIndex = 34
        'nrRegEttLabel
        Me.nrRegEttLabel.AutoSize = True
        Me.nrRegEttLabel.Location = New System.Drawing.Point(8, 204)
        Me.nrRegEttLabel.Name = "nrRegEttLabel"
        Me.nrRegEttLabel.Text = "Nº Registro ETT"
        'nrRegEttTextBox
        Me.nrRegEttTextBox.MaxLength = 30
        Me.nrRegEttTextBox.Location = New System.Drawing.Point(8, 220)
        Me.nrRegEttTextBox.Name = "nrRegEttTextBox"
        Me.nrRegEttTextBox.Size = New System.Drawing.Size(150, 21)
        Me.nrRegEttTextBox.TabIndex = 36
        'cnpjEFRLabel
        Me.cnpjEFRLabel.AutoSize = True
        Me.cnpjEFRLabel.Location = New System.Drawing.Point(166, 204)
        Me.cnpjEFRLabel.Name = "cnpjEFRLabel"
        Me.cnpjEFRLabel.Text = "CNPJ EFR"
        'cnpjEFRTextBox
        Me.cnpjEFRTextBox.MaxLength = 20
        Me.cnpjEFRTextBox.Location = New System.Drawing.Point(166, 220)
        Me.cnpjEFRTextBox.Name = "cnpjEFRTextBox"
        Me.cnpjEFRTextBox.Size = New System.Drawing.Size(140, 21)
        Me.cnpjEFRTextBox.TabIndex = 38
        'caminhoXMLLabel
        Me.caminhoXMLLabel.AutoSize = True
        Me.caminhoXMLLabel.Location = New System.Drawing.Point(314, 204)
        Me.caminhoXMLLabel.Name = "caminhoXMLLabel"
        Me.caminhoXMLLabel.Text = "Caminho XML"
        'caminhoXMLTextBox
        Me.caminhoXMLTextBox.MaxLength = 100
        Me.caminhoXMLTextBox.Location = New System.Drawing.Point(314, 220)
        Me.caminhoXMLTextBox.Name = "caminhoXMLTextBox"
        Me.caminhoXMLTextBox.Size = New System.Drawing.Size(300, 21)
        Me.caminhoXMLTextBox.TabIndex = 40
        'multTabRubrCheckBox
        Me.multTabRubrCheckBox.Location = New System.Drawing.Point(8, 260)
        Me.multTabRubrCheckBox.Name = "multTabRubrCheckBox"
        Me.multTabRubrCheckBox.Size = New System.Drawing.Size(200, 23)
        Me.multTabRubrCheckBox.TabIndex = 41
        Me.multTabRubrCheckBox.Text = "Múltiplas tabelas de rubricas"
        Me.multTabRubrCheckBox.UseVisualStyleBackColor = True
        'indEntEdCheckBox
        Me.indEntEdCheckBox.Location = New System.Drawing.Point(216, 260)
        Me.indEntEdCheckBox.Name = "indEntEdCheckBox"
        Me.indEntEdCheckBox.Size = New System.Drawing.Size(140, 23)
        Me.indEntEdCheckBox.TabIndex = 42
        Me.indEntEdCheckBox.Text = "Entidade educativa"
        Me.indEntEdCheckBox.UseVisualStyleBackColor = True
        'indEttCheckBox
        Me.indEttCheckBox.Location = New System.Drawing.Point(364, 260)
        Me.indEttCheckBox.Name = "indEttCheckBox"
        Me.indEttCheckBox.Size = New System.Drawing.Size(220, 23)
        Me.indEttCheckBox.TabIndex = 43
        Me.indEttCheckBox.Text = "Empresa de trabalho temporário"
        Me.indEttCheckBox.UseVisualStyleBackColor = True
        'ideEFRCheckBox
        Me.ideEFRCheckBox.Location = New System.Drawing.Point(8, 286)
        Me.ideEFRCheckBox.Name = "ideEFRCheckBox"
        Me.ideEFRCheckBox.Size = New System.Drawing.Size(200, 23)
        Me.ideEFRCheckBox.TabIndex = 44
        Me.ideEFRCheckBox.Text = "Ente federativo responsável"
        Me.ideEFRCheckBox.UseVisualStyleBackColor = True
        'rppsCheckBox
        Me.rppsCheckBox.Location = New System.Drawing.Point(216, 286)
        Me.rppsCheckBox.Name = "rppsCheckBox"
        Me.rppsCheckBox.Size = New System.Drawing.Size(140, 23)
        Me.rppsCheckBox.TabIndex = 45
        Me.rppsCheckBox.Text = "Possui RPPS"
        Me.rppsCheckBox.UseVisualStyleBackColor = True
        'parcelaUnica13CheckBox
        Me.parcelaUnica13CheckBox.Location = New System.Drawing.Point(364, 286)
        Me.parcelaUnica13CheckBox.Name = "parcelaUnica13CheckBox"
        Me.parcelaUnica13CheckBox.Size = New System.Drawing.Size(220, 23)
        Me.parcelaUnica13CheckBox.TabIndex = 46
        Me.parcelaUnica13CheckBox.Text = "13º em parcela única"
        Me.parcelaUnica13CheckBox.UseVisualStyleBackColor = True
        'geraApenas13CheckBox
        Me.geraApenas13CheckBox.Location = New System.Drawing.Point(8, 312)
        Me.geraApenas13CheckBox.Name = "geraApenas13CheckBox"
        Me.geraApenas13CheckBox.Size = New System.Drawing.Size(200, 23)
        Me.geraApenas13CheckBox.TabIndex = 47
        Me.geraApenas13CheckBox.Text = "Gera apenas 13º salário"
        Me.geraApenas13CheckBox.UseVisualStyleBackColor = True
        'gera13AnoCheckBox
        Me.gera13AnoCheckBox.Location = New System.Drawing.Point(216, 312)
        Me.gera13AnoCheckBox.Name = "gera13AnoCheckBox"
        Me.gera13AnoCheckBox.Size = New System.Drawing.Size(140, 23)
        Me.gera13AnoCheckBox.TabIndex = 48
        Me.gera13AnoCheckBox.Text = "Gera 13º no ano"
        Me.gera13AnoCheckBox.UseVisualStyleBackColor = True
        'gera13AnoAdiantamentoCheckBox
        Me.gera13AnoAdiantamentoCheckBox.Location = New System.Drawing.Point(364, 312)
        Me.gera13AnoAdiantamentoCheckBox.Name = "gera13AnoAdiantamentoCheckBox"
        Me.gera13AnoAdiantamentoCheckBox.Size = New System.Drawing.Size(220, 23)
        Me.gera13AnoAdiantamentoCheckBox.TabIndex = 49
        Me.gera13AnoAdiantamentoCheckBox.Text = "Gera adiantamento 13º no ano"
        Me.gera13AnoAdiantamentoCheckBox.UseVisualStyleBackColor = True
        'naoGeraAdiantamento13CheckBox
        Me.naoGeraAdiantamento13CheckBox.Location = New System.Drawing.Point(8, 338)
        Me.naoGeraAdiantamento13CheckBox.Name = "naoGeraAdiantamento13CheckBox"
        Me.naoGeraAdiantamento13CheckBox.Size = New System.Drawing.Size(200, 23)
        Me.naoGeraAdiantamento13CheckBox.TabIndex = 50
        Me.naoGeraAdiantamento13CheckBox.Text = "Não gera adiantamento 13º"
        Me.naoGeraAdiantamento13CheckBox.UseVisualStyleBackColor = True
        'naoGeraFeriasCheckBox
        Me.naoGeraFeriasCheckBox.Location = New System.Drawing.Point(216, 338)
        Me.naoGeraFeriasCheckBox.Name = "naoGeraFeriasCheckBox"
        Me.naoGeraFeriasCheckBox.Size = New System.Drawing.Size(200, 23)
        Me.naoGeraFeriasCheckBox.TabIndex = 51
        Me.naoGeraFeriasCheckBox.Text = "Não gera férias no eSocial"
        Me.naoGeraFeriasCheckBox.UseVisualStyleBackColor = True
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.classificacaoTextBox)
        Me.principalPanel.Controls.Add(Me.naturezaTextBox)
        Me.principalPanel.Controls.Add(Me.municipioTextBox)
        Me.principalPanel.Controls.Add(Me.contatoTextBox)
        Me.principalPanel.Controls.Add(Me.ufTextBox)
        Me.principalPanel.Controls.Add(Me.cnpjEmpregadorTextBox)
        Me.principalPanel.Controls.Add(Me.razaoSocialTextBox)
        Me.principalPanel.Controls.Add(Me.nomeEnteTextBox)
        Me.principalPanel.Controls.Add(Me.cooperativaComboBox)
        Me.principalPanel.Controls.Add(Me.construtoraComboBox)
        Me.principalPanel.Controls.Add(Me.desoneracaoComboBox)
        Me.principalPanel.Controls.Add(Me.situacaoComboBox)
        Me.principalPanel.Controls.Add(Me.subtetoComboBox)
        Me.principalPanel.Controls.Add(Me.valorSubtetoTextBox)
        Me.principalPanel.Controls.Add(Me.ambienteComboBox)
        Me.principalPanel.Controls.Add(Me.versaoTextBox)
        Me.principalPanel.Controls.Add(Me.siafiTextBox)
        Me.principalPanel.Controls.Add(Me.nrRegEttTextBox)
        Me.principalPanel.Controls.Add(Me.cnpjEFRTextBox)
        Me.principalPanel.Controls.Add(Me.caminhoXMLTextBox)
        Me.principalPanel.Controls.Add(Me.multTabRubrCheckBox)
        Me.principalPanel.Controls.Add(Me.indEntEdCheckBox)
        Me.principalPanel.Controls.Add(Me.indEttCheckBox)
        Me.principalPanel.Controls.Add(Me.ideEFRCheckBox)
        Me.principalPanel.Controls.Add(Me.rppsCheckBox)
        Me.principalPanel.Controls.Add(Me.parcelaUnica13CheckBox)
        Me.principalPanel.Controls.Add(Me.geraApenas13CheckBox)
        Me.principalPanel.Controls.Add(Me.gera13AnoCheckBox)
        Me.principalPanel.Controls.Add(Me.gera13AnoAdiantamentoCheckBox)
        Me.principalPanel.Controls.Add(Me.naoGeraAdiantamento13CheckBox)
        Me.principalPanel.Controls.Add(Me.naoGeraFeriasCheckBox)
        Me.principalPanel.Controls.Add(Me.classificacaoLabel)
        Me.principalPanel.Controls.Add(Me.naturezaLabel)
        Me.principalPanel.Controls.Add(Me.municipioLabel)
        Me.principalPanel.Controls.Add(Me.contatoLabel)
        Me.principalPanel.Controls.Add(Me.ufLabel)
        Me.principalPanel.Controls.Add(Me.cnpjEmpregadorLabel)
        Me.principalPanel.Controls.Add(Me.razaoSocialLabel)
        Me.principalPanel.Controls.Add(Me.nomeEnteLabel)
        Me.principalPanel.Controls.Add(Me.cooperativaLabel)
        Me.principalPanel.Controls.Add(Me.construtoraLabel)
        Me.principalPanel.Controls.Add(Me.desoneracaoLabel)
        Me.principalPanel.Controls.Add(Me.situacaoLabel)
        Me.principalPanel.Controls.Add(Me.subtetoLabel)
        Me.principalPanel.Controls.Add(Me.valorSubtetoLabel)
        Me.principalPanel.Controls.Add(Me.ambienteLabel)
        Me.principalPanel.Controls.Add(Me.versaoLabel)
        Me.principalPanel.Controls.Add(Me.siafiLabel)
        Me.principalPanel.Controls.Add(Me.nrRegEttLabel)
        Me.principalPanel.Controls.Add(Me.cnpjEFRLabel)
        Me.principalPanel.Controls.Add(Me.caminhoXMLLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(646, 366)
        Me.principalPanel.TabIndex = 52
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(644, 364)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(639, 359)
        'InformacaoEmpregadorForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 398)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "InformacaoEmpregadorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informações do Empregador - eSocial [InformacaoEmpregadorForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents classificacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents classificacaoLabel As System.Windows.Forms.Label
    Friend WithEvents naturezaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents naturezaLabel As System.Windows.Forms.Label
    Friend WithEvents municipioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents municipioLabel As System.Windows.Forms.Label
    Friend WithEvents contatoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents contatoLabel As System.Windows.Forms.Label
    Friend WithEvents ufTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ufLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjEmpregadorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cnpjEmpregadorLabel As System.Windows.Forms.Label
    Friend WithEvents razaoSocialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents razaoSocialLabel As System.Windows.Forms.Label
    Friend WithEvents nomeEnteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeEnteLabel As System.Windows.Forms.Label
    Friend WithEvents cooperativaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cooperativaLabel As System.Windows.Forms.Label
    Friend WithEvents construtoraComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents construtoraLabel As System.Windows.Forms.Label
    Friend WithEvents desoneracaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents desoneracaoLabel As System.Windows.Forms.Label
    Friend WithEvents situacaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
    Friend WithEvents subtetoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents subtetoLabel As System.Windows.Forms.Label
    Friend WithEvents valorSubtetoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents valorSubtetoLabel As System.Windows.Forms.Label
    Friend WithEvents ambienteComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ambienteLabel As System.Windows.Forms.Label
    Friend WithEvents versaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents versaoLabel As System.Windows.Forms.Label
    Friend WithEvents siafiTextBox As System.Windows.Forms.TextBox
    Friend WithEvents siafiLabel As System.Windows.Forms.Label
    Friend WithEvents nrRegEttTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nrRegEttLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjEFRTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cnpjEFRLabel As System.Windows.Forms.Label
    Friend WithEvents caminhoXMLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents caminhoXMLLabel As System.Windows.Forms.Label
    Friend WithEvents multTabRubrCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents indEntEdCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents indEttCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ideEFRCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents rppsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents parcelaUnica13CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents geraApenas13CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents gera13AnoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents gera13AnoAdiantamentoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents naoGeraAdiantamento13CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents naoGeraFeriasCheckBox As System.Windows.Forms.CheckBox
End Class
