<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArquivoRetornoBancoForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArquivoRetornoBancoForm))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.retornoBancoProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.retornoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.ArquivoRetornoBancoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.retornoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorPagamento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.retornoBancoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.retornoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArquivoRetornoBancoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.retornoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(174, 262)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(70, 262)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.consultarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(695, 25)
        Me.botoesToolStrip.TabIndex = 18
        '
        'consultarButton
        '
        Me.consultarButton.Image = My.Resources.Resources.yellowFolder
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(117, 22)
        Me.consultarButton.Text = "&Carregar Arquivo"
        '
        'imprimirButton
        '
        Me.imprimirButton.Enabled = False
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(73, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.retornoBancoProgressBar)
        Me.principalPanel.Controls.Add(Me.retornoGridControl)
        Me.principalPanel.Controls.Add(Me.Button2)
        Me.principalPanel.Controls.Add(Me.Button1)
        Me.principalPanel.Location = New System.Drawing.Point(8, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(679, 383)
        Me.principalPanel.TabIndex = 19
        '
        'retornoBancoProgressBar
        '
        Me.retornoBancoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.retornoBancoProgressBar.Location = New System.Drawing.Point(0, 366)
        Me.retornoBancoProgressBar.Name = "retornoBancoProgressBar"
        Me.retornoBancoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.retornoBancoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.retornoBancoProgressBar.Size = New System.Drawing.Size(677, 15)
        Me.retornoBancoProgressBar.TabIndex = 29
        '
        'retornoGridControl
        '
        Me.retornoGridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.retornoGridControl.DataSource = Me.ArquivoRetornoBancoBindingSource
        Me.retornoGridControl.Location = New System.Drawing.Point(0, 0)
        Me.retornoGridControl.MainView = Me.retornoGridView
        Me.retornoGridControl.Name = "retornoGridControl"
        Me.retornoGridControl.Size = New System.Drawing.Size(677, 367)
        Me.retornoGridControl.TabIndex = 24
        Me.retornoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.retornoGridView})
        '
        'ArquivoRetornoBancoBindingSource
        '
        Me.ArquivoRetornoBancoBindingSource.DataSource = GetType(Business.ArquivoRetornoBanco)
        '
        'retornoGridView
        '
        Me.retornoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.retornoGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.retornoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colNome, Me.colValorPagamento})
        Me.retornoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.retornoGridView.GridControl = Me.retornoGridControl
        Me.retornoGridView.Name = "retornoGridView"
        Me.retornoGridView.OptionsBehavior.Editable = False
        Me.retornoGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.retornoGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.retornoGridView.OptionsView.ShowAutoFilterRow = True
        Me.retornoGridView.OptionsView.ShowGroupPanel = False
        Me.retornoGridView.OptionsView.ShowIndicator = False
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 0
        Me.colNome.Width = 555
        '
        'colValorPagamento
        '
        Me.colValorPagamento.Caption = "Valor do Pagamento"
        Me.colValorPagamento.FieldName = "ValorPagamento"
        Me.colValorPagamento.Name = "colValorPagamento"
        Me.colValorPagamento.Visible = True
        Me.colValorPagamento.VisibleIndex = 1
        Me.colValorPagamento.Width = 120
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ArquivoRetornoBancoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 419)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ArquivoRetornoBancoForm"
        Me.Text = "Arquivo de Retorno Banco Bradesco S.A.  [ArquivoRetornoBancoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        CType(Me.retornoBancoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.retornoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArquivoRetornoBancoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.retornoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents consultarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents retornoBancoProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents retornoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents retornoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ArquivoRetornoBancoBindingSource As Windows.Forms.BindingSource
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValorPagamento As DevExpress.XtraGrid.Columns.GridColumn

End Class
