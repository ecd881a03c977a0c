<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdiantamentoForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdiantamentoForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.confirmaButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.informacaoButton = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.liquidosRadioButton = New System.Windows.Forms.RadioButton()
        Me.simNaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.vencimentoRadioButton = New System.Windows.Forms.RadioButton()
        Me.liquidoRadioButton = New System.Windows.Forms.RadioButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.adiantamentoProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.adiantamentoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AdiantamentoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adiantamentoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdianta = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigito = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLiquido = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorAdiantado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.botoesToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.adiantamentoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adiantamentoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdiantamentoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adiantamentoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.confirmaButton, Me.excluirButton, Me.toolStripSeparator1, Me.selecaoButton, Me.consultarButton, Me.salvarButton, Me.cancelarButton, Me.informacaoButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(646, 25)
        Me.botoesToolStrip.TabIndex = 42
        '
        'confirmaButton
        '
        Me.confirmaButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirmaButton.Image = Global.FolhaPagamento.My.Resources.Resources.ok
        Me.confirmaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.confirmaButton.Name = "confirmaButton"
        Me.confirmaButton.Size = New System.Drawing.Size(70, 22)
        Me.confirmaButton.Text = "&Confirma"
        '
        'excluirButton
        '
        Me.excluirButton.Enabled = False
        Me.excluirButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        Me.excluirButton.Visible = False
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.toolStripSeparator1.Visible = False
        '
        'selecaoButton
        '
        Me.selecaoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selecaoButton.Image = Global.FolhaPagamento.My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "Seleção"
        Me.selecaoButton.Visible = False
        '
        'consultarButton
        '
        Me.consultarButton.Enabled = False
        Me.consultarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.consultarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(73, 22)
        Me.consultarButton.Text = "Consultar"
        Me.consultarButton.Visible = False
        '
        'salvarButton
        '
        Me.salvarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.salvarButton.Visible = False
        '
        'cancelarButton
        '
        Me.cancelarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        Me.cancelarButton.Visible = False
        '
        'informacaoButton
        '
        Me.informacaoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.informacaoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.informacaoButton.Image = Global.FolhaPagamento.My.Resources.Resources.info
        Me.informacaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.informacaoButton.Name = "informacaoButton"
        Me.informacaoButton.Size = New System.Drawing.Size(23, 22)
        Me.informacaoButton.Text = "Informação"
        Me.informacaoButton.ToolTipText = "Informação sobre parametrização dos caminhos"
        Me.informacaoButton.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.liquidosRadioButton)
        Me.GroupBox1.Controls.Add(Me.simNaoRadioButton)
        Me.GroupBox1.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox1.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(319, 47)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ordem"
        '
        'liquidosRadioButton
        '
        Me.liquidosRadioButton.AutoSize = True
        Me.liquidosRadioButton.Location = New System.Drawing.Point(239, 19)
        Me.liquidosRadioButton.Name = "liquidosRadioButton"
        Me.liquidosRadioButton.Size = New System.Drawing.Size(71, 17)
        Me.liquidosRadioButton.TabIndex = 48
        Me.liquidosRadioButton.Text = "Líquido(s)"
        Me.liquidosRadioButton.UseVisualStyleBackColor = True
        '
        'simNaoRadioButton
        '
        Me.simNaoRadioButton.AutoSize = True
        Me.simNaoRadioButton.Location = New System.Drawing.Point(160, 19)
        Me.simNaoRadioButton.Name = "simNaoRadioButton"
        Me.simNaoRadioButton.Size = New System.Drawing.Size(70, 17)
        Me.simNaoRadioButton.TabIndex = 47
        Me.simNaoRadioButton.Text = "Sim / Não"
        Me.simNaoRadioButton.UseVisualStyleBackColor = True
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(82, 19)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 46
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Checked = True
        Me.numericaRadioButton.Location = New System.Drawing.Point(6, 19)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 45
        Me.numericaRadioButton.TabStop = True
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.vencimentoRadioButton)
        Me.GroupBox2.Controls.Add(Me.liquidoRadioButton)
        Me.GroupBox2.Location = New System.Drawing.Point(333, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 47)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Valor"
        '
        'vencimentoRadioButton
        '
        Me.vencimentoRadioButton.AutoSize = True
        Me.vencimentoRadioButton.Location = New System.Drawing.Point(73, 19)
        Me.vencimentoRadioButton.Name = "vencimentoRadioButton"
        Me.vencimentoRadioButton.Size = New System.Drawing.Size(198, 17)
        Me.vencimentoRadioButton.TabIndex = 48
        Me.vencimentoRadioButton.Text = "Vencimento - 50% de Adiantamento"
        Me.vencimentoRadioButton.UseVisualStyleBackColor = True
        '
        'liquidoRadioButton
        '
        Me.liquidoRadioButton.AutoSize = True
        Me.liquidoRadioButton.Checked = True
        Me.liquidoRadioButton.Location = New System.Drawing.Point(6, 19)
        Me.liquidoRadioButton.Name = "liquidoRadioButton"
        Me.liquidoRadioButton.Size = New System.Drawing.Size(58, 17)
        Me.liquidoRadioButton.TabIndex = 47
        Me.liquidoRadioButton.TabStop = True
        Me.liquidoRadioButton.Text = "Líquido"
        Me.liquidoRadioButton.UseVisualStyleBackColor = True
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.adiantamentoProgressBar)
        Me.principalPanel.Controls.Add(Me.adiantamentoGridControl)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(9, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(628, 397)
        Me.principalPanel.TabIndex = 45
        '
        'adiantamentoProgressBar
        '
        Me.adiantamentoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.adiantamentoProgressBar.Location = New System.Drawing.Point(8, 381)
        Me.adiantamentoProgressBar.Name = "adiantamentoProgressBar"
        Me.adiantamentoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.adiantamentoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.adiantamentoProgressBar.Size = New System.Drawing.Size(609, 14)
        Me.adiantamentoProgressBar.TabIndex = 83
        '
        'adiantamentoGridControl
        '
        Me.adiantamentoGridControl.DataSource = Me.AdiantamentoBindingSource
        Me.adiantamentoGridControl.Location = New System.Drawing.Point(8, 59)
        Me.adiantamentoGridControl.MainView = Me.adiantamentoGridView
        Me.adiantamentoGridControl.Name = "adiantamentoGridControl"
        Me.adiantamentoGridControl.Size = New System.Drawing.Size(609, 323)
        Me.adiantamentoGridControl.TabIndex = 72
        Me.adiantamentoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.adiantamentoGridView})
        '
        'AdiantamentoBindingSource
        '
        Me.AdiantamentoBindingSource.DataSource = GetType(Business.Adiantamento)
        '
        'adiantamentoGridView
        '
        Me.adiantamentoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colNome, Me.colAdianta, Me.colDigito, Me.colLiquido, Me.colValorAdiantado})
        Me.adiantamentoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.adiantamentoGridView.GridControl = Me.adiantamentoGridControl
        Me.adiantamentoGridView.Name = "adiantamentoGridView"
        Me.adiantamentoGridView.OptionsView.ShowGroupPanel = False
        Me.adiantamentoGridView.OptionsView.ShowIndicator = False
        '
        'colCodigo
        '
        Me.colCodigo.AppearanceCell.Options.UseTextOptions = True
        Me.colCodigo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colCodigo.AppearanceHeader.Options.UseTextOptions = True
        Me.colCodigo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colCodigo.Caption = "Código"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.OptionsColumn.AllowEdit = False
        Me.colCodigo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodigo.OptionsColumn.AllowIncrementalSearch = False
        Me.colCodigo.OptionsColumn.AllowMove = False
        Me.colCodigo.OptionsColumn.AllowShowHide = False
        Me.colCodigo.OptionsColumn.AllowSize = False
        Me.colCodigo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodigo.OptionsColumn.FixedWidth = True
        Me.colCodigo.OptionsColumn.ReadOnly = True
        Me.colCodigo.OptionsFilter.AllowAutoFilter = False
        Me.colCodigo.OptionsFilter.AllowFilter = False
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 1
        Me.colCodigo.Width = 43
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.OptionsColumn.AllowEdit = False
        Me.colNome.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNome.OptionsColumn.AllowIncrementalSearch = False
        Me.colNome.OptionsColumn.AllowMove = False
        Me.colNome.OptionsColumn.AllowShowHide = False
        Me.colNome.OptionsColumn.AllowSize = False
        Me.colNome.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNome.OptionsColumn.FixedWidth = True
        Me.colNome.OptionsColumn.ReadOnly = True
        Me.colNome.OptionsFilter.AllowAutoFilter = False
        Me.colNome.OptionsFilter.AllowFilter = False
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 3
        Me.colNome.Width = 294
        '
        'colAdianta
        '
        Me.colAdianta.AppearanceCell.Options.UseTextOptions = True
        Me.colAdianta.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAdianta.AppearanceHeader.Options.UseTextOptions = True
        Me.colAdianta.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAdianta.FieldName = "Adianta"
        Me.colAdianta.Name = "colAdianta"
        Me.colAdianta.OptionsColumn.AllowEdit = False
        Me.colAdianta.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAdianta.OptionsColumn.AllowIncrementalSearch = False
        Me.colAdianta.OptionsColumn.AllowMove = False
        Me.colAdianta.OptionsColumn.AllowShowHide = False
        Me.colAdianta.OptionsColumn.AllowSize = False
        Me.colAdianta.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAdianta.OptionsColumn.FixedWidth = True
        Me.colAdianta.OptionsColumn.ReadOnly = True
        Me.colAdianta.OptionsFilter.AllowAutoFilter = False
        Me.colAdianta.OptionsFilter.AllowFilter = False
        Me.colAdianta.Visible = True
        Me.colAdianta.VisibleIndex = 0
        Me.colAdianta.Width = 47
        '
        'colDigito
        '
        Me.colDigito.AppearanceCell.Options.UseTextOptions = True
        Me.colDigito.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDigito.AppearanceHeader.Options.UseTextOptions = True
        Me.colDigito.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDigito.Caption = "Dígito"
        Me.colDigito.FieldName = "Digito"
        Me.colDigito.Name = "colDigito"
        Me.colDigito.OptionsColumn.AllowEdit = False
        Me.colDigito.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDigito.OptionsColumn.AllowIncrementalSearch = False
        Me.colDigito.OptionsColumn.AllowMove = False
        Me.colDigito.OptionsColumn.AllowShowHide = False
        Me.colDigito.OptionsColumn.AllowSize = False
        Me.colDigito.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDigito.OptionsColumn.FixedWidth = True
        Me.colDigito.OptionsColumn.ReadOnly = True
        Me.colDigito.OptionsFilter.AllowAutoFilter = False
        Me.colDigito.OptionsFilter.AllowFilter = False
        Me.colDigito.Visible = True
        Me.colDigito.VisibleIndex = 2
        Me.colDigito.Width = 37
        '
        'colLiquido
        '
        Me.colLiquido.AppearanceCell.Options.UseTextOptions = True
        Me.colLiquido.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colLiquido.AppearanceHeader.Options.UseTextOptions = True
        Me.colLiquido.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colLiquido.Caption = "Líquido"
        Me.colLiquido.FieldName = "Liquido"
        Me.colLiquido.Name = "colLiquido"
        Me.colLiquido.OptionsColumn.AllowEdit = False
        Me.colLiquido.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLiquido.OptionsColumn.AllowIncrementalSearch = False
        Me.colLiquido.OptionsColumn.AllowMove = False
        Me.colLiquido.OptionsColumn.AllowShowHide = False
        Me.colLiquido.OptionsColumn.AllowSize = False
        Me.colLiquido.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLiquido.OptionsColumn.FixedWidth = True
        Me.colLiquido.OptionsColumn.ReadOnly = True
        Me.colLiquido.OptionsFilter.AllowAutoFilter = False
        Me.colLiquido.OptionsFilter.AllowFilter = False
        Me.colLiquido.Visible = True
        Me.colLiquido.VisibleIndex = 4
        Me.colLiquido.Width = 87
        '
        'colValorAdiantado
        '
        Me.colValorAdiantado.AppearanceCell.Options.UseTextOptions = True
        Me.colValorAdiantado.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorAdiantado.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorAdiantado.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorAdiantado.Caption = "Valor Adiantado"
        Me.colValorAdiantado.FieldName = "ValorAdiantado"
        Me.colValorAdiantado.Name = "colValorAdiantado"
        Me.colValorAdiantado.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colValorAdiantado.OptionsColumn.AllowIncrementalSearch = False
        Me.colValorAdiantado.OptionsColumn.AllowMove = False
        Me.colValorAdiantado.OptionsColumn.AllowShowHide = False
        Me.colValorAdiantado.OptionsColumn.AllowSize = False
        Me.colValorAdiantado.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colValorAdiantado.OptionsColumn.FixedWidth = True
        Me.colValorAdiantado.OptionsFilter.AllowAutoFilter = False
        Me.colValorAdiantado.OptionsFilter.AllowFilter = False
        Me.colValorAdiantado.Visible = True
        Me.colValorAdiantado.VisibleIndex = 5
        Me.colValorAdiantado.Width = 99
        '
        'AdiantamentoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 434)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AdiantamentoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folha Mensal - Adiantamento  [AdiantamentoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        CType(Me.adiantamentoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adiantamentoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdiantamentoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adiantamentoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents confirmaButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents consultarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents informacaoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents liquidosRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents simNaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents vencimentoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents liquidoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents adiantamentoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents adiantamentoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AdiantamentoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdianta As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDigito As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLiquido As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorAdiantado As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents adiantamentoProgressBar As DevExpress.XtraEditors.ProgressBarControl
End Class
