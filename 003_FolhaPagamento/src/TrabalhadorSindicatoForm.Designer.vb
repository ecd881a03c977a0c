<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabalhadorSindicatoForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents dataDesfiliacaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents dataFiliacaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents descricaoSindicatoTextBox As System.Windows.Forms.TextBox
    Public WithEvents sindicatoTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrabalhadorSindicatoForm))
        Me.dataDesfiliacaoTextBox = New System.Windows.Forms.TextBox()
        Me.dataFiliacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.descricaoSindicatoTextBox = New System.Windows.Forms.TextBox()
        Me.sindicatoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.sindicalGridControl = New DevExpress.XtraGrid.GridControl()
        Me.TrabalhadorSindicatoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.sindicalGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colIDCADSINDICATO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCNPJ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDATAFILIACAO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDATADESFILIACAO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.pesquisaSindicatoButton = New System.Windows.Forms.Button()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.incluirButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.voltarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel.SuspendLayout()
        CType(Me.sindicalGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrabalhadorSindicatoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sindicalGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'dataDesfiliacaoTextBox
        '
        Me.dataDesfiliacaoTextBox.AcceptsReturn = True
        Me.dataDesfiliacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataDesfiliacaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataDesfiliacaoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataDesfiliacaoTextBox.Location = New System.Drawing.Point(407, 24)
        Me.dataDesfiliacaoTextBox.MaxLength = 0
        Me.dataDesfiliacaoTextBox.Name = "dataDesfiliacaoTextBox"
        Me.dataDesfiliacaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataDesfiliacaoTextBox.Size = New System.Drawing.Size(81, 21)
        Me.dataDesfiliacaoTextBox.TabIndex = 3
        Me.dataDesfiliacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataFiliacaoTextBox
        '
        Me.dataFiliacaoTextBox.AcceptsReturn = True
        Me.dataFiliacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataFiliacaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataFiliacaoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataFiliacaoTextBox.Location = New System.Drawing.Point(330, 24)
        Me.dataFiliacaoTextBox.MaxLength = 0
        Me.dataFiliacaoTextBox.Name = "dataFiliacaoTextBox"
        Me.dataFiliacaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataFiliacaoTextBox.Size = New System.Drawing.Size(71, 21)
        Me.dataFiliacaoTextBox.TabIndex = 2
        Me.dataFiliacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(404, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Data Desfiliação"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(327, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Data Filiação*"
        '
        'descricaoSindicatoTextBox
        '
        Me.descricaoSindicatoTextBox.AcceptsReturn = True
        Me.descricaoSindicatoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSindicatoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoSindicatoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoSindicatoTextBox.Location = New System.Drawing.Point(91, 24)
        Me.descricaoSindicatoTextBox.MaxLength = 0
        Me.descricaoSindicatoTextBox.Name = "descricaoSindicatoTextBox"
        Me.descricaoSindicatoTextBox.ReadOnly = True
        Me.descricaoSindicatoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoSindicatoTextBox.Size = New System.Drawing.Size(233, 21)
        Me.descricaoSindicatoTextBox.TabIndex = 1
        '
        'sindicatoTextBox
        '
        Me.sindicatoTextBox.AcceptsReturn = True
        Me.sindicatoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.sindicatoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sindicatoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sindicatoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.sindicatoTextBox.MaxLength = 0
        Me.sindicatoTextBox.Name = "sindicatoTextBox"
        Me.sindicatoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sindicatoTextBox.Size = New System.Drawing.Size(51, 21)
        Me.sindicatoTextBox.TabIndex = 0
        Me.sindicatoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Sindicato*"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.sindicalGridControl)
        Me.principalPanel.Controls.Add(Me.pesquisaSindicatoButton)
        Me.principalPanel.Controls.Add(Me.descricaoSindicatoTextBox)
        Me.principalPanel.Controls.Add(Me.dataDesfiliacaoTextBox)
        Me.principalPanel.Controls.Add(Me.dataFiliacaoTextBox)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.sindicatoTextBox)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(500, 229)
        Me.principalPanel.TabIndex = 14
        '
        'sindicalGridControl
        '
        Me.sindicalGridControl.DataSource = Me.TrabalhadorSindicatoBindingSource
        Me.sindicalGridControl.Location = New System.Drawing.Point(9, 53)
        Me.sindicalGridControl.MainView = Me.sindicalGridView
        Me.sindicalGridControl.Name = "sindicalGridControl"
        Me.sindicalGridControl.Size = New System.Drawing.Size(479, 166)
        Me.sindicalGridControl.TabIndex = 92
        Me.sindicalGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.sindicalGridView})
        '
        'TrabalhadorSindicatoBindingSource
        '
        Me.TrabalhadorSindicatoBindingSource.DataSource = GetType(Business.TrabalhadorSindicato)
        '
        'sindicalGridView
        '
        Me.sindicalGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colIDCADSINDICATO, Me.colNome, Me.colCNPJ, Me.colDATAFILIACAO, Me.colDATADESFILIACAO, Me.colCodigo})
        Me.sindicalGridView.GridControl = Me.sindicalGridControl
        Me.sindicalGridView.Name = "sindicalGridView"
        Me.sindicalGridView.OptionsBehavior.Editable = False
        Me.sindicalGridView.OptionsView.ColumnAutoWidth = False
        Me.sindicalGridView.OptionsView.ShowGroupPanel = False
        Me.sindicalGridView.OptionsView.ShowIndicator = False
        Me.sindicalGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colCNPJ, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colIDCADSINDICATO
        '
        Me.colIDCADSINDICATO.Caption = "Código"
        Me.colIDCADSINDICATO.FieldName = "IDCADSINDICATO"
        Me.colIDCADSINDICATO.Name = "colIDCADSINDICATO"
        Me.colIDCADSINDICATO.Visible = True
        Me.colIDCADSINDICATO.VisibleIndex = 0
        Me.colIDCADSINDICATO.Width = 59
        '
        'colNome
        '
        Me.colNome.Caption = "Descrição"
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 1
        Me.colNome.Width = 230
        '
        'colCNPJ
        '
        Me.colCNPJ.FieldName = "CNPJ"
        Me.colCNPJ.Name = "colCNPJ"
        Me.colCNPJ.Visible = True
        Me.colCNPJ.VisibleIndex = 2
        Me.colCNPJ.Width = 106
        '
        'colDATAFILIACAO
        '
        Me.colDATAFILIACAO.Caption = "Data Filiação"
        Me.colDATAFILIACAO.FieldName = "DATAFILIACAO"
        Me.colDATAFILIACAO.Name = "colDATAFILIACAO"
        Me.colDATAFILIACAO.Visible = True
        Me.colDATAFILIACAO.VisibleIndex = 3
        Me.colDATAFILIACAO.Width = 83
        '
        'colDATADESFILIACAO
        '
        Me.colDATADESFILIACAO.Caption = "Data Desfiliação"
        Me.colDATADESFILIACAO.FieldName = "DATADESFILIACAO"
        Me.colDATADESFILIACAO.Name = "colDATADESFILIACAO"
        Me.colDATADESFILIACAO.Visible = True
        Me.colDATADESFILIACAO.VisibleIndex = 4
        Me.colDATADESFILIACAO.Width = 105
        '
        'colCodigo
        '
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        '
        'pesquisaSindicatoButton
        '
        Me.pesquisaSindicatoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesquisaSindicatoButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisaSindicatoButton.Location = New System.Drawing.Point(63, 23)
        Me.pesquisaSindicatoButton.Name = "pesquisaSindicatoButton"
        Me.pesquisaSindicatoButton.Size = New System.Drawing.Size(25, 23)
        Me.pesquisaSindicatoButton.TabIndex = 88
        Me.pesquisaSindicatoButton.UseVisualStyleBackColor = True
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.incluirButton, Me.excluirButton, Me.ToolStripSeparator1, Me.voltarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(524, 25)
        Me.botoesToolStrip.TabIndex = 15
        Me.botoesToolStrip.Text = "ToolStrip1"
        '
        'incluirButton
        '
        Me.incluirButton.Image = My.Resources.Resources.add
        Me.incluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.incluirButton.Name = "incluirButton"
        Me.incluirButton.Size = New System.Drawing.Size(56, 22)
        Me.incluirButton.Text = "&Incluir"
        '
        'excluirButton
        '
        Me.excluirButton.Enabled = False
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'voltarButton
        '
        Me.voltarButton.Image = My.Resources.Resources.go_back
        Me.voltarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.voltarButton.Name = "voltarButton"
        Me.voltarButton.Size = New System.Drawing.Size(55, 22)
        Me.voltarButton.Text = "&Voltar"
        '
        'TrabalhadorSindicatoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(524, 268)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 27)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TrabalhadorSindicatoForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filiação Sindical do Trabalhador [TrabalhadorSindicatoForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.sindicalGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrabalhadorSindicatoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sindicalGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents pesquisaSindicatoButton As System.Windows.Forms.Button
    Friend WithEvents sindicalGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents sindicalGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents incluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents voltarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TrabalhadorSindicatoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colIDCADSINDICATO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCNPJ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDATAFILIACAO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDATADESFILIACAO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
End Class
