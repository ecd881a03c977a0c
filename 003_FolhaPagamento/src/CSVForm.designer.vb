<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CSVForm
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

    'OBSERVAÇÃO: o procedimento abaixo é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CSVForm))
        Me.progressPanel1 = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.informacaoLabel = New System.Windows.Forms.Label()
        Me.funcionarioGridControl = New DevExpress.XtraGrid.GridControl()
        Me.CSVBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.funcionarioGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumero = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSexo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTelefone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCelular = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSecao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSecaoDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDependente = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.atuarialProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.ajudaButton = New System.Windows.Forms.ToolStripSeparator()
        Me.gerarButton = New System.Windows.Forms.ToolStripButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.principalPanel.SuspendLayout()
        CType(Me.funcionarioGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.funcionarioGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.atuarialProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'progressPanel1
        '
        Me.progressPanel1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.progressPanel1.Appearance.ForeColor = System.Drawing.Color.White
        Me.progressPanel1.Appearance.Options.UseBackColor = True
        Me.progressPanel1.Appearance.Options.UseForeColor = True
        Me.progressPanel1.AppearanceCaption.BackColor = System.Drawing.Color.White
        Me.progressPanel1.AppearanceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 47.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.progressPanel1.AppearanceCaption.FontSizeDelta = 2
        Me.progressPanel1.AppearanceCaption.ForeColor = System.Drawing.Color.White
        Me.progressPanel1.AppearanceCaption.Options.UseBackColor = True
        Me.progressPanel1.AppearanceCaption.Options.UseBorderColor = True
        Me.progressPanel1.AppearanceCaption.Options.UseFont = True
        Me.progressPanel1.AppearanceCaption.Options.UseForeColor = True
        Me.progressPanel1.AppearanceCaption.Options.UseTextOptions = True
        Me.progressPanel1.AppearanceDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 31.25!)
        Me.progressPanel1.AppearanceDescription.FontSizeDelta = 1
        Me.progressPanel1.AppearanceDescription.ForeColor = System.Drawing.Color.White
        Me.progressPanel1.AppearanceDescription.Options.UseBorderColor = True
        Me.progressPanel1.AppearanceDescription.Options.UseFont = True
        Me.progressPanel1.AppearanceDescription.Options.UseForeColor = True
        Me.progressPanel1.AppearanceDescription.Options.UseTextOptions = True
        Me.progressPanel1.BarAnimationElementThickness = 2
        Me.progressPanel1.Caption = "Gerando CSV..."
        Me.progressPanel1.ContentAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.progressPanel1.Description = "Por favor, aguarde..."
        Me.progressPanel1.ImageHorzOffset = 20
        Me.progressPanel1.Location = New System.Drawing.Point(699, 37)
        Me.progressPanel1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.progressPanel1.Name = "progressPanel1"
        Me.progressPanel1.Size = New System.Drawing.Size(413, 136)
        Me.progressPanel1.TabIndex = 44
        Me.progressPanel1.Text = "progressPanel1"
        Me.progressPanel1.WaitAnimationType = DevExpress.Utils.Animation.WaitingAnimatorType.Line
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.informacaoLabel)
        Me.principalPanel.Controls.Add(Me.funcionarioGridControl)
        Me.principalPanel.Controls.Add(Me.atuarialProgressBar)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(592, 415)
        Me.principalPanel.TabIndex = 40
        '
        'informacaoLabel
        '
        Me.informacaoLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.informacaoLabel.BackColor = System.Drawing.Color.Transparent
        Me.informacaoLabel.Location = New System.Drawing.Point(6, 377)
        Me.informacaoLabel.Name = "informacaoLabel"
        Me.informacaoLabel.Size = New System.Drawing.Size(573, 13)
        Me.informacaoLabel.TabIndex = 387
        Me.informacaoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'funcionarioGridControl
        '
        Me.funcionarioGridControl.DataSource = Me.CSVBindingSource
        Me.funcionarioGridControl.Location = New System.Drawing.Point(9, 8)
        Me.funcionarioGridControl.MainView = Me.funcionarioGridView
        Me.funcionarioGridControl.Name = "funcionarioGridControl"
        Me.funcionarioGridControl.Size = New System.Drawing.Size(570, 364)
        Me.funcionarioGridControl.TabIndex = 386
        Me.funcionarioGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.funcionarioGridView})
        '
        'CSVBindingSource
        '
        Me.CSVBindingSource.DataSource = GetType(Business.CSV)
        '
        'funcionarioGridView
        '
        Me.funcionarioGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.funcionarioGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.funcionarioGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colNumero, Me.colNome, Me.colSexo, Me.colDataNascimento, Me.colTelefone, Me.colCelular, Me.colSecao, Me.colSecaoDescricao, Me.colDependente})
        Me.funcionarioGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.funcionarioGridView.GridControl = Me.funcionarioGridControl
        Me.funcionarioGridView.Name = "funcionarioGridView"
        Me.funcionarioGridView.OptionsBehavior.Editable = False
        Me.funcionarioGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.funcionarioGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.funcionarioGridView.OptionsView.ShowAutoFilterRow = True
        Me.funcionarioGridView.OptionsView.ShowGroupPanel = False
        Me.funcionarioGridView.OptionsView.ShowIndicator = False
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Código"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 0
        Me.colCodigo.Width = 53
        '
        'colNumero
        '
        Me.colNumero.FieldName = "Numero"
        Me.colNumero.Name = "colNumero"
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 1
        Me.colNome.Width = 407
        '
        'colSexo
        '
        Me.colSexo.FieldName = "Sexo"
        Me.colSexo.Name = "colSexo"
        Me.colSexo.Width = 169
        '
        'colDataNascimento
        '
        Me.colDataNascimento.Caption = "Data de Nascimento"
        Me.colDataNascimento.FieldName = "DataNascimento"
        Me.colDataNascimento.Name = "colDataNascimento"
        Me.colDataNascimento.Visible = True
        Me.colDataNascimento.VisibleIndex = 2
        Me.colDataNascimento.Width = 108
        '
        'colTelefone
        '
        Me.colTelefone.FieldName = "Telefone"
        Me.colTelefone.Name = "colTelefone"
        '
        'colCelular
        '
        Me.colCelular.FieldName = "Celular"
        Me.colCelular.Name = "colCelular"
        '
        'colSecao
        '
        Me.colSecao.FieldName = "Secao"
        Me.colSecao.Name = "colSecao"
        '
        'colSecaoDescricao
        '
        Me.colSecaoDescricao.FieldName = "SecaoDescricao"
        Me.colSecaoDescricao.Name = "colSecaoDescricao"
        '
        'colDependente
        '
        Me.colDependente.FieldName = "Dependente"
        Me.colDependente.Name = "colDependente"
        '
        'atuarialProgressBar
        '
        Me.atuarialProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.atuarialProgressBar.Location = New System.Drawing.Point(9, 393)
        Me.atuarialProgressBar.Name = "atuarialProgressBar"
        Me.atuarialProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.atuarialProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.atuarialProgressBar.Size = New System.Drawing.Size(573, 17)
        Me.atuarialProgressBar.TabIndex = 29
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.consultarButton, Me.ajudaButton, Me.gerarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(617, 25)
        Me.botoesToolStrip.TabIndex = 45
        '
        'consultarButton
        '
        Me.consultarButton.Image = My.Resources.Resources.pesquisarButton
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(78, 22)
        Me.consultarButton.Text = "&Consultar"
        '
        'ajudaButton
        '
        Me.ajudaButton.Name = "ajudaButton"
        Me.ajudaButton.Size = New System.Drawing.Size(6, 25)
        '
        'gerarButton
        '
        Me.gerarButton.Enabled = False
        Me.gerarButton.Image = My.Resources.Resources.excel1
        Me.gerarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarButton.Name = "gerarButton"
        Me.gerarButton.Size = New System.Drawing.Size(79, 22)
        Me.gerarButton.Text = "&Gerar CSV"
        '
        'CSVForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 454)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.progressPanel1)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CSVForm"
        Me.Text = "Gerar CSV Funcionário [CSVForm]"
        Me.principalPanel.ResumeLayout(False)
        CType(Me.funcionarioGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.funcionarioGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.atuarialProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents progressPanel1 As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents consultarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ajudaButton As System.Windows.Forms.ToolStripSeparator
    Private WithEvents gerarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents atuarialProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents funcionarioGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents funcionarioGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CSVBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNumero As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSexo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataNascimento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTelefone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCelular As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSecao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSecaoDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDependente As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents informacaoLabel As System.Windows.Forms.Label
End Class
