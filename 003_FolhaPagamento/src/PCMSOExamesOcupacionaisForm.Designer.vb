<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PCMSOExamesOcupacionaisForm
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
        Me.complementaresButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.chapaTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.profissionalTextBox = New System.Windows.Forms.TextBox()
        Me.profissionalDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.tipoExameComboBox = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.dataExameTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.resultadoComboBox = New System.Windows.Forms.ComboBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.examesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.examesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoTipoExame = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataExame = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoResultado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoMedico = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.examesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.examesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.complementaresButton, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(584, 25)
        Me.botoesToolStrip.TabIndex = 19
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Text = "&Novo"
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Text = "&Alterar"
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Text = "&Salvar"
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Text = "&Excluir"
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Text = "&Cancelar"
        Me.complementaresButton.Name = "complementaresButton"
        Me.complementaresButton.Text = "E&xames Complementares"
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Text = "Último Registro"
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Text = "Próximo Registro"
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Text = "Registro Anterior"
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Text = "Primeiro Registro"
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Text = "&Imprimir"
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        '
        'campos
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(4, 4)
        Me.label1.Name = "label1"
        Me.label1.Text = "Trabalhador*"
        Me.chapaTextBox.MaxLength = 10
        Me.chapaTextBox.Location = New System.Drawing.Point(7, 20)
        Me.chapaTextBox.Name = "chapaTextBox"
        Me.chapaTextBox.Size = New System.Drawing.Size(60, 21)
        Me.chapaTextBox.TabIndex = 1
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Location = New System.Drawing.Point(73, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(486, 21)
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(4, 44)
        Me.label2.Name = "label2"
        Me.label2.Text = "Médico Responsável*"
        Me.profissionalTextBox.MaxLength = 10
        Me.profissionalTextBox.Location = New System.Drawing.Point(7, 60)
        Me.profissionalTextBox.Name = "profissionalTextBox"
        Me.profissionalTextBox.Size = New System.Drawing.Size(60, 21)
        Me.profissionalTextBox.TabIndex = 2
        Me.profissionalDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.profissionalDescricaoTextBox.ReadOnly = True
        Me.profissionalDescricaoTextBox.TabStop = False
        Me.profissionalDescricaoTextBox.Location = New System.Drawing.Point(73, 60)
        Me.profissionalDescricaoTextBox.Name = "profissionalDescricaoTextBox"
        Me.profissionalDescricaoTextBox.Size = New System.Drawing.Size(486, 21)
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(4, 84)
        Me.label3.Name = "label3"
        Me.label3.Text = "Tipo de Exame*"
        Me.tipoExameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoExameComboBox.Items.AddRange(New Object() {"0 - Exame médico admissional", "1 - Exame médico periódico, conforme NR7 do MTb e/ou planejamento do PCMSO", "2 - Exame médico de retorno ao trabalho", "3 - Exame médico de mudança de função", "4 - Exame médico de monitoração pontual, não enquadrado nos demais casos", "9 - Exame médico demissional"})
        Me.tipoExameComboBox.DropDownWidth = 480
        Me.tipoExameComboBox.Location = New System.Drawing.Point(7, 100)
        Me.tipoExameComboBox.Name = "tipoExameComboBox"
        Me.tipoExameComboBox.Size = New System.Drawing.Size(320, 21)
        Me.tipoExameComboBox.TabIndex = 3
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(330, 84)
        Me.label4.Name = "label4"
        Me.label4.Text = "Data do Exame*"
        Me.dataExameTextBox.MaxLength = 10
        Me.dataExameTextBox.Location = New System.Drawing.Point(333, 100)
        Me.dataExameTextBox.Name = "dataExameTextBox"
        Me.dataExameTextBox.Size = New System.Drawing.Size(80, 21)
        Me.dataExameTextBox.TabIndex = 4
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(416, 84)
        Me.label5.Name = "label5"
        Me.label5.Text = "Resultado*"
        Me.resultadoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.resultadoComboBox.Items.AddRange(New Object() {"1 - Apto", "2 - Inapto"})
        Me.resultadoComboBox.Location = New System.Drawing.Point(419, 100)
        Me.resultadoComboBox.Name = "resultadoComboBox"
        Me.resultadoComboBox.Size = New System.Drawing.Size(140, 21)
        Me.resultadoComboBox.TabIndex = 5
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(439, 128)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.chapaTextBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.profissionalTextBox)
        Me.principalPanel.Controls.Add(Me.profissionalDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.tipoExameComboBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.dataExameTextBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.resultadoComboBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(569, 148)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(567, 146)
        Me.ShapeContainer1.TabStop = False
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(562, 141)
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowEdit = False
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        Me.colID.Width = 40
        Me.colDescricaoTipoExame.Caption = "Tipo de Exame"
        Me.colDescricaoTipoExame.FieldName = "DescricaoTipoExame"
        Me.colDescricaoTipoExame.Name = "colDescricaoTipoExame"
        Me.colDescricaoTipoExame.OptionsColumn.AllowEdit = False
        Me.colDescricaoTipoExame.Visible = True
        Me.colDescricaoTipoExame.VisibleIndex = 1
        Me.colDescricaoTipoExame.Width = 230
        Me.colDataExame.Caption = "Data"
        Me.colDataExame.FieldName = "DataExame"
        Me.colDataExame.Name = "colDataExame"
        Me.colDataExame.OptionsColumn.AllowEdit = False
        Me.colDataExame.Visible = True
        Me.colDataExame.VisibleIndex = 2
        Me.colDataExame.Width = 75
        Me.colDescricaoResultado.Caption = "Resultado"
        Me.colDescricaoResultado.FieldName = "DescricaoResultado"
        Me.colDescricaoResultado.Name = "colDescricaoResultado"
        Me.colDescricaoResultado.OptionsColumn.AllowEdit = False
        Me.colDescricaoResultado.Visible = True
        Me.colDescricaoResultado.VisibleIndex = 3
        Me.colDescricaoResultado.Width = 75
        Me.colDescricaoMedico.Caption = "Médico"
        Me.colDescricaoMedico.FieldName = "DescricaoMedico"
        Me.colDescricaoMedico.Name = "colDescricaoMedico"
        Me.colDescricaoMedico.OptionsColumn.AllowEdit = False
        Me.colDescricaoMedico.Visible = True
        Me.colDescricaoMedico.VisibleIndex = 4
        Me.colDescricaoMedico.Width = 150
        '
        'examesGridControl
        '
        Me.examesGridControl.Location = New System.Drawing.Point(7, 184)
        Me.examesGridControl.MainView = Me.examesGridView
        Me.examesGridControl.Name = "examesGridControl"
        Me.examesGridControl.Size = New System.Drawing.Size(569, 170)
        Me.examesGridControl.TabIndex = 21
        Me.examesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.examesGridView})
        Me.examesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colDescricaoTipoExame, Me.colDataExame, Me.colDescricaoResultado, Me.colDescricaoMedico})
        Me.examesGridView.GridControl = Me.examesGridControl
        Me.examesGridView.Name = "examesGridView"
        Me.examesGridView.OptionsBehavior.Editable = False
        Me.examesGridView.OptionsView.ShowGroupPanel = False
        Me.examesGridView.OptionsView.ShowIndicator = False
        '
        'PCMSOExamesOcupacionaisForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.examesGridControl)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PCMSOExamesOcupacionaisForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PCMSO - Exames Ocupacionais [PCMSOExamesOcupacionaisForm]"
        CType(Me.examesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.examesGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents complementaresButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents chapaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents profissionalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents profissionalDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents tipoExameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents dataExameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents resultadoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents examesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents examesGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricaoTipoExame As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataExame As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricaoResultado As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricaoMedico As DevExpress.XtraGrid.Columns.GridColumn
End Class
