<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResponsavelMonitoracaoBiologicaForm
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
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.servicoTextBox = New System.Windows.Forms.TextBox()
        Me.servicoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.profissionalTextBox = New System.Windows.Forms.TextBox()
        Me.profissionalDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.dataInicioTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.dataFimTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.responsavelGridControl = New DevExpress.XtraGrid.GridControl()
        Me.responsavelGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colNomeServicoSaude = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeProfissionalSaude = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataInicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataFim = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.responsavelGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.responsavelGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(544, 25)
        Me.botoesToolStrip.TabIndex = 19
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(4, 4)
        Me.label1.Name = "label1"
        Me.label1.TabIndex = 0
        Me.label1.Text = "Código"
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.MaxLength = 10
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.codigoTextBox.TabIndex = 1
        Me.codigoTextBox.TabStop = False
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(70, 4)
        Me.label2.Name = "label2"
        Me.label2.TabIndex = 2
        Me.label2.Text = "Serviço de Saúde*"
        '
        'servicoTextBox
        '
        Me.servicoTextBox.Location = New System.Drawing.Point(73, 20)
        Me.servicoTextBox.MaxLength = 10
        Me.servicoTextBox.Name = "servicoTextBox"
        Me.servicoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.servicoTextBox.TabIndex = 3
        '
        'servicoDescricaoTextBox
        '
        Me.servicoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.servicoDescricaoTextBox.Location = New System.Drawing.Point(139, 20)
        Me.servicoDescricaoTextBox.Name = "servicoDescricaoTextBox"
        Me.servicoDescricaoTextBox.ReadOnly = True
        Me.servicoDescricaoTextBox.Size = New System.Drawing.Size(360, 21)
        Me.servicoDescricaoTextBox.TabIndex = 4
        Me.servicoDescricaoTextBox.TabStop = False
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(4, 44)
        Me.label3.Name = "label3"
        Me.label3.TabIndex = 5
        Me.label3.Text = "Profissional de Saúde*"
        '
        'profissionalTextBox
        '
        Me.profissionalTextBox.Location = New System.Drawing.Point(7, 60)
        Me.profissionalTextBox.MaxLength = 10
        Me.profissionalTextBox.Name = "profissionalTextBox"
        Me.profissionalTextBox.Size = New System.Drawing.Size(60, 21)
        Me.profissionalTextBox.TabIndex = 6
        '
        'profissionalDescricaoTextBox
        '
        Me.profissionalDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.profissionalDescricaoTextBox.Location = New System.Drawing.Point(73, 60)
        Me.profissionalDescricaoTextBox.Name = "profissionalDescricaoTextBox"
        Me.profissionalDescricaoTextBox.ReadOnly = True
        Me.profissionalDescricaoTextBox.Size = New System.Drawing.Size(290, 21)
        Me.profissionalDescricaoTextBox.TabIndex = 7
        Me.profissionalDescricaoTextBox.TabStop = False
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(366, 44)
        Me.label4.Name = "label4"
        Me.label4.TabIndex = 8
        Me.label4.Text = "Data Início*"
        '
        'dataInicioTextBox
        '
        Me.dataInicioTextBox.Location = New System.Drawing.Point(369, 60)
        Me.dataInicioTextBox.MaxLength = 10
        Me.dataInicioTextBox.Name = "dataInicioTextBox"
        Me.dataInicioTextBox.Size = New System.Drawing.Size(70, 21)
        Me.dataInicioTextBox.TabIndex = 9
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(442, 44)
        Me.label5.Name = "label5"
        Me.label5.TabIndex = 10
        Me.label5.Text = "Data Fim"
        '
        'dataFimTextBox
        '
        Me.dataFimTextBox.Location = New System.Drawing.Point(445, 60)
        Me.dataFimTextBox.MaxLength = 10
        Me.dataFimTextBox.Name = "dataFimTextBox"
        Me.dataFimTextBox.Size = New System.Drawing.Size(70, 21)
        Me.dataFimTextBox.TabIndex = 11
        '
        'obrigatorioLabel
        '
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(406, 82)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Size = New System.Drawing.Size(114, 13)
        Me.obrigatorioLabel.TabIndex = 13
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.servicoTextBox)
        Me.principalPanel.Controls.Add(Me.servicoDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.profissionalTextBox)
        Me.principalPanel.Controls.Add(Me.profissionalDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.dataInicioTextBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.dataFimTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(529, 102)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(527, 100)
        Me.ShapeContainer1.TabIndex = 14
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(522, 95)
        '
        'responsavelGridControl
        '
        Me.responsavelGridControl.Location = New System.Drawing.Point(7, 136)
        Me.responsavelGridControl.MainView = Me.responsavelGridView
        Me.responsavelGridControl.Name = "responsavelGridControl"
        Me.responsavelGridControl.Size = New System.Drawing.Size(529, 150)
        Me.responsavelGridControl.TabIndex = 21
        Me.responsavelGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.responsavelGridView})
        '
        'responsavelGridView
        '
        Me.responsavelGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colNomeServicoSaude, Me.colNomeProfissionalSaude, Me.colDataInicio, Me.colDataFim})
        Me.responsavelGridView.GridControl = Me.responsavelGridControl
        Me.responsavelGridView.Name = "responsavelGridView"
        Me.responsavelGridView.OptionsBehavior.Editable = False
        Me.responsavelGridView.OptionsCustomization.AllowGroup = False
        Me.responsavelGridView.OptionsView.ShowGroupPanel = False
        Me.responsavelGridView.OptionsView.ShowIndicator = False
        '
        'colNomeServicoSaude
        '
        Me.colNomeServicoSaude.Caption = "Serviço de Saúde"
        Me.colNomeServicoSaude.FieldName = "NomeServicoSaude"
        Me.colNomeServicoSaude.Name = "colNomeServicoSaude"
        Me.colNomeServicoSaude.OptionsColumn.AllowEdit = False
        Me.colNomeServicoSaude.Visible = True
        Me.colNomeServicoSaude.VisibleIndex = 0
        Me.colNomeServicoSaude.Width = 200
        '
        'colNomeProfissionalSaude
        '
        Me.colNomeProfissionalSaude.Caption = "Profissional de Saúde"
        Me.colNomeProfissionalSaude.FieldName = "NomeProfissionalSaude"
        Me.colNomeProfissionalSaude.Name = "colNomeProfissionalSaude"
        Me.colNomeProfissionalSaude.OptionsColumn.AllowEdit = False
        Me.colNomeProfissionalSaude.Visible = True
        Me.colNomeProfissionalSaude.VisibleIndex = 1
        Me.colNomeProfissionalSaude.Width = 200
        '
        'colDataInicio
        '
        Me.colDataInicio.Caption = "Início"
        Me.colDataInicio.FieldName = "DataInicio"
        Me.colDataInicio.Name = "colDataInicio"
        Me.colDataInicio.OptionsColumn.AllowEdit = False
        Me.colDataInicio.Visible = True
        Me.colDataInicio.VisibleIndex = 2
        Me.colDataInicio.Width = 70
        '
        'colDataFim
        '
        Me.colDataFim.Caption = "Fim"
        Me.colDataFim.FieldName = "DataFim"
        Me.colDataFim.Name = "colDataFim"
        Me.colDataFim.OptionsColumn.AllowEdit = False
        Me.colDataFim.Visible = True
        Me.colDataFim.VisibleIndex = 3
        Me.colDataFim.Width = 70
        '
        'ResponsavelMonitoracaoBiologicaForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 294)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.responsavelGridControl)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ResponsavelMonitoracaoBiologicaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Responsável pela Monitoração Biológica [ResponsavelMonitoracaoBiologicaForm]"
        CType(Me.responsavelGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.responsavelGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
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
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents servicoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents servicoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents profissionalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents profissionalDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents dataInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents dataFimTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents responsavelGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents responsavelGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colNomeServicoSaude As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeProfissionalSaude As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataInicio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataFim As DevExpress.XtraGrid.Columns.GridColumn
End Class
