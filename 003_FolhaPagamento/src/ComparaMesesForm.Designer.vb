<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComparaMesesForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FormatRule1 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleValue1 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComparaMesesForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.consularButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.ComparaMesesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.SeparatorControl7 = New DevExpress.XtraEditors.SeparatorControl()
        Me.SeparatorControl3 = New DevExpress.XtraEditors.SeparatorControl()
        Me.SeparatorControl6 = New DevExpress.XtraEditors.SeparatorControl()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.SeparatorControl2 = New DevExpress.XtraEditors.SeparatorControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.atualLabel = New System.Windows.Forms.Label()
        Me.antePenultimoLabel = New System.Windows.Forms.Label()
        Me.anteriorLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.comparaGridControl = New DevExpress.XtraGrid.GridControl()
        Me.comparaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHorasAtual = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorAtual = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHorasAnterior = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorAnterior = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHorasAntePenultimo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorAntePenultimo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SeparatorControl5 = New DevExpress.XtraEditors.SeparatorControl()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.ComparaMesesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalPanel.SuspendLayout()
        CType(Me.SeparatorControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comparaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comparaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.consularButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(800, 25)
        Me.botoesToolStrip.TabIndex = 27
        '
        'consularButton
        '
        Me.consularButton.Image = My.Resources.Resources.pesquisarButton
        Me.consularButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consularButton.Name = "consularButton"
        Me.consularButton.Size = New System.Drawing.Size(73, 22)
        Me.consularButton.Text = "&Consultar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'ComparaMesesBindingSource
        '
        Me.ComparaMesesBindingSource.DataSource = GetType(Business.ImprimirCompara)
        '
        'principalPanel
        '
        Me.principalPanel.BackColor = System.Drawing.Color.Transparent
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.SeparatorControl7)
        Me.principalPanel.Controls.Add(Me.SeparatorControl3)
        Me.principalPanel.Controls.Add(Me.SeparatorControl6)
        Me.principalPanel.Controls.Add(Me.SeparatorControl1)
        Me.principalPanel.Controls.Add(Me.SeparatorControl2)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.atualLabel)
        Me.principalPanel.Controls.Add(Me.antePenultimoLabel)
        Me.principalPanel.Controls.Add(Me.anteriorLabel)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.comparaGridControl)
        Me.principalPanel.Controls.Add(Me.SeparatorControl5)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(776, 482)
        Me.principalPanel.TabIndex = 30
        '
        'SeparatorControl7
        '
        Me.SeparatorControl7.BackColor = System.Drawing.Color.Transparent
        Me.SeparatorControl7.LineAlignment = DevExpress.XtraEditors.Alignment.Center
        Me.SeparatorControl7.LineOrientation = System.Windows.Forms.Orientation.Vertical
        Me.SeparatorControl7.Location = New System.Drawing.Point(10, 58)
        Me.SeparatorControl7.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.SeparatorControl7.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin
        Me.SeparatorControl7.Margin = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl7.Name = "SeparatorControl7"
        Me.SeparatorControl7.Padding = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl7.Size = New System.Drawing.Size(3, 60)
        Me.SeparatorControl7.TabIndex = 82
        '
        'SeparatorControl3
        '
        Me.SeparatorControl3.BackColor = System.Drawing.Color.Transparent
        Me.SeparatorControl3.LineAlignment = DevExpress.XtraEditors.Alignment.Center
        Me.SeparatorControl3.LineOrientation = System.Windows.Forms.Orientation.Vertical
        Me.SeparatorControl3.Location = New System.Drawing.Point(251, 58)
        Me.SeparatorControl3.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.SeparatorControl3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin
        Me.SeparatorControl3.Margin = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl3.Name = "SeparatorControl3"
        Me.SeparatorControl3.Padding = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl3.Size = New System.Drawing.Size(7, 29)
        Me.SeparatorControl3.TabIndex = 81
        '
        'SeparatorControl6
        '
        Me.SeparatorControl6.BackColor = System.Drawing.Color.Transparent
        Me.SeparatorControl6.LineAlignment = DevExpress.XtraEditors.Alignment.Center
        Me.SeparatorControl6.LineOrientation = System.Windows.Forms.Orientation.Vertical
        Me.SeparatorControl6.Location = New System.Drawing.Point(420, 58)
        Me.SeparatorControl6.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.SeparatorControl6.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin
        Me.SeparatorControl6.Margin = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl6.Name = "SeparatorControl6"
        Me.SeparatorControl6.Padding = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl6.Size = New System.Drawing.Size(7, 29)
        Me.SeparatorControl6.TabIndex = 80
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.BackColor = System.Drawing.Color.Transparent
        Me.SeparatorControl1.LineAlignment = DevExpress.XtraEditors.Alignment.Center
        Me.SeparatorControl1.LineOrientation = System.Windows.Forms.Orientation.Vertical
        Me.SeparatorControl1.Location = New System.Drawing.Point(588, 58)
        Me.SeparatorControl1.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.SeparatorControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin
        Me.SeparatorControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Padding = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl1.Size = New System.Drawing.Size(7, 29)
        Me.SeparatorControl1.TabIndex = 79
        '
        'SeparatorControl2
        '
        Me.SeparatorControl2.BackColor = System.Drawing.Color.Transparent
        Me.SeparatorControl2.LineAlignment = DevExpress.XtraEditors.Alignment.Center
        Me.SeparatorControl2.Location = New System.Drawing.Point(12, 54)
        Me.SeparatorControl2.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.SeparatorControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin
        Me.SeparatorControl2.Name = "SeparatorControl2"
        Me.SeparatorControl2.Padding = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl2.Size = New System.Drawing.Size(749, 5)
        Me.SeparatorControl2.TabIndex = 70
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(20, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(232, 18)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Item"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'atualLabel
        '
        Me.atualLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atualLabel.ForeColor = System.Drawing.Color.Black
        Me.atualLabel.Location = New System.Drawing.Point(263, 65)
        Me.atualLabel.Name = "atualLabel"
        Me.atualLabel.Size = New System.Drawing.Size(154, 18)
        Me.atualLabel.TabIndex = 76
        Me.atualLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'antePenultimoLabel
        '
        Me.antePenultimoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.antePenultimoLabel.ForeColor = System.Drawing.Color.Black
        Me.antePenultimoLabel.Location = New System.Drawing.Point(601, 65)
        Me.antePenultimoLabel.Name = "antePenultimoLabel"
        Me.antePenultimoLabel.Size = New System.Drawing.Size(154, 18)
        Me.antePenultimoLabel.TabIndex = 72
        Me.antePenultimoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'anteriorLabel
        '
        Me.anteriorLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anteriorLabel.ForeColor = System.Drawing.Color.Black
        Me.anteriorLabel.Location = New System.Drawing.Point(432, 65)
        Me.anteriorLabel.Name = "anteriorLabel"
        Me.anteriorLabel.Size = New System.Drawing.Size(154, 18)
        Me.anteriorLabel.TabIndex = 71
        Me.anteriorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Funcionário"
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(12, 25)
        Me.codigoTextBox.MaxLength = 10
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(59, 21)
        Me.codigoTextBox.TabIndex = 30
        '
        'descricaoTextBox
        '
        Me.descricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoTextBox.Location = New System.Drawing.Point(74, 25)
        Me.descricaoTextBox.MaxLength = 10
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.ReadOnly = True
        Me.descricaoTextBox.Size = New System.Drawing.Size(688, 21)
        Me.descricaoTextBox.TabIndex = 31
        '
        'comparaGridControl
        '
        Me.comparaGridControl.DataSource = Me.ComparaMesesBindingSource
        Me.comparaGridControl.Location = New System.Drawing.Point(12, 87)
        Me.comparaGridControl.MainView = Me.comparaGridView
        Me.comparaGridControl.Name = "comparaGridControl"
        Me.comparaGridControl.Size = New System.Drawing.Size(750, 383)
        Me.comparaGridControl.TabIndex = 29
        Me.comparaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.comparaGridView})
        '
        'comparaGridView
        '
        Me.comparaGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.comparaGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.comparaGridView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.comparaGridView.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.comparaGridView.ColumnPanelRowHeight = 20
        Me.comparaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDescricao, Me.colHorasAtual, Me.colValorAtual, Me.colHorasAnterior, Me.colValorAnterior, Me.colHorasAntePenultimo, Me.colValorAntePenultimo, Me.colItem})
        Me.comparaGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        FormatRule1.Name = "FormatVencimento"
        FormatRule1.Rule = FormatConditionRuleValue1
        Me.comparaGridView.FormatRules.Add(FormatRule1)
        Me.comparaGridView.GridControl = Me.comparaGridControl
        Me.comparaGridView.Name = "comparaGridView"
        Me.comparaGridView.OptionsBehavior.Editable = False
        Me.comparaGridView.OptionsBehavior.KeepGroupExpandedOnSorting = False
        Me.comparaGridView.OptionsCustomization.AllowColumnMoving = False
        Me.comparaGridView.OptionsCustomization.AllowColumnResizing = False
        Me.comparaGridView.OptionsCustomization.AllowFilter = False
        Me.comparaGridView.OptionsCustomization.AllowGroup = False
        Me.comparaGridView.OptionsCustomization.AllowSort = False
        Me.comparaGridView.OptionsFilter.AllowFilterEditor = False
        Me.comparaGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.comparaGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.comparaGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.comparaGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.comparaGridView.OptionsView.ShowGroupPanel = False
        Me.comparaGridView.OptionsView.ShowIndicator = False
        '
        'colDescricao
        '
        Me.colDescricao.Caption = "Código Descricao"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 0
        Me.colDescricao.Width = 243
        '
        'colHorasAtual
        '
        Me.colHorasAtual.AppearanceCell.Options.UseTextOptions = True
        Me.colHorasAtual.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colHorasAtual.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colHorasAtual.AppearanceHeader.Options.UseFont = True
        Me.colHorasAtual.AppearanceHeader.Options.UseTextOptions = True
        Me.colHorasAtual.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colHorasAtual.Caption = "Horas"
        Me.colHorasAtual.FieldName = "HorasAtual"
        Me.colHorasAtual.Name = "colHorasAtual"
        Me.colHorasAtual.Visible = True
        Me.colHorasAtual.VisibleIndex = 5
        Me.colHorasAtual.Width = 81
        '
        'colValorAtual
        '
        Me.colValorAtual.AppearanceCell.Options.UseTextOptions = True
        Me.colValorAtual.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorAtual.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorAtual.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorAtual.Caption = "Valor"
        Me.colValorAtual.FieldName = "ValorAtual"
        Me.colValorAtual.Name = "colValorAtual"
        Me.colValorAtual.Visible = True
        Me.colValorAtual.VisibleIndex = 6
        Me.colValorAtual.Width = 87
        '
        'colHorasAnterior
        '
        Me.colHorasAnterior.AppearanceCell.Options.UseTextOptions = True
        Me.colHorasAnterior.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colHorasAnterior.AppearanceHeader.Options.UseTextOptions = True
        Me.colHorasAnterior.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colHorasAnterior.Caption = "Horas"
        Me.colHorasAnterior.FieldName = "HorasAnterior"
        Me.colHorasAnterior.Name = "colHorasAnterior"
        Me.colHorasAnterior.Visible = True
        Me.colHorasAnterior.VisibleIndex = 3
        Me.colHorasAnterior.Width = 83
        '
        'colValorAnterior
        '
        Me.colValorAnterior.AppearanceCell.Options.UseTextOptions = True
        Me.colValorAnterior.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorAnterior.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorAnterior.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorAnterior.Caption = "Valor"
        Me.colValorAnterior.FieldName = "ValorAnterior"
        Me.colValorAnterior.Name = "colValorAnterior"
        Me.colValorAnterior.Visible = True
        Me.colValorAnterior.VisibleIndex = 4
        Me.colValorAnterior.Width = 85
        '
        'colHorasAntePenultimo
        '
        Me.colHorasAntePenultimo.AppearanceCell.Options.UseTextOptions = True
        Me.colHorasAntePenultimo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colHorasAntePenultimo.AppearanceHeader.Options.UseTextOptions = True
        Me.colHorasAntePenultimo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colHorasAntePenultimo.Caption = "Horas"
        Me.colHorasAntePenultimo.FieldName = "HorasAntePenultimo"
        Me.colHorasAntePenultimo.Name = "colHorasAntePenultimo"
        Me.colHorasAntePenultimo.Visible = True
        Me.colHorasAntePenultimo.VisibleIndex = 1
        Me.colHorasAntePenultimo.Width = 81
        '
        'colValorAntePenultimo
        '
        Me.colValorAntePenultimo.AppearanceCell.Options.UseTextOptions = True
        Me.colValorAntePenultimo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValorAntePenultimo.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorAntePenultimo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorAntePenultimo.Caption = "Valor"
        Me.colValorAntePenultimo.FieldName = "ValorAntePenultimo"
        Me.colValorAntePenultimo.Name = "colValorAntePenultimo"
        Me.colValorAntePenultimo.Visible = True
        Me.colValorAntePenultimo.VisibleIndex = 2
        Me.colValorAntePenultimo.Width = 88
        '
        'colItem
        '
        Me.colItem.Caption = "Item"
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        '
        'SeparatorControl5
        '
        Me.SeparatorControl5.BackColor = System.Drawing.Color.Transparent
        Me.SeparatorControl5.LineAlignment = DevExpress.XtraEditors.Alignment.Center
        Me.SeparatorControl5.LineOrientation = System.Windows.Forms.Orientation.Vertical
        Me.SeparatorControl5.Location = New System.Drawing.Point(757, 57)
        Me.SeparatorControl5.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.SeparatorControl5.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin
        Me.SeparatorControl5.Margin = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl5.Name = "SeparatorControl5"
        Me.SeparatorControl5.Padding = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl5.Size = New System.Drawing.Size(7, 60)
        Me.SeparatorControl5.TabIndex = 78
        '
        'ComparaMesesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 521)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ComparaMesesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comparação entre Meses  [ComparaMesesForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.ComparaMesesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.SeparatorControl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comparaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comparaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents consularButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ComparaMesesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents antePenultimoLabel As System.Windows.Forms.Label
    Friend WithEvents anteriorLabel As System.Windows.Forms.Label
    Friend WithEvents SeparatorControl2 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents atualLabel As System.Windows.Forms.Label
    Friend WithEvents comparaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents comparaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHorasAtual As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorAtual As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHorasAnterior As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorAnterior As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHorasAntePenultimo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorAntePenultimo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SeparatorControl7 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents SeparatorControl3 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents SeparatorControl6 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents SeparatorControl5 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents colItem As DevExpress.XtraGrid.Columns.GridColumn
End Class
