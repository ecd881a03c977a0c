<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmManutencaoConvenio
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents descricaoConvenioTextBox As System.Windows.Forms.TextBox
    Public WithEvents convenioTextBox As System.Windows.Forms.TextBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmManutencaoConvenio))
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.agenciaGridControl = New DevExpress.XtraGrid.GridControl
        Me.AgenciaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.agenciaGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colSelecionado1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCOD_BANCO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDescricao1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCodigo1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAgencia = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colNomeAgencia = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.secaoGridControl = New DevExpress.XtraGrid.GridControl
        Me.SecaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.secaoGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSelecionado = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.pesquisarButton = New System.Windows.Forms.Button
        Me.descricaoConvenioTextBox = New System.Windows.Forms.TextBox
        Me.convenioTextBox = New System.Windows.Forms.TextBox
        Me.principalPanel = New System.Windows.Forms.Panel
        Me.apenasRegistroCheckBox = New System.Windows.Forms.CheckBox
        Me.marcaTodosAgenciaCheckBox = New System.Windows.Forms.CheckBox
        Me.marcaTodosSecaoCheckBox = New System.Windows.Forms.CheckBox
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip
        Me.confirmarButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Frame4.SuspendLayout()
        CType(Me.agenciaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AgenciaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.agenciaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.secaoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secaoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.agenciaGridControl)
        Me.Frame4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 404)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(754, 220)
        Me.Frame4.TabIndex = 10
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Agências"
        '
        'agenciaGridControl
        '
        Me.agenciaGridControl.DataSource = Me.AgenciaBindingSource
        Me.agenciaGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.agenciaGridControl.Location = New System.Drawing.Point(3, 17)
        Me.agenciaGridControl.MainView = Me.agenciaGridView
        Me.agenciaGridControl.Name = "agenciaGridControl"
        Me.agenciaGridControl.Size = New System.Drawing.Size(748, 200)
        Me.agenciaGridControl.TabIndex = 26
        Me.agenciaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.agenciaGridView})
        '
        'AgenciaBindingSource
        '
        Me.AgenciaBindingSource.DataSource = GetType(Business.Agencia)
        '
        'agenciaGridView
        '
        Me.agenciaGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.agenciaGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.agenciaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSelecionado1, Me.colCOD_BANCO, Me.colDescricao1, Me.colCodigo1, Me.colAgencia, Me.colNomeAgencia})
        Me.agenciaGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.agenciaGridView.GridControl = Me.agenciaGridControl
        Me.agenciaGridView.Name = "agenciaGridView"
        Me.agenciaGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.agenciaGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.agenciaGridView.OptionsView.ShowAutoFilterRow = True
        Me.agenciaGridView.OptionsView.ShowGroupPanel = False
        Me.agenciaGridView.OptionsView.ShowIndicator = False
        '
        'colSelecionado1
        '
        Me.colSelecionado1.Caption = " "
        Me.colSelecionado1.FieldName = "Selecionado"
        Me.colSelecionado1.Name = "colSelecionado1"
        Me.colSelecionado1.Visible = True
        Me.colSelecionado1.VisibleIndex = 0
        Me.colSelecionado1.Width = 30
        '
        'colCOD_BANCO
        '
        Me.colCOD_BANCO.Caption = "Banco"
        Me.colCOD_BANCO.FieldName = "COD_BANCO"
        Me.colCOD_BANCO.Name = "colCOD_BANCO"
        Me.colCOD_BANCO.Visible = True
        Me.colCOD_BANCO.VisibleIndex = 1
        Me.colCOD_BANCO.Width = 67
        '
        'colDescricao1
        '
        Me.colDescricao1.Caption = "Nome do Banco"
        Me.colDescricao1.FieldName = "Descricao"
        Me.colDescricao1.Name = "colDescricao1"
        Me.colDescricao1.Visible = True
        Me.colDescricao1.VisibleIndex = 2
        Me.colDescricao1.Width = 234
        '
        'colCodigo1
        '
        Me.colCodigo1.Caption = "Código"
        Me.colCodigo1.FieldName = "Codigo"
        Me.colCodigo1.Name = "colCodigo1"
        Me.colCodigo1.Visible = True
        Me.colCodigo1.VisibleIndex = 3
        Me.colCodigo1.Width = 72
        '
        'colAgencia
        '
        Me.colAgencia.Caption = "Agência"
        Me.colAgencia.FieldName = "Agencia"
        Me.colAgencia.Name = "colAgencia"
        Me.colAgencia.Visible = True
        Me.colAgencia.VisibleIndex = 4
        Me.colAgencia.Width = 68
        '
        'colNomeAgencia
        '
        Me.colNomeAgencia.Caption = "Nome da Agência"
        Me.colNomeAgencia.FieldName = "NomeAgencia"
        Me.colNomeAgencia.Name = "colNomeAgencia"
        Me.colNomeAgencia.Visible = True
        Me.colNomeAgencia.VisibleIndex = 5
        Me.colNomeAgencia.Width = 275
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.secaoGridControl)
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 78)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(751, 297)
        Me.Frame3.TabIndex = 5
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Seções"
        '
        'secaoGridControl
        '
        Me.secaoGridControl.DataSource = Me.SecaoBindingSource
        Me.secaoGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.secaoGridControl.Location = New System.Drawing.Point(3, 17)
        Me.secaoGridControl.MainView = Me.secaoGridView
        Me.secaoGridControl.Name = "secaoGridControl"
        Me.secaoGridControl.Size = New System.Drawing.Size(745, 277)
        Me.secaoGridControl.TabIndex = 25
        Me.secaoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.secaoGridView})
        '
        'SecaoBindingSource
        '
        Me.SecaoBindingSource.DataSource = GetType(Business.Secao)
        '
        'secaoGridView
        '
        Me.secaoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.secaoGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.secaoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colDescricao, Me.colSelecionado})
        Me.secaoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.secaoGridView.GridControl = Me.secaoGridControl
        Me.secaoGridView.Name = "secaoGridView"
        Me.secaoGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.secaoGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.secaoGridView.OptionsView.ShowAutoFilterRow = True
        Me.secaoGridView.OptionsView.ShowGroupPanel = False
        Me.secaoGridView.OptionsView.ShowIndicator = False
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Seção"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 1
        Me.colCodigo.Width = 74
        '
        'colDescricao
        '
        Me.colDescricao.Caption = "Descrição"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 2
        Me.colDescricao.Width = 639
        '
        'colSelecionado
        '
        Me.colSelecionado.Caption = " "
        Me.colSelecionado.FieldName = "Selecionado"
        Me.colSelecionado.Name = "colSelecionado"
        Me.colSelecionado.Visible = True
        Me.colSelecionado.VisibleIndex = 0
        Me.colSelecionado.Width = 30
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.pesquisarButton)
        Me.Frame2.Controls.Add(Me.descricaoConvenioTextBox)
        Me.Frame2.Controls.Add(Me.convenioTextBox)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 28)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(450, 49)
        Me.Frame2.TabIndex = 4
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Convênio"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.Location = New System.Drawing.Point(55, 19)
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(28, 23)
        Me.pesquisarButton.TabIndex = 23
        Me.pesquisarButton.UseVisualStyleBackColor = True
        '
        'descricaoConvenioTextBox
        '
        Me.descricaoConvenioTextBox.AcceptsReturn = True
        Me.descricaoConvenioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoConvenioTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoConvenioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoConvenioTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoConvenioTextBox.Location = New System.Drawing.Point(86, 20)
        Me.descricaoConvenioTextBox.MaxLength = 0
        Me.descricaoConvenioTextBox.Name = "descricaoConvenioTextBox"
        Me.descricaoConvenioTextBox.ReadOnly = True
        Me.descricaoConvenioTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoConvenioTextBox.Size = New System.Drawing.Size(354, 21)
        Me.descricaoConvenioTextBox.TabIndex = 13
        '
        'convenioTextBox
        '
        Me.convenioTextBox.AcceptsReturn = True
        Me.convenioTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.convenioTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.convenioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.convenioTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.convenioTextBox.Location = New System.Drawing.Point(9, 20)
        Me.convenioTextBox.MaxLength = 0
        Me.convenioTextBox.Name = "convenioTextBox"
        Me.convenioTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.convenioTextBox.Size = New System.Drawing.Size(43, 21)
        Me.convenioTextBox.TabIndex = 7
        Me.convenioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.apenasRegistroCheckBox)
        Me.principalPanel.Controls.Add(Me.marcaTodosAgenciaCheckBox)
        Me.principalPanel.Controls.Add(Me.marcaTodosSecaoCheckBox)
        Me.principalPanel.Controls.Add(Me.botoesToolStrip)
        Me.principalPanel.Controls.Add(Me.Frame2)
        Me.principalPanel.Controls.Add(Me.Frame3)
        Me.principalPanel.Controls.Add(Me.Frame4)
        Me.principalPanel.Location = New System.Drawing.Point(12, 12)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(770, 657)
        Me.principalPanel.TabIndex = 1
        '
        'apenasRegistroCheckBox
        '
        Me.apenasRegistroCheckBox.AutoSize = True
        Me.apenasRegistroCheckBox.Checked = True
        Me.apenasRegistroCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.apenasRegistroCheckBox.Location = New System.Drawing.Point(464, 50)
        Me.apenasRegistroCheckBox.Name = "apenasRegistroCheckBox"
        Me.apenasRegistroCheckBox.Size = New System.Drawing.Size(295, 17)
        Me.apenasRegistroCheckBox.TabIndex = 21
        Me.apenasRegistroCheckBox.Text = "Apenas registros com campo convênio não preenchidos."
        Me.apenasRegistroCheckBox.UseVisualStyleBackColor = True
        '
        'marcaTodosAgenciaCheckBox
        '
        Me.marcaTodosAgenciaCheckBox.AutoSize = True
        Me.marcaTodosAgenciaCheckBox.Checked = True
        Me.marcaTodosAgenciaCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.marcaTodosAgenciaCheckBox.Location = New System.Drawing.Point(11, 630)
        Me.marcaTodosAgenciaCheckBox.Name = "marcaTodosAgenciaCheckBox"
        Me.marcaTodosAgenciaCheckBox.Size = New System.Drawing.Size(91, 17)
        Me.marcaTodosAgenciaCheckBox.TabIndex = 20
        Me.marcaTodosAgenciaCheckBox.Text = "Marcar Todos"
        Me.marcaTodosAgenciaCheckBox.UseVisualStyleBackColor = True
        '
        'marcaTodosSecaoCheckBox
        '
        Me.marcaTodosSecaoCheckBox.AutoSize = True
        Me.marcaTodosSecaoCheckBox.Checked = True
        Me.marcaTodosSecaoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.marcaTodosSecaoCheckBox.Location = New System.Drawing.Point(11, 381)
        Me.marcaTodosSecaoCheckBox.Name = "marcaTodosSecaoCheckBox"
        Me.marcaTodosSecaoCheckBox.Size = New System.Drawing.Size(91, 17)
        Me.marcaTodosSecaoCheckBox.TabIndex = 19
        Me.marcaTodosSecaoCheckBox.Text = "Marcar Todos"
        Me.marcaTodosSecaoCheckBox.UseVisualStyleBackColor = True
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.confirmarButton, Me.toolStripSeparator1})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(768, 25)
        Me.botoesToolStrip.TabIndex = 18
        '
        'confirmarButton
        '
        Me.confirmarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirmarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.confirmarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.confirmarButton.Name = "confirmarButton"
        Me.confirmarButton.Size = New System.Drawing.Size(70, 22)
        Me.confirmarButton.Text = "&Confirma"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'FrmManutencaoConvenio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(795, 681)
        Me.Controls.Add(Me.principalPanel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 27)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmManutencaoConvenio"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Convênios - Manutenção  [FrmManutencaoConvenio]"
        Me.Frame4.ResumeLayout(False)
        CType(Me.agenciaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AgenciaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.agenciaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        CType(Me.secaoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secaoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents confirmarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents secaoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents secaoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents agenciaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents agenciaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SecaoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSelecionado As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents marcaTodosSecaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents marcaTodosAgenciaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AgenciaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colSelecionado1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCOD_BANCO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAgencia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeAgencia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents apenasRegistroCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents pesquisarButton As System.Windows.Forms.Button
End Class
