<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExameMedicosForm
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
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.sairButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.competenciaTextBox = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.exameGridControl = New DevExpress.XtraGrid.GridControl()
        Me.exameGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigito = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeFuncionario = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValidadeMeses = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataExame = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataVencimento = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.exameGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.exameGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirButton, Me.sairButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(635, 25)
        Me.botoesToolStrip.TabIndex = 19
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.sairButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.sairButton.Name = "sairButton"
        Me.sairButton.Size = New System.Drawing.Size(45, 22)
        Me.sairButton.Text = "Sai&r"
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(4, 4)
        Me.label1.Name = "label1"
        Me.label1.TabIndex = 0
        Me.label1.Text = "Competência"
        '
        'competenciaTextBox
        '
        Me.competenciaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.competenciaTextBox.Location = New System.Drawing.Point(7, 20)
        Me.competenciaTextBox.Name = "competenciaTextBox"
        Me.competenciaTextBox.ReadOnly = True
        Me.competenciaTextBox.Size = New System.Drawing.Size(70, 21)
        Me.competenciaTextBox.TabIndex = 1
        Me.competenciaTextBox.TabStop = False
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.competenciaTextBox)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(620, 62)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(618, 60)
        Me.ShapeContainer1.TabIndex = 4
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(613, 55)
        '
        'exameGridControl
        '
        Me.exameGridControl.Location = New System.Drawing.Point(7, 96)
        Me.exameGridControl.MainView = Me.exameGridView
        Me.exameGridControl.Name = "exameGridControl"
        Me.exameGridControl.Size = New System.Drawing.Size(620, 250)
        Me.exameGridControl.TabIndex = 21
        Me.exameGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.exameGridView})
        '
        'exameGridView
        '
        Me.exameGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colDigito, Me.colNomeFuncionario, Me.colValidadeMeses, Me.colDataExame, Me.colDataVencimento})
        Me.exameGridView.GridControl = Me.exameGridControl
        Me.exameGridView.Name = "exameGridView"
        Me.exameGridView.OptionsBehavior.Editable = False
        Me.exameGridView.OptionsCustomization.AllowGroup = False
        Me.exameGridView.OptionsView.ShowGroupPanel = False
        Me.exameGridView.OptionsView.ShowIndicator = False
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Chapa"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.OptionsColumn.AllowEdit = False
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 0
        Me.colCodigo.Width = 60
        '
        'colDigito
        '
        Me.colDigito.Caption = "Dig."
        Me.colDigito.FieldName = "Digito"
        Me.colDigito.Name = "colDigito"
        Me.colDigito.OptionsColumn.AllowEdit = False
        Me.colDigito.Visible = True
        Me.colDigito.VisibleIndex = 1
        Me.colDigito.Width = 30
        '
        'colNomeFuncionario
        '
        Me.colNomeFuncionario.Caption = "Nome"
        Me.colNomeFuncionario.FieldName = "NomeFuncionario"
        Me.colNomeFuncionario.Name = "colNomeFuncionario"
        Me.colNomeFuncionario.OptionsColumn.AllowEdit = False
        Me.colNomeFuncionario.Visible = True
        Me.colNomeFuncionario.VisibleIndex = 2
        Me.colNomeFuncionario.Width = 260
        '
        'colValidadeMeses
        '
        Me.colValidadeMeses.Caption = "Validade (meses)"
        Me.colValidadeMeses.FieldName = "ValidadeMeses"
        Me.colValidadeMeses.Name = "colValidadeMeses"
        Me.colValidadeMeses.OptionsColumn.AllowEdit = False
        Me.colValidadeMeses.Visible = True
        Me.colValidadeMeses.VisibleIndex = 3
        Me.colValidadeMeses.Width = 90
        '
        'colDataExame
        '
        Me.colDataExame.Caption = "Data Exame"
        Me.colDataExame.FieldName = "DataExame"
        Me.colDataExame.Name = "colDataExame"
        Me.colDataExame.OptionsColumn.AllowEdit = False
        Me.colDataExame.Visible = True
        Me.colDataExame.VisibleIndex = 4
        Me.colDataExame.Width = 80
        '
        'colDataVencimento
        '
        Me.colDataVencimento.Caption = "Vencimento"
        Me.colDataVencimento.FieldName = "DataVencimento"
        Me.colDataVencimento.Name = "colDataVencimento"
        Me.colDataVencimento.OptionsColumn.AllowEdit = False
        Me.colDataVencimento.Visible = True
        Me.colDataVencimento.VisibleIndex = 5
        Me.colDataVencimento.Width = 80
        '
        'ExameMedicosForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 354)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.exameGridControl)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ExameMedicosForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vencimento dos Exames Médicos [ExameMedicosForm]"
        CType(Me.exameGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.exameGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents sairButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents competenciaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents exameGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents exameGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDigito As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeFuncionario As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValidadeMeses As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataExame As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataVencimento As DevExpress.XtraGrid.Columns.GridColumn
End Class
