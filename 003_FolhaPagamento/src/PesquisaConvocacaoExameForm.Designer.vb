<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaConvocacaoExameForm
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
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChapa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colExame = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHora = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.consultaGridControl.Size = New System.Drawing.Size(560, 339)
        Me.consultaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.consultaGridView})
        '
        'consultaGridView
        '
        Me.consultaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colChapa, Me.colExame, Me.colData, Me.colHora})
        Me.consultaGridView.GridControl = Me.consultaGridControl
        Me.consultaGridView.Name = "consultaGridView"
        Me.consultaGridView.OptionsBehavior.Editable = False
        Me.consultaGridView.OptionsView.ShowAutoFilterRow = True
        Me.consultaGridView.OptionsView.ShowGroupPanel = False
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Código"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 0
        Me.colCodigo.Width = 80
        '
        'colChapa
        '
        Me.colChapa.Caption = "Funcionário"
        Me.colChapa.FieldName = "Chapa"
        Me.colChapa.Name = "colChapa"
        Me.colChapa.Visible = True
        Me.colChapa.VisibleIndex = 1
        Me.colChapa.Width = 90
        '
        'colExame
        '
        Me.colExame.Caption = "Exame"
        Me.colExame.FieldName = "Exame"
        Me.colExame.Name = "colExame"
        Me.colExame.Visible = True
        Me.colExame.VisibleIndex = 2
        Me.colExame.Width = 80
        '
        'colData
        '
        Me.colData.Caption = "Data"
        Me.colData.FieldName = "Data"
        Me.colData.Name = "colData"
        Me.colData.Visible = True
        Me.colData.VisibleIndex = 3
        Me.colData.Width = 90
        '
        'colHora
        '
        Me.colHora.Caption = "Hora"
        Me.colHora.FieldName = "Hora"
        Me.colHora.Name = "colHora"
        Me.colHora.Visible = True
        Me.colHora.VisibleIndex = 4
        Me.colHora.Width = 70
        '
        'tituloLabel
        '
        Me.tituloLabel.BackColor = System.Drawing.Color.MidnightBlue
        Me.tituloLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.tituloLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tituloLabel.ForeColor = System.Drawing.Color.White
        Me.tituloLabel.Name = "tituloLabel"
        Me.tituloLabel.Size = New System.Drawing.Size(560, 24)
        Me.tituloLabel.Text = "PESQUISA CONVOCAÇÃO PARA EXAME  (Tecle ESC para sair)"
        Me.tituloLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PesquisaConvocacaoExameForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 363)
        Me.Controls.Add(Me.consultaGridControl)
        Me.Controls.Add(Me.tituloLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "PesquisaConvocacaoExameForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Convocação para Exame  [PesquisaConvocacaoExameForm]"
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents consultaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents consultaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChapa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colExame As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHora As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tituloLabel As System.Windows.Forms.Label
End Class
