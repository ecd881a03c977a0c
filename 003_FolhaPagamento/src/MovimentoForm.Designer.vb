<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MovimentoForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.encerrarButton = New System.Windows.Forms.ToolStripButton()
        Me.reabrirButton = New System.Windows.Forms.ToolStripButton()
        Me.label1 = New System.Windows.Forms.Label()
        Me.anoComboBox = New System.Windows.Forms.ComboBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.mesComboBox = New System.Windows.Forms.ComboBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.fechamentoTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.pagamentoTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.naturezaTextBox = New System.Windows.Forms.TextBox()
        Me.portalCheckBox = New System.Windows.Forms.CheckBox()
        Me.movimentoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.movimentoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoCalculo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFechamento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPagamento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNatureza = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEncerrado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.movimentoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.movimentoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.cancelarButton, Me.encerrarButton, Me.reabrirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'novoButton
        '
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Text = "&Salvar"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Text = "&Cancelar"
        '
        'encerrarButton
        '
        Me.encerrarButton.Name = "encerrarButton"
        Me.encerrarButton.Text = "&Encerrar"
        '
        'reabrirButton
        '
        Me.reabrirButton.Name = "reabrirButton"
        Me.reabrirButton.Text = "&Reabrir"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(12, 43)
        Me.label1.Name = "label1"
        Me.label1.Text = "Exercício"
        '
        'anoComboBox
        '
        Me.anoComboBox.Location = New System.Drawing.Point(87, 40)
        Me.anoComboBox.Name = "anoComboBox"
        Me.anoComboBox.Size = New System.Drawing.Size(80, 20)
        Me.anoComboBox.TabIndex = 1
        Me.anoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(200, 43)
        Me.label2.Name = "label2"
        Me.label2.Text = "Mês"
        '
        'mesComboBox
        '
        Me.mesComboBox.Location = New System.Drawing.Point(275, 40)
        Me.mesComboBox.Name = "mesComboBox"
        Me.mesComboBox.Size = New System.Drawing.Size(60, 20)
        Me.mesComboBox.TabIndex = 2
        Me.mesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(12, 273)
        Me.label3.Name = "label3"
        Me.label3.Text = "Fechamento*"
        '
        'fechamentoTextBox
        '
        Me.fechamentoTextBox.Location = New System.Drawing.Point(87, 270)
        Me.fechamentoTextBox.Name = "fechamentoTextBox"
        Me.fechamentoTextBox.Size = New System.Drawing.Size(80, 20)
        Me.fechamentoTextBox.TabIndex = 3
        Me.fechamentoTextBox.MaxLength = 10
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(200, 273)
        Me.label4.Name = "label4"
        Me.label4.Text = "Pagamento*"
        '
        'pagamentoTextBox
        '
        Me.pagamentoTextBox.Location = New System.Drawing.Point(275, 270)
        Me.pagamentoTextBox.Name = "pagamentoTextBox"
        Me.pagamentoTextBox.Size = New System.Drawing.Size(80, 20)
        Me.pagamentoTextBox.TabIndex = 4
        Me.pagamentoTextBox.MaxLength = 10
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(390, 273)
        Me.label5.Name = "label5"
        Me.label5.Text = "Natureza"
        '
        'naturezaTextBox
        '
        Me.naturezaTextBox.Location = New System.Drawing.Point(465, 270)
        Me.naturezaTextBox.Name = "naturezaTextBox"
        Me.naturezaTextBox.Size = New System.Drawing.Size(60, 20)
        Me.naturezaTextBox.TabIndex = 5
        '
        'portalCheckBox
        '
        Me.portalCheckBox.AutoSize = True
        Me.portalCheckBox.Location = New System.Drawing.Point(12, 300)
        Me.portalCheckBox.Name = "portalCheckBox"
        Me.portalCheckBox.TabIndex = 6
        Me.portalCheckBox.Text = "Portal da Transparência"
        '
        'movimentoGridControl
        '
        Me.movimentoGridControl.Location = New System.Drawing.Point(12, 70)
        Me.movimentoGridControl.MainView = Me.movimentoGridView
        Me.movimentoGridControl.Name = "movimentoGridControl"
        Me.movimentoGridControl.Size = New System.Drawing.Size(616, 190)
        Me.movimentoGridControl.TabIndex = 3
        Me.movimentoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.movimentoGridView})
        '
        'movimentoGridView
        '
        Me.movimentoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colAno, Me.colMes, Me.colTipoCalculo, Me.colFechamento, Me.colPagamento, Me.colNatureza, Me.colEncerrado})
        Me.movimentoGridView.GridControl = Me.movimentoGridControl
        Me.movimentoGridView.Name = "movimentoGridView"
        Me.movimentoGridView.OptionsBehavior.Editable = False
        Me.movimentoGridView.OptionsView.ShowGroupPanel = False
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        Me.colID.Width = 40
        '
        'colAno
        '
        Me.colAno.Caption = "Ano"
        Me.colAno.FieldName = "Ano"
        Me.colAno.Name = "colAno"
        Me.colAno.Visible = True
        Me.colAno.VisibleIndex = 1
        Me.colAno.Width = 50
        '
        'colMes
        '
        Me.colMes.Caption = "Mês"
        Me.colMes.FieldName = "Mes"
        Me.colMes.Name = "colMes"
        Me.colMes.Visible = True
        Me.colMes.VisibleIndex = 2
        Me.colMes.Width = 40
        '
        'colTipoCalculo
        '
        Me.colTipoCalculo.Caption = "Tipo Cálculo"
        Me.colTipoCalculo.FieldName = "TipoCalculo"
        Me.colTipoCalculo.Name = "colTipoCalculo"
        Me.colTipoCalculo.Visible = True
        Me.colTipoCalculo.VisibleIndex = 3
        Me.colTipoCalculo.Width = 160
        '
        'colFechamento
        '
        Me.colFechamento.Caption = "Fechamento"
        Me.colFechamento.FieldName = "Fechamento"
        Me.colFechamento.Name = "colFechamento"
        Me.colFechamento.Visible = True
        Me.colFechamento.VisibleIndex = 4
        Me.colFechamento.Width = 80
        '
        'colPagamento
        '
        Me.colPagamento.Caption = "Pagamento"
        Me.colPagamento.FieldName = "Pagamento"
        Me.colPagamento.Name = "colPagamento"
        Me.colPagamento.Visible = True
        Me.colPagamento.VisibleIndex = 5
        Me.colPagamento.Width = 80
        '
        'colNatureza
        '
        Me.colNatureza.Caption = "Natureza"
        Me.colNatureza.FieldName = "Natureza"
        Me.colNatureza.Name = "colNatureza"
        Me.colNatureza.Visible = True
        Me.colNatureza.VisibleIndex = 6
        Me.colNatureza.Width = 60
        '
        'colEncerrado
        '
        Me.colEncerrado.Caption = "Encerrado"
        Me.colEncerrado.FieldName = "Encerrado"
        Me.colEncerrado.Name = "colEncerrado"
        Me.colEncerrado.Visible = True
        Me.colEncerrado.VisibleIndex = 7
        Me.colEncerrado.Width = 60
        '
        'MovimentoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 330)
        Me.Controls.Add(Me.anoComboBox)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.mesComboBox)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.fechamentoTextBox)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.pagamentoTextBox)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.naturezaTextBox)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.portalCheckBox)
        Me.Controls.Add(Me.movimentoGridControl)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "MovimentoForm"
        Me.Text = "Movimento  [MovimentoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.movimentoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.movimentoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents encerrarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents reabrirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents anoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents mesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents fechamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents pagamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents naturezaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents portalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents movimentoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents movimentoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipoCalculo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFechamento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPagamento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNatureza As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEncerrado As DevExpress.XtraGrid.Columns.GridColumn
End Class
