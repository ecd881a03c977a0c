<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaUsoEpiForm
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
        Me.colChapa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeFuncionario = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSecao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuncao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocalTrabalho = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.consultaGridControl.Size = New System.Drawing.Size(594, 339)
        Me.consultaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.consultaGridView})
        '
        'consultaGridView
        '
        Me.consultaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChapa, Me.colNomeFuncionario, Me.colSecao, Me.colFuncao, Me.colLocalTrabalho})
        Me.consultaGridView.GridControl = Me.consultaGridControl
        Me.consultaGridView.Name = "consultaGridView"
        Me.consultaGridView.OptionsBehavior.Editable = False
        Me.consultaGridView.OptionsView.ShowAutoFilterRow = True
        Me.consultaGridView.OptionsView.ShowGroupPanel = False
        '
        'colChapa
        '
        Me.colChapa.Caption = "Funcionário"
        Me.colChapa.FieldName = "Chapa"
        Me.colChapa.Name = "colChapa"
        Me.colChapa.Visible = True
        Me.colChapa.VisibleIndex = 0
        Me.colChapa.Width = 80
        '
        'colNomeFuncionario
        '
        Me.colNomeFuncionario.Caption = "Nome"
        Me.colNomeFuncionario.FieldName = "NomeFuncionario"
        Me.colNomeFuncionario.Name = "colNomeFuncionario"
        Me.colNomeFuncionario.Visible = True
        Me.colNomeFuncionario.VisibleIndex = 1
        Me.colNomeFuncionario.Width = 300
        '
        'colSecao
        '
        Me.colSecao.Caption = "Seção"
        Me.colSecao.FieldName = "Secao"
        Me.colSecao.Name = "colSecao"
        Me.colSecao.Visible = True
        Me.colSecao.VisibleIndex = 2
        Me.colSecao.Width = 70
        '
        'colFuncao
        '
        Me.colFuncao.Caption = "Função"
        Me.colFuncao.FieldName = "Funcao"
        Me.colFuncao.Name = "colFuncao"
        Me.colFuncao.Visible = True
        Me.colFuncao.VisibleIndex = 3
        Me.colFuncao.Width = 70
        '
        'colLocalTrabalho
        '
        Me.colLocalTrabalho.Caption = "Local"
        Me.colLocalTrabalho.FieldName = "LocalTrabalho"
        Me.colLocalTrabalho.Name = "colLocalTrabalho"
        Me.colLocalTrabalho.Visible = True
        Me.colLocalTrabalho.VisibleIndex = 4
        Me.colLocalTrabalho.Width = 70
        '
        'tituloLabel
        '
        Me.tituloLabel.BackColor = System.Drawing.Color.MidnightBlue
        Me.tituloLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.tituloLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tituloLabel.ForeColor = System.Drawing.Color.White
        Me.tituloLabel.Name = "tituloLabel"
        Me.tituloLabel.Size = New System.Drawing.Size(594, 24)
        Me.tituloLabel.Text = "PESQUISA USO DE EPI  (Tecle ESC para sair)"
        Me.tituloLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PesquisaUsoEpiForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 363)
        Me.Controls.Add(Me.consultaGridControl)
        Me.Controls.Add(Me.tituloLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "PesquisaUsoEpiForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Uso de EPI  [PesquisaUsoEpiForm]"
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents consultaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents consultaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChapa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeFuncionario As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSecao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuncao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocalTrabalho As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tituloLabel As System.Windows.Forms.Label
End Class
