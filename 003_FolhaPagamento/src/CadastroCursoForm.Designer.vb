<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CadastroCursoForm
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
        Me.chapaTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.exercicioTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.naturezaComboBox = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.dataInicioTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.dataFimTextBox = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.horasTextBox = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.pontosTextBox = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.totalLabel = New System.Windows.Forms.Label()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.cursoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.cursoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colExercicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNaturezaDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDtIni = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDtFim = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoras = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPontos = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.cursoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cursoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.label1.Text = "Funcionário*"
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
        Me.label2.Text = "Exercício*"
        Me.exercicioTextBox.MaxLength = 4
        Me.exercicioTextBox.Location = New System.Drawing.Point(7, 60)
        Me.exercicioTextBox.Name = "exercicioTextBox"
        Me.exercicioTextBox.Size = New System.Drawing.Size(60, 21)
        Me.exercicioTextBox.TabIndex = 2
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(70, 44)
        Me.label3.Name = "label3"
        Me.label3.Text = "Natureza*"
        Me.naturezaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.naturezaComboBox.Items.AddRange(New Object() {"1 - Carga horária mínima de 30 horas (2,5 pontos)", "2 - Carga horária mínima de 180 horas (3,0 pontos)", "3 - Carga horária mínima de 360 horas (6,0 pontos)", "4 - Cursos de capacitação e/ou aperfeiçoamento (25,0 à 100,0 pontos)", "5 - Paletra(s) da Semana do Servidor Público (20,0 ou 25,0 pontos cada)"})
        Me.naturezaComboBox.Location = New System.Drawing.Point(73, 60)
        Me.naturezaComboBox.Name = "naturezaComboBox"
        Me.naturezaComboBox.Size = New System.Drawing.Size(486, 21)
        Me.naturezaComboBox.TabIndex = 3
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(4, 84)
        Me.label4.Name = "label4"
        Me.label4.Text = "Data Início*"
        Me.dataInicioTextBox.MaxLength = 10
        Me.dataInicioTextBox.Location = New System.Drawing.Point(7, 100)
        Me.dataInicioTextBox.Name = "dataInicioTextBox"
        Me.dataInicioTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataInicioTextBox.TabIndex = 4
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(85, 84)
        Me.label5.Name = "label5"
        Me.label5.Text = "Data Fim*"
        Me.dataFimTextBox.MaxLength = 10
        Me.dataFimTextBox.Location = New System.Drawing.Point(88, 100)
        Me.dataFimTextBox.Name = "dataFimTextBox"
        Me.dataFimTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataFimTextBox.TabIndex = 5
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(166, 84)
        Me.label6.Name = "label6"
        Me.label6.Text = "Horas*"
        Me.horasTextBox.MaxLength = 8
        Me.horasTextBox.Location = New System.Drawing.Point(169, 100)
        Me.horasTextBox.Name = "horasTextBox"
        Me.horasTextBox.Size = New System.Drawing.Size(60, 21)
        Me.horasTextBox.TabIndex = 6
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(232, 84)
        Me.label7.Name = "label7"
        Me.label7.Text = "Pontos"
        Me.pontosTextBox.MaxLength = 10
        Me.pontosTextBox.Location = New System.Drawing.Point(235, 100)
        Me.pontosTextBox.Name = "pontosTextBox"
        Me.pontosTextBox.Size = New System.Drawing.Size(60, 21)
        Me.pontosTextBox.TabIndex = 7
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(298, 84)
        Me.label8.Name = "label8"
        Me.label8.Text = "Descrição*"
        Me.descricaoTextBox.MaxLength = 4000
        Me.descricaoTextBox.Location = New System.Drawing.Point(301, 100)
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(258, 21)
        Me.descricaoTextBox.TabIndex = 8
        Me.totalLabel.AutoSize = False
        Me.totalLabel.Location = New System.Drawing.Point(7, 128)
        Me.totalLabel.Name = "totalLabel"
        Me.totalLabel.Size = New System.Drawing.Size(420, 15)
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(439, 130)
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
        Me.principalPanel.Controls.Add(Me.exercicioTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.naturezaComboBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.dataInicioTextBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.dataFimTextBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.horasTextBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.pontosTextBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.totalLabel)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(569, 150)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(567, 148)
        Me.ShapeContainer1.TabStop = False
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(562, 143)
        Me.colExercicio.Caption = "Exercício"
        Me.colExercicio.FieldName = "Exercicio"
        Me.colExercicio.Name = "colExercicio"
        Me.colExercicio.OptionsColumn.AllowEdit = False
        Me.colExercicio.Visible = True
        Me.colExercicio.VisibleIndex = 0
        Me.colExercicio.Width = 60
        Me.colNaturezaDescricao.Caption = "Natureza"
        Me.colNaturezaDescricao.FieldName = "NaturezaDescricao"
        Me.colNaturezaDescricao.Name = "colNaturezaDescricao"
        Me.colNaturezaDescricao.OptionsColumn.AllowEdit = False
        Me.colNaturezaDescricao.Visible = True
        Me.colNaturezaDescricao.VisibleIndex = 1
        Me.colNaturezaDescricao.Width = 170
        Me.colDtIni.Caption = "Início"
        Me.colDtIni.FieldName = "DtIni"
        Me.colDtIni.Name = "colDtIni"
        Me.colDtIni.OptionsColumn.AllowEdit = False
        Me.colDtIni.Visible = True
        Me.colDtIni.VisibleIndex = 2
        Me.colDtIni.Width = 70
        Me.colDtFim.Caption = "Fim"
        Me.colDtFim.FieldName = "DtFim"
        Me.colDtFim.Name = "colDtFim"
        Me.colDtFim.OptionsColumn.AllowEdit = False
        Me.colDtFim.Visible = True
        Me.colDtFim.VisibleIndex = 3
        Me.colDtFim.Width = 70
        Me.colHoras.Caption = "Horas"
        Me.colHoras.FieldName = "Horas"
        Me.colHoras.Name = "colHoras"
        Me.colHoras.OptionsColumn.AllowEdit = False
        Me.colHoras.Visible = True
        Me.colHoras.VisibleIndex = 4
        Me.colHoras.Width = 50
        Me.colPontos.Caption = "Pontos"
        Me.colPontos.FieldName = "Pontos"
        Me.colPontos.Name = "colPontos"
        Me.colPontos.OptionsColumn.AllowEdit = False
        Me.colPontos.Visible = True
        Me.colPontos.VisibleIndex = 5
        Me.colPontos.Width = 50
        Me.colDescricao.Caption = "Descrição"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.OptionsColumn.AllowEdit = False
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 6
        Me.colDescricao.Width = 180
        '
        'cursoGridControl
        '
        Me.cursoGridControl.Location = New System.Drawing.Point(7, 186)
        Me.cursoGridControl.MainView = Me.cursoGridView
        Me.cursoGridControl.Name = "cursoGridControl"
        Me.cursoGridControl.Size = New System.Drawing.Size(569, 170)
        Me.cursoGridControl.TabIndex = 21
        Me.cursoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.cursoGridView})
        Me.cursoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colExercicio, Me.colNaturezaDescricao, Me.colDtIni, Me.colDtFim, Me.colHoras, Me.colPontos, Me.colDescricao})
        Me.cursoGridView.GridControl = Me.cursoGridControl
        Me.cursoGridView.Name = "cursoGridView"
        Me.cursoGridView.OptionsBehavior.Editable = False
        Me.cursoGridView.OptionsView.ShowGroupPanel = False
        Me.cursoGridView.OptionsView.ShowIndicator = False
        '
        'CadastroCursoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 364)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.cursoGridControl)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "CadastroCursoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Cursos [CadastroCursoForm]"
        CType(Me.cursoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cursoGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents chapaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents exercicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents naturezaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents dataInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents dataFimTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents horasTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents pontosTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents totalLabel As System.Windows.Forms.Label
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents cursoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents cursoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colExercicio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNaturezaDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDtIni As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDtFim As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHoras As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPontos As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
End Class
