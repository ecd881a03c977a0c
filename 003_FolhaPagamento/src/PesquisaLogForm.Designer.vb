<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaLogForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PesquisaLogForm))
        Me.logGridControl = New DevExpress.XtraGrid.GridControl()
        Me.LogBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.logGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChapa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.logGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'logGridControl
        '
        Me.logGridControl.DataSource = Me.LogBindingSource
        Me.logGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.logGridControl.Location = New System.Drawing.Point(0, 24)
        Me.logGridControl.MainView = Me.logGridView
        Me.logGridControl.Name = "logGridControl"
        Me.logGridControl.Size = New System.Drawing.Size(680, 339)
        Me.logGridControl.TabIndex = 393
        Me.logGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.logGridView})
        '
        'LogBindingSource
        '
        Me.LogBindingSource.DataSource = GetType(Business.Log)
        '
        'logGridView
        '
        Me.logGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.logGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.logGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChapa, Me.colNome})
        Me.logGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.logGridView.GridControl = Me.logGridControl
        Me.logGridView.Name = "logGridView"
        Me.logGridView.OptionsBehavior.Editable = False
        Me.logGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.logGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.logGridView.OptionsView.ShowAutoFilterRow = True
        Me.logGridView.OptionsView.ShowGroupPanel = False
        Me.logGridView.OptionsView.ShowIndicator = False
        '
        'colChapa
        '
        Me.colChapa.Caption = "Código"
        Me.colChapa.FieldName = "Chapa"
        Me.colChapa.Name = "colChapa"
        Me.colChapa.Visible = True
        Me.colChapa.VisibleIndex = 0
        Me.colChapa.Width = 49
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 1
        Me.colNome.Width = 629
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
        Me.Label2.Text = "PESQUISA FUNCIONÁRIO LOG"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(521, 344)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 16)
        Me.Label1.TabIndex = 394
        Me.Label1.Text = "Tecla Esc para sair"
        '
        'PesquisaLogForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 363)
        Me.Controls.Add(Me.logGridControl)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PesquisaLogForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Funcionário Log  [PesquisaLogForm]"
        CType(Me.logGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents logGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents logGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LogBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colChapa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn

End Class
