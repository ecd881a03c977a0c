<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHistoricoFaixa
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
    Public WithEvents historicoTextBox As System.Windows.Forms.TextBox
    Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents dataFinalTextBox As System.Windows.Forms.TextBox
    Public WithEvents dataInicialTextBox As System.Windows.Forms.TextBox
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents faixaTextBox As System.Windows.Forms.TextBox
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents IDTextBox As System.Windows.Forms.TextBox
    Public WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Public WithEvents codigoTextBox As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHistoricoFaixa))
        Me.IDTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.historicoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dataFinalTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pesquisaFaixaSalarialButton = New System.Windows.Forms.Button()
        Me.valorTextBox = New System.Windows.Forms.TextBox()
        Me.faixaTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.faixaGridControl = New DevExpress.XtraGrid.GridControl()
        Me.HistoricoFaixaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.faixaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHistorico = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFaixaSalarial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataIni = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataFim = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.faixaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoricoFaixaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.faixaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'IDTextBox
        '
        Me.IDTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.IDTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDTextBox.Location = New System.Drawing.Point(415, 59)
        Me.IDTextBox.MaxLength = 0
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDTextBox.Size = New System.Drawing.Size(41, 21)
        Me.IDTextBox.TabIndex = 12
        Me.IDTextBox.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.historicoTextBox)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox4.Location = New System.Drawing.Point(9, 118)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(497, 100)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Histórico*"
        '
        'historicoTextBox
        '
        Me.historicoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.historicoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.historicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.historicoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.historicoTextBox.Location = New System.Drawing.Point(12, 20)
        Me.historicoTextBox.MaxLength = 500
        Me.historicoTextBox.Multiline = True
        Me.historicoTextBox.Name = "historicoTextBox"
        Me.historicoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.historicoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.historicoTextBox.Size = New System.Drawing.Size(475, 71)
        Me.historicoTextBox.TabIndex = 16
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.dataFinalTextBox)
        Me.GroupBox3.Controls.Add(Me.dataInicialTextBox)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(204, 51)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(181, 62)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Período de Vigência"
        '
        'dataFinalTextBox
        '
        Me.dataFinalTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataFinalTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataFinalTextBox.Location = New System.Drawing.Point(93, 34)
        Me.dataFinalTextBox.MaxLength = 0
        Me.dataFinalTextBox.Name = "dataFinalTextBox"
        Me.dataFinalTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataFinalTextBox.Size = New System.Drawing.Size(77, 21)
        Me.dataFinalTextBox.TabIndex = 21
        Me.dataFinalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataInicialTextBox
        '
        Me.dataInicialTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataInicialTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataInicialTextBox.Location = New System.Drawing.Point(12, 34)
        Me.dataInicialTextBox.MaxLength = 0
        Me.dataInicialTextBox.Name = "dataInicialTextBox"
        Me.dataInicialTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataInicialTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataInicialTextBox.TabIndex = 20
        Me.dataInicialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(90, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Data Final"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Data Inicial*"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.pesquisaFaixaSalarialButton)
        Me.GroupBox2.Controls.Add(Me.valorTextBox)
        Me.GroupBox2.Controls.Add(Me.faixaTextBox)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(9, 51)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(189, 62)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Faixa Salarial*"
        '
        'pesquisaFaixaSalarialButton
        '
        Me.pesquisaFaixaSalarialButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesquisaFaixaSalarialButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisaFaixaSalarialButton.Location = New System.Drawing.Point(78, 33)
        Me.pesquisaFaixaSalarialButton.Name = "pesquisaFaixaSalarialButton"
        Me.pesquisaFaixaSalarialButton.Size = New System.Drawing.Size(28, 23)
        Me.pesquisaFaixaSalarialButton.TabIndex = 24
        Me.pesquisaFaixaSalarialButton.UseVisualStyleBackColor = True
        '
        'valorTextBox
        '
        Me.valorTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.valorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorTextBox.Location = New System.Drawing.Point(112, 34)
        Me.valorTextBox.Name = "valorTextBox"
        Me.valorTextBox.ReadOnly = True
        Me.valorTextBox.Size = New System.Drawing.Size(70, 21)
        Me.valorTextBox.TabIndex = 18
        Me.valorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'faixaTextBox
        '
        Me.faixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixaTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.faixaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.faixaTextBox.Location = New System.Drawing.Point(12, 34)
        Me.faixaTextBox.MaxLength = 0
        Me.faixaTextBox.Name = "faixaTextBox"
        Me.faixaTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.faixaTextBox.Size = New System.Drawing.Size(63, 21)
        Me.faixaTextBox.TabIndex = 17
        Me.faixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(109, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Valor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Faixa*"
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomeTextBox.Enabled = False
        Me.nomeTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nomeTextBox.Location = New System.Drawing.Point(69, 24)
        Me.nomeTextBox.MaxLength = 0
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nomeTextBox.Size = New System.Drawing.Size(437, 21)
        Me.nomeTextBox.TabIndex = 2
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codigoTextBox.Enabled = False
        Me.codigoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.codigoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.codigoTextBox.MaxLength = 0
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.codigoTextBox.Size = New System.Drawing.Size(57, 21)
        Me.codigoTextBox.TabIndex = 1
        Me.codigoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Controls.Add(Me.GroupBox3)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.IDTextBox)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.faixaGridControl)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(518, 411)
        Me.principalPanel.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(66, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Nome"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Código"
        '
        'faixaGridControl
        '
        Me.faixaGridControl.DataSource = Me.HistoricoFaixaBindingSource
        Me.faixaGridControl.Location = New System.Drawing.Point(9, 224)
        Me.faixaGridControl.MainView = Me.faixaGridView
        Me.faixaGridControl.Name = "faixaGridControl"
        Me.faixaGridControl.Size = New System.Drawing.Size(497, 173)
        Me.faixaGridControl.TabIndex = 19
        Me.faixaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.faixaGridView})
        '
        'HistoricoFaixaBindingSource
        '
        Me.HistoricoFaixaBindingSource.DataSource = GetType(Business.HistoricoFaixa)
        '
        'faixaGridView
        '
        Me.faixaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colCodigo, Me.colHistorico, Me.colFaixaSalarial, Me.colValor, Me.colDataIni, Me.colDataFim})
        Me.faixaGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.faixaGridView.GridControl = Me.faixaGridControl
        Me.faixaGridView.Name = "faixaGridView"
        Me.faixaGridView.OptionsBehavior.Editable = False
        Me.faixaGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.faixaGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.faixaGridView.OptionsView.ShowGroupPanel = False
        Me.faixaGridView.OptionsView.ShowIndicator = False
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        Me.colID.Width = 31
        '
        'colCodigo
        '
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Width = 76
        '
        'colHistorico
        '
        Me.colHistorico.Caption = "Histórico"
        Me.colHistorico.FieldName = "Historico"
        Me.colHistorico.Name = "colHistorico"
        Me.colHistorico.Visible = True
        Me.colHistorico.VisibleIndex = 5
        Me.colHistorico.Width = 180
        '
        'colFaixaSalarial
        '
        Me.colFaixaSalarial.FieldName = "FaixaSalarial"
        Me.colFaixaSalarial.Name = "colFaixaSalarial"
        Me.colFaixaSalarial.Visible = True
        Me.colFaixaSalarial.VisibleIndex = 1
        Me.colFaixaSalarial.Width = 81
        '
        'colValor
        '
        Me.colValor.FieldName = "Valor"
        Me.colValor.Name = "colValor"
        Me.colValor.Visible = True
        Me.colValor.VisibleIndex = 2
        Me.colValor.Width = 70
        '
        'colDataIni
        '
        Me.colDataIni.Caption = "Data Inicial"
        Me.colDataIni.FieldName = "DataIni"
        Me.colDataIni.Name = "colDataIni"
        Me.colDataIni.Visible = True
        Me.colDataIni.VisibleIndex = 3
        Me.colDataIni.Width = 67
        '
        'colDataFim
        '
        Me.colDataFim.Caption = "Data Final"
        Me.colDataFim.FieldName = "DataFim"
        Me.colDataFim.Name = "colDataFim"
        Me.colDataFim.Visible = True
        Me.colDataFim.VisibleIndex = 4
        Me.colDataFim.Width = 66
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.ToolStripSeparator1, Me.pesquisarButton, Me.imprimirButton, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(540, 25)
        Me.botoesToolStrip.TabIndex = 7
        Me.botoesToolStrip.Text = "ToolStrip1"
        '
        'novoButton
        '
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        Me.pesquisarButton.Visible = False
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.ToolTipText = "Último Registro"
        Me.ultimoButton.Visible = False
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.ToolTipText = "Próximo Registro"
        Me.proximoButton.Visible = False
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.ToolTipText = "Registro Anterior"
        Me.anteriorButton.Visible = False
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.ToolTipText = "Primeiro Registro"
        Me.primeiroButton.Visible = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame1, Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(516, 409)
        Me.ShapeContainer1.TabIndex = 20
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(511, 211)
        '
        'principalFrame1
        '
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(2, 227)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Size = New System.Drawing.Size(511, 179)
        '
        'FrmHistoricoFaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(540, 451)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 27)
        Me.MaximizeBox = False
        Me.Name = "FrmHistoricoFaixa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Histórico de Faixas Salariais  [FrmHistoricoFaixa]"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.faixaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoricoFaixaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.faixaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents valorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pesquisaFaixaSalarialButton As System.Windows.Forms.Button
    Friend WithEvents faixaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents faixaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents HistoricoFaixaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHistorico As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFaixaSalarial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataIni As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataFim As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents principalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
