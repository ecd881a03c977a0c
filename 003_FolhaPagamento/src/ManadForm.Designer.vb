Partial Class ManadForm
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManadForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.informacaoButton = New System.Windows.Forms.ToolStripButton()
        Me.GerarButton = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TelEmpresaTextBox = New System.Windows.Forms.TextBox()
        Me.DataServicoTextBox = New System.Windows.Forms.TextBox()
        Me.NomeEmpresaTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BuscarDestinoButton = New System.Windows.Forms.Button()
        Me.DestinoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.AnoFimTextBox = New System.Windows.Forms.TextBox()
        Me.MesFimTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AnoIniTextBox = New System.Windows.Forms.TextBox()
        Me.MesIniTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.AmbosRadioButton = New System.Windows.Forms.RadioButton()
        Me.ApenasAutonoRadioButton = New System.Windows.Forms.RadioButton()
        Me.ApenasFuncioRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NoventaRadioButton = New System.Windows.Forms.RadioButton()
        Me.SessentaDoisRadioButton = New System.Windows.Forms.RadioButton()
        Me.SessentaUmRadioButton = New System.Windows.Forms.RadioButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.botoesToolStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.consultarButton, Me.informacaoButton, Me.GerarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(617, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'selecaoButton
        '
        Me.selecaoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(151, 22)
        Me.selecaoButton.Text = "&Seleção de Trabalhadores"
        Me.selecaoButton.Visible = False
        '
        'consultarButton
        '
        Me.consultarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.consultarButton.Image = My.Resources.Resources.pesquisarButton
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(73, 22)
        Me.consultarButton.Text = "&Consultar"
        Me.consultarButton.Visible = False
        '
        'informacaoButton
        '
        Me.informacaoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.informacaoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.informacaoButton.Image = My.Resources.Resources.info
        Me.informacaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.informacaoButton.Name = "informacaoButton"
        Me.informacaoButton.Size = New System.Drawing.Size(23, 22)
        Me.informacaoButton.Text = "Informação"
        Me.informacaoButton.ToolTipText = "Informação sobre parametrização dos caminhos"
        Me.informacaoButton.Visible = False
        '
        'GerarButton
        '
        Me.GerarButton.Image = My.Resources.Resources.ok
        Me.GerarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GerarButton.Name = "GerarButton"
        Me.GerarButton.Size = New System.Drawing.Size(100, 22)
        Me.GerarButton.Text = "&Gerar Arquivo"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(13, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(591, 333)
        Me.Panel1.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(462, 315)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 13)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "* Campos Obrigatórios"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.TelEmpresaTextBox)
        Me.GroupBox5.Controls.Add(Me.DataServicoTextBox)
        Me.GroupBox5.Controls.Add(Me.NomeEmpresaTextBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(10, 183)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(566, 69)
        Me.GroupBox5.TabIndex = 60
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Dados da Empresa Responsável pela Geração do Arquivo*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(453, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Telefone"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(347, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Data Início Serviço"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Nome Empresa"
        '
        'TelEmpresaTextBox
        '
        Me.TelEmpresaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelEmpresaTextBox.Location = New System.Drawing.Point(456, 38)
        Me.TelEmpresaTextBox.MaxLength = 11
        Me.TelEmpresaTextBox.Name = "TelEmpresaTextBox"
        Me.TelEmpresaTextBox.Size = New System.Drawing.Size(100, 21)
        Me.TelEmpresaTextBox.TabIndex = 2
        '
        'DataServicoTextBox
        '
        Me.DataServicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataServicoTextBox.Location = New System.Drawing.Point(350, 38)
        Me.DataServicoTextBox.MaxLength = 10
        Me.DataServicoTextBox.Name = "DataServicoTextBox"
        Me.DataServicoTextBox.Size = New System.Drawing.Size(100, 21)
        Me.DataServicoTextBox.TabIndex = 1
        '
        'NomeEmpresaTextBox
        '
        Me.NomeEmpresaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeEmpresaTextBox.Location = New System.Drawing.Point(9, 38)
        Me.NomeEmpresaTextBox.Name = "NomeEmpresaTextBox"
        Me.NomeEmpresaTextBox.Size = New System.Drawing.Size(335, 21)
        Me.NomeEmpresaTextBox.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BuscarDestinoButton)
        Me.GroupBox4.Controls.Add(Me.DestinoTextBox)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(10, 258)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(568, 55)
        Me.GroupBox4.TabIndex = 59
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Salvar Em*"
        '
        'BuscarDestinoButton
        '
        Me.BuscarDestinoButton.BackgroundImage = My.Resources.Resources.iconfinder_Open_1493293
        Me.BuscarDestinoButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BuscarDestinoButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BuscarDestinoButton.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.BuscarDestinoButton.FlatAppearance.BorderSize = 0
        Me.BuscarDestinoButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuscarDestinoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuscarDestinoButton.Location = New System.Drawing.Point(539, 19)
        Me.BuscarDestinoButton.Margin = New System.Windows.Forms.Padding(0)
        Me.BuscarDestinoButton.Name = "BuscarDestinoButton"
        Me.BuscarDestinoButton.Size = New System.Drawing.Size(19, 22)
        Me.BuscarDestinoButton.TabIndex = 0
        Me.BuscarDestinoButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BuscarDestinoButton.UseVisualStyleBackColor = False
        '
        'DestinoTextBox
        '
        Me.DestinoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DestinoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DestinoTextBox.Location = New System.Drawing.Point(9, 20)
        Me.DestinoTextBox.Name = "DestinoTextBox"
        Me.DestinoTextBox.ReadOnly = True
        Me.DestinoTextBox.Size = New System.Drawing.Size(525, 21)
        Me.DestinoTextBox.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.AnoFimTextBox)
        Me.GroupBox3.Controls.Add(Me.MesFimTextBox)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.AnoIniTextBox)
        Me.GroupBox3.Controls.Add(Me.MesIniTextBox)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(193, 67)
        Me.GroupBox3.TabIndex = 50
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Período*"
        '
        'AnoFimTextBox
        '
        Me.AnoFimTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnoFimTextBox.Location = New System.Drawing.Point(140, 36)
        Me.AnoFimTextBox.MaxLength = 4
        Me.AnoFimTextBox.Name = "AnoFimTextBox"
        Me.AnoFimTextBox.Size = New System.Drawing.Size(43, 21)
        Me.AnoFimTextBox.TabIndex = 3
        Me.AnoFimTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MesFimTextBox
        '
        Me.MesFimTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MesFimTextBox.Location = New System.Drawing.Point(112, 36)
        Me.MesFimTextBox.MaxLength = 2
        Me.MesFimTextBox.Name = "MesFimTextBox"
        Me.MesFimTextBox.Size = New System.Drawing.Size(24, 21)
        Me.MesFimTextBox.TabIndex = 2
        Me.MesFimTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Mês/Ano Inicial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(109, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Mês/Ano Final"
        '
        'AnoIniTextBox
        '
        Me.AnoIniTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnoIniTextBox.Location = New System.Drawing.Point(37, 36)
        Me.AnoIniTextBox.MaxLength = 4
        Me.AnoIniTextBox.Name = "AnoIniTextBox"
        Me.AnoIniTextBox.Size = New System.Drawing.Size(43, 21)
        Me.AnoIniTextBox.TabIndex = 1
        Me.AnoIniTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MesIniTextBox
        '
        Me.MesIniTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MesIniTextBox.Location = New System.Drawing.Point(9, 36)
        Me.MesIniTextBox.MaxLength = 2
        Me.MesIniTextBox.Name = "MesIniTextBox"
        Me.MesIniTextBox.Size = New System.Drawing.Size(24, 21)
        Me.MesIniTextBox.TabIndex = 0
        Me.MesIniTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.AmbosRadioButton)
        Me.GroupBox2.Controls.Add(Me.ApenasAutonoRadioButton)
        Me.GroupBox2.Controls.Add(Me.ApenasFuncioRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(216, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 67)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informar*"
        '
        'AmbosRadioButton
        '
        Me.AmbosRadioButton.AutoSize = True
        Me.AmbosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmbosRadioButton.Location = New System.Drawing.Point(265, 27)
        Me.AmbosRadioButton.Name = "AmbosRadioButton"
        Me.AmbosRadioButton.Size = New System.Drawing.Size(57, 17)
        Me.AmbosRadioButton.TabIndex = 0
        Me.AmbosRadioButton.TabStop = True
        Me.AmbosRadioButton.Text = "Ambos"
        Me.AmbosRadioButton.UseVisualStyleBackColor = True
        '
        'ApenasAutonoRadioButton
        '
        Me.ApenasAutonoRadioButton.AutoSize = True
        Me.ApenasAutonoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApenasAutonoRadioButton.Location = New System.Drawing.Point(141, 27)
        Me.ApenasAutonoRadioButton.Name = "ApenasAutonoRadioButton"
        Me.ApenasAutonoRadioButton.Size = New System.Drawing.Size(118, 17)
        Me.ApenasAutonoRadioButton.TabIndex = 1
        Me.ApenasAutonoRadioButton.TabStop = True
        Me.ApenasAutonoRadioButton.Text = "Apenas Autônomos"
        Me.ApenasAutonoRadioButton.UseVisualStyleBackColor = True
        '
        'ApenasFuncioRadioButton
        '
        Me.ApenasFuncioRadioButton.AutoSize = True
        Me.ApenasFuncioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApenasFuncioRadioButton.Location = New System.Drawing.Point(11, 27)
        Me.ApenasFuncioRadioButton.Name = "ApenasFuncioRadioButton"
        Me.ApenasFuncioRadioButton.Size = New System.Drawing.Size(124, 17)
        Me.ApenasFuncioRadioButton.TabIndex = 0
        Me.ApenasFuncioRadioButton.TabStop = True
        Me.ApenasFuncioRadioButton.Text = "Apenas Funcionários"
        Me.ApenasFuncioRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.NoventaRadioButton)
        Me.GroupBox1.Controls.Add(Me.SessentaDoisRadioButton)
        Me.GroupBox1.Controls.Add(Me.SessentaUmRadioButton)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(568, 98)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Finalidade do Arquivo*"
        '
        'NoventaRadioButton
        '
        Me.NoventaRadioButton.AutoSize = True
        Me.NoventaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoventaRadioButton.Location = New System.Drawing.Point(11, 66)
        Me.NoventaRadioButton.Name = "NoventaRadioButton"
        Me.NoventaRadioButton.Size = New System.Drawing.Size(137, 17)
        Me.NoventaRadioButton.TabIndex = 2
        Me.NoventaRadioButton.TabStop = True
        Me.NoventaRadioButton.Text = "90 - Dados Internos UF"
        Me.NoventaRadioButton.UseVisualStyleBackColor = True
        '
        'SessentaDoisRadioButton
        '
        Me.SessentaDoisRadioButton.AutoSize = True
        Me.SessentaDoisRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SessentaDoisRadioButton.Location = New System.Drawing.Point(11, 43)
        Me.SessentaDoisRadioButton.Name = "SessentaDoisRadioButton"
        Me.SessentaDoisRadioButton.Size = New System.Drawing.Size(555, 17)
        Me.SessentaDoisRadioButton.TabIndex = 1
        Me.SessentaDoisRadioButton.TabStop = True
        Me.SessentaDoisRadioButton.Text = "62 - Entrega na Secretaria da Receita Previdenciária - Movimento anual de órgão " & _
    "públicoo, conforme intimação"
        Me.SessentaDoisRadioButton.UseVisualStyleBackColor = True
        '
        'SessentaUmRadioButton
        '
        Me.SessentaUmRadioButton.AutoSize = True
        Me.SessentaUmRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SessentaUmRadioButton.Location = New System.Drawing.Point(11, 20)
        Me.SessentaUmRadioButton.Name = "SessentaUmRadioButton"
        Me.SessentaUmRadioButton.Size = New System.Drawing.Size(448, 17)
        Me.SessentaUmRadioButton.TabIndex = 0
        Me.SessentaUmRadioButton.TabStop = True
        Me.SessentaUmRadioButton.Text = "61 - Solicitação do Auditor Fiscal da Secretaria da Receita Previdenciária atravé" & _
    "s de MPF"
        Me.SessentaUmRadioButton.UseVisualStyleBackColor = True
        '
        'ManadForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 374)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ManadForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerador de Arquivo MANAD/SRP [ManadForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents consultarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents informacaoButton As System.Windows.Forms.ToolStripButton

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents AmbosRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ApenasAutonoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ApenasFuncioRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents NoventaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SessentaDoisRadioButton As System.Windows.Forms.RadioButton
End Class
