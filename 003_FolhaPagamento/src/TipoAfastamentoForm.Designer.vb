<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TipoAfastamentoForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TipoAfastamentoForm))
        Me.label2 = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.nãoDeduzCheckBox = New System.Windows.Forms.CheckBox()
        Me.progressaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.decimoTerceiroComboBox = New System.Windows.Forms.ComboBox()
        Me.tempoServicoComboBox = New System.Windows.Forms.ComboBox()
        Me.feriasComboBox = New System.Windows.Forms.ComboBox()
        Me.licenciaPremioComboBox = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.raisTabPage = New System.Windows.Forms.TabPage()
        Me.raisTextBox = New System.Windows.Forms.TextBox()
        Me.raisDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sefipTabPage = New System.Windows.Forms.TabPage()
        Me.sefipDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.sefipTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.eSocialTabPage = New System.Windows.Forms.TabPage()
        Me.eSocialDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.eSocialTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tceSPTabPage = New System.Windows.Forms.TabPage()
        Me.situacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.raisComboBox = New System.Windows.Forms.ComboBox()
        Me.classificacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.incidenciaButton = New System.Windows.Forms.Button()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.raisTabPage.SuspendLayout()
        Me.sefipTabPage.SuspendLayout()
        Me.eSocialTabPage.SuspendLayout()
        Me.tceSPTabPage.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(64, 5)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(59, 13)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Descrição*"
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 21)
        Me.codigoTextBox.MaxLength = 8
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.codigoTextBox.TabIndex = 1
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.FlyoutPanel1)
        Me.principalPanel.Controls.Add(Me.Label6)
        Me.principalPanel.Controls.Add(Me.raisComboBox)
        Me.principalPanel.Controls.Add(Me.classificacaoComboBox)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.TabControl)
        Me.principalPanel.Controls.Add(Me.incidenciaButton)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(632, 198)
        Me.principalPanel.TabIndex = 16
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(10, 224)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OwnerControl = Me.TabControl
        Me.FlyoutPanel1.Size = New System.Drawing.Size(619, 97)
        Me.FlyoutPanel1.TabIndex = 42
        '
        'principalFlyoutPanel
        '
        Me.principalFlyoutPanel.Controls.Add(Me.nãoDeduzCheckBox)
        Me.principalFlyoutPanel.Controls.Add(Me.progressaoCheckBox)
        Me.principalFlyoutPanel.Controls.Add(Me.decimoTerceiroComboBox)
        Me.principalFlyoutPanel.Controls.Add(Me.tempoServicoComboBox)
        Me.principalFlyoutPanel.Controls.Add(Me.feriasComboBox)
        Me.principalFlyoutPanel.Controls.Add(Me.licenciaPremioComboBox)
        Me.principalFlyoutPanel.Controls.Add(Me.Label12)
        Me.principalFlyoutPanel.Controls.Add(Me.Label11)
        Me.principalFlyoutPanel.Controls.Add(Me.Label8)
        Me.principalFlyoutPanel.Controls.Add(Me.Label9)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(619, 97)
        Me.principalFlyoutPanel.TabIndex = 0
        '
        'nãoDeduzCheckBox
        '
        Me.nãoDeduzCheckBox.AutoSize = True
        Me.nãoDeduzCheckBox.Location = New System.Drawing.Point(8, 73)
        Me.nãoDeduzCheckBox.Name = "nãoDeduzCheckBox"
        Me.nãoDeduzCheckBox.Size = New System.Drawing.Size(130, 17)
        Me.nãoDeduzCheckBox.TabIndex = 50
        Me.nãoDeduzCheckBox.Text = "Não Deduz do Cálculo"
        Me.nãoDeduzCheckBox.UseVisualStyleBackColor = True
        '
        'progressaoCheckBox
        '
        Me.progressaoCheckBox.AutoSize = True
        Me.progressaoCheckBox.Location = New System.Drawing.Point(8, 50)
        Me.progressaoCheckBox.Name = "progressaoCheckBox"
        Me.progressaoCheckBox.Size = New System.Drawing.Size(277, 17)
        Me.progressaoCheckBox.TabIndex = 45
        Me.progressaoCheckBox.Text = "Progressão por Qualificação do Trabalho Profissional"
        Me.progressaoCheckBox.UseVisualStyleBackColor = True
        '
        'decimoTerceiroComboBox
        '
        Me.decimoTerceiroComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.decimoTerceiroComboBox.FormattingEnabled = True
        Me.decimoTerceiroComboBox.Items.AddRange(New Object() {"1 - Desconta/Não Paga (Segurado)", "2 - Não Desconta/Paga (Segurado)"})
        Me.decimoTerceiroComboBox.Location = New System.Drawing.Point(294, 23)
        Me.decimoTerceiroComboBox.Name = "decimoTerceiroComboBox"
        Me.decimoTerceiroComboBox.Size = New System.Drawing.Size(212, 21)
        Me.decimoTerceiroComboBox.TabIndex = 2
        '
        'tempoServicoComboBox
        '
        Me.tempoServicoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tempoServicoComboBox.FormattingEnabled = True
        Me.tempoServicoComboBox.Items.AddRange(New Object() {"1 - Sem efeiro", "2 - Suspensão", "3 - Interrupção"})
        Me.tempoServicoComboBox.Location = New System.Drawing.Point(512, 23)
        Me.tempoServicoComboBox.Name = "tempoServicoComboBox"
        Me.tempoServicoComboBox.Size = New System.Drawing.Size(98, 21)
        Me.tempoServicoComboBox.TabIndex = 3
        '
        'feriasComboBox
        '
        Me.feriasComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.feriasComboBox.FormattingEnabled = True
        Me.feriasComboBox.Items.AddRange(New Object() {"1 - Não desconta", "2 - Desconta", "3 - Soma no período aquisitivo"})
        Me.feriasComboBox.Location = New System.Drawing.Point(8, 23)
        Me.feriasComboBox.Name = "feriasComboBox"
        Me.feriasComboBox.Size = New System.Drawing.Size(167, 21)
        Me.feriasComboBox.TabIndex = 0
        '
        'licenciaPremioComboBox
        '
        Me.licenciaPremioComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.licenciaPremioComboBox.FormattingEnabled = True
        Me.licenciaPremioComboBox.Items.AddRange(New Object() {"1 - Não Desconta", "2 - Desconta"})
        Me.licenciaPremioComboBox.Location = New System.Drawing.Point(181, 23)
        Me.licenciaPremioComboBox.Name = "licenciaPremioComboBox"
        Me.licenciaPremioComboBox.Size = New System.Drawing.Size(107, 21)
        Me.licenciaPremioComboBox.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(509, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Tempo de Serviço"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(291, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "13° Salário"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Férias"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(178, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Licença Prêmio"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.raisTabPage)
        Me.TabControl.Controls.Add(Me.sefipTabPage)
        Me.TabControl.Controls.Add(Me.eSocialTabPage)
        Me.TabControl.Controls.Add(Me.tceSPTabPage)
        Me.TabControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(7, 77)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(619, 97)
        Me.TabControl.TabIndex = 5
        '
        'raisTabPage
        '
        Me.raisTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.raisTabPage.Controls.Add(Me.raisTextBox)
        Me.raisTabPage.Controls.Add(Me.raisDescricaoTextBox)
        Me.raisTabPage.Controls.Add(Me.Label4)
        Me.raisTabPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.raisTabPage.Location = New System.Drawing.Point(4, 22)
        Me.raisTabPage.Name = "raisTabPage"
        Me.raisTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.raisTabPage.Size = New System.Drawing.Size(611, 71)
        Me.raisTabPage.TabIndex = 0
        Me.raisTabPage.Text = "Rais"
        '
        'raisTextBox
        '
        Me.raisTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.raisTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.raisTextBox.Location = New System.Drawing.Point(8, 27)
        Me.raisTextBox.MaxLength = 3
        Me.raisTextBox.Name = "raisTextBox"
        Me.raisTextBox.Size = New System.Drawing.Size(63, 21)
        Me.raisTextBox.TabIndex = 1
        '
        'raisDescricaoTextBox
        '
        Me.raisDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.raisDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.raisDescricaoTextBox.Location = New System.Drawing.Point(74, 27)
        Me.raisDescricaoTextBox.MaxLength = 255
        Me.raisDescricaoTextBox.Name = "raisDescricaoTextBox"
        Me.raisDescricaoTextBox.ReadOnly = True
        Me.raisDescricaoTextBox.Size = New System.Drawing.Size(527, 21)
        Me.raisDescricaoTextBox.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Motivo Afastamento Rais"
        '
        'sefipTabPage
        '
        Me.sefipTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.sefipTabPage.Controls.Add(Me.sefipDescricaoTextBox)
        Me.sefipTabPage.Controls.Add(Me.sefipTextBox)
        Me.sefipTabPage.Controls.Add(Me.Label5)
        Me.sefipTabPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sefipTabPage.Location = New System.Drawing.Point(4, 22)
        Me.sefipTabPage.Name = "sefipTabPage"
        Me.sefipTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.sefipTabPage.Size = New System.Drawing.Size(611, 71)
        Me.sefipTabPage.TabIndex = 1
        Me.sefipTabPage.Text = "Sefip"
        '
        'sefipDescricaoTextBox
        '
        Me.sefipDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.sefipDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sefipDescricaoTextBox.Location = New System.Drawing.Point(74, 27)
        Me.sefipDescricaoTextBox.MaxLength = 255
        Me.sefipDescricaoTextBox.Name = "sefipDescricaoTextBox"
        Me.sefipDescricaoTextBox.ReadOnly = True
        Me.sefipDescricaoTextBox.Size = New System.Drawing.Size(527, 21)
        Me.sefipDescricaoTextBox.TabIndex = 38
        '
        'sefipTextBox
        '
        Me.sefipTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.sefipTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sefipTextBox.Location = New System.Drawing.Point(8, 27)
        Me.sefipTextBox.MaxLength = 3
        Me.sefipTextBox.Name = "sefipTextBox"
        Me.sefipTextBox.Size = New System.Drawing.Size(63, 21)
        Me.sefipTextBox.TabIndex = 37
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Motivo Afastamento Sefip"
        '
        'eSocialTabPage
        '
        Me.eSocialTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.eSocialTabPage.Controls.Add(Me.eSocialDescricaoTextBox)
        Me.eSocialTabPage.Controls.Add(Me.eSocialTextBox)
        Me.eSocialTabPage.Controls.Add(Me.Label7)
        Me.eSocialTabPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eSocialTabPage.Location = New System.Drawing.Point(4, 22)
        Me.eSocialTabPage.Name = "eSocialTabPage"
        Me.eSocialTabPage.Size = New System.Drawing.Size(611, 71)
        Me.eSocialTabPage.TabIndex = 2
        Me.eSocialTabPage.Text = "eSocial"
        '
        'eSocialDescricaoTextBox
        '
        Me.eSocialDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.eSocialDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eSocialDescricaoTextBox.Location = New System.Drawing.Point(74, 27)
        Me.eSocialDescricaoTextBox.MaxLength = 255
        Me.eSocialDescricaoTextBox.Name = "eSocialDescricaoTextBox"
        Me.eSocialDescricaoTextBox.ReadOnly = True
        Me.eSocialDescricaoTextBox.Size = New System.Drawing.Size(528, 21)
        Me.eSocialDescricaoTextBox.TabIndex = 38
        '
        'eSocialTextBox
        '
        Me.eSocialTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.eSocialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eSocialTextBox.Location = New System.Drawing.Point(8, 27)
        Me.eSocialTextBox.MaxLength = 3
        Me.eSocialTextBox.Name = "eSocialTextBox"
        Me.eSocialTextBox.Size = New System.Drawing.Size(63, 21)
        Me.eSocialTextBox.TabIndex = 37
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 13)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "Motivo Afastamento eSocial"
        '
        'tceSPTabPage
        '
        Me.tceSPTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.tceSPTabPage.Controls.Add(Me.situacaoComboBox)
        Me.tceSPTabPage.Controls.Add(Me.Label13)
        Me.tceSPTabPage.Location = New System.Drawing.Point(4, 22)
        Me.tceSPTabPage.Name = "tceSPTabPage"
        Me.tceSPTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.tceSPTabPage.Size = New System.Drawing.Size(611, 71)
        Me.tceSPTabPage.TabIndex = 3
        Me.tceSPTabPage.Text = "TCE-SP"
        '
        'situacaoComboBox
        '
        Me.situacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.situacaoComboBox.FormattingEnabled = True
        Me.situacaoComboBox.Items.AddRange(New Object() {"01 - Ativo", "02 - Aposentado", "03 - Cedido de", "04 - Cedido para", "05 - Demitido", "06 - Encerramento de Lotação", "07 - Exonerado", "08 - Falecido", "09 - Fim de cessão", "10 - Licença sem vencimento", "11 - Licença saúde superior a 15 dias", "12 - Reformado", "13 - Transferido para Reserva", "14 - Licença por Motivo de Doença em Pessoa da Família ", "15 - Licença por Motivo de Afastamento do Cônjuge ", "16 - Licença para o Serviço Militar ", "17 - Licença para Atividade Política ", "18 - Licença para Capacitação ", "19 - Licença Para Tratar Interesses Particulares ", "20 - Licença para desempenho de Mandato Classista ", "21 - Licença para Tratamento de Saúde ", "22 - Licença-Gestante ou Adotante ", "23 - Licença Paternidade ", "24 - Licença por acidente no exercício de suas atribuições ", "25 - Licença por doença profissional ", "26 - Licença sem Prejuízo de Vencimento"})
        Me.situacaoComboBox.Location = New System.Drawing.Point(8, 27)
        Me.situacaoComboBox.Name = "situacaoComboBox"
        Me.situacaoComboBox.Size = New System.Drawing.Size(410, 21)
        Me.situacaoComboBox.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Situação Audesp"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(328, 350)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Rais*"
        '
        'raisComboBox
        '
        Me.raisComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.raisComboBox.FormattingEnabled = True
        Me.raisComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.raisComboBox.Location = New System.Drawing.Point(331, 366)
        Me.raisComboBox.Name = "raisComboBox"
        Me.raisComboBox.Size = New System.Drawing.Size(71, 21)
        Me.raisComboBox.TabIndex = 20
        '
        'classificacaoComboBox
        '
        Me.classificacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.classificacaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.classificacaoComboBox.FormattingEnabled = True
        Me.classificacaoComboBox.Items.AddRange(New Object() {"1 - Acidente do trabalho típico.", "2 - Acidente de trajeto.", "3 - Doença relacionada ao trabalho.", "4 - Doença não relacionada ao trabalho.", "5 - Licença maternidade e licença paternidade.", "6 - Serviço militar obrigatório.", "7 - Licença sem remuneração/vencimento.", "8 - Abono.", "9 - Falta.", "10 - Cargo eletivo - Candidato a cargo eletivo - Lei 7.664/1988. art. 25, parágrafo único - Servidor público, estatutário ou não.", "11 - Suspensão de Atividades.", "12 - Afastamento da Classe Titular.", "13 - Recesso Escolar.", "14 - Planejamento.", "15 - Reunião de Pais.", "16 - Afastamento Preventivo.", "99 - Outros."})
        Me.classificacaoComboBox.Location = New System.Drawing.Point(13, 366)
        Me.classificacaoComboBox.Name = "classificacaoComboBox"
        Me.classificacaoComboBox.Size = New System.Drawing.Size(296, 21)
        Me.classificacaoComboBox.TabIndex = 33
        Me.classificacaoComboBox.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 350)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Classificação*"
        Me.Label3.Visible = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(630, 196)
        Me.ShapeContainer1.TabIndex = 43
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(625, 191)
        '
        'incidenciaButton
        '
        Me.incidenciaButton.Location = New System.Drawing.Point(7, 48)
        Me.incidenciaButton.Name = "incidenciaButton"
        Me.incidenciaButton.Size = New System.Drawing.Size(75, 23)
        Me.incidenciaButton.TabIndex = 4
        Me.incidenciaButton.Text = "Incidências"
        Me.incidenciaButton.UseVisualStyleBackColor = True
        '
        'descricaoTextBox
        '
        Me.descricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoTextBox.Location = New System.Drawing.Point(67, 21)
        Me.descricaoTextBox.MaxLength = 255
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(555, 21)
        Me.descricaoTextBox.TabIndex = 3
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(4, 5)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(46, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Código*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(511, 177)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(664, 25)
        Me.botoesToolStrip.TabIndex = 15
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'TipoAfastamentoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(664, 238)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TipoAfastamentoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Motivos de Afastamento [TipoAfastamentoForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.raisTabPage.ResumeLayout(False)
        Me.raisTabPage.PerformLayout()
        Me.sefipTabPage.ResumeLayout(False)
        Me.sefipTabPage.PerformLayout()
        Me.eSocialTabPage.ResumeLayout(False)
        Me.eSocialTabPage.PerformLayout()
        Me.tceSPTabPage.ResumeLayout(False)
        Me.tceSPTabPage.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents classificacaoComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents raisComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents raisTabPage As System.Windows.Forms.TabPage
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents raisDescricaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents raisTextBox As System.Windows.Forms.TextBox
    Friend WithEvents sefipTabPage As System.Windows.Forms.TabPage
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents sefipDescricaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents sefipTextBox As System.Windows.Forms.TextBox
    Friend WithEvents eSocialTabPage As System.Windows.Forms.TabPage
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents eSocialDescricaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents eSocialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents incidenciaButton As System.Windows.Forms.Button
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents principalFlyoutPanel As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents progressaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents decimoTerceiroComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents tempoServicoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents feriasComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents licenciaPremioComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tceSPTabPage As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents situacaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents nãoDeduzCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
