<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaCNAEForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PesquisaCNAEForm))
        Me.consultaGridControl = New DevExpress.XtraGrid.GridControl()
        Me.consultaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CNAEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.colCodigoCNAE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoCNAE = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNAEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'consultaGridControl
        '
        Me.consultaGridControl.DataSource = Me.CNAEBindingSource
        Me.consultaGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.consultaGridControl.Location = New System.Drawing.Point(0, 24)
        Me.consultaGridControl.MainView = Me.consultaGridView
        Me.consultaGridControl.Name = "consultaGridControl"
        Me.consultaGridControl.Size = New System.Drawing.Size(680, 339)
        Me.consultaGridControl.TabIndex = 393
        Me.consultaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.consultaGridView})
        '
        'consultaGridView
        '
        Me.consultaGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.consultaGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.consultaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigoCNAE, Me.colDescricaoCNAE})
        Me.consultaGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.consultaGridView.GridControl = Me.consultaGridControl
        Me.consultaGridView.Name = "consultaGridView"
        Me.consultaGridView.OptionsBehavior.Editable = False
        Me.consultaGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.consultaGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.consultaGridView.OptionsView.ShowAutoFilterRow = True
        Me.consultaGridView.OptionsView.ShowGroupPanel = False
        Me.consultaGridView.OptionsView.ShowIndicator = False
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
        Me.Label2.Text = "PESQUISA CÓDIGO CNAE"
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
        'GridColumn1
        '
        Me.GridColumn1.FieldName = "CodigoCNAE"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 87
        '
        'CNAEBindingSource
        '
        Me.CNAEBindingSource.DataSource = GetType(Business.CNAE)
        '
        'colCodigoCNAE
        '
        Me.colCodigoCNAE.Caption = "Código CNAE"
        Me.colCodigoCNAE.FieldName = "CodigoCNAE"
        Me.colCodigoCNAE.Name = "colCodigoCNAE"
        Me.colCodigoCNAE.Visible = True
        Me.colCodigoCNAE.VisibleIndex = 0
        Me.colCodigoCNAE.Width = 86
        '
        'colDescricaoCNAE
        '
        Me.colDescricaoCNAE.Caption = "Descrição do CNAE"
        Me.colDescricaoCNAE.FieldName = "DescricaoCNAE"
        Me.colDescricaoCNAE.Name = "colDescricaoCNAE"
        Me.colDescricaoCNAE.Visible = True
        Me.colDescricaoCNAE.VisibleIndex = 1
        Me.colDescricaoCNAE.Width = 592
        '
        'PesquisaCNAEForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 363)
        Me.Controls.Add(Me.consultaGridControl)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PesquisaCNAEForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Código CNAE  [PesquisaCNAEForm]"
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNAEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents consultaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents consultaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CNAEBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colCodigoCNAE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricaoCNAE As DevExpress.XtraGrid.Columns.GridColumn
End Class
