<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AtestadoMedicoForm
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

    'OBSERVAÇÃO: o procedimento a seguir é necessário pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AtestadoMedicoForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.dadosAcidenteGroupBox = New System.Windows.Forms.GroupBox()
        Me.dataHoraAcidenteTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.codigoCatTextBox = New System.Windows.Forms.TextBox()
        Me.trabalhadorAcidentadoTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.nomeTrabalhadorAcidentadoTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.IDEmpregadorTextBox = New System.Windows.Forms.TextBox()
        Me.nomeEmpregadorTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.IDTipoCatTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTipoCatTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.IDEmitenteTextBox = New System.Windows.Forms.TextBox()
        Me.nomeEmitenteTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.atestadoMedicoTabPage = New System.Windows.Forms.TabPage()
        Me.crmCroRmsTextBox = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.medicoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeMedicoTextBox = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dataDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.localTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCidTextBox = New System.Windows.Forms.TextBox()
        Me.cidTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.diaginosticoProvavelTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.descricaoLesaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.permanecerAfastadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.houveInternacaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.duracaoTratamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.horaAtendimentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dataAtendimentoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataAtendimentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.codigoCnesTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.unidadeMedicoTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.inssTabPage = New System.Windows.Forms.TabPage()
        Me.servidorTextBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.matriculaServidorTextBox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.numeroCatTextBox = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.codigoUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.recebidaTextBox = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.dadosAcidenteGroupBox.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.atestadoMedicoTabPage.SuspendLayout()
        Me.inssTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(824, 25)
        Me.botoesToolStrip.TabIndex = 1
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
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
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
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.dadosAcidenteGroupBox)
        Me.principalPanel.Controls.Add(Me.TabControl1)
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(800, 549)
        Me.principalPanel.TabIndex = 10
        '
        'dadosAcidenteGroupBox
        '
        Me.dadosAcidenteGroupBox.Controls.Add(Me.dataHoraAcidenteTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.Label8)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.codigoCatTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.trabalhadorAcidentadoTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.label2)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.nomeTrabalhadorAcidentadoTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.Label5)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.IDEmpregadorTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.nomeEmpregadorTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.Label6)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.IDTipoCatTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.nomeTipoCatTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.Label3)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.IDEmitenteTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.nomeEmitenteTextBox)
        Me.dadosAcidenteGroupBox.Controls.Add(Me.Label1)
        Me.dadosAcidenteGroupBox.Location = New System.Drawing.Point(9, 3)
        Me.dadosAcidenteGroupBox.Name = "dadosAcidenteGroupBox"
        Me.dadosAcidenteGroupBox.Size = New System.Drawing.Size(782, 155)
        Me.dadosAcidenteGroupBox.TabIndex = 32
        Me.dadosAcidenteGroupBox.TabStop = False
        Me.dadosAcidenteGroupBox.Text = "Dados do Acidente"
        '
        'dataHoraAcidenteTextBox
        '
        Me.dataHoraAcidenteTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataHoraAcidenteTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataHoraAcidenteTextBox.Location = New System.Drawing.Point(390, 34)
        Me.dataHoraAcidenteTextBox.MaxLength = 8
        Me.dataHoraAcidenteTextBox.Name = "dataHoraAcidenteTextBox"
        Me.dataHoraAcidenteTextBox.Size = New System.Drawing.Size(113, 21)
        Me.dataHoraAcidenteTextBox.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(386, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Data e Hora / Acidente"
        '
        'codigoCatTextBox
        '
        Me.codigoCatTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoCatTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCatTextBox.Location = New System.Drawing.Point(13, 34)
        Me.codigoCatTextBox.MaxLength = 8
        Me.codigoCatTextBox.Name = "codigoCatTextBox"
        Me.codigoCatTextBox.Size = New System.Drawing.Size(60, 21)
        Me.codigoCatTextBox.TabIndex = 5
        '
        'trabalhadorAcidentadoTextBox
        '
        Me.trabalhadorAcidentadoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.trabalhadorAcidentadoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trabalhadorAcidentadoTextBox.Location = New System.Drawing.Point(390, 122)
        Me.trabalhadorAcidentadoTextBox.MaxLength = 8
        Me.trabalhadorAcidentadoTextBox.Name = "trabalhadorAcidentadoTextBox"
        Me.trabalhadorAcidentadoTextBox.ReadOnly = True
        Me.trabalhadorAcidentadoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.trabalhadorAcidentadoTextBox.TabIndex = 18
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(10, 17)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(63, 13)
        Me.label2.TabIndex = 8
        Me.label2.Text = "Código CAT"
        '
        'nomeTrabalhadorAcidentadoTextBox
        '
        Me.nomeTrabalhadorAcidentadoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTrabalhadorAcidentadoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTrabalhadorAcidentadoTextBox.Location = New System.Drawing.Point(447, 122)
        Me.nomeTrabalhadorAcidentadoTextBox.MaxLength = 255
        Me.nomeTrabalhadorAcidentadoTextBox.Name = "nomeTrabalhadorAcidentadoTextBox"
        Me.nomeTrabalhadorAcidentadoTextBox.ReadOnly = True
        Me.nomeTrabalhadorAcidentadoTextBox.Size = New System.Drawing.Size(323, 21)
        Me.nomeTrabalhadorAcidentadoTextBox.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(386, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Trabalhador Acidentado"
        '
        'IDEmpregadorTextBox
        '
        Me.IDEmpregadorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.IDEmpregadorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDEmpregadorTextBox.Location = New System.Drawing.Point(13, 122)
        Me.IDEmpregadorTextBox.MaxLength = 8
        Me.IDEmpregadorTextBox.Name = "IDEmpregadorTextBox"
        Me.IDEmpregadorTextBox.ReadOnly = True
        Me.IDEmpregadorTextBox.Size = New System.Drawing.Size(54, 21)
        Me.IDEmpregadorTextBox.TabIndex = 15
        '
        'nomeEmpregadorTextBox
        '
        Me.nomeEmpregadorTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeEmpregadorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeEmpregadorTextBox.Location = New System.Drawing.Point(70, 122)
        Me.nomeEmpregadorTextBox.MaxLength = 255
        Me.nomeEmpregadorTextBox.Name = "nomeEmpregadorTextBox"
        Me.nomeEmpregadorTextBox.ReadOnly = True
        Me.nomeEmpregadorTextBox.Size = New System.Drawing.Size(314, 21)
        Me.nomeEmpregadorTextBox.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Empregador"
        '
        'IDTipoCatTextBox
        '
        Me.IDTipoCatTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.IDTipoCatTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDTipoCatTextBox.Location = New System.Drawing.Point(390, 78)
        Me.IDTipoCatTextBox.MaxLength = 8
        Me.IDTipoCatTextBox.Name = "IDTipoCatTextBox"
        Me.IDTipoCatTextBox.ReadOnly = True
        Me.IDTipoCatTextBox.Size = New System.Drawing.Size(54, 21)
        Me.IDTipoCatTextBox.TabIndex = 12
        '
        'nomeTipoCatTextBox
        '
        Me.nomeTipoCatTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTipoCatTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTipoCatTextBox.Location = New System.Drawing.Point(447, 78)
        Me.nomeTipoCatTextBox.MaxLength = 255
        Me.nomeTipoCatTextBox.Name = "nomeTipoCatTextBox"
        Me.nomeTipoCatTextBox.ReadOnly = True
        Me.nomeTipoCatTextBox.Size = New System.Drawing.Size(323, 21)
        Me.nomeTipoCatTextBox.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(386, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Tipo Cat"
        '
        'IDEmitenteTextBox
        '
        Me.IDEmitenteTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.IDEmitenteTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDEmitenteTextBox.Location = New System.Drawing.Point(13, 78)
        Me.IDEmitenteTextBox.MaxLength = 8
        Me.IDEmitenteTextBox.Name = "IDEmitenteTextBox"
        Me.IDEmitenteTextBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IDEmitenteTextBox.Size = New System.Drawing.Size(54, 21)
        Me.IDEmitenteTextBox.TabIndex = 9
        '
        'nomeEmitenteTextBox
        '
        Me.nomeEmitenteTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeEmitenteTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeEmitenteTextBox.Location = New System.Drawing.Point(70, 78)
        Me.nomeEmitenteTextBox.MaxLength = 255
        Me.nomeEmitenteTextBox.Name = "nomeEmitenteTextBox"
        Me.nomeEmitenteTextBox.ReadOnly = True
        Me.nomeEmitenteTextBox.Size = New System.Drawing.Size(314, 21)
        Me.nomeEmitenteTextBox.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Emitente"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.atestadoMedicoTabPage)
        Me.TabControl1.Controls.Add(Me.inssTabPage)
        Me.TabControl1.Location = New System.Drawing.Point(9, 164)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(786, 362)
        Me.TabControl1.TabIndex = 31
        '
        'atestadoMedicoTabPage
        '
        Me.atestadoMedicoTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.atestadoMedicoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.atestadoMedicoTabPage.Controls.Add(Me.crmCroRmsTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label21)
        Me.atestadoMedicoTabPage.Controls.Add(Me.medicoTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.nomeMedicoTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label20)
        Me.atestadoMedicoTabPage.Controls.Add(Me.dataDateTimePicker)
        Me.atestadoMedicoTabPage.Controls.Add(Me.dataTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label19)
        Me.atestadoMedicoTabPage.Controls.Add(Me.localTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label18)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label17)
        Me.atestadoMedicoTabPage.Controls.Add(Me.observacaoTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.descricaoCidTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.cidTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label16)
        Me.atestadoMedicoTabPage.Controls.Add(Me.diaginosticoProvavelTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label15)
        Me.atestadoMedicoTabPage.Controls.Add(Me.descricaoLesaoTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label4)
        Me.atestadoMedicoTabPage.Controls.Add(Me.permanecerAfastadoCheckBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.houveInternacaoCheckBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label14)
        Me.atestadoMedicoTabPage.Controls.Add(Me.duracaoTratamentoTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label13)
        Me.atestadoMedicoTabPage.Controls.Add(Me.horaAtendimentoTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label12)
        Me.atestadoMedicoTabPage.Controls.Add(Me.dataAtendimentoDateTimePicker)
        Me.atestadoMedicoTabPage.Controls.Add(Me.dataAtendimentoTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label11)
        Me.atestadoMedicoTabPage.Controls.Add(Me.codigoCnesTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label10)
        Me.atestadoMedicoTabPage.Controls.Add(Me.unidadeMedicoTextBox)
        Me.atestadoMedicoTabPage.Controls.Add(Me.Label9)
        Me.atestadoMedicoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.atestadoMedicoTabPage.Name = "atestadoMedicoTabPage"
        Me.atestadoMedicoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.atestadoMedicoTabPage.Size = New System.Drawing.Size(778, 336)
        Me.atestadoMedicoTabPage.TabIndex = 0
        Me.atestadoMedicoTabPage.Text = "Atestado Médico"
        '
        'crmCroRmsTextBox
        '
        Me.crmCroRmsTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.crmCroRmsTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crmCroRmsTextBox.Location = New System.Drawing.Point(626, 301)
        Me.crmCroRmsTextBox.MaxLength = 8
        Me.crmCroRmsTextBox.Name = "crmCroRmsTextBox"
        Me.crmCroRmsTextBox.Size = New System.Drawing.Size(140, 21)
        Me.crmCroRmsTextBox.TabIndex = 60
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(623, 284)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 61
        Me.Label21.Text = "CRM/CRO/RMS*"
        '
        'medicoTextBox
        '
        Me.medicoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.medicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medicoTextBox.Location = New System.Drawing.Point(255, 301)
        Me.medicoTextBox.MaxLength = 8
        Me.medicoTextBox.Name = "medicoTextBox"
        Me.medicoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.medicoTextBox.TabIndex = 57
        '
        'nomeMedicoTextBox
        '
        Me.nomeMedicoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeMedicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeMedicoTextBox.Location = New System.Drawing.Point(312, 301)
        Me.nomeMedicoTextBox.MaxLength = 255
        Me.nomeMedicoTextBox.Name = "nomeMedicoTextBox"
        Me.nomeMedicoTextBox.ReadOnly = True
        Me.nomeMedicoTextBox.Size = New System.Drawing.Size(308, 21)
        Me.nomeMedicoTextBox.TabIndex = 58
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(252, 284)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 13)
        Me.Label20.TabIndex = 59
        Me.Label20.Text = "Médico*"
        '
        'dataDateTimePicker
        '
        Me.dataDateTimePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataDateTimePicker.Location = New System.Drawing.Point(231, 301)
        Me.dataDateTimePicker.Name = "dataDateTimePicker"
        Me.dataDateTimePicker.Size = New System.Drawing.Size(18, 21)
        Me.dataDateTimePicker.TabIndex = 56
        '
        'dataTextBox
        '
        Me.dataTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataTextBox.Location = New System.Drawing.Point(151, 301)
        Me.dataTextBox.MaxLength = 10
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.Size = New System.Drawing.Size(88, 21)
        Me.dataTextBox.TabIndex = 54
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(148, 284)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 13)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "Data"
        '
        'localTextBox
        '
        Me.localTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.localTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTextBox.Location = New System.Drawing.Point(9, 301)
        Me.localTextBox.MaxLength = 8
        Me.localTextBox.Name = "localTextBox"
        Me.localTextBox.Size = New System.Drawing.Size(136, 21)
        Me.localTextBox.TabIndex = 52
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 284)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "Local"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 196)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 13)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "Observação"
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.observacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoTextBox.Location = New System.Drawing.Point(9, 213)
        Me.observacaoTextBox.MaxLength = 255
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(757, 65)
        Me.observacaoTextBox.TabIndex = 50
        '
        'descricaoCidTextBox
        '
        Me.descricaoCidTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.descricaoCidTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCidTextBox.Location = New System.Drawing.Point(151, 169)
        Me.descricaoCidTextBox.MaxLength = 255
        Me.descricaoCidTextBox.Name = "descricaoCidTextBox"
        Me.descricaoCidTextBox.Size = New System.Drawing.Size(615, 21)
        Me.descricaoCidTextBox.TabIndex = 49
        '
        'cidTextBox
        '
        Me.cidTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.cidTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cidTextBox.Location = New System.Drawing.Point(9, 169)
        Me.cidTextBox.MaxLength = 8
        Me.cidTextBox.Name = "cidTextBox"
        Me.cidTextBox.Size = New System.Drawing.Size(136, 21)
        Me.cidTextBox.TabIndex = 47
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "CID*"
        '
        'diaginosticoProvavelTextBox
        '
        Me.diaginosticoProvavelTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.diaginosticoProvavelTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.diaginosticoProvavelTextBox.Location = New System.Drawing.Point(395, 90)
        Me.diaginosticoProvavelTextBox.MaxLength = 255
        Me.diaginosticoProvavelTextBox.Multiline = True
        Me.diaginosticoProvavelTextBox.Name = "diaginosticoProvavelTextBox"
        Me.diaginosticoProvavelTextBox.Size = New System.Drawing.Size(371, 56)
        Me.diaginosticoProvavelTextBox.TabIndex = 45
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(392, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 13)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Diagnóstico Provável"
        '
        'descricaoLesaoTextBox
        '
        Me.descricaoLesaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.descricaoLesaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLesaoTextBox.Location = New System.Drawing.Point(9, 90)
        Me.descricaoLesaoTextBox.MaxLength = 255
        Me.descricaoLesaoTextBox.Multiline = True
        Me.descricaoLesaoTextBox.Name = "descricaoLesaoTextBox"
        Me.descricaoLesaoTextBox.Size = New System.Drawing.Size(380, 56)
        Me.descricaoLesaoTextBox.TabIndex = 43
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Descrição e natureza da lesão"
        '
        'permanecerAfastadoCheckBox
        '
        Me.permanecerAfastadoCheckBox.AutoSize = True
        Me.permanecerAfastadoCheckBox.Location = New System.Drawing.Point(128, 50)
        Me.permanecerAfastadoCheckBox.Name = "permanecerAfastadoCheckBox"
        Me.permanecerAfastadoCheckBox.Size = New System.Drawing.Size(231, 17)
        Me.permanecerAfastadoCheckBox.TabIndex = 42
        Me.permanecerAfastadoCheckBox.Text = "Permanecer Afastado Durante Tratamento"
        Me.permanecerAfastadoCheckBox.UseVisualStyleBackColor = True
        '
        'houveInternacaoCheckBox
        '
        Me.houveInternacaoCheckBox.AutoSize = True
        Me.houveInternacaoCheckBox.Location = New System.Drawing.Point(9, 50)
        Me.houveInternacaoCheckBox.Name = "houveInternacaoCheckBox"
        Me.houveInternacaoCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.houveInternacaoCheckBox.TabIndex = 41
        Me.houveInternacaoCheckBox.Text = "Houve Internação"
        Me.houveInternacaoCheckBox.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(740, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "dias"
        '
        'duracaoTratamentoTextBox
        '
        Me.duracaoTratamentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.duracaoTratamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.duracaoTratamentoTextBox.Location = New System.Drawing.Point(626, 23)
        Me.duracaoTratamentoTextBox.MaxLength = 8
        Me.duracaoTratamentoTextBox.Name = "duracaoTratamentoTextBox"
        Me.duracaoTratamentoTextBox.Size = New System.Drawing.Size(108, 21)
        Me.duracaoTratamentoTextBox.TabIndex = 38
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(622, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Duração do Tratamento*"
        '
        'horaAtendimentoTextBox
        '
        Me.horaAtendimentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.horaAtendimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horaAtendimentoTextBox.Location = New System.Drawing.Point(530, 23)
        Me.horaAtendimentoTextBox.MaxLength = 8
        Me.horaAtendimentoTextBox.Name = "horaAtendimentoTextBox"
        Me.horaAtendimentoTextBox.Size = New System.Drawing.Size(90, 21)
        Me.horaAtendimentoTextBox.TabIndex = 36
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(526, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Hora Atendimento"
        '
        'dataAtendimentoDateTimePicker
        '
        Me.dataAtendimentoDateTimePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAtendimentoDateTimePicker.Location = New System.Drawing.Point(506, 23)
        Me.dataAtendimentoDateTimePicker.Name = "dataAtendimentoDateTimePicker"
        Me.dataAtendimentoDateTimePicker.Size = New System.Drawing.Size(18, 21)
        Me.dataAtendimentoDateTimePicker.TabIndex = 35
        '
        'dataAtendimentoTextBox
        '
        Me.dataAtendimentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataAtendimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAtendimentoTextBox.Location = New System.Drawing.Point(426, 23)
        Me.dataAtendimentoTextBox.MaxLength = 10
        Me.dataAtendimentoTextBox.Name = "dataAtendimentoTextBox"
        Me.dataAtendimentoTextBox.Size = New System.Drawing.Size(88, 21)
        Me.dataAtendimentoTextBox.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(423, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Data Atendimento*"
        '
        'codigoCnesTextBox
        '
        Me.codigoCnesTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoCnesTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCnesTextBox.Location = New System.Drawing.Point(284, 23)
        Me.codigoCnesTextBox.MaxLength = 8
        Me.codigoCnesTextBox.Name = "codigoCnesTextBox"
        Me.codigoCnesTextBox.Size = New System.Drawing.Size(136, 21)
        Me.codigoCnesTextBox.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(281, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Código CNES"
        '
        'unidadeMedicoTextBox
        '
        Me.unidadeMedicoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.unidadeMedicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unidadeMedicoTextBox.Location = New System.Drawing.Point(9, 23)
        Me.unidadeMedicoTextBox.MaxLength = 255
        Me.unidadeMedicoTextBox.Name = "unidadeMedicoTextBox"
        Me.unidadeMedicoTextBox.Size = New System.Drawing.Size(269, 21)
        Me.unidadeMedicoTextBox.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Unidade de Atendimento Médico"
        '
        'inssTabPage
        '
        Me.inssTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.inssTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.inssTabPage.Controls.Add(Me.servidorTextBox)
        Me.inssTabPage.Controls.Add(Me.Label26)
        Me.inssTabPage.Controls.Add(Me.matriculaServidorTextBox)
        Me.inssTabPage.Controls.Add(Me.Label25)
        Me.inssTabPage.Controls.Add(Me.numeroCatTextBox)
        Me.inssTabPage.Controls.Add(Me.Label24)
        Me.inssTabPage.Controls.Add(Me.codigoUnidadeTextBox)
        Me.inssTabPage.Controls.Add(Me.Label23)
        Me.inssTabPage.Controls.Add(Me.recebidaTextBox)
        Me.inssTabPage.Controls.Add(Me.Label22)
        Me.inssTabPage.Location = New System.Drawing.Point(4, 22)
        Me.inssTabPage.Name = "inssTabPage"
        Me.inssTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.inssTabPage.Size = New System.Drawing.Size(778, 336)
        Me.inssTabPage.TabIndex = 1
        Me.inssTabPage.Text = "INSS"
        '
        'servidorTextBox
        '
        Me.servidorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.servidorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.servidorTextBox.Location = New System.Drawing.Point(576, 23)
        Me.servidorTextBox.MaxLength = 8
        Me.servidorTextBox.Name = "servidorTextBox"
        Me.servidorTextBox.Size = New System.Drawing.Size(196, 21)
        Me.servidorTextBox.TabIndex = 31
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(573, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 13)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "Servidor"
        '
        'matriculaServidorTextBox
        '
        Me.matriculaServidorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.matriculaServidorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.matriculaServidorTextBox.Location = New System.Drawing.Point(434, 23)
        Me.matriculaServidorTextBox.MaxLength = 8
        Me.matriculaServidorTextBox.Name = "matriculaServidorTextBox"
        Me.matriculaServidorTextBox.Size = New System.Drawing.Size(136, 21)
        Me.matriculaServidorTextBox.TabIndex = 29
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(431, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 13)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "Matrícula do Servidor"
        '
        'numeroCatTextBox
        '
        Me.numeroCatTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.numeroCatTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroCatTextBox.Location = New System.Drawing.Point(292, 23)
        Me.numeroCatTextBox.MaxLength = 8
        Me.numeroCatTextBox.Name = "numeroCatTextBox"
        Me.numeroCatTextBox.Size = New System.Drawing.Size(136, 21)
        Me.numeroCatTextBox.TabIndex = 27
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(289, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Número CAT"
        '
        'codigoUnidadeTextBox
        '
        Me.codigoUnidadeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoUnidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoUnidadeTextBox.Location = New System.Drawing.Point(150, 23)
        Me.codigoUnidadeTextBox.MaxLength = 8
        Me.codigoUnidadeTextBox.Name = "codigoUnidadeTextBox"
        Me.codigoUnidadeTextBox.Size = New System.Drawing.Size(136, 21)
        Me.codigoUnidadeTextBox.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(147, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 13)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Código da unidade" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'recebidaTextBox
        '
        Me.recebidaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.recebidaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.recebidaTextBox.Location = New System.Drawing.Point(8, 23)
        Me.recebidaTextBox.MaxLength = 8
        Me.recebidaTextBox.Name = "recebidaTextBox"
        Me.recebidaTextBox.Size = New System.Drawing.Size(136, 21)
        Me.recebidaTextBox.TabIndex = 23
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(68, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Recebida em" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(677, 529)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "* Campos obrigatórios"
        '
        'AtestadoMedicoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 591)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AtestadoMedicoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAT - Atestado Medico [AtestadoMedicoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.dadosAcidenteGroupBox.ResumeLayout(False)
        Me.dadosAcidenteGroupBox.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.atestadoMedicoTabPage.ResumeLayout(False)
        Me.atestadoMedicoTabPage.PerformLayout()
        Me.inssTabPage.ResumeLayout(False)
        Me.inssTabPage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents codigoCatTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents atestadoMedicoTabPage As System.Windows.Forms.TabPage
    Friend WithEvents inssTabPage As System.Windows.Forms.TabPage
    Friend WithEvents dadosAcidenteGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents IDEmitenteTextBox As System.Windows.Forms.TextBox
    Private WithEvents nomeEmitenteTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents trabalhadorAcidentadoTextBox As System.Windows.Forms.TextBox
    Private WithEvents nomeTrabalhadorAcidentadoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents IDEmpregadorTextBox As System.Windows.Forms.TextBox
    Private WithEvents nomeEmpregadorTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents IDTipoCatTextBox As System.Windows.Forms.TextBox
    Private WithEvents nomeTipoCatTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents dataHoraAcidenteTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents duracaoTratamentoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents horaAtendimentoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dataAtendimentoDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents dataAtendimentoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents codigoCnesTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents unidadeMedicoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents diaginosticoProvavelTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents descricaoLesaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents permanecerAfastadoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents houveInternacaoCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents descricaoCidTextBox As System.Windows.Forms.TextBox
    Private WithEvents cidTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents localTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dataDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents dataTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents crmCroRmsTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents medicoTextBox As System.Windows.Forms.TextBox
    Private WithEvents nomeMedicoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents servidorTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label26 As System.Windows.Forms.Label
    Private WithEvents matriculaServidorTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents numeroCatTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents codigoUnidadeTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents recebidaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label22 As System.Windows.Forms.Label
End Class
