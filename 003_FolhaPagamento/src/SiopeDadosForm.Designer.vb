<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiopeDadosForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SiopeDadosForm))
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
        Me.VoltarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Art1GroupBox = New System.Windows.Forms.GroupBox()
        Me.OutrosCheckBox = New System.Windows.Forms.CheckBox()
        Me.ServicoSocialCheckBox = New System.Windows.Forms.CheckBox()
        Me.ServicoPsicologiaCheckBox = New System.Windows.Forms.CheckBox()
        Me.QualificacaoProfissionalGroupBox = New System.Windows.Forms.GroupBox()
        Me.Art61GroupBox = New System.Windows.Forms.GroupBox()
        Me.OutrosLDBCheckBox = New System.Windows.Forms.CheckBox()
        Me.ComplementacaoPedagogicaCheckBox = New System.Windows.Forms.CheckBox()
        Me.NotorioSaberCheckBox = New System.Windows.Forms.CheckBox()
        Me.CursoTecnicoCheckBox = New System.Windows.Forms.CheckBox()
        Me.PedagogiaCheckBox = New System.Windows.Forms.CheckBox()
        Me.NivelMedioSuperiorCheckBox = New System.Windows.Forms.CheckBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Art1GroupBox.SuspendLayout()
        Me.QualificacaoProfissionalGroupBox.SuspendLayout()
        Me.Art61GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton, Me.VoltarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(706, 25)
        Me.botoesToolStrip.TabIndex = 1
        '
        'novoButton
        '
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        Me.novoButton.Visible = False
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
        Me.excluirButton.Visible = False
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
        'VoltarButton
        '
        Me.VoltarButton.Image = Global.FolhaPagamento.My.Resources.Resources.go_back
        Me.VoltarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VoltarButton.Name = "VoltarButton"
        Me.VoltarButton.Size = New System.Drawing.Size(55, 22)
        Me.VoltarButton.Text = "&Voltar"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.QualificacaoProfissionalGroupBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.funcionarioTextBox)
        Me.principalPanel.Controls.Add(Me.Label6)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(682, 437)
        Me.principalPanel.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Art1GroupBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 309)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(661, 121)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados de Qualificação dos Profissionais para Fundeb 30%"
        '
        'Art1GroupBox
        '
        Me.Art1GroupBox.Controls.Add(Me.OutrosCheckBox)
        Me.Art1GroupBox.Controls.Add(Me.ServicoSocialCheckBox)
        Me.Art1GroupBox.Controls.Add(Me.ServicoPsicologiaCheckBox)
        Me.Art1GroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Art1GroupBox.Location = New System.Drawing.Point(6, 20)
        Me.Art1GroupBox.Name = "Art1GroupBox"
        Me.Art1GroupBox.Size = New System.Drawing.Size(649, 94)
        Me.Art1GroupBox.TabIndex = 52
        Me.Art1GroupBox.TabStop = False
        Me.Art1GroupBox.Text = "Art. 1º da Lei nº 13.935/2019"
        '
        'OutrosCheckBox
        '
        Me.OutrosCheckBox.AutoSize = True
        Me.OutrosCheckBox.Location = New System.Drawing.Point(7, 68)
        Me.OutrosCheckBox.Name = "OutrosCheckBox"
        Me.OutrosCheckBox.Size = New System.Drawing.Size(59, 17)
        Me.OutrosCheckBox.TabIndex = 2
        Me.OutrosCheckBox.Text = "Outros"
        Me.OutrosCheckBox.UseVisualStyleBackColor = True
        '
        'ServicoSocialCheckBox
        '
        Me.ServicoSocialCheckBox.AutoSize = True
        Me.ServicoSocialCheckBox.Location = New System.Drawing.Point(7, 45)
        Me.ServicoSocialCheckBox.Name = "ServicoSocialCheckBox"
        Me.ServicoSocialCheckBox.Size = New System.Drawing.Size(214, 17)
        Me.ServicoSocialCheckBox.TabIndex = 1
        Me.ServicoSocialCheckBox.Text = "Prestação de serviços em serviço social"
        Me.ServicoSocialCheckBox.UseVisualStyleBackColor = True
        '
        'ServicoPsicologiaCheckBox
        '
        Me.ServicoPsicologiaCheckBox.AutoSize = True
        Me.ServicoPsicologiaCheckBox.Location = New System.Drawing.Point(7, 21)
        Me.ServicoPsicologiaCheckBox.Name = "ServicoPsicologiaCheckBox"
        Me.ServicoPsicologiaCheckBox.Size = New System.Drawing.Size(197, 17)
        Me.ServicoPsicologiaCheckBox.TabIndex = 0
        Me.ServicoPsicologiaCheckBox.Text = "Prestação de serviços em psicologia"
        Me.ServicoPsicologiaCheckBox.UseVisualStyleBackColor = True
        '
        'QualificacaoProfissionalGroupBox
        '
        Me.QualificacaoProfissionalGroupBox.Controls.Add(Me.Art61GroupBox)
        Me.QualificacaoProfissionalGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QualificacaoProfissionalGroupBox.Location = New System.Drawing.Point(9, 48)
        Me.QualificacaoProfissionalGroupBox.Name = "QualificacaoProfissionalGroupBox"
        Me.QualificacaoProfissionalGroupBox.Size = New System.Drawing.Size(661, 258)
        Me.QualificacaoProfissionalGroupBox.TabIndex = 53
        Me.QualificacaoProfissionalGroupBox.TabStop = False
        Me.QualificacaoProfissionalGroupBox.Text = "Dados de Qualificação dos Profissionais da Educação para Fundeb 70%"
        '
        'Art61GroupBox
        '
        Me.Art61GroupBox.Controls.Add(Me.OutrosLDBCheckBox)
        Me.Art61GroupBox.Controls.Add(Me.ComplementacaoPedagogicaCheckBox)
        Me.Art61GroupBox.Controls.Add(Me.NotorioSaberCheckBox)
        Me.Art61GroupBox.Controls.Add(Me.CursoTecnicoCheckBox)
        Me.Art61GroupBox.Controls.Add(Me.PedagogiaCheckBox)
        Me.Art61GroupBox.Controls.Add(Me.NivelMedioSuperiorCheckBox)
        Me.Art61GroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Art61GroupBox.Location = New System.Drawing.Point(6, 20)
        Me.Art61GroupBox.Name = "Art61GroupBox"
        Me.Art61GroupBox.Size = New System.Drawing.Size(649, 232)
        Me.Art61GroupBox.TabIndex = 51
        Me.Art61GroupBox.TabStop = False
        Me.Art61GroupBox.Text = "Art. 61 da LDB"
        '
        'OutrosLDBCheckBox
        '
        Me.OutrosLDBCheckBox.AutoSize = True
        Me.OutrosLDBCheckBox.Location = New System.Drawing.Point(7, 203)
        Me.OutrosLDBCheckBox.Name = "OutrosLDBCheckBox"
        Me.OutrosLDBCheckBox.Size = New System.Drawing.Size(59, 17)
        Me.OutrosLDBCheckBox.TabIndex = 5
        Me.OutrosLDBCheckBox.Text = "Outros"
        Me.OutrosLDBCheckBox.UseVisualStyleBackColor = True
        '
        'ComplementacaoPedagogicaCheckBox
        '
        Me.ComplementacaoPedagogicaCheckBox.AutoSize = True
        Me.ComplementacaoPedagogicaCheckBox.Location = New System.Drawing.Point(7, 166)
        Me.ComplementacaoPedagogicaCheckBox.Name = "ComplementacaoPedagogicaCheckBox"
        Me.ComplementacaoPedagogicaCheckBox.Size = New System.Drawing.Size(576, 30)
        Me.ComplementacaoPedagogicaCheckBox.TabIndex = 4
        Me.ComplementacaoPedagogicaCheckBox.Text = "Profissionais graduados que tenham feito complementação pedagógica, conforme disp" & _
    "osto pelo Conselho Nacional " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de Educação"
        Me.ComplementacaoPedagogicaCheckBox.UseVisualStyleBackColor = True
        '
        'NotorioSaberCheckBox
        '
        Me.NotorioSaberCheckBox.AutoSize = True
        Me.NotorioSaberCheckBox.Location = New System.Drawing.Point(7, 104)
        Me.NotorioSaberCheckBox.Name = "NotorioSaberCheckBox"
        Me.NotorioSaberCheckBox.Size = New System.Drawing.Size(605, 56)
        Me.NotorioSaberCheckBox.TabIndex = 3
        Me.NotorioSaberCheckBox.Text = resources.GetString("NotorioSaberCheckBox.Text")
        Me.NotorioSaberCheckBox.UseVisualStyleBackColor = True
        '
        'CursoTecnicoCheckBox
        '
        Me.CursoTecnicoCheckBox.AutoSize = True
        Me.CursoTecnicoCheckBox.Location = New System.Drawing.Point(7, 81)
        Me.CursoTecnicoCheckBox.Name = "CursoTecnicoCheckBox"
        Me.CursoTecnicoCheckBox.Size = New System.Drawing.Size(547, 17)
        Me.CursoTecnicoCheckBox.TabIndex = 2
        Me.CursoTecnicoCheckBox.Text = "Trabalhadores em educação portadores de diploma de curso técnico ou superior em á" & _
    "rea pedagógica ou afim"
        Me.CursoTecnicoCheckBox.UseVisualStyleBackColor = True
        '
        'PedagogiaCheckBox
        '
        Me.PedagogiaCheckBox.AutoSize = True
        Me.PedagogiaCheckBox.Location = New System.Drawing.Point(7, 45)
        Me.PedagogiaCheckBox.Name = "PedagogiaCheckBox"
        Me.PedagogiaCheckBox.Size = New System.Drawing.Size(584, 30)
        Me.PedagogiaCheckBox.TabIndex = 1
        Me.PedagogiaCheckBox.Text = resources.GetString("PedagogiaCheckBox.Text")
        Me.PedagogiaCheckBox.UseVisualStyleBackColor = True
        '
        'NivelMedioSuperiorCheckBox
        '
        Me.NivelMedioSuperiorCheckBox.AutoSize = True
        Me.NivelMedioSuperiorCheckBox.Location = New System.Drawing.Point(7, 21)
        Me.NivelMedioSuperiorCheckBox.Name = "NivelMedioSuperiorCheckBox"
        Me.NivelMedioSuperiorCheckBox.Size = New System.Drawing.Size(607, 17)
        Me.NivelMedioSuperiorCheckBox.TabIndex = 0
        Me.NivelMedioSuperiorCheckBox.Text = "Professores habilitados em nivel médio ou superior para docência na educação infan" & _
    "til e nos ensinos fundamental e médio"
        Me.NivelMedioSuperiorCheckBox.UseVisualStyleBackColor = True
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.Location = New System.Drawing.Point(78, 24)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.Size = New System.Drawing.Size(585, 21)
        Me.nomeTextBox.TabIndex = 50
        Me.nomeTextBox.TabStop = False
        '
        'funcionarioTextBox
        '
        Me.funcionarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.funcionarioTextBox.Location = New System.Drawing.Point(9, 24)
        Me.funcionarioTextBox.MaxLength = 9
        Me.funcionarioTextBox.Name = "funcionarioTextBox"
        Me.funcionarioTextBox.Size = New System.Drawing.Size(65, 21)
        Me.funcionarioTextBox.TabIndex = 47
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Código*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(75, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Nome do Funcionário(a)"
        '
        'principalFrame
        '
        Me.principalFrame.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(675, 430)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(680, 435)
        Me.ShapeContainer1.TabIndex = 55
        Me.ShapeContainer1.TabStop = False
        '
        'SiopeDadosForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 477)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SiopeDadosForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIOPE - Dados Para Exportação [SiopeDadosForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Art1GroupBox.ResumeLayout(False)
        Me.Art1GroupBox.PerformLayout()
        Me.QualificacaoProfissionalGroupBox.ResumeLayout(False)
        Me.Art61GroupBox.ResumeLayout(False)
        Me.Art61GroupBox.PerformLayout()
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
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents funcionarioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Art1GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Art61GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents QualificacaoProfissionalGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ServicoSocialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ServicoPsicologiaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ComplementacaoPedagogicaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NotorioSaberCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CursoTecnicoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PedagogiaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NivelMedioSuperiorCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents VoltarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OutrosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OutrosLDBCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
