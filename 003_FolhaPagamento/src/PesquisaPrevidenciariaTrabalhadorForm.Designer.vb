<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaPrevidenciariaTrabalhadorForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PesquisaPrevidenciariaTrabalhadorForm))
        Me.trabalhadorGridControl = New DevExpress.XtraGrid.GridControl()
        Me.trabalhadorGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrevidenciariaTrabalhadorBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.trabalhadorGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trabalhadorGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrevidenciariaTrabalhadorBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'trabalhadorGridControl
        '
        Me.trabalhadorGridControl.DataSource = Me.PrevidenciariaTrabalhadorBindingSource
        Me.trabalhadorGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trabalhadorGridControl.Location = New System.Drawing.Point(0, 24)
        Me.trabalhadorGridControl.MainView = Me.trabalhadorGridView
        Me.trabalhadorGridControl.Name = "trabalhadorGridControl"
        Me.trabalhadorGridControl.Size = New System.Drawing.Size(680, 339)
        Me.trabalhadorGridControl.TabIndex = 393
        Me.trabalhadorGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.trabalhadorGridView})
        '
        'trabalhadorGridView
        '
        Me.trabalhadorGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.trabalhadorGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.trabalhadorGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colDescricao})
        Me.trabalhadorGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.trabalhadorGridView.GridControl = Me.trabalhadorGridControl
        Me.trabalhadorGridView.Name = "trabalhadorGridView"
        Me.trabalhadorGridView.OptionsBehavior.Editable = False
        Me.trabalhadorGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.trabalhadorGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.trabalhadorGridView.OptionsView.ShowAutoFilterRow = True
        Me.trabalhadorGridView.OptionsView.ShowGroupPanel = False
        Me.trabalhadorGridView.OptionsView.ShowIndicator = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.MidnightBlue
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(579, 6)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl3.TabIndex = 396
        Me.LabelControl3.Text = "Tecle ESC para sair"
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
        Me.Label2.TabIndex = 395
        Me.Label2.Text = "PESQUISA PREVIDENCIÁRIA DO TRABALHADOR"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(521, 344)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 16)
        Me.Label1.TabIndex = 394
        Me.Label1.Text = "Tecla Esc para sair"
        '
        'PrevidenciariaTrabalhadorBindingSource
        '
        Me.PrevidenciariaTrabalhadorBindingSource.DataSource = GetType(Business.PrevidenciariaTrabalhador)
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Código"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 0
        Me.colCodigo.Width = 48
        '
        'colDescricao
        '
        Me.colDescricao.Caption = "Descrição"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 1
        Me.colDescricao.Width = 630
        '
        'PesquisaPrevidenciariaTrabalhadorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 363)
        Me.Controls.Add(Me.trabalhadorGridControl)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PesquisaPrevidenciariaTrabalhadorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Previdenciária do Trabalhador  [PesquisaPrevidenciariaTrabalhadorForm]"
        CType(Me.trabalhadorGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trabalhadorGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrevidenciariaTrabalhadorBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents trabalhadorGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents trabalhadorGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrevidenciariaTrabalhadorBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
End Class
