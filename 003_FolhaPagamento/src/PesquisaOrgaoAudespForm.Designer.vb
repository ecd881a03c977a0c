<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaOrgaoAudespForm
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
        Me.colCodigoMunicipio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMunicipio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigoEntidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeEntidade = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.consultaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigoMunicipio, Me.colMunicipio, Me.colCodigoEntidade, Me.colNomeEntidade})
        Me.consultaGridView.GridControl = Me.consultaGridControl
        Me.consultaGridView.Name = "consultaGridView"
        Me.consultaGridView.OptionsBehavior.Editable = False
        Me.consultaGridView.OptionsView.ShowAutoFilterRow = True
        Me.consultaGridView.OptionsView.ShowGroupPanel = False
        '
        'colCodigoMunicipio
        '
        Me.colCodigoMunicipio.Caption = "Município"
        Me.colCodigoMunicipio.FieldName = "CodigoMunicipio"
        Me.colCodigoMunicipio.Name = "colCodigoMunicipio"
        Me.colCodigoMunicipio.Visible = True
        Me.colCodigoMunicipio.VisibleIndex = 0
        Me.colCodigoMunicipio.Width = 80
        '
        'colMunicipio
        '
        Me.colMunicipio.Caption = "Nome do Município"
        Me.colMunicipio.FieldName = "Municipio"
        Me.colMunicipio.Name = "colMunicipio"
        Me.colMunicipio.Visible = True
        Me.colMunicipio.VisibleIndex = 1
        Me.colMunicipio.Width = 220
        '
        'colCodigoEntidade
        '
        Me.colCodigoEntidade.Caption = "Entidade"
        Me.colCodigoEntidade.FieldName = "CodigoEntidade"
        Me.colCodigoEntidade.Name = "colCodigoEntidade"
        Me.colCodigoEntidade.Visible = True
        Me.colCodigoEntidade.VisibleIndex = 2
        Me.colCodigoEntidade.Width = 80
        '
        'colNomeEntidade
        '
        Me.colNomeEntidade.Caption = "Nome da Entidade"
        Me.colNomeEntidade.FieldName = "NomeEntidade"
        Me.colNomeEntidade.Name = "colNomeEntidade"
        Me.colNomeEntidade.Visible = True
        Me.colNomeEntidade.VisibleIndex = 3
        Me.colNomeEntidade.Width = 260
        '
        'tituloLabel
        '
        Me.tituloLabel.BackColor = System.Drawing.Color.MidnightBlue
        Me.tituloLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.tituloLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tituloLabel.ForeColor = System.Drawing.Color.White
        Me.tituloLabel.Name = "tituloLabel"
        Me.tituloLabel.Size = New System.Drawing.Size(644, 24)
        Me.tituloLabel.Text = "PESQUISA ÓRGÃO AUDESP  (Tecle ESC para sair)"
        Me.tituloLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PesquisaOrgaoAudespForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 363)
        Me.Controls.Add(Me.consultaGridControl)
        Me.Controls.Add(Me.tituloLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "PesquisaOrgaoAudespForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Órgão Audesp  [PesquisaOrgaoAudespForm]"
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents consultaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents consultaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCodigoMunicipio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMunicipio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigoEntidade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeEntidade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tituloLabel As System.Windows.Forms.Label
End Class
