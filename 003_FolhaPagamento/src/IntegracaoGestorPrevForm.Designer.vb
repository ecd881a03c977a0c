<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntegracaoGestorPrevForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.integrarButton = New System.Windows.Forms.ToolStripButton()
        Me.sairButton = New System.Windows.Forms.ToolStripButton()
        Me.resultadoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.resultadoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTipo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMatricula = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSituacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObservacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.resultadoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.resultadoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.integrarButton, Me.sairButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(860, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'integrarButton
        '
        Me.integrarButton.Name = "integrarButton"
        Me.integrarButton.Text = "&Integrar"
        '
        'sairButton
        '
        Me.sairButton.Name = "sairButton"
        Me.sairButton.Text = "Sai&r"
        '
        'resultadoGridControl
        '
        Me.resultadoGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.resultadoGridControl.MainView = Me.resultadoGridView
        Me.resultadoGridControl.Name = "resultadoGridControl"
        Me.resultadoGridControl.TabIndex = 1
        Me.resultadoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.resultadoGridView})
        '
        'resultadoGridView
        '
        Me.resultadoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTipo, Me.colMatricula, Me.colNome, Me.colCPF, Me.colSituacao, Me.colObservacao})
        Me.resultadoGridView.GridControl = Me.resultadoGridControl
        Me.resultadoGridView.Name = "resultadoGridView"
        Me.resultadoGridView.OptionsBehavior.Editable = False
        Me.resultadoGridView.OptionsView.ShowGroupPanel = False
        '
        'colTipo
        '
        Me.colTipo.Caption = "Tipo"
        Me.colTipo.FieldName = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.Visible = True
        Me.colTipo.VisibleIndex = 0
        Me.colTipo.Width = 70
        '
        'colMatricula
        '
        Me.colMatricula.Caption = "Matrícula"
        Me.colMatricula.FieldName = "Matricula"
        Me.colMatricula.Name = "colMatricula"
        Me.colMatricula.Visible = True
        Me.colMatricula.VisibleIndex = 1
        Me.colMatricula.Width = 70
        '
        'colNome
        '
        Me.colNome.Caption = "Nome"
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 2
        Me.colNome.Width = 220
        '
        'colCPF
        '
        Me.colCPF.Caption = "CPF"
        Me.colCPF.FieldName = "CPF"
        Me.colCPF.Name = "colCPF"
        Me.colCPF.Visible = True
        Me.colCPF.VisibleIndex = 3
        Me.colCPF.Width = 100
        '
        'colSituacao
        '
        Me.colSituacao.Caption = "Situação"
        Me.colSituacao.FieldName = "Situacao"
        Me.colSituacao.Name = "colSituacao"
        Me.colSituacao.Visible = True
        Me.colSituacao.VisibleIndex = 4
        Me.colSituacao.Width = 110
        '
        'colObservacao
        '
        Me.colObservacao.Caption = "Observação"
        Me.colObservacao.FieldName = "Observacao"
        Me.colObservacao.Name = "colObservacao"
        Me.colObservacao.Visible = True
        Me.colObservacao.VisibleIndex = 5
        Me.colObservacao.Width = 260
        '
        'IntegracaoGestorPrevForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 420)
        Me.Controls.Add(Me.resultadoGridControl)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.KeyPreview = True
        Me.Name = "IntegracaoGestorPrevForm"
        Me.Text = "Integração GestorPrev  [IntegracaoGestorPrevForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.resultadoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.resultadoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents integrarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents sairButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents resultadoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents resultadoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTipo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMatricula As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCPF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSituacao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObservacao As DevExpress.XtraGrid.Columns.GridColumn
End Class
