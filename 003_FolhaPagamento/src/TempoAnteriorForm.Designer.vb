<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TempoAnteriorForm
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
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.tempoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.tempoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.coltempoInicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltempoFim = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltempoAno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltempoMes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltempoDia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltempoPrevidenciaDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltempoCNPJ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltempoQuinquenioDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltempoSextaParteDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.totalLabel = New System.Windows.Forms.Label()
        Me.inicioLabel = New System.Windows.Forms.Label()
        Me.inicioTextBox = New System.Windows.Forms.TextBox()
        Me.fimLabel = New System.Windows.Forms.Label()
        Me.fimTextBox = New System.Windows.Forms.TextBox()
        Me.anoLabel = New System.Windows.Forms.Label()
        Me.anoTextBox = New System.Windows.Forms.TextBox()
        Me.mesLabel = New System.Windows.Forms.Label()
        Me.mesTextBox = New System.Windows.Forms.TextBox()
        Me.diaLabel = New System.Windows.Forms.Label()
        Me.diaTextBox = New System.Windows.Forms.TextBox()
        Me.matriculaLabel = New System.Windows.Forms.Label()
        Me.matriculaTextBox = New System.Windows.Forms.TextBox()
        Me.previdenciaLabel = New System.Windows.Forms.Label()
        Me.previdenciaComboBox = New System.Windows.Forms.ComboBox()
        Me.cnpjLabel = New System.Windows.Forms.Label()
        Me.cnpjTextBox = New System.Windows.Forms.TextBox()
        Me.quinquenioCheckBox = New System.Windows.Forms.CheckBox()
        Me.sextaParteCheckBox = New System.Windows.Forms.CheckBox()
        Me.faixaSalarialCheckBox = New System.Windows.Forms.CheckBox()
        Me.observacaoLabel = New System.Windows.Forms.Label()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.tempoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'novoButton
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        'alterarButton
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        'salvarButton
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        'excluirButton
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        'cancelarButton
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.botoesToolStrip.TabIndex = 0
        'funcionarioLabel
        Me.funcionarioLabel.AutoSize = True
        Me.funcionarioLabel.Location = New System.Drawing.Point(4, 4)
        Me.funcionarioLabel.Name = "funcionarioLabel"
        Me.funcionarioLabel.Text = "Funcionário"
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.TabStop = False
        Me.codigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoTextBox.TabIndex = 2
        'nomeTextBox
        Me.nomeTextBox.Location = New System.Drawing.Point(83, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Size = New System.Drawing.Size(532, 21)
        Me.nomeTextBox.TabIndex = 3
        'coltempoInicio
        Me.coltempoInicio.Caption = "Início"
        Me.coltempoInicio.FieldName = "Inicio"
        Me.coltempoInicio.Name = "coltempoInicio"
        Me.coltempoInicio.Visible = True
        Me.coltempoInicio.VisibleIndex = 0
        Me.coltempoInicio.Width = 75
        'coltempoFim
        Me.coltempoFim.Caption = "Fim"
        Me.coltempoFim.FieldName = "Fim"
        Me.coltempoFim.Name = "coltempoFim"
        Me.coltempoFim.Visible = True
        Me.coltempoFim.VisibleIndex = 1
        Me.coltempoFim.Width = 75
        'coltempoAno
        Me.coltempoAno.Caption = "Anos"
        Me.coltempoAno.FieldName = "Ano"
        Me.coltempoAno.Name = "coltempoAno"
        Me.coltempoAno.Visible = True
        Me.coltempoAno.VisibleIndex = 2
        Me.coltempoAno.Width = 40
        'coltempoMes
        Me.coltempoMes.Caption = "Meses"
        Me.coltempoMes.FieldName = "Mes"
        Me.coltempoMes.Name = "coltempoMes"
        Me.coltempoMes.Visible = True
        Me.coltempoMes.VisibleIndex = 3
        Me.coltempoMes.Width = 40
        'coltempoDia
        Me.coltempoDia.Caption = "Dias"
        Me.coltempoDia.FieldName = "Dia"
        Me.coltempoDia.Name = "coltempoDia"
        Me.coltempoDia.Visible = True
        Me.coltempoDia.VisibleIndex = 4
        Me.coltempoDia.Width = 40
        'coltempoPrevidenciaDescricao
        Me.coltempoPrevidenciaDescricao.Caption = "Previdência"
        Me.coltempoPrevidenciaDescricao.FieldName = "PrevidenciaDescricao"
        Me.coltempoPrevidenciaDescricao.Name = "coltempoPrevidenciaDescricao"
        Me.coltempoPrevidenciaDescricao.Visible = True
        Me.coltempoPrevidenciaDescricao.VisibleIndex = 5
        Me.coltempoPrevidenciaDescricao.Width = 100
        'coltempoCNPJ
        Me.coltempoCNPJ.Caption = "CNPJ"
        Me.coltempoCNPJ.FieldName = "CNPJ"
        Me.coltempoCNPJ.Name = "coltempoCNPJ"
        Me.coltempoCNPJ.Visible = True
        Me.coltempoCNPJ.VisibleIndex = 6
        Me.coltempoCNPJ.Width = 110
        'coltempoQuinquenioDescricao
        Me.coltempoQuinquenioDescricao.Caption = "Quinq."
        Me.coltempoQuinquenioDescricao.FieldName = "QuinquenioDescricao"
        Me.coltempoQuinquenioDescricao.Name = "coltempoQuinquenioDescricao"
        Me.coltempoQuinquenioDescricao.Visible = True
        Me.coltempoQuinquenioDescricao.VisibleIndex = 7
        Me.coltempoQuinquenioDescricao.Width = 45
        'coltempoSextaParteDescricao
        Me.coltempoSextaParteDescricao.Caption = "6ª Parte"
        Me.coltempoSextaParteDescricao.FieldName = "SextaParteDescricao"
        Me.coltempoSextaParteDescricao.Name = "coltempoSextaParteDescricao"
        Me.coltempoSextaParteDescricao.Visible = True
        Me.coltempoSextaParteDescricao.VisibleIndex = 8
        Me.coltempoSextaParteDescricao.Width = 50
        'tempoGridControl
        Me.tempoGridControl.Location = New System.Drawing.Point(7, 48)
        Me.tempoGridControl.MainView = Me.tempoGridView
        Me.tempoGridControl.Name = "tempoGridControl"
        Me.tempoGridControl.Size = New System.Drawing.Size(608, 150)
        Me.tempoGridControl.TabIndex = 4
        Me.tempoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.tempoGridView})
        'tempoGridView
        Me.tempoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.coltempoInicio, Me.coltempoFim, Me.coltempoAno, Me.coltempoMes, Me.coltempoDia, Me.coltempoPrevidenciaDescricao, Me.coltempoCNPJ, Me.coltempoQuinquenioDescricao, Me.coltempoSextaParteDescricao})
        Me.tempoGridView.GridControl = Me.tempoGridControl
        Me.tempoGridView.Name = "tempoGridView"
        Me.tempoGridView.OptionsBehavior.Editable = False
        Me.tempoGridView.OptionsView.ColumnAutoWidth = False
        Me.tempoGridView.OptionsView.ShowGroupPanel = False
        Me.tempoGridView.OptionsView.ShowIndicator = False
        'totalLabel
        Me.totalLabel.AutoSize = True
        Me.totalLabel.Location = New System.Drawing.Point(4, 202)
        Me.totalLabel.Name = "totalLabel"
        Me.totalLabel.Text = ""
        'inicioLabel
        Me.inicioLabel.AutoSize = True
        Me.inicioLabel.Location = New System.Drawing.Point(4, 218)
        Me.inicioLabel.Name = "inicioLabel"
        Me.inicioLabel.Text = "Início*"
        'inicioTextBox
        Me.inicioTextBox.Location = New System.Drawing.Point(7, 234)
        Me.inicioTextBox.MaxLength = 10
        Me.inicioTextBox.Name = "inicioTextBox"
        Me.inicioTextBox.Size = New System.Drawing.Size(80, 21)
        Me.inicioTextBox.TabIndex = 7
        'fimLabel
        Me.fimLabel.AutoSize = True
        Me.fimLabel.Location = New System.Drawing.Point(90, 218)
        Me.fimLabel.Name = "fimLabel"
        Me.fimLabel.Text = "Fim*"
        'fimTextBox
        Me.fimTextBox.Location = New System.Drawing.Point(93, 234)
        Me.fimTextBox.MaxLength = 10
        Me.fimTextBox.Name = "fimTextBox"
        Me.fimTextBox.Size = New System.Drawing.Size(80, 21)
        Me.fimTextBox.TabIndex = 9
        'anoLabel
        Me.anoLabel.AutoSize = True
        Me.anoLabel.Location = New System.Drawing.Point(176, 218)
        Me.anoLabel.Name = "anoLabel"
        Me.anoLabel.Text = "Anos"
        'anoTextBox
        Me.anoTextBox.Location = New System.Drawing.Point(179, 234)
        Me.anoTextBox.MaxLength = 3
        Me.anoTextBox.Name = "anoTextBox"
        Me.anoTextBox.Size = New System.Drawing.Size(40, 21)
        Me.anoTextBox.TabIndex = 11
        'mesLabel
        Me.mesLabel.AutoSize = True
        Me.mesLabel.Location = New System.Drawing.Point(222, 218)
        Me.mesLabel.Name = "mesLabel"
        Me.mesLabel.Text = "Meses"
        'mesTextBox
        Me.mesTextBox.Location = New System.Drawing.Point(225, 234)
        Me.mesTextBox.MaxLength = 2
        Me.mesTextBox.Name = "mesTextBox"
        Me.mesTextBox.Size = New System.Drawing.Size(40, 21)
        Me.mesTextBox.TabIndex = 13
        'diaLabel
        Me.diaLabel.AutoSize = True
        Me.diaLabel.Location = New System.Drawing.Point(268, 218)
        Me.diaLabel.Name = "diaLabel"
        Me.diaLabel.Text = "Dias"
        'diaTextBox
        Me.diaTextBox.Location = New System.Drawing.Point(271, 234)
        Me.diaTextBox.MaxLength = 2
        Me.diaTextBox.Name = "diaTextBox"
        Me.diaTextBox.Size = New System.Drawing.Size(40, 21)
        Me.diaTextBox.TabIndex = 15
        'matriculaLabel
        Me.matriculaLabel.AutoSize = True
        Me.matriculaLabel.Location = New System.Drawing.Point(314, 218)
        Me.matriculaLabel.Name = "matriculaLabel"
        Me.matriculaLabel.Text = "Matrícula"
        'matriculaTextBox
        Me.matriculaTextBox.Location = New System.Drawing.Point(317, 234)
        Me.matriculaTextBox.MaxLength = 8
        Me.matriculaTextBox.Name = "matriculaTextBox"
        Me.matriculaTextBox.Size = New System.Drawing.Size(70, 21)
        Me.matriculaTextBox.TabIndex = 17
        'previdenciaLabel
        Me.previdenciaLabel.AutoSize = True
        Me.previdenciaLabel.Location = New System.Drawing.Point(390, 218)
        Me.previdenciaLabel.Name = "previdenciaLabel"
        Me.previdenciaLabel.Text = "Previdência"
        'previdenciaComboBox
        Me.previdenciaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.previdenciaComboBox.FormattingEnabled = True
        Me.previdenciaComboBox.Items.AddRange(New Object() {"", "RGPS - Público", "RGPS - Privado", "RPPS"})
        Me.previdenciaComboBox.Location = New System.Drawing.Point(393, 234)
        Me.previdenciaComboBox.Name = "previdenciaComboBox"
        Me.previdenciaComboBox.Size = New System.Drawing.Size(222, 21)
        Me.previdenciaComboBox.TabIndex = 19
        'cnpjLabel
        Me.cnpjLabel.AutoSize = True
        Me.cnpjLabel.Location = New System.Drawing.Point(4, 258)
        Me.cnpjLabel.Name = "cnpjLabel"
        Me.cnpjLabel.Text = "CNPJ"
        'cnpjTextBox
        Me.cnpjTextBox.Location = New System.Drawing.Point(7, 274)
        Me.cnpjTextBox.MaxLength = 18
        Me.cnpjTextBox.Name = "cnpjTextBox"
        Me.cnpjTextBox.Size = New System.Drawing.Size(120, 21)
        Me.cnpjTextBox.TabIndex = 21
        'quinquenioCheckBox
        Me.quinquenioCheckBox.AutoSize = True
        Me.quinquenioCheckBox.Location = New System.Drawing.Point(140, 276)
        Me.quinquenioCheckBox.Name = "quinquenioCheckBox"
        Me.quinquenioCheckBox.TabIndex = 22
        Me.quinquenioCheckBox.Text = "Quinquênio"
        Me.quinquenioCheckBox.UseVisualStyleBackColor = True
        'sextaParteCheckBox
        Me.sextaParteCheckBox.AutoSize = True
        Me.sextaParteCheckBox.Location = New System.Drawing.Point(240, 276)
        Me.sextaParteCheckBox.Name = "sextaParteCheckBox"
        Me.sextaParteCheckBox.TabIndex = 23
        Me.sextaParteCheckBox.Text = "Sexta Parte"
        Me.sextaParteCheckBox.UseVisualStyleBackColor = True
        'faixaSalarialCheckBox
        Me.faixaSalarialCheckBox.AutoSize = True
        Me.faixaSalarialCheckBox.Location = New System.Drawing.Point(340, 276)
        Me.faixaSalarialCheckBox.Name = "faixaSalarialCheckBox"
        Me.faixaSalarialCheckBox.TabIndex = 24
        Me.faixaSalarialCheckBox.Text = "Faixa Salarial"
        Me.faixaSalarialCheckBox.UseVisualStyleBackColor = True
        'observacaoLabel
        Me.observacaoLabel.AutoSize = True
        Me.observacaoLabel.Location = New System.Drawing.Point(4, 298)
        Me.observacaoLabel.Name = "observacaoLabel"
        Me.observacaoLabel.Text = "Observação"
        'observacaoTextBox
        Me.observacaoTextBox.Location = New System.Drawing.Point(7, 314)
        Me.observacaoTextBox.MaxLength = 255
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(470, 21)
        Me.observacaoTextBox.TabIndex = 26
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(500, 316)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.tempoGridControl)
        Me.principalPanel.Controls.Add(Me.totalLabel)
        Me.principalPanel.Controls.Add(Me.inicioLabel)
        Me.principalPanel.Controls.Add(Me.inicioTextBox)
        Me.principalPanel.Controls.Add(Me.fimLabel)
        Me.principalPanel.Controls.Add(Me.fimTextBox)
        Me.principalPanel.Controls.Add(Me.anoLabel)
        Me.principalPanel.Controls.Add(Me.anoTextBox)
        Me.principalPanel.Controls.Add(Me.mesLabel)
        Me.principalPanel.Controls.Add(Me.mesTextBox)
        Me.principalPanel.Controls.Add(Me.diaLabel)
        Me.principalPanel.Controls.Add(Me.diaTextBox)
        Me.principalPanel.Controls.Add(Me.matriculaLabel)
        Me.principalPanel.Controls.Add(Me.matriculaTextBox)
        Me.principalPanel.Controls.Add(Me.previdenciaLabel)
        Me.principalPanel.Controls.Add(Me.previdenciaComboBox)
        Me.principalPanel.Controls.Add(Me.cnpjLabel)
        Me.principalPanel.Controls.Add(Me.cnpjTextBox)
        Me.principalPanel.Controls.Add(Me.quinquenioCheckBox)
        Me.principalPanel.Controls.Add(Me.sextaParteCheckBox)
        Me.principalPanel.Controls.Add(Me.faixaSalarialCheckBox)
        Me.principalPanel.Controls.Add(Me.observacaoLabel)
        Me.principalPanel.Controls.Add(Me.observacaoTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 336)
        Me.principalPanel.TabIndex = 28
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 334)
        Me.ShapeContainer1.TabIndex = 29
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 329)
        'TempoAnteriorForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 372)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "TempoAnteriorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tempo de Serviço Anterior [TempoAnteriorForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.tempoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tempoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents tempoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents coltempoInicio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltempoFim As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltempoAno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltempoMes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltempoDia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltempoPrevidenciaDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltempoCNPJ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltempoQuinquenioDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltempoSextaParteDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents totalLabel As System.Windows.Forms.Label
    Friend WithEvents inicioLabel As System.Windows.Forms.Label
    Friend WithEvents inicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents fimLabel As System.Windows.Forms.Label
    Friend WithEvents fimTextBox As System.Windows.Forms.TextBox
    Friend WithEvents anoLabel As System.Windows.Forms.Label
    Friend WithEvents anoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesLabel As System.Windows.Forms.Label
    Friend WithEvents mesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents diaLabel As System.Windows.Forms.Label
    Friend WithEvents diaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents matriculaLabel As System.Windows.Forms.Label
    Friend WithEvents matriculaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents previdenciaLabel As System.Windows.Forms.Label
    Friend WithEvents previdenciaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cnpjLabel As System.Windows.Forms.Label
    Friend WithEvents cnpjTextBox As System.Windows.Forms.TextBox
    Friend WithEvents quinquenioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents sextaParteCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents faixaSalarialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents observacaoLabel As System.Windows.Forms.Label
    Friend WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class
