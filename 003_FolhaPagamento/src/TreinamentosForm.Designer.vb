<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TreinamentosForm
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
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.codigoTreinamentoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoTreinamentoTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.dataInicioTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.duracaoHorasTextBox = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.modalidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.profissionalGroupBox = New System.Windows.Forms.GroupBox()
        Me.profissionalTextBox = New System.Windows.Forms.TextBox()
        Me.profissionalDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.incluirProfissionalButton = New System.Windows.Forms.Button()
        Me.removerProfissionalButton = New System.Windows.Forms.Button()
        Me.profissionalGridControl = New DevExpress.XtraGrid.GridControl()
        Me.profissionalGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDescricaoRespTreinamentos = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.trabalhadorGroupBox = New System.Windows.Forms.GroupBox()
        Me.trabalhadorTextBox = New System.Windows.Forms.TextBox()
        Me.trabalhadorDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.incluirTrabalhadorButton = New System.Windows.Forms.Button()
        Me.removerTrabalhadorButton = New System.Windows.Forms.Button()
        Me.trabalhadorGridControl = New DevExpress.XtraGrid.GridControl()
        Me.trabalhadorGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDescricaoTrabalhador = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.profissionalGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.profissionalGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trabalhadorGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trabalhadorGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.profissionalGroupBox.SuspendLayout()
        Me.trabalhadorGroupBox.SuspendLayout()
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
        Me.botoesToolStrip.Size = New System.Drawing.Size(564, 25)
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
        Me.label1.Text = "Código"
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.TabStop = False
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(70, 4)
        Me.label2.Name = "label2"
        Me.label2.Text = "Descrição*"
        Me.descricaoTextBox.MaxLength = 255
        Me.descricaoTextBox.Location = New System.Drawing.Point(73, 20)
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(466, 21)
        Me.descricaoTextBox.TabIndex = 1
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(4, 44)
        Me.label3.Name = "label3"
        Me.label3.Text = "Treinamento*"
        Me.codigoTreinamentoTextBox.MaxLength = 4
        Me.codigoTreinamentoTextBox.Location = New System.Drawing.Point(7, 60)
        Me.codigoTreinamentoTextBox.Name = "codigoTreinamentoTextBox"
        Me.codigoTreinamentoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.codigoTreinamentoTextBox.TabIndex = 2
        Me.descricaoTreinamentoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoTreinamentoTextBox.ReadOnly = True
        Me.descricaoTreinamentoTextBox.TabStop = False
        Me.descricaoTreinamentoTextBox.Location = New System.Drawing.Point(73, 60)
        Me.descricaoTreinamentoTextBox.Name = "descricaoTreinamentoTextBox"
        Me.descricaoTreinamentoTextBox.Size = New System.Drawing.Size(466, 21)
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(4, 84)
        Me.label4.Name = "label4"
        Me.label4.Text = "Data Início*"
        Me.dataInicioTextBox.MaxLength = 10
        Me.dataInicioTextBox.Location = New System.Drawing.Point(7, 100)
        Me.dataInicioTextBox.Name = "dataInicioTextBox"
        Me.dataInicioTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataInicioTextBox.TabIndex = 3
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(85, 84)
        Me.label5.Name = "label5"
        Me.label5.Text = "Duração (horas)*"
        Me.duracaoHorasTextBox.MaxLength = 6
        Me.duracaoHorasTextBox.Location = New System.Drawing.Point(88, 100)
        Me.duracaoHorasTextBox.Name = "duracaoHorasTextBox"
        Me.duracaoHorasTextBox.Size = New System.Drawing.Size(90, 21)
        Me.duracaoHorasTextBox.TabIndex = 4
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(181, 84)
        Me.label6.Name = "label6"
        Me.label6.Text = "Modalidade*"
        Me.modalidadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.modalidadeComboBox.Items.AddRange(New Object() {"1 - Presencial", "2 - Educação a Distância (EaD)", "3 - Semipresencial"})
        Me.modalidadeComboBox.Location = New System.Drawing.Point(184, 100)
        Me.modalidadeComboBox.Name = "modalidadeComboBox"
        Me.modalidadeComboBox.Size = New System.Drawing.Size(170, 21)
        Me.modalidadeComboBox.TabIndex = 5
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(357, 84)
        Me.label7.Name = "label7"
        Me.label7.Text = "Tipo*"
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.Items.AddRange(New Object() {"1 - Inicial", "2 - Periódico", "3 - Reciclagem", "4 - Eventual", "5 - Outros"})
        Me.tipoComboBox.Location = New System.Drawing.Point(360, 100)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(179, 21)
        Me.tipoComboBox.TabIndex = 6
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(4, 124)
        Me.label8.Name = "label8"
        Me.label8.Text = "Observação"
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.observacaoTextBox.MaxLength = 999
        Me.observacaoTextBox.Location = New System.Drawing.Point(7, 140)
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(532, 60)
        Me.observacaoTextBox.TabIndex = 7
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(419, 206)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.codigoTreinamentoTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoTreinamentoTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.dataInicioTextBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.duracaoHorasTextBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.modalidadeComboBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.tipoComboBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.observacaoTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(549, 226)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(547, 224)
        Me.ShapeContainer1.TabStop = False
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(542, 219)
        '
        'profissionalGroupBox
        '
        Me.profissionalGroupBox.Controls.Add(Me.profissionalTextBox)
        Me.profissionalGroupBox.Controls.Add(Me.profissionalDescricaoTextBox)
        Me.profissionalGroupBox.Controls.Add(Me.incluirProfissionalButton)
        Me.profissionalGroupBox.Controls.Add(Me.removerProfissionalButton)
        Me.profissionalGroupBox.Controls.Add(Me.profissionalGridControl)
        Me.profissionalGroupBox.Location = New System.Drawing.Point(7, 262)
        Me.profissionalGroupBox.Name = "profissionalGroupBox"
        Me.profissionalGroupBox.Size = New System.Drawing.Size(271, 196)
        Me.profissionalGroupBox.TabStop = False
        Me.profissionalGroupBox.Text = "Profissionais Responsáveis"
        Me.profissionalTextBox.Location = New System.Drawing.Point(8, 20)
        Me.profissionalTextBox.MaxLength = 10
        Me.profissionalTextBox.Name = "profissionalTextBox"
        Me.profissionalTextBox.Size = New System.Drawing.Size(50, 21)
        Me.profissionalTextBox.TabIndex = 0
        Me.profissionalDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.profissionalDescricaoTextBox.Location = New System.Drawing.Point(64, 20)
        Me.profissionalDescricaoTextBox.Name = "profissionalDescricaoTextBox"
        Me.profissionalDescricaoTextBox.ReadOnly = True
        Me.profissionalDescricaoTextBox.Size = New System.Drawing.Size(199, 21)
        Me.profissionalDescricaoTextBox.TabStop = False
        Me.incluirProfissionalButton.Location = New System.Drawing.Point(8, 46)
        Me.incluirProfissionalButton.Name = "incluirProfissionalButton"
        Me.incluirProfissionalButton.Size = New System.Drawing.Size(125, 23)
        Me.incluirProfissionalButton.TabIndex = 1
        Me.incluirProfissionalButton.Text = "Incluir"
        Me.removerProfissionalButton.Location = New System.Drawing.Point(138, 46)
        Me.removerProfissionalButton.Name = "removerProfissionalButton"
        Me.removerProfissionalButton.Size = New System.Drawing.Size(125, 23)
        Me.removerProfissionalButton.TabIndex = 2
        Me.removerProfissionalButton.Text = "Remover"
        Me.profissionalGridControl.Location = New System.Drawing.Point(8, 74)
        Me.profissionalGridControl.MainView = Me.profissionalGridView
        Me.profissionalGridControl.Name = "profissionalGridControl"
        Me.profissionalGridControl.Size = New System.Drawing.Size(255, 114)
        Me.profissionalGridControl.TabIndex = 3
        Me.profissionalGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.profissionalGridView})
        Me.profissionalGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDescricaoRespTreinamentos})
        Me.profissionalGridView.GridControl = Me.profissionalGridControl
        Me.profissionalGridView.Name = "profissionalGridView"
        Me.profissionalGridView.OptionsBehavior.Editable = False
        Me.profissionalGridView.OptionsView.ShowGroupPanel = False
        Me.profissionalGridView.OptionsView.ShowIndicator = False
        Me.colDescricaoRespTreinamentos.Caption = "Profissional"
        Me.colDescricaoRespTreinamentos.FieldName = "DescricaoRespTreinamentos"
        Me.colDescricaoRespTreinamentos.Name = "colDescricaoRespTreinamentos"
        Me.colDescricaoRespTreinamentos.OptionsColumn.AllowEdit = False
        Me.colDescricaoRespTreinamentos.Visible = True
        Me.colDescricaoRespTreinamentos.VisibleIndex = 0
        Me.colDescricaoRespTreinamentos.Width = 240
        '
        'trabalhadorGroupBox
        '
        Me.trabalhadorGroupBox.Controls.Add(Me.trabalhadorTextBox)
        Me.trabalhadorGroupBox.Controls.Add(Me.trabalhadorDescricaoTextBox)
        Me.trabalhadorGroupBox.Controls.Add(Me.incluirTrabalhadorButton)
        Me.trabalhadorGroupBox.Controls.Add(Me.removerTrabalhadorButton)
        Me.trabalhadorGroupBox.Controls.Add(Me.trabalhadorGridControl)
        Me.trabalhadorGroupBox.Location = New System.Drawing.Point(285, 262)
        Me.trabalhadorGroupBox.Name = "trabalhadorGroupBox"
        Me.trabalhadorGroupBox.Size = New System.Drawing.Size(271, 196)
        Me.trabalhadorGroupBox.TabStop = False
        Me.trabalhadorGroupBox.Text = "Trabalhadores"
        Me.trabalhadorTextBox.Location = New System.Drawing.Point(8, 20)
        Me.trabalhadorTextBox.MaxLength = 10
        Me.trabalhadorTextBox.Name = "trabalhadorTextBox"
        Me.trabalhadorTextBox.Size = New System.Drawing.Size(50, 21)
        Me.trabalhadorTextBox.TabIndex = 0
        Me.trabalhadorDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.trabalhadorDescricaoTextBox.Location = New System.Drawing.Point(64, 20)
        Me.trabalhadorDescricaoTextBox.Name = "trabalhadorDescricaoTextBox"
        Me.trabalhadorDescricaoTextBox.ReadOnly = True
        Me.trabalhadorDescricaoTextBox.Size = New System.Drawing.Size(199, 21)
        Me.trabalhadorDescricaoTextBox.TabStop = False
        Me.incluirTrabalhadorButton.Location = New System.Drawing.Point(8, 46)
        Me.incluirTrabalhadorButton.Name = "incluirTrabalhadorButton"
        Me.incluirTrabalhadorButton.Size = New System.Drawing.Size(125, 23)
        Me.incluirTrabalhadorButton.TabIndex = 1
        Me.incluirTrabalhadorButton.Text = "Incluir"
        Me.removerTrabalhadorButton.Location = New System.Drawing.Point(138, 46)
        Me.removerTrabalhadorButton.Name = "removerTrabalhadorButton"
        Me.removerTrabalhadorButton.Size = New System.Drawing.Size(125, 23)
        Me.removerTrabalhadorButton.TabIndex = 2
        Me.removerTrabalhadorButton.Text = "Remover"
        Me.trabalhadorGridControl.Location = New System.Drawing.Point(8, 74)
        Me.trabalhadorGridControl.MainView = Me.trabalhadorGridView
        Me.trabalhadorGridControl.Name = "trabalhadorGridControl"
        Me.trabalhadorGridControl.Size = New System.Drawing.Size(255, 114)
        Me.trabalhadorGridControl.TabIndex = 3
        Me.trabalhadorGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.trabalhadorGridView})
        Me.trabalhadorGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDescricaoTrabalhador})
        Me.trabalhadorGridView.GridControl = Me.trabalhadorGridControl
        Me.trabalhadorGridView.Name = "trabalhadorGridView"
        Me.trabalhadorGridView.OptionsBehavior.Editable = False
        Me.trabalhadorGridView.OptionsView.ShowGroupPanel = False
        Me.trabalhadorGridView.OptionsView.ShowIndicator = False
        Me.colDescricaoTrabalhador.Caption = "Trabalhador"
        Me.colDescricaoTrabalhador.FieldName = "DescricaoTrabalhador"
        Me.colDescricaoTrabalhador.Name = "colDescricaoTrabalhador"
        Me.colDescricaoTrabalhador.OptionsColumn.AllowEdit = False
        Me.colDescricaoTrabalhador.Visible = True
        Me.colDescricaoTrabalhador.VisibleIndex = 0
        Me.colDescricaoTrabalhador.Width = 240
        '
        'TreinamentosForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 466)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.profissionalGroupBox)
        Me.Controls.Add(Me.trabalhadorGroupBox)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "TreinamentosForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Treinamentos e Capacitações [TreinamentosForm]"
        CType(Me.profissionalGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.profissionalGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trabalhadorGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trabalhadorGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.profissionalGroupBox.ResumeLayout(False)
        Me.profissionalGroupBox.PerformLayout()
        Me.trabalhadorGroupBox.ResumeLayout(False)
        Me.trabalhadorGroupBox.PerformLayout()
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
    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents codigoTreinamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoTreinamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents dataInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents duracaoHorasTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents modalidadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents profissionalGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents profissionalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents profissionalDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents incluirProfissionalButton As System.Windows.Forms.Button
    Friend WithEvents removerProfissionalButton As System.Windows.Forms.Button
    Friend WithEvents profissionalGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents profissionalGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colDescricaoRespTreinamentos As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents trabalhadorGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents trabalhadorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents trabalhadorDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents incluirTrabalhadorButton As System.Windows.Forms.Button
    Friend WithEvents removerTrabalhadorButton As System.Windows.Forms.Button
    Friend WithEvents trabalhadorGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents trabalhadorGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colDescricaoTrabalhador As DevExpress.XtraGrid.Columns.GridColumn
End Class
