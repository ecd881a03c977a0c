<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BloqueioItemForm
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
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.pesquisaFuncionarioButton = New System.Windows.Forms.Button()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.itensGridControl = New DevExpress.XtraGrid.GridControl()
        Me.itensGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colitensDescricaoItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colitensQuantidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.itemLabel = New System.Windows.Forms.Label()
        Me.itemTextBox = New System.Windows.Forms.TextBox()
        Me.pesquisaItemButton = New System.Windows.Forms.Button()
        Me.descricaoItemTextBox = New System.Windows.Forms.TextBox()
        Me.quantidadeLabel = New System.Windows.Forms.Label()
        Me.quantidadeTextBox = New System.Windows.Forms.TextBox()
        Me.parcelaLabel = New System.Windows.Forms.Label()
        Me.parcelaTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.itensGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.itensGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'ultimoButton
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        'proximoButton
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        'anteriorButton
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        'primeiroButton
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        'pesquisarButton
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        'imprimirButton
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.botoesToolStrip.TabIndex = 0
        'funcionarioLabel
        Me.funcionarioLabel.AutoSize = True
        Me.funcionarioLabel.Location = New System.Drawing.Point(4, 4)
        Me.funcionarioLabel.Name = "funcionarioLabel"
        Me.funcionarioLabel.Text = "Funcionário*"
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.MaxLength = 8
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoTextBox.TabIndex = 2
        'pesquisaFuncionarioButton
        Me.pesquisaFuncionarioButton.Location = New System.Drawing.Point(80, 19)
        Me.pesquisaFuncionarioButton.Name = "pesquisaFuncionarioButton"
        Me.pesquisaFuncionarioButton.Size = New System.Drawing.Size(25, 23)
        Me.pesquisaFuncionarioButton.TabIndex = 3
        Me.pesquisaFuncionarioButton.Text = "..."
        Me.pesquisaFuncionarioButton.UseVisualStyleBackColor = True
        'nomeTextBox
        Me.nomeTextBox.Location = New System.Drawing.Point(110, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Size = New System.Drawing.Size(505, 21)
        Me.nomeTextBox.TabIndex = 4
        'colitensDescricaoItem
        Me.colitensDescricaoItem.Caption = "Item"
        Me.colitensDescricaoItem.FieldName = "DescricaoItem"
        Me.colitensDescricaoItem.Name = "colitensDescricaoItem"
        Me.colitensDescricaoItem.Visible = True
        Me.colitensDescricaoItem.VisibleIndex = 0
        Me.colitensDescricaoItem.Width = 350
        'colitensQuantidade
        Me.colitensQuantidade.Caption = "Quantidade"
        Me.colitensQuantidade.FieldName = "Quantidade"
        Me.colitensQuantidade.Name = "colitensQuantidade"
        Me.colitensQuantidade.Visible = True
        Me.colitensQuantidade.VisibleIndex = 1
        Me.colitensQuantidade.Width = 90
        'itensGridControl
        Me.itensGridControl.Location = New System.Drawing.Point(7, 48)
        Me.itensGridControl.MainView = Me.itensGridView
        Me.itensGridControl.Name = "itensGridControl"
        Me.itensGridControl.Size = New System.Drawing.Size(608, 170)
        Me.itensGridControl.TabIndex = 5
        Me.itensGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.itensGridView})
        'itensGridView
        Me.itensGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colitensDescricaoItem, Me.colitensQuantidade})
        Me.itensGridView.GridControl = Me.itensGridControl
        Me.itensGridView.Name = "itensGridView"
        Me.itensGridView.OptionsBehavior.Editable = False
        Me.itensGridView.OptionsView.ColumnAutoWidth = False
        Me.itensGridView.OptionsView.ShowGroupPanel = False
        Me.itensGridView.OptionsView.ShowIndicator = False
        'itemLabel
        Me.itemLabel.AutoSize = True
        Me.itemLabel.Location = New System.Drawing.Point(4, 224)
        Me.itemLabel.Name = "itemLabel"
        Me.itemLabel.Text = "Item*"
        'itemTextBox
        Me.itemTextBox.Location = New System.Drawing.Point(7, 240)
        Me.itemTextBox.MaxLength = 6
        Me.itemTextBox.Name = "itemTextBox"
        Me.itemTextBox.Size = New System.Drawing.Size(60, 21)
        Me.itemTextBox.TabIndex = 7
        'pesquisaItemButton
        Me.pesquisaItemButton.Location = New System.Drawing.Point(70, 239)
        Me.pesquisaItemButton.Name = "pesquisaItemButton"
        Me.pesquisaItemButton.Size = New System.Drawing.Size(25, 23)
        Me.pesquisaItemButton.TabIndex = 8
        Me.pesquisaItemButton.Text = "..."
        Me.pesquisaItemButton.UseVisualStyleBackColor = True
        'descricaoItemTextBox
        Me.descricaoItemTextBox.Location = New System.Drawing.Point(100, 240)
        Me.descricaoItemTextBox.Name = "descricaoItemTextBox"
        Me.descricaoItemTextBox.ReadOnly = True
        Me.descricaoItemTextBox.TabStop = False
        Me.descricaoItemTextBox.Size = New System.Drawing.Size(300, 21)
        Me.descricaoItemTextBox.TabIndex = 9
        'quantidadeLabel
        Me.quantidadeLabel.AutoSize = True
        Me.quantidadeLabel.Location = New System.Drawing.Point(403, 224)
        Me.quantidadeLabel.Name = "quantidadeLabel"
        Me.quantidadeLabel.Text = "Quantidade"
        'quantidadeTextBox
        Me.quantidadeTextBox.Location = New System.Drawing.Point(406, 240)
        Me.quantidadeTextBox.MaxLength = 4
        Me.quantidadeTextBox.Name = "quantidadeTextBox"
        Me.quantidadeTextBox.Size = New System.Drawing.Size(80, 21)
        Me.quantidadeTextBox.TabIndex = 11
        'parcelaLabel
        Me.parcelaLabel.AutoSize = True
        Me.parcelaLabel.Location = New System.Drawing.Point(489, 224)
        Me.parcelaLabel.Name = "parcelaLabel"
        Me.parcelaLabel.Text = "Parcelas"
        'parcelaTextBox
        Me.parcelaTextBox.Location = New System.Drawing.Point(492, 240)
        Me.parcelaTextBox.MaxLength = 4
        Me.parcelaTextBox.Name = "parcelaTextBox"
        Me.parcelaTextBox.Size = New System.Drawing.Size(80, 21)
        Me.parcelaTextBox.TabIndex = 13
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(500, 266)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.pesquisaFuncionarioButton)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.itensGridControl)
        Me.principalPanel.Controls.Add(Me.itemLabel)
        Me.principalPanel.Controls.Add(Me.itemTextBox)
        Me.principalPanel.Controls.Add(Me.pesquisaItemButton)
        Me.principalPanel.Controls.Add(Me.descricaoItemTextBox)
        Me.principalPanel.Controls.Add(Me.quantidadeLabel)
        Me.principalPanel.Controls.Add(Me.quantidadeTextBox)
        Me.principalPanel.Controls.Add(Me.parcelaLabel)
        Me.principalPanel.Controls.Add(Me.parcelaTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 286)
        Me.principalPanel.TabIndex = 15
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 284)
        Me.ShapeContainer1.TabIndex = 16
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 279)
        'BloqueioItemForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 322)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "BloqueioItemForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bloqueio de Itens [BloqueioItemForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.itensGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.itensGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pesquisaFuncionarioButton As System.Windows.Forms.Button
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents itensGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents itensGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colitensDescricaoItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colitensQuantidade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents itemLabel As System.Windows.Forms.Label
    Friend WithEvents itemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pesquisaItemButton As System.Windows.Forms.Button
    Friend WithEvents descricaoItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents quantidadeLabel As System.Windows.Forms.Label
    Friend WithEvents quantidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents parcelaLabel As System.Windows.Forms.Label
    Friend WithEvents parcelaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class
