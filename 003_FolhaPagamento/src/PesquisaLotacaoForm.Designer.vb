<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaLotacaoForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PesquisaLotacaoForm))
        Me.lotacaoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.LotacaoHistoricoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.lotacaoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.lotacaoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LotacaoHistoricoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lotacaoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lotacaoGridControl
        '
        Me.lotacaoGridControl.DataSource = Me.LotacaoHistoricoBindingSource
        Me.lotacaoGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lotacaoGridControl.Location = New System.Drawing.Point(0, 24)
        Me.lotacaoGridControl.MainView = Me.lotacaoGridView
        Me.lotacaoGridControl.Name = "lotacaoGridControl"
        Me.lotacaoGridControl.Size = New System.Drawing.Size(680, 339)
        Me.lotacaoGridControl.TabIndex = 392
        Me.lotacaoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.lotacaoGridView})
        '
        'LotacaoHistoricoBindingSource
        '
        Me.LotacaoHistoricoBindingSource.DataSource = GetType(Business.LotacaoHistorico)
        '
        'lotacaoGridView
        '
        Me.lotacaoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lotacaoGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.lotacaoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colDescricao})
        Me.lotacaoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.lotacaoGridView.GridControl = Me.lotacaoGridControl
        Me.lotacaoGridView.Name = "lotacaoGridView"
        Me.lotacaoGridView.OptionsBehavior.Editable = False
        Me.lotacaoGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.lotacaoGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.lotacaoGridView.OptionsView.ShowAutoFilterRow = True
        Me.lotacaoGridView.OptionsView.ShowGroupPanel = False
        Me.lotacaoGridView.OptionsView.ShowIndicator = False
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Código"
        Me.colCodigo.FieldName = "Chapa"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 0
        Me.colCodigo.Width = 54
        '
        'colDescricao
        '
        Me.colDescricao.Caption = "Nome"
        Me.colDescricao.FieldName = "Nome"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 1
        Me.colDescricao.Width = 624
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(680, 24)
        Me.Label2.TabIndex = 393
        Me.Label2.Text = "PESQUISA DE LOTAÇÃO/HISTÓRICO"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PesquisaLotacaoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 363)
        Me.Controls.Add(Me.lotacaoGridControl)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PesquisaLotacaoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa de Lotação/Histórico  [PesquisaLotacaoForm]"
        CType(Me.lotacaoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LotacaoHistoricoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lotacaoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lotacaoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents lotacaoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LotacaoHistoricoBindingSource As System.Windows.Forms.BindingSource
End Class
