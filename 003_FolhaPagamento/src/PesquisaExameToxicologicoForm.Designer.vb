<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaExameToxicologicoForm
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.consultaGridControl = New DevExpress.XtraGrid.GridControl()
        Me.consultaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigoDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataExame = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLaboratorioDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tituloLabel = New System.Windows.Forms.Label()
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'consultaGridControl
        '
        Me.consultaGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.consultaGridControl.MainView = Me.consultaGridView
        Me.consultaGridControl.Name = "consultaGridControl"
        Me.consultaGridControl.Size = New System.Drawing.Size(644, 339)
        Me.consultaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.consultaGridView})
        '
        'consultaGridView
        '
        Me.consultaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colId, Me.colCodigoDescricao, Me.colDataExame, Me.colLaboratorioDescricao})
        Me.consultaGridView.GridControl = Me.consultaGridControl
        Me.consultaGridView.Name = "consultaGridView"
        Me.consultaGridView.OptionsBehavior.Editable = False
        Me.consultaGridView.OptionsView.ShowAutoFilterRow = True
        Me.consultaGridView.OptionsView.ShowGroupPanel = False
        '
        'colId
        '
        Me.colId.Caption = "ID"
        Me.colId.FieldName = "ID"
        Me.colId.Name = "colId"
        Me.colId.Visible = True
        Me.colId.VisibleIndex = 0
        Me.colId.Width = 50
        '
        'colCodigoDescricao
        '
        Me.colCodigoDescricao.Caption = "Funcionário"
        Me.colCodigoDescricao.FieldName = "CodigoDescricao"
        Me.colCodigoDescricao.Name = "colCodigoDescricao"
        Me.colCodigoDescricao.Visible = True
        Me.colCodigoDescricao.VisibleIndex = 1
        Me.colCodigoDescricao.Width = 300
        '
        'colDataExame
        '
        Me.colDataExame.Caption = "Data"
        Me.colDataExame.FieldName = "DataExame"
        Me.colDataExame.Name = "colDataExame"
        Me.colDataExame.Visible = True
        Me.colDataExame.VisibleIndex = 2
        Me.colDataExame.Width = 90
        '
        'colLaboratorioDescricao
        '
        Me.colLaboratorioDescricao.Caption = "Laboratório"
        Me.colLaboratorioDescricao.FieldName = "LaboratorioDescricao"
        Me.colLaboratorioDescricao.Name = "colLaboratorioDescricao"
        Me.colLaboratorioDescricao.Visible = True
        Me.colLaboratorioDescricao.VisibleIndex = 3
        Me.colLaboratorioDescricao.Width = 200
        '
        'tituloLabel
        '
        Me.tituloLabel.BackColor = System.Drawing.Color.MidnightBlue
        Me.tituloLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.tituloLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tituloLabel.ForeColor = System.Drawing.Color.White
        Me.tituloLabel.Name = "tituloLabel"
        Me.tituloLabel.Size = New System.Drawing.Size(644, 24)
        Me.tituloLabel.Text = "PESQUISA EXAME TOXICOLÓGICO  (Tecle ESC para sair)"
        Me.tituloLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PesquisaExameToxicologicoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 363)
        Me.Controls.Add(Me.consultaGridControl)
        Me.Controls.Add(Me.tituloLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "PesquisaExameToxicologicoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Exame Toxicológico  [PesquisaExameToxicologicoForm]"
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents consultaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents consultaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigoDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataExame As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLaboratorioDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tituloLabel As System.Windows.Forms.Label
End Class
