<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemeSocialForm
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
        Me.itemLabel = New System.Windows.Forms.Label()
        Me.itemTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoItemTextBox = New System.Windows.Forms.TextBox()
        Me.itemeSocialGridControl = New DevExpress.XtraGrid.GridControl()
        Me.itemeSocialGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colitemeSocialTipoCalculoDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitemeSocialNatRubr = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitemeSocialCodIncCP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitemeSocialCodIncCPRP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitemeSocialCodIncIRRF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitemeSocialCodIncFGTS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitemeSocialCodIncSind = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitemeSocialCodIncPisPasep = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitemeSocialCodRubr = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tipoCalculoLabel = New System.Windows.Forms.Label()
        Me.tipoCalculoTextBox = New System.Windows.Forms.TextBox()
        Me.tipoCalculoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.naturezaLabel = New System.Windows.Forms.Label()
        Me.naturezaTextBox = New System.Windows.Forms.TextBox()
        Me.naturezaDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.cpLabel = New System.Windows.Forms.Label()
        Me.cpTextBox = New System.Windows.Forms.TextBox()
        Me.cprpLabel = New System.Windows.Forms.Label()
        Me.cprpTextBox = New System.Windows.Forms.TextBox()
        Me.irrfLabel = New System.Windows.Forms.Label()
        Me.irrfTextBox = New System.Windows.Forms.TextBox()
        Me.fgtsLabel = New System.Windows.Forms.Label()
        Me.fgtsTextBox = New System.Windows.Forms.TextBox()
        Me.sindLabel = New System.Windows.Forms.Label()
        Me.sindTextBox = New System.Windows.Forms.TextBox()
        Me.pisLabel = New System.Windows.Forms.Label()
        Me.pisTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.itemeSocialGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.itemeSocialGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'itemLabel
        Me.itemLabel.AutoSize = True
        Me.itemLabel.Location = New System.Drawing.Point(4, 4)
        Me.itemLabel.Name = "itemLabel"
        Me.itemLabel.Text = "Item*"
        'itemTextBox
        Me.itemTextBox.Location = New System.Drawing.Point(7, 20)
        Me.itemTextBox.MaxLength = 6
        Me.itemTextBox.Name = "itemTextBox"
        Me.itemTextBox.Size = New System.Drawing.Size(60, 21)
        Me.itemTextBox.TabIndex = 2
        'descricaoItemTextBox
        Me.descricaoItemTextBox.Location = New System.Drawing.Point(73, 20)
        Me.descricaoItemTextBox.Name = "descricaoItemTextBox"
        Me.descricaoItemTextBox.ReadOnly = True
        Me.descricaoItemTextBox.TabStop = False
        Me.descricaoItemTextBox.Size = New System.Drawing.Size(400, 21)
        Me.descricaoItemTextBox.TabIndex = 3
        'colitemeSocialTipoCalculoDescricao
        Me.colitemeSocialTipoCalculoDescricao.Caption = "Tipo de Cálculo"
        Me.colitemeSocialTipoCalculoDescricao.FieldName = "TipoCalculoDescricao"
        Me.colitemeSocialTipoCalculoDescricao.Name = "colitemeSocialTipoCalculoDescricao"
        Me.colitemeSocialTipoCalculoDescricao.Visible = True
        Me.colitemeSocialTipoCalculoDescricao.VisibleIndex = 0
        Me.colitemeSocialTipoCalculoDescricao.Width = 150
        'colitemeSocialNatRubr
        Me.colitemeSocialNatRubr.Caption = "Natureza"
        Me.colitemeSocialNatRubr.FieldName = "NatRubr"
        Me.colitemeSocialNatRubr.Name = "colitemeSocialNatRubr"
        Me.colitemeSocialNatRubr.Visible = True
        Me.colitemeSocialNatRubr.VisibleIndex = 1
        Me.colitemeSocialNatRubr.Width = 60
        'colitemeSocialCodIncCP
        Me.colitemeSocialCodIncCP.Caption = "CP"
        Me.colitemeSocialCodIncCP.FieldName = "CodIncCP"
        Me.colitemeSocialCodIncCP.Name = "colitemeSocialCodIncCP"
        Me.colitemeSocialCodIncCP.Visible = True
        Me.colitemeSocialCodIncCP.VisibleIndex = 2
        Me.colitemeSocialCodIncCP.Width = 40
        'colitemeSocialCodIncCPRP
        Me.colitemeSocialCodIncCPRP.Caption = "CPRP"
        Me.colitemeSocialCodIncCPRP.FieldName = "CodIncCPRP"
        Me.colitemeSocialCodIncCPRP.Name = "colitemeSocialCodIncCPRP"
        Me.colitemeSocialCodIncCPRP.Visible = True
        Me.colitemeSocialCodIncCPRP.VisibleIndex = 3
        Me.colitemeSocialCodIncCPRP.Width = 45
        'colitemeSocialCodIncIRRF
        Me.colitemeSocialCodIncIRRF.Caption = "IRRF"
        Me.colitemeSocialCodIncIRRF.FieldName = "CodIncIRRF"
        Me.colitemeSocialCodIncIRRF.Name = "colitemeSocialCodIncIRRF"
        Me.colitemeSocialCodIncIRRF.Visible = True
        Me.colitemeSocialCodIncIRRF.VisibleIndex = 4
        Me.colitemeSocialCodIncIRRF.Width = 40
        'colitemeSocialCodIncFGTS
        Me.colitemeSocialCodIncFGTS.Caption = "FGTS"
        Me.colitemeSocialCodIncFGTS.FieldName = "CodIncFGTS"
        Me.colitemeSocialCodIncFGTS.Name = "colitemeSocialCodIncFGTS"
        Me.colitemeSocialCodIncFGTS.Visible = True
        Me.colitemeSocialCodIncFGTS.VisibleIndex = 5
        Me.colitemeSocialCodIncFGTS.Width = 40
        'colitemeSocialCodIncSind
        Me.colitemeSocialCodIncSind.Caption = "Sind."
        Me.colitemeSocialCodIncSind.FieldName = "CodIncSind"
        Me.colitemeSocialCodIncSind.Name = "colitemeSocialCodIncSind"
        Me.colitemeSocialCodIncSind.Visible = True
        Me.colitemeSocialCodIncSind.VisibleIndex = 6
        Me.colitemeSocialCodIncSind.Width = 40
        'colitemeSocialCodIncPisPasep
        Me.colitemeSocialCodIncPisPasep.Caption = "PIS"
        Me.colitemeSocialCodIncPisPasep.FieldName = "CodIncPisPasep"
        Me.colitemeSocialCodIncPisPasep.Name = "colitemeSocialCodIncPisPasep"
        Me.colitemeSocialCodIncPisPasep.Visible = True
        Me.colitemeSocialCodIncPisPasep.VisibleIndex = 7
        Me.colitemeSocialCodIncPisPasep.Width = 40
        'colitemeSocialCodRubr
        Me.colitemeSocialCodRubr.Caption = "Rubrica"
        Me.colitemeSocialCodRubr.FieldName = "CodRubr"
        Me.colitemeSocialCodRubr.Name = "colitemeSocialCodRubr"
        Me.colitemeSocialCodRubr.Visible = True
        Me.colitemeSocialCodRubr.VisibleIndex = 8
        Me.colitemeSocialCodRubr.Width = 130
        'itemeSocialGridControl
        Me.itemeSocialGridControl.Location = New System.Drawing.Point(7, 48)
        Me.itemeSocialGridControl.MainView = Me.itemeSocialGridView
        Me.itemeSocialGridControl.Name = "itemeSocialGridControl"
        Me.itemeSocialGridControl.Size = New System.Drawing.Size(608, 140)
        Me.itemeSocialGridControl.TabIndex = 4
        Me.itemeSocialGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.itemeSocialGridView})
        'itemeSocialGridView
        Me.itemeSocialGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colitemeSocialTipoCalculoDescricao, Me.colitemeSocialNatRubr, Me.colitemeSocialCodIncCP, Me.colitemeSocialCodIncCPRP, Me.colitemeSocialCodIncIRRF, Me.colitemeSocialCodIncFGTS, Me.colitemeSocialCodIncSind, Me.colitemeSocialCodIncPisPasep, Me.colitemeSocialCodRubr})
        Me.itemeSocialGridView.GridControl = Me.itemeSocialGridControl
        Me.itemeSocialGridView.Name = "itemeSocialGridView"
        Me.itemeSocialGridView.OptionsBehavior.Editable = False
        Me.itemeSocialGridView.OptionsView.ColumnAutoWidth = False
        Me.itemeSocialGridView.OptionsView.ShowGroupPanel = False
        Me.itemeSocialGridView.OptionsView.ShowIndicator = False
        'tipoCalculoLabel
        Me.tipoCalculoLabel.AutoSize = True
        Me.tipoCalculoLabel.Location = New System.Drawing.Point(4, 194)
        Me.tipoCalculoLabel.Name = "tipoCalculoLabel"
        Me.tipoCalculoLabel.Text = "Tipo Cálculo*"
        'tipoCalculoTextBox
        Me.tipoCalculoTextBox.Location = New System.Drawing.Point(7, 210)
        Me.tipoCalculoTextBox.MaxLength = 3
        Me.tipoCalculoTextBox.Name = "tipoCalculoTextBox"
        Me.tipoCalculoTextBox.Size = New System.Drawing.Size(50, 21)
        Me.tipoCalculoTextBox.TabIndex = 6
        'tipoCalculoDescricaoTextBox
        Me.tipoCalculoDescricaoTextBox.Location = New System.Drawing.Point(60, 210)
        Me.tipoCalculoDescricaoTextBox.Name = "tipoCalculoDescricaoTextBox"
        Me.tipoCalculoDescricaoTextBox.ReadOnly = True
        Me.tipoCalculoDescricaoTextBox.TabStop = False
        Me.tipoCalculoDescricaoTextBox.Size = New System.Drawing.Size(200, 21)
        Me.tipoCalculoDescricaoTextBox.TabIndex = 7
        'naturezaLabel
        Me.naturezaLabel.AutoSize = True
        Me.naturezaLabel.Location = New System.Drawing.Point(263, 194)
        Me.naturezaLabel.Name = "naturezaLabel"
        Me.naturezaLabel.Text = "Natureza*"
        'naturezaTextBox
        Me.naturezaTextBox.Location = New System.Drawing.Point(266, 210)
        Me.naturezaTextBox.MaxLength = 4
        Me.naturezaTextBox.Name = "naturezaTextBox"
        Me.naturezaTextBox.Size = New System.Drawing.Size(60, 21)
        Me.naturezaTextBox.TabIndex = 9
        'naturezaDescricaoTextBox
        Me.naturezaDescricaoTextBox.Location = New System.Drawing.Point(329, 210)
        Me.naturezaDescricaoTextBox.Name = "naturezaDescricaoTextBox"
        Me.naturezaDescricaoTextBox.ReadOnly = True
        Me.naturezaDescricaoTextBox.TabStop = False
        Me.naturezaDescricaoTextBox.Size = New System.Drawing.Size(286, 21)
        Me.naturezaDescricaoTextBox.TabIndex = 10
        'cpLabel
        Me.cpLabel.AutoSize = True
        Me.cpLabel.Location = New System.Drawing.Point(4, 234)
        Me.cpLabel.Name = "cpLabel"
        Me.cpLabel.Text = "CP*"
        'cpTextBox
        Me.cpTextBox.Location = New System.Drawing.Point(7, 250)
        Me.cpTextBox.MaxLength = 2
        Me.cpTextBox.Name = "cpTextBox"
        Me.cpTextBox.Size = New System.Drawing.Size(50, 21)
        Me.cpTextBox.TabIndex = 12
        'cprpLabel
        Me.cprpLabel.AutoSize = True
        Me.cprpLabel.Location = New System.Drawing.Point(60, 234)
        Me.cprpLabel.Name = "cprpLabel"
        Me.cprpLabel.Text = "CPRP"
        'cprpTextBox
        Me.cprpTextBox.Location = New System.Drawing.Point(63, 250)
        Me.cprpTextBox.MaxLength = 2
        Me.cprpTextBox.Name = "cprpTextBox"
        Me.cprpTextBox.Size = New System.Drawing.Size(50, 21)
        Me.cprpTextBox.TabIndex = 14
        'irrfLabel
        Me.irrfLabel.AutoSize = True
        Me.irrfLabel.Location = New System.Drawing.Point(116, 234)
        Me.irrfLabel.Name = "irrfLabel"
        Me.irrfLabel.Text = "IRRF*"
        'irrfTextBox
        Me.irrfTextBox.Location = New System.Drawing.Point(119, 250)
        Me.irrfTextBox.MaxLength = 2
        Me.irrfTextBox.Name = "irrfTextBox"
        Me.irrfTextBox.Size = New System.Drawing.Size(50, 21)
        Me.irrfTextBox.TabIndex = 16
        'fgtsLabel
        Me.fgtsLabel.AutoSize = True
        Me.fgtsLabel.Location = New System.Drawing.Point(172, 234)
        Me.fgtsLabel.Name = "fgtsLabel"
        Me.fgtsLabel.Text = "FGTS*"
        'fgtsTextBox
        Me.fgtsTextBox.Location = New System.Drawing.Point(175, 250)
        Me.fgtsTextBox.MaxLength = 2
        Me.fgtsTextBox.Name = "fgtsTextBox"
        Me.fgtsTextBox.Size = New System.Drawing.Size(50, 21)
        Me.fgtsTextBox.TabIndex = 18
        'sindLabel
        Me.sindLabel.AutoSize = True
        Me.sindLabel.Location = New System.Drawing.Point(228, 234)
        Me.sindLabel.Name = "sindLabel"
        Me.sindLabel.Text = "Sindical"
        'sindTextBox
        Me.sindTextBox.Location = New System.Drawing.Point(231, 250)
        Me.sindTextBox.MaxLength = 2
        Me.sindTextBox.Name = "sindTextBox"
        Me.sindTextBox.Size = New System.Drawing.Size(50, 21)
        Me.sindTextBox.TabIndex = 20
        'pisLabel
        Me.pisLabel.AutoSize = True
        Me.pisLabel.Location = New System.Drawing.Point(284, 234)
        Me.pisLabel.Name = "pisLabel"
        Me.pisLabel.Text = "PIS/PASEP"
        'pisTextBox
        Me.pisTextBox.Location = New System.Drawing.Point(287, 250)
        Me.pisTextBox.MaxLength = 2
        Me.pisTextBox.Name = "pisTextBox"
        Me.pisTextBox.Size = New System.Drawing.Size(50, 21)
        Me.pisTextBox.TabIndex = 22
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(500, 276)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.itemLabel)
        Me.principalPanel.Controls.Add(Me.itemTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoItemTextBox)
        Me.principalPanel.Controls.Add(Me.itemeSocialGridControl)
        Me.principalPanel.Controls.Add(Me.tipoCalculoLabel)
        Me.principalPanel.Controls.Add(Me.tipoCalculoTextBox)
        Me.principalPanel.Controls.Add(Me.tipoCalculoDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.naturezaLabel)
        Me.principalPanel.Controls.Add(Me.naturezaTextBox)
        Me.principalPanel.Controls.Add(Me.naturezaDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.cpLabel)
        Me.principalPanel.Controls.Add(Me.cpTextBox)
        Me.principalPanel.Controls.Add(Me.cprpLabel)
        Me.principalPanel.Controls.Add(Me.cprpTextBox)
        Me.principalPanel.Controls.Add(Me.irrfLabel)
        Me.principalPanel.Controls.Add(Me.irrfTextBox)
        Me.principalPanel.Controls.Add(Me.fgtsLabel)
        Me.principalPanel.Controls.Add(Me.fgtsTextBox)
        Me.principalPanel.Controls.Add(Me.sindLabel)
        Me.principalPanel.Controls.Add(Me.sindTextBox)
        Me.principalPanel.Controls.Add(Me.pisLabel)
        Me.principalPanel.Controls.Add(Me.pisTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 296)
        Me.principalPanel.TabIndex = 24
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 294)
        Me.ShapeContainer1.TabIndex = 25
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 289)
        'ItemeSocialForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 332)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "ItemeSocialForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item eSocial [ItemeSocialForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.itemeSocialGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.itemeSocialGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents itemLabel As System.Windows.Forms.Label
    Friend WithEvents itemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents itemeSocialGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents itemeSocialGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colitemeSocialTipoCalculoDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitemeSocialNatRubr As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitemeSocialCodIncCP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitemeSocialCodIncCPRP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitemeSocialCodIncIRRF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitemeSocialCodIncFGTS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitemeSocialCodIncSind As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitemeSocialCodIncPisPasep As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitemeSocialCodRubr As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tipoCalculoLabel As System.Windows.Forms.Label
    Friend WithEvents tipoCalculoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tipoCalculoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents naturezaLabel As System.Windows.Forms.Label
    Friend WithEvents naturezaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents naturezaDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cpLabel As System.Windows.Forms.Label
    Friend WithEvents cpTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cprpLabel As System.Windows.Forms.Label
    Friend WithEvents cprpTextBox As System.Windows.Forms.TextBox
    Friend WithEvents irrfLabel As System.Windows.Forms.Label
    Friend WithEvents irrfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents fgtsLabel As System.Windows.Forms.Label
    Friend WithEvents fgtsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents sindLabel As System.Windows.Forms.Label
    Friend WithEvents sindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pisLabel As System.Windows.Forms.Label
    Friend WithEvents pisTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class
