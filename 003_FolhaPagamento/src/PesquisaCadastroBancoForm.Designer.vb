<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaCadastroBancoForm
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
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAgencia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeAgencia = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.consultaGridControl.Size = New System.Drawing.Size(634, 339)
        Me.consultaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.consultaGridView})
        '
        'consultaGridView
        '
        Me.consultaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colDescricao, Me.colAgencia, Me.colNomeAgencia})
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
        'colDescricao
        '
        Me.colDescricao.Caption = "Banco"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 1
        Me.colDescricao.Width = 220
        '
        'colAgencia
        '
        Me.colAgencia.Caption = "Nº Agência"
        Me.colAgencia.FieldName = "Agencia"
        Me.colAgencia.Name = "colAgencia"
        Me.colAgencia.Visible = True
        Me.colAgencia.VisibleIndex = 2
        Me.colAgencia.Width = 90
        '
        'colNomeAgencia
        '
        Me.colNomeAgencia.Caption = "Agência"
        Me.colNomeAgencia.FieldName = "NomeAgencia"
        Me.colNomeAgencia.Name = "colNomeAgencia"
        Me.colNomeAgencia.Visible = True
        Me.colNomeAgencia.VisibleIndex = 3
        Me.colNomeAgencia.Width = 240
        '
        'tituloLabel
        '
        Me.tituloLabel.BackColor = System.Drawing.Color.MidnightBlue
        Me.tituloLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.tituloLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tituloLabel.ForeColor = System.Drawing.Color.White
        Me.tituloLabel.Name = "tituloLabel"
        Me.tituloLabel.Size = New System.Drawing.Size(634, 24)
        Me.tituloLabel.Text = "PESQUISA AGÊNCIA DO BANCO  (Tecle ESC para sair)"
        Me.tituloLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PesquisaCadastroBancoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 363)
        Me.Controls.Add(Me.consultaGridControl)
        Me.Controls.Add(Me.tituloLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "PesquisaCadastroBancoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Agência do Banco  [PesquisaCadastroBancoForm]"
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents consultaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents consultaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAgencia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeAgencia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tituloLabel As System.Windows.Forms.Label
End Class
