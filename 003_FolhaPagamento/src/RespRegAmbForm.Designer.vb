<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RespRegAmbForm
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
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.profissionalTextBox = New System.Windows.Forms.TextBox()
        Me.profissionalDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.dataInicioTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.dataTerminoTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.responsavelGridControl = New DevExpress.XtraGrid.GridControl()
        Me.responsavelGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.imageDelete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeProfissionalSaude = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataInicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataTermino = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.responsavelGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.responsavelGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(564, 25)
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
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(4, 4)
        Me.label1.Name = "label1"
        Me.label1.TabIndex = 0
        Me.label1.Text = "Profissional de Saúde*"
        '
        'profissionalTextBox
        '
        Me.profissionalTextBox.Location = New System.Drawing.Point(7, 20)
        Me.profissionalTextBox.MaxLength = 10
        Me.profissionalTextBox.Name = "profissionalTextBox"
        Me.profissionalTextBox.Size = New System.Drawing.Size(60, 21)
        Me.profissionalTextBox.TabIndex = 1
        '
        'profissionalDescricaoTextBox
        '
        Me.profissionalDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.profissionalDescricaoTextBox.Location = New System.Drawing.Point(73, 20)
        Me.profissionalDescricaoTextBox.Name = "profissionalDescricaoTextBox"
        Me.profissionalDescricaoTextBox.ReadOnly = True
        Me.profissionalDescricaoTextBox.Size = New System.Drawing.Size(300, 21)
        Me.profissionalDescricaoTextBox.TabIndex = 2
        Me.profissionalDescricaoTextBox.TabStop = False
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(376, 4)
        Me.label2.Name = "label2"
        Me.label2.TabIndex = 3
        Me.label2.Text = "Data Início*"
        '
        'dataInicioTextBox
        '
        Me.dataInicioTextBox.Location = New System.Drawing.Point(379, 20)
        Me.dataInicioTextBox.MaxLength = 10
        Me.dataInicioTextBox.Name = "dataInicioTextBox"
        Me.dataInicioTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataInicioTextBox.TabIndex = 4
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(457, 4)
        Me.label3.Name = "label3"
        Me.label3.TabIndex = 5
        Me.label3.Text = "Data Término"
        '
        'dataTerminoTextBox
        '
        Me.dataTerminoTextBox.Location = New System.Drawing.Point(460, 20)
        Me.dataTerminoTextBox.MaxLength = 10
        Me.dataTerminoTextBox.Name = "dataTerminoTextBox"
        Me.dataTerminoTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataTerminoTextBox.TabIndex = 6
        '
        'obrigatorioLabel
        '
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(426, 42)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Size = New System.Drawing.Size(114, 13)
        Me.obrigatorioLabel.TabIndex = 8
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.profissionalTextBox)
        Me.principalPanel.Controls.Add(Me.profissionalDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.dataInicioTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.dataTerminoTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(549, 62)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(547, 60)
        Me.ShapeContainer1.TabIndex = 9
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(542, 55)
        '
        'responsavelGridControl
        '
        Me.responsavelGridControl.Location = New System.Drawing.Point(7, 96)
        Me.responsavelGridControl.MainView = Me.responsavelGridView
        Me.responsavelGridControl.Name = "responsavelGridControl"
        Me.responsavelGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.responsavelGridControl.Size = New System.Drawing.Size(549, 150)
        Me.responsavelGridControl.TabIndex = 21
        Me.responsavelGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.responsavelGridView})
        '
        'responsavelGridView
        '
        Me.responsavelGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.imageDelete, Me.colID, Me.colNomeProfissionalSaude, Me.colDataInicio, Me.colDataTermino})
        Me.responsavelGridView.GridControl = Me.responsavelGridControl
        Me.responsavelGridView.Name = "responsavelGridView"
        Me.responsavelGridView.OptionsBehavior.Editable = False
        Me.responsavelGridView.OptionsCustomization.AllowGroup = False
        Me.responsavelGridView.OptionsView.ShowGroupPanel = False
        Me.responsavelGridView.OptionsView.ShowIndicator = False
        '
        'imageDelete
        '
        Me.imageDelete.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.imageDelete.Name = "imageDelete"
        Me.imageDelete.OptionsColumn.AllowEdit = False
        Me.imageDelete.OptionsColumn.FixedWidth = True
        Me.imageDelete.Visible = True
        Me.imageDelete.VisibleIndex = 0
        Me.imageDelete.Width = 25
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style15
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.PictureChecked = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureGrayed = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureUnchecked = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowEdit = False
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 1
        Me.colID.Width = 40
        '
        'colNomeProfissionalSaude
        '
        Me.colNomeProfissionalSaude.Caption = "Profissional de Saúde"
        Me.colNomeProfissionalSaude.FieldName = "NomeProfissionalSaude"
        Me.colNomeProfissionalSaude.Name = "colNomeProfissionalSaude"
        Me.colNomeProfissionalSaude.OptionsColumn.AllowEdit = False
        Me.colNomeProfissionalSaude.Visible = True
        Me.colNomeProfissionalSaude.VisibleIndex = 2
        Me.colNomeProfissionalSaude.Width = 320
        '
        'colDataInicio
        '
        Me.colDataInicio.Caption = "Início"
        Me.colDataInicio.FieldName = "DataInicio"
        Me.colDataInicio.Name = "colDataInicio"
        Me.colDataInicio.OptionsColumn.AllowEdit = False
        Me.colDataInicio.Visible = True
        Me.colDataInicio.VisibleIndex = 3
        Me.colDataInicio.Width = 75
        '
        'colDataTermino
        '
        Me.colDataTermino.Caption = "Término"
        Me.colDataTermino.FieldName = "DataTermino"
        Me.colDataTermino.Name = "colDataTermino"
        Me.colDataTermino.OptionsColumn.AllowEdit = False
        Me.colDataTermino.Visible = True
        Me.colDataTermino.VisibleIndex = 4
        Me.colDataTermino.Width = 75
        '
        'RespRegAmbForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 254)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.responsavelGridControl)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RespRegAmbForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Responsável pelos Registros Ambientais [RespRegAmbForm]"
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
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents profissionalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents profissionalDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents dataInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents dataTerminoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents responsavelGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents responsavelGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents imageDelete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeProfissionalSaude As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataInicio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataTermino As DevExpress.XtraGrid.Columns.GridColumn
End Class
