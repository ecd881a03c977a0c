<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class INSSForm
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
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.inssGridControl = New DevExpress.XtraGrid.GridControl()
        Me.inssGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colinssAno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colinssMes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colinssVinculo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colinssCNPJ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colinssRAZAO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colinssCATEGORIA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colinssBaseINSS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colinssValorINSS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.vinculoLabel = New System.Windows.Forms.Label()
        Me.vinculoTextBox = New System.Windows.Forms.TextBox()
        Me.cnpjLabel = New System.Windows.Forms.Label()
        Me.cnpjTextBox = New System.Windows.Forms.TextBox()
        Me.razaoLabel = New System.Windows.Forms.Label()
        Me.razaoTextBox = New System.Windows.Forms.TextBox()
        Me.categoriaLabel = New System.Windows.Forms.Label()
        Me.categoriaTextBox = New System.Windows.Forms.TextBox()
        Me.baseLabel = New System.Windows.Forms.Label()
        Me.baseTextBox = New System.Windows.Forms.TextBox()
        Me.valorLabel = New System.Windows.Forms.Label()
        Me.valorTextBox = New System.Windows.Forms.TextBox()
        Me.indMVLabel = New System.Windows.Forms.Label()
        Me.indMVComboBox = New System.Windows.Forms.ComboBox()
        Me.descricaoLabel = New System.Windows.Forms.Label()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.inssGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inssGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton})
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
        'colinssAno
        Me.colinssAno.Caption = "Ano"
        Me.colinssAno.FieldName = "Ano"
        Me.colinssAno.Name = "colinssAno"
        Me.colinssAno.Visible = True
        Me.colinssAno.VisibleIndex = 0
        Me.colinssAno.Width = 45
        'colinssMes
        Me.colinssMes.Caption = "Mês"
        Me.colinssMes.FieldName = "Mes"
        Me.colinssMes.Name = "colinssMes"
        Me.colinssMes.Visible = True
        Me.colinssMes.VisibleIndex = 1
        Me.colinssMes.Width = 35
        'colinssVinculo
        Me.colinssVinculo.Caption = "Vínculo"
        Me.colinssVinculo.FieldName = "Vinculo"
        Me.colinssVinculo.Name = "colinssVinculo"
        Me.colinssVinculo.Visible = True
        Me.colinssVinculo.VisibleIndex = 2
        Me.colinssVinculo.Width = 50
        'colinssCNPJ
        Me.colinssCNPJ.Caption = "CNPJ"
        Me.colinssCNPJ.FieldName = "CNPJ"
        Me.colinssCNPJ.Name = "colinssCNPJ"
        Me.colinssCNPJ.Visible = True
        Me.colinssCNPJ.VisibleIndex = 3
        Me.colinssCNPJ.Width = 110
        'colinssRAZAO
        Me.colinssRAZAO.Caption = "Razão Social"
        Me.colinssRAZAO.FieldName = "RAZAO"
        Me.colinssRAZAO.Name = "colinssRAZAO"
        Me.colinssRAZAO.Visible = True
        Me.colinssRAZAO.VisibleIndex = 4
        Me.colinssRAZAO.Width = 160
        'colinssCATEGORIA
        Me.colinssCATEGORIA.Caption = "Categ."
        Me.colinssCATEGORIA.FieldName = "CATEGORIA"
        Me.colinssCATEGORIA.Name = "colinssCATEGORIA"
        Me.colinssCATEGORIA.Visible = True
        Me.colinssCATEGORIA.VisibleIndex = 5
        Me.colinssCATEGORIA.Width = 45
        'colinssBaseINSS
        Me.colinssBaseINSS.Caption = "Base INSS"
        Me.colinssBaseINSS.FieldName = "BaseINSS"
        Me.colinssBaseINSS.Name = "colinssBaseINSS"
        Me.colinssBaseINSS.Visible = True
        Me.colinssBaseINSS.VisibleIndex = 6
        Me.colinssBaseINSS.Width = 75
        'colinssValorINSS
        Me.colinssValorINSS.Caption = "Valor INSS"
        Me.colinssValorINSS.FieldName = "ValorINSS"
        Me.colinssValorINSS.Name = "colinssValorINSS"
        Me.colinssValorINSS.Visible = True
        Me.colinssValorINSS.VisibleIndex = 7
        Me.colinssValorINSS.Width = 75
        'inssGridControl
        Me.inssGridControl.Location = New System.Drawing.Point(7, 48)
        Me.inssGridControl.MainView = Me.inssGridView
        Me.inssGridControl.Name = "inssGridControl"
        Me.inssGridControl.Size = New System.Drawing.Size(608, 160)
        Me.inssGridControl.TabIndex = 4
        Me.inssGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.inssGridView})
        'inssGridView
        Me.inssGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colinssAno, Me.colinssMes, Me.colinssVinculo, Me.colinssCNPJ, Me.colinssRAZAO, Me.colinssCATEGORIA, Me.colinssBaseINSS, Me.colinssValorINSS})
        Me.inssGridView.GridControl = Me.inssGridControl
        Me.inssGridView.Name = "inssGridView"
        Me.inssGridView.OptionsBehavior.Editable = False
        Me.inssGridView.OptionsView.ColumnAutoWidth = False
        Me.inssGridView.OptionsView.ShowGroupPanel = False
        Me.inssGridView.OptionsView.ShowIndicator = False
        'vinculoLabel
        Me.vinculoLabel.AutoSize = True
        Me.vinculoLabel.Location = New System.Drawing.Point(4, 214)
        Me.vinculoLabel.Name = "vinculoLabel"
        Me.vinculoLabel.Text = "Vínculo*"
        'vinculoTextBox
        Me.vinculoTextBox.Location = New System.Drawing.Point(7, 230)
        Me.vinculoTextBox.MaxLength = 3
        Me.vinculoTextBox.Name = "vinculoTextBox"
        Me.vinculoTextBox.Size = New System.Drawing.Size(50, 21)
        Me.vinculoTextBox.TabIndex = 6
        'cnpjLabel
        Me.cnpjLabel.AutoSize = True
        Me.cnpjLabel.Location = New System.Drawing.Point(60, 214)
        Me.cnpjLabel.Name = "cnpjLabel"
        Me.cnpjLabel.Text = "CNPJ*"
        'cnpjTextBox
        Me.cnpjTextBox.Location = New System.Drawing.Point(63, 230)
        Me.cnpjTextBox.MaxLength = 18
        Me.cnpjTextBox.Name = "cnpjTextBox"
        Me.cnpjTextBox.Size = New System.Drawing.Size(120, 21)
        Me.cnpjTextBox.TabIndex = 8
        'razaoLabel
        Me.razaoLabel.AutoSize = True
        Me.razaoLabel.Location = New System.Drawing.Point(186, 214)
        Me.razaoLabel.Name = "razaoLabel"
        Me.razaoLabel.Text = "Razão Social*"
        'razaoTextBox
        Me.razaoTextBox.Location = New System.Drawing.Point(189, 230)
        Me.razaoTextBox.MaxLength = 100
        Me.razaoTextBox.Name = "razaoTextBox"
        Me.razaoTextBox.Size = New System.Drawing.Size(340, 21)
        Me.razaoTextBox.TabIndex = 10
        'categoriaLabel
        Me.categoriaLabel.AutoSize = True
        Me.categoriaLabel.Location = New System.Drawing.Point(532, 214)
        Me.categoriaLabel.Name = "categoriaLabel"
        Me.categoriaLabel.Text = "Categoria*"
        'categoriaTextBox
        Me.categoriaTextBox.Location = New System.Drawing.Point(535, 230)
        Me.categoriaTextBox.MaxLength = 3
        Me.categoriaTextBox.Name = "categoriaTextBox"
        Me.categoriaTextBox.Size = New System.Drawing.Size(80, 21)
        Me.categoriaTextBox.TabIndex = 12
        'baseLabel
        Me.baseLabel.AutoSize = True
        Me.baseLabel.Location = New System.Drawing.Point(4, 254)
        Me.baseLabel.Name = "baseLabel"
        Me.baseLabel.Text = "Base INSS*"
        'baseTextBox
        Me.baseTextBox.Location = New System.Drawing.Point(7, 270)
        Me.baseTextBox.MaxLength = 15
        Me.baseTextBox.Name = "baseTextBox"
        Me.baseTextBox.Size = New System.Drawing.Size(100, 21)
        Me.baseTextBox.TabIndex = 14
        'valorLabel
        Me.valorLabel.AutoSize = True
        Me.valorLabel.Location = New System.Drawing.Point(110, 254)
        Me.valorLabel.Name = "valorLabel"
        Me.valorLabel.Text = "Valor INSS*"
        'valorTextBox
        Me.valorTextBox.Location = New System.Drawing.Point(113, 270)
        Me.valorTextBox.MaxLength = 15
        Me.valorTextBox.Name = "valorTextBox"
        Me.valorTextBox.Size = New System.Drawing.Size(100, 21)
        Me.valorTextBox.TabIndex = 16
        'indMVLabel
        Me.indMVLabel.AutoSize = True
        Me.indMVLabel.Location = New System.Drawing.Point(216, 254)
        Me.indMVLabel.Name = "indMVLabel"
        Me.indMVLabel.Text = "Indicador Múltiplos Vínculos"
        'indMVComboBox
        Me.indMVComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.indMVComboBox.FormattingEnabled = True
        Me.indMVComboBox.Items.AddRange(New Object() {"1 - Desconto sobre a remuneração total", "2 - Desconto sobre a diferença até o limite", "3 - Sem desconto (limite atingido)"})
        Me.indMVComboBox.Location = New System.Drawing.Point(219, 270)
        Me.indMVComboBox.Name = "indMVComboBox"
        Me.indMVComboBox.Size = New System.Drawing.Size(396, 21)
        Me.indMVComboBox.TabIndex = 18
        'descricaoLabel
        Me.descricaoLabel.AutoSize = True
        Me.descricaoLabel.Location = New System.Drawing.Point(4, 294)
        Me.descricaoLabel.Name = "descricaoLabel"
        Me.descricaoLabel.Text = "Descrição"
        'descricaoTextBox
        Me.descricaoTextBox.Location = New System.Drawing.Point(7, 310)
        Me.descricaoTextBox.MaxLength = 100
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(420, 21)
        Me.descricaoTextBox.TabIndex = 20
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(500, 314)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.inssGridControl)
        Me.principalPanel.Controls.Add(Me.vinculoLabel)
        Me.principalPanel.Controls.Add(Me.vinculoTextBox)
        Me.principalPanel.Controls.Add(Me.cnpjLabel)
        Me.principalPanel.Controls.Add(Me.cnpjTextBox)
        Me.principalPanel.Controls.Add(Me.razaoLabel)
        Me.principalPanel.Controls.Add(Me.razaoTextBox)
        Me.principalPanel.Controls.Add(Me.categoriaLabel)
        Me.principalPanel.Controls.Add(Me.categoriaTextBox)
        Me.principalPanel.Controls.Add(Me.baseLabel)
        Me.principalPanel.Controls.Add(Me.baseTextBox)
        Me.principalPanel.Controls.Add(Me.valorLabel)
        Me.principalPanel.Controls.Add(Me.valorTextBox)
        Me.principalPanel.Controls.Add(Me.indMVLabel)
        Me.principalPanel.Controls.Add(Me.indMVComboBox)
        Me.principalPanel.Controls.Add(Me.descricaoLabel)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 336)
        Me.principalPanel.TabIndex = 22
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 334)
        Me.ShapeContainer1.TabIndex = 23
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 329)
        'INSSForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 372)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "INSSForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INSS Outras Empresas [INSSForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.inssGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inssGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents inssGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents inssGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colinssAno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colinssMes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colinssVinculo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colinssCNPJ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colinssRAZAO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colinssCATEGORIA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colinssBaseINSS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colinssValorINSS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents vinculoLabel As System.Windows.Forms.Label
    Friend WithEvents vinculoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cnpjLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjTextBox As System.Windows.Forms.TextBox
    Friend WithEvents razaoLabel As System.Windows.Forms.Label
    Friend WithEvents razaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents categoriaLabel As System.Windows.Forms.Label
    Friend WithEvents categoriaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents baseLabel As System.Windows.Forms.Label
    Friend WithEvents baseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents valorLabel As System.Windows.Forms.Label
    Friend WithEvents valorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents indMVLabel As System.Windows.Forms.Label
    Friend WithEvents indMVComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents descricaoLabel As System.Windows.Forms.Label
    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class
