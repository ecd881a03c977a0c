<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaEspecialidadeForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PesquisaEspecialidadeForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuncao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.especialidadeGridControl = New DevExpress.XtraGrid.GridControl()
        Me.EspecialidadeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.especialidadeGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cFuncao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEspecialidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVagas = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCBO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.especialidadeGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EspecialidadeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.especialidadeGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(521, 344)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Tecla Esc para sair"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Descrição"
        Me.GridColumn1.FieldName = "Descricao"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 244
        '
        'colFuncao
        '
        Me.colFuncao.Caption = "Função"
        Me.colFuncao.FieldName = "Funcao"
        Me.colFuncao.Name = "colFuncao"
        Me.colFuncao.Visible = True
        Me.colFuncao.VisibleIndex = 0
        Me.colFuncao.Width = 61
        '
        'especialidadeGridControl
        '
        Me.especialidadeGridControl.DataSource = Me.EspecialidadeBindingSource
        Me.especialidadeGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.especialidadeGridControl.Location = New System.Drawing.Point(0, 24)
        Me.especialidadeGridControl.MainView = Me.especialidadeGridView
        Me.especialidadeGridControl.Name = "especialidadeGridControl"
        Me.especialidadeGridControl.Size = New System.Drawing.Size(680, 339)
        Me.especialidadeGridControl.TabIndex = 22
        Me.especialidadeGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.especialidadeGridView})
        '
        'EspecialidadeBindingSource
        '
        Me.EspecialidadeBindingSource.DataSource = GetType(Business.Especialidade)
        '
        'especialidadeGridView
        '
        Me.especialidadeGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.especialidadeGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.especialidadeGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.cFuncao, Me.colEspecialidade, Me.colNome, Me.colVagas, Me.colCBO})
        Me.especialidadeGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.especialidadeGridView.GridControl = Me.especialidadeGridControl
        Me.especialidadeGridView.Name = "especialidadeGridView"
        Me.especialidadeGridView.OptionsBehavior.Editable = False
        Me.especialidadeGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.especialidadeGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.especialidadeGridView.OptionsView.ShowAutoFilterRow = True
        Me.especialidadeGridView.OptionsView.ShowGroupPanel = False
        Me.especialidadeGridView.OptionsView.ShowIndicator = False
        '
        'cFuncao
        '
        Me.cFuncao.Caption = "Função"
        Me.cFuncao.FieldName = "Funcao"
        Me.cFuncao.Name = "cFuncao"
        Me.cFuncao.Visible = True
        Me.cFuncao.VisibleIndex = 0
        Me.cFuncao.Width = 47
        '
        'colEspecialidade
        '
        Me.colEspecialidade.FieldName = "Especialidade"
        Me.colEspecialidade.Name = "colEspecialidade"
        Me.colEspecialidade.Visible = True
        Me.colEspecialidade.VisibleIndex = 1
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 2
        Me.colNome.Width = 345
        '
        'colVagas
        '
        Me.colVagas.FieldName = "Vagas"
        Me.colVagas.Name = "colVagas"
        Me.colVagas.Visible = True
        Me.colVagas.VisibleIndex = 3
        Me.colVagas.Width = 97
        '
        'colCBO
        '
        Me.colCBO.FieldName = "CBO"
        Me.colCBO.Name = "colCBO"
        Me.colCBO.Visible = True
        Me.colCBO.VisibleIndex = 4
        Me.colCBO.Width = 90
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
        Me.Label2.TabIndex = 383
        Me.Label2.Text = "PESQUISA DE ESPECIALIDADE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.LabelControl3.TabIndex = 384
        Me.LabelControl3.Text = "Tecle ESC para sair"
        '
        'PesquisaEspecialidadeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(680, 363)
        Me.Controls.Add(Me.especialidadeGridControl)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PesquisaEspecialidadeForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa de Especialidade"
        CType(Me.especialidadeGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EspecialidadeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.especialidadeGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuncao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents especialidadeGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents especialidadeGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents EspecialidadeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents cFuncao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEspecialidade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVagas As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCBO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
End Class
