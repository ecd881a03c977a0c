<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabalhadorBeneficioPrevidenciarioForm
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
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.beneficioGridControl = New DevExpress.XtraGrid.GridControl()
        Me.beneficioGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colbeneficioTipoBeneficioDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbeneficioNumeroBeneficio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbeneficioNomePensionista = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbeneficioCessacaoBeneficioDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tipoLabel = New System.Windows.Forms.Label()
        Me.tipoTextBox = New System.Windows.Forms.TextBox()
        Me.numeroLabel = New System.Windows.Forms.Label()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.pensionistaLabel = New System.Windows.Forms.Label()
        Me.pensionistaTextBox = New System.Windows.Forms.TextBox()
        Me.nascimentoLabel = New System.Windows.Forms.Label()
        Me.nascimentoTextBox = New System.Windows.Forms.TextBox()
        Me.qualificacaoLabel = New System.Windows.Forms.Label()
        Me.qualificacaoTextBox = New System.Windows.Forms.TextBox()
        Me.tipoDocumentoLabel = New System.Windows.Forms.Label()
        Me.tipoDocumentoTextBox = New System.Windows.Forms.TextBox()
        Me.documentoLabel = New System.Windows.Forms.Label()
        Me.documentoTextBox = New System.Windows.Forms.TextBox()
        Me.idPensionistaLabel = New System.Windows.Forms.Label()
        Me.idPensionistaTextBox = New System.Windows.Forms.TextBox()
        Me.cessacaoLabel = New System.Windows.Forms.Label()
        Me.cessacaoTextBox = New System.Windows.Forms.TextBox()
        Me.pensaoMorteLabel = New System.Windows.Forms.Label()
        Me.pensaoMorteTextBox = New System.Windows.Forms.TextBox()
        Me.obitoLabel = New System.Windows.Forms.Label()
        Me.obitoTextBox = New System.Windows.Forms.TextBox()
        Me.matriculaLabel = New System.Windows.Forms.Label()
        Me.matriculaTextBox = New System.Windows.Forms.TextBox()
        Me.cnpjLabel = New System.Windows.Forms.Label()
        Me.cnpjTextBox = New System.Windows.Forms.TextBox()
        Me.paridadeCheckBox = New System.Windows.Forms.CheckBox()
        Me.pensaoJudicialCheckBox = New System.Windows.Forms.CheckBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.beneficioGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.beneficioGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'novoButton
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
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
        'excluirButton
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        'cancelarButton
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'imprimirButton
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.botoesToolStrip.TabIndex = 0
        'funcionarioLabel
        Me.funcionarioLabel.AutoSize = True
        Me.funcionarioLabel.Location = New System.Drawing.Point(4, 4)
        Me.funcionarioLabel.Name = "funcionarioLabel"
        Me.funcionarioLabel.Text = "Funcionário"
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.TabStop = False
        Me.codigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoTextBox.TabIndex = 2
        'nomeTextBox
        Me.nomeTextBox.Location = New System.Drawing.Point(83, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Size = New System.Drawing.Size(532, 21)
        Me.nomeTextBox.TabIndex = 3
        'colbeneficioTipoBeneficioDescricao
        Me.colbeneficioTipoBeneficioDescricao.Caption = "Tipo de Benefício"
        Me.colbeneficioTipoBeneficioDescricao.FieldName = "TipoBeneficioDescricao"
        Me.colbeneficioTipoBeneficioDescricao.Name = "colbeneficioTipoBeneficioDescricao"
        Me.colbeneficioTipoBeneficioDescricao.Visible = True
        Me.colbeneficioTipoBeneficioDescricao.VisibleIndex = 0
        Me.colbeneficioTipoBeneficioDescricao.Width = 220
        'colbeneficioNumeroBeneficio
        Me.colbeneficioNumeroBeneficio.Caption = "Nº Benefício"
        Me.colbeneficioNumeroBeneficio.FieldName = "NumeroBeneficio"
        Me.colbeneficioNumeroBeneficio.Name = "colbeneficioNumeroBeneficio"
        Me.colbeneficioNumeroBeneficio.Visible = True
        Me.colbeneficioNumeroBeneficio.VisibleIndex = 1
        Me.colbeneficioNumeroBeneficio.Width = 110
        'colbeneficioNomePensionista
        Me.colbeneficioNomePensionista.Caption = "Pensionista"
        Me.colbeneficioNomePensionista.FieldName = "NomePensionista"
        Me.colbeneficioNomePensionista.Name = "colbeneficioNomePensionista"
        Me.colbeneficioNomePensionista.Visible = True
        Me.colbeneficioNomePensionista.VisibleIndex = 2
        Me.colbeneficioNomePensionista.Width = 170
        'colbeneficioCessacaoBeneficioDescricao
        Me.colbeneficioCessacaoBeneficioDescricao.Caption = "Cessação"
        Me.colbeneficioCessacaoBeneficioDescricao.FieldName = "CessacaoBeneficioDescricao"
        Me.colbeneficioCessacaoBeneficioDescricao.Name = "colbeneficioCessacaoBeneficioDescricao"
        Me.colbeneficioCessacaoBeneficioDescricao.Visible = True
        Me.colbeneficioCessacaoBeneficioDescricao.VisibleIndex = 3
        Me.colbeneficioCessacaoBeneficioDescricao.Width = 100
        'beneficioGridControl
        Me.beneficioGridControl.Location = New System.Drawing.Point(7, 48)
        Me.beneficioGridControl.MainView = Me.beneficioGridView
        Me.beneficioGridControl.Name = "beneficioGridControl"
        Me.beneficioGridControl.Size = New System.Drawing.Size(608, 110)
        Me.beneficioGridControl.TabIndex = 4
        Me.beneficioGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.beneficioGridView})
        'beneficioGridView
        Me.beneficioGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colbeneficioTipoBeneficioDescricao, Me.colbeneficioNumeroBeneficio, Me.colbeneficioNomePensionista, Me.colbeneficioCessacaoBeneficioDescricao})
        Me.beneficioGridView.GridControl = Me.beneficioGridControl
        Me.beneficioGridView.Name = "beneficioGridView"
        Me.beneficioGridView.OptionsBehavior.Editable = False
        Me.beneficioGridView.OptionsView.ColumnAutoWidth = False
        Me.beneficioGridView.OptionsView.ShowGroupPanel = False
        Me.beneficioGridView.OptionsView.ShowIndicator = False
        'tipoLabel
        Me.tipoLabel.AutoSize = True
        Me.tipoLabel.Location = New System.Drawing.Point(4, 164)
        Me.tipoLabel.Name = "tipoLabel"
        Me.tipoLabel.Text = "Tipo Benef.*"
        'tipoTextBox
        Me.tipoTextBox.Location = New System.Drawing.Point(7, 180)
        Me.tipoTextBox.MaxLength = 4
        Me.tipoTextBox.Name = "tipoTextBox"
        Me.tipoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.tipoTextBox.TabIndex = 6
        'numeroLabel
        Me.numeroLabel.AutoSize = True
        Me.numeroLabel.Location = New System.Drawing.Point(70, 164)
        Me.numeroLabel.Name = "numeroLabel"
        Me.numeroLabel.Text = "Nº Benefício*"
        'numeroTextBox
        Me.numeroTextBox.Location = New System.Drawing.Point(73, 180)
        Me.numeroTextBox.MaxLength = 20
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(120, 21)
        Me.numeroTextBox.TabIndex = 8
        'pensionistaLabel
        Me.pensionistaLabel.AutoSize = True
        Me.pensionistaLabel.Location = New System.Drawing.Point(196, 164)
        Me.pensionistaLabel.Name = "pensionistaLabel"
        Me.pensionistaLabel.Text = "Nome Pensionista"
        'pensionistaTextBox
        Me.pensionistaTextBox.Location = New System.Drawing.Point(199, 180)
        Me.pensionistaTextBox.MaxLength = 70
        Me.pensionistaTextBox.Name = "pensionistaTextBox"
        Me.pensionistaTextBox.Size = New System.Drawing.Size(300, 21)
        Me.pensionistaTextBox.TabIndex = 10
        'nascimentoLabel
        Me.nascimentoLabel.AutoSize = True
        Me.nascimentoLabel.Location = New System.Drawing.Point(502, 164)
        Me.nascimentoLabel.Name = "nascimentoLabel"
        Me.nascimentoLabel.Text = "Nascimento"
        'nascimentoTextBox
        Me.nascimentoTextBox.Location = New System.Drawing.Point(505, 180)
        Me.nascimentoTextBox.MaxLength = 10
        Me.nascimentoTextBox.Name = "nascimentoTextBox"
        Me.nascimentoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.nascimentoTextBox.TabIndex = 12
        'qualificacaoLabel
        Me.qualificacaoLabel.AutoSize = True
        Me.qualificacaoLabel.Location = New System.Drawing.Point(4, 204)
        Me.qualificacaoLabel.Name = "qualificacaoLabel"
        Me.qualificacaoLabel.Text = "Qualificação"
        'qualificacaoTextBox
        Me.qualificacaoTextBox.Location = New System.Drawing.Point(7, 220)
        Me.qualificacaoTextBox.MaxLength = 2
        Me.qualificacaoTextBox.Name = "qualificacaoTextBox"
        Me.qualificacaoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.qualificacaoTextBox.TabIndex = 14
        'tipoDocumentoLabel
        Me.tipoDocumentoLabel.AutoSize = True
        Me.tipoDocumentoLabel.Location = New System.Drawing.Point(70, 204)
        Me.tipoDocumentoLabel.Name = "tipoDocumentoLabel"
        Me.tipoDocumentoLabel.Text = "Tipo Doc."
        'tipoDocumentoTextBox
        Me.tipoDocumentoTextBox.Location = New System.Drawing.Point(73, 220)
        Me.tipoDocumentoTextBox.MaxLength = 2
        Me.tipoDocumentoTextBox.Name = "tipoDocumentoTextBox"
        Me.tipoDocumentoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.tipoDocumentoTextBox.TabIndex = 16
        'documentoLabel
        Me.documentoLabel.AutoSize = True
        Me.documentoLabel.Location = New System.Drawing.Point(136, 204)
        Me.documentoLabel.Name = "documentoLabel"
        Me.documentoLabel.Text = "Nº Documento"
        'documentoTextBox
        Me.documentoTextBox.Location = New System.Drawing.Point(139, 220)
        Me.documentoTextBox.MaxLength = 20
        Me.documentoTextBox.Name = "documentoTextBox"
        Me.documentoTextBox.Size = New System.Drawing.Size(150, 21)
        Me.documentoTextBox.TabIndex = 18
        'idPensionistaLabel
        Me.idPensionistaLabel.AutoSize = True
        Me.idPensionistaLabel.Location = New System.Drawing.Point(292, 204)
        Me.idPensionistaLabel.Name = "idPensionistaLabel"
        Me.idPensionistaLabel.Text = "Cód. Pensionista"
        'idPensionistaTextBox
        Me.idPensionistaTextBox.Location = New System.Drawing.Point(295, 220)
        Me.idPensionistaTextBox.MaxLength = 8
        Me.idPensionistaTextBox.Name = "idPensionistaTextBox"
        Me.idPensionistaTextBox.Size = New System.Drawing.Size(90, 21)
        Me.idPensionistaTextBox.TabIndex = 20
        'cessacaoLabel
        Me.cessacaoLabel.AutoSize = True
        Me.cessacaoLabel.Location = New System.Drawing.Point(388, 204)
        Me.cessacaoLabel.Name = "cessacaoLabel"
        Me.cessacaoLabel.Text = "Cessação"
        'cessacaoTextBox
        Me.cessacaoTextBox.Location = New System.Drawing.Point(391, 220)
        Me.cessacaoTextBox.MaxLength = 2
        Me.cessacaoTextBox.Name = "cessacaoTextBox"
        Me.cessacaoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.cessacaoTextBox.TabIndex = 22
        'pensaoMorteLabel
        Me.pensaoMorteLabel.AutoSize = True
        Me.pensaoMorteLabel.Location = New System.Drawing.Point(454, 204)
        Me.pensaoMorteLabel.Name = "pensaoMorteLabel"
        Me.pensaoMorteLabel.Text = "Tipo Pensão Morte"
        'pensaoMorteTextBox
        Me.pensaoMorteTextBox.Location = New System.Drawing.Point(457, 220)
        Me.pensaoMorteTextBox.MaxLength = 1
        Me.pensaoMorteTextBox.Name = "pensaoMorteTextBox"
        Me.pensaoMorteTextBox.Size = New System.Drawing.Size(60, 21)
        Me.pensaoMorteTextBox.TabIndex = 24
        'obitoLabel
        Me.obitoLabel.AutoSize = True
        Me.obitoLabel.Location = New System.Drawing.Point(4, 244)
        Me.obitoLabel.Name = "obitoLabel"
        Me.obitoLabel.Text = "Óbito Instituidor"
        'obitoTextBox
        Me.obitoTextBox.Location = New System.Drawing.Point(7, 260)
        Me.obitoTextBox.MaxLength = 10
        Me.obitoTextBox.Name = "obitoTextBox"
        Me.obitoTextBox.Size = New System.Drawing.Size(90, 21)
        Me.obitoTextBox.TabIndex = 26
        'matriculaLabel
        Me.matriculaLabel.AutoSize = True
        Me.matriculaLabel.Location = New System.Drawing.Point(100, 244)
        Me.matriculaLabel.Name = "matriculaLabel"
        Me.matriculaLabel.Text = "Matrícula Origem"
        'matriculaTextBox
        Me.matriculaTextBox.Location = New System.Drawing.Point(103, 260)
        Me.matriculaTextBox.MaxLength = 30
        Me.matriculaTextBox.Name = "matriculaTextBox"
        Me.matriculaTextBox.Size = New System.Drawing.Size(100, 21)
        Me.matriculaTextBox.TabIndex = 28
        'cnpjLabel
        Me.cnpjLabel.AutoSize = True
        Me.cnpjLabel.Location = New System.Drawing.Point(206, 244)
        Me.cnpjLabel.Name = "cnpjLabel"
        Me.cnpjLabel.Text = "CNPJ Origem"
        'cnpjTextBox
        Me.cnpjTextBox.Location = New System.Drawing.Point(209, 260)
        Me.cnpjTextBox.MaxLength = 14
        Me.cnpjTextBox.Name = "cnpjTextBox"
        Me.cnpjTextBox.Size = New System.Drawing.Size(120, 21)
        Me.cnpjTextBox.TabIndex = 30
        'paridadeCheckBox
        Me.paridadeCheckBox.AutoSize = True
        Me.paridadeCheckBox.Location = New System.Drawing.Point(340, 262)
        Me.paridadeCheckBox.Name = "paridadeCheckBox"
        Me.paridadeCheckBox.TabIndex = 31
        Me.paridadeCheckBox.Text = "Paridade"
        Me.paridadeCheckBox.UseVisualStyleBackColor = True
        'pensaoJudicialCheckBox
        Me.pensaoJudicialCheckBox.AutoSize = True
        Me.pensaoJudicialCheckBox.Location = New System.Drawing.Point(420, 262)
        Me.pensaoJudicialCheckBox.Name = "pensaoJudicialCheckBox"
        Me.pensaoJudicialCheckBox.TabIndex = 32
        Me.pensaoJudicialCheckBox.Text = "Pensão Judicial"
        Me.pensaoJudicialCheckBox.UseVisualStyleBackColor = True
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(500, 286)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.beneficioGridControl)
        Me.principalPanel.Controls.Add(Me.tipoLabel)
        Me.principalPanel.Controls.Add(Me.tipoTextBox)
        Me.principalPanel.Controls.Add(Me.numeroLabel)
        Me.principalPanel.Controls.Add(Me.numeroTextBox)
        Me.principalPanel.Controls.Add(Me.pensionistaLabel)
        Me.principalPanel.Controls.Add(Me.pensionistaTextBox)
        Me.principalPanel.Controls.Add(Me.nascimentoLabel)
        Me.principalPanel.Controls.Add(Me.nascimentoTextBox)
        Me.principalPanel.Controls.Add(Me.qualificacaoLabel)
        Me.principalPanel.Controls.Add(Me.qualificacaoTextBox)
        Me.principalPanel.Controls.Add(Me.tipoDocumentoLabel)
        Me.principalPanel.Controls.Add(Me.tipoDocumentoTextBox)
        Me.principalPanel.Controls.Add(Me.documentoLabel)
        Me.principalPanel.Controls.Add(Me.documentoTextBox)
        Me.principalPanel.Controls.Add(Me.idPensionistaLabel)
        Me.principalPanel.Controls.Add(Me.idPensionistaTextBox)
        Me.principalPanel.Controls.Add(Me.cessacaoLabel)
        Me.principalPanel.Controls.Add(Me.cessacaoTextBox)
        Me.principalPanel.Controls.Add(Me.pensaoMorteLabel)
        Me.principalPanel.Controls.Add(Me.pensaoMorteTextBox)
        Me.principalPanel.Controls.Add(Me.obitoLabel)
        Me.principalPanel.Controls.Add(Me.obitoTextBox)
        Me.principalPanel.Controls.Add(Me.matriculaLabel)
        Me.principalPanel.Controls.Add(Me.matriculaTextBox)
        Me.principalPanel.Controls.Add(Me.cnpjLabel)
        Me.principalPanel.Controls.Add(Me.cnpjTextBox)
        Me.principalPanel.Controls.Add(Me.paridadeCheckBox)
        Me.principalPanel.Controls.Add(Me.pensaoJudicialCheckBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 306)
        Me.principalPanel.TabIndex = 34
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 304)
        Me.ShapeContainer1.TabIndex = 35
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 299)
        'TrabalhadorBeneficioPrevidenciarioForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 342)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "TrabalhadorBeneficioPrevidenciarioForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Benefício Previdenciário do Trabalhador [TrabalhadorBeneficioPrevidenciarioForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.beneficioGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.beneficioGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents beneficioGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents beneficioGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colbeneficioTipoBeneficioDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbeneficioNumeroBeneficio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbeneficioNomePensionista As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbeneficioCessacaoBeneficioDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tipoLabel As System.Windows.Forms.Label
    Friend WithEvents tipoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents numeroLabel As System.Windows.Forms.Label
    Friend WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pensionistaLabel As System.Windows.Forms.Label
    Friend WithEvents pensionistaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nascimentoLabel As System.Windows.Forms.Label
    Friend WithEvents nascimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents qualificacaoLabel As System.Windows.Forms.Label
    Friend WithEvents qualificacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tipoDocumentoLabel As System.Windows.Forms.Label
    Friend WithEvents tipoDocumentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents documentoLabel As System.Windows.Forms.Label
    Friend WithEvents documentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents idPensionistaLabel As System.Windows.Forms.Label
    Friend WithEvents idPensionistaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cessacaoLabel As System.Windows.Forms.Label
    Friend WithEvents cessacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pensaoMorteLabel As System.Windows.Forms.Label
    Friend WithEvents pensaoMorteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obitoLabel As System.Windows.Forms.Label
    Friend WithEvents obitoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents matriculaLabel As System.Windows.Forms.Label
    Friend WithEvents matriculaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cnpjLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjTextBox As System.Windows.Forms.TextBox
    Friend WithEvents paridadeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents pensaoJudicialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class
