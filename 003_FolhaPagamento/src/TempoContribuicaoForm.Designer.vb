<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TempoContribuicaoForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TempoContribuicaoForm))
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.principalPanel = New System.Windows.Forms.Panel
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.buscaAtoNormativoButton = New System.Windows.Forms.Button
        Me.dataLegislacaoTextBox = New System.Windows.Forms.TextBox
        Me.anoLegislacaoTextBox = New System.Windows.Forms.TextBox
        Me.leiAutorizadoraTextBox = New System.Windows.Forms.TextBox
        Me.idAtoComboBox = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.anexoIXRadioButton = New System.Windows.Forms.RadioButton
        Me.principalPanel.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Funcionário*"
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(75, 31)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(519, 21)
        Me.descricaoInicialTextBox.TabIndex = 8
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(11, 31)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 7
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.GroupBox3)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 247)
        Me.principalPanel.TabIndex = 63
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.Label4)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 55)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(604, 64)
        Me.funcionarioGroupBox.TabIndex = 78
        Me.funcionarioGroupBox.TabStop = False
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(651, 25)
        Me.botoesToolStrip.TabIndex = 62
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.buscaAtoNormativoButton)
        Me.GroupBox3.Controls.Add(Me.dataLegislacaoTextBox)
        Me.GroupBox3.Controls.Add(Me.anoLegislacaoTextBox)
        Me.GroupBox3.Controls.Add(Me.leiAutorizadoraTextBox)
        Me.GroupBox3.Controls.Add(Me.idAtoComboBox)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(604, 69)
        Me.GroupBox3.TabIndex = 79
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Legislação"
        '
        'buscaAtoNormativoButton
        '
        Me.buscaAtoNormativoButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.buscaAtoNormativoButton.Location = New System.Drawing.Point(549, 37)
        Me.buscaAtoNormativoButton.Name = "buscaAtoNormativoButton"
        Me.buscaAtoNormativoButton.Size = New System.Drawing.Size(45, 23)
        Me.buscaAtoNormativoButton.TabIndex = 0
        Me.buscaAtoNormativoButton.UseVisualStyleBackColor = True
        '
        'dataLegislacaoTextBox
        '
        Me.dataLegislacaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dataLegislacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataLegislacaoTextBox.Location = New System.Drawing.Point(472, 38)
        Me.dataLegislacaoTextBox.MaxLength = 10
        Me.dataLegislacaoTextBox.Name = "dataLegislacaoTextBox"
        Me.dataLegislacaoTextBox.ReadOnly = True
        Me.dataLegislacaoTextBox.Size = New System.Drawing.Size(74, 21)
        Me.dataLegislacaoTextBox.TabIndex = 7
        '
        'anoLegislacaoTextBox
        '
        Me.anoLegislacaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.anoLegislacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoLegislacaoTextBox.Location = New System.Drawing.Point(399, 38)
        Me.anoLegislacaoTextBox.MaxLength = 4
        Me.anoLegislacaoTextBox.Name = "anoLegislacaoTextBox"
        Me.anoLegislacaoTextBox.ReadOnly = True
        Me.anoLegislacaoTextBox.Size = New System.Drawing.Size(67, 21)
        Me.anoLegislacaoTextBox.TabIndex = 5
        '
        'leiAutorizadoraTextBox
        '
        Me.leiAutorizadoraTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.leiAutorizadoraTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.leiAutorizadoraTextBox.Location = New System.Drawing.Point(343, 38)
        Me.leiAutorizadoraTextBox.MaxLength = 10
        Me.leiAutorizadoraTextBox.Name = "leiAutorizadoraTextBox"
        Me.leiAutorizadoraTextBox.ReadOnly = True
        Me.leiAutorizadoraTextBox.Size = New System.Drawing.Size(50, 21)
        Me.leiAutorizadoraTextBox.TabIndex = 3
        '
        'idAtoComboBox
        '
        Me.idAtoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.idAtoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idAtoComboBox.FormattingEnabled = True
        Me.idAtoComboBox.Items.AddRange(New Object() {"1- Constituição Estadual", "2- Constituição Federal", "3- Decreto", "4- Emenda Constituciona", "5- Instruções", "6- Lei", "7- Lei Complementar", "8- Portaria", "9- Regime Interno", "10- Decreto Lei", "11- Atos da Mesa", "12- Lei Orgânica", "13- Estatuto", "14- Emenda Constitucional", "15- Resolução", "16- Medida Provisória", "17- Acordo Coletivo de Trabalho (empresas)", "18- Convenção", "19- Ordem de Serviço", "20- Convênio"})
        Me.idAtoComboBox.Location = New System.Drawing.Point(9, 38)
        Me.idAtoComboBox.Name = "idAtoComboBox"
        Me.idAtoComboBox.Size = New System.Drawing.Size(328, 21)
        Me.idAtoComboBox.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(469, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Data*"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(396, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Ano*"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Ato Normativo*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(340, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Número *"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.anexoIXRadioButton)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(604, 47)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo de Relatório"
        '
        'anexoIXRadioButton
        '
        Me.anexoIXRadioButton.AutoSize = True
        Me.anexoIXRadioButton.Checked = True
        Me.anexoIXRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anexoIXRadioButton.Location = New System.Drawing.Point(11, 20)
        Me.anexoIXRadioButton.Name = "anexoIXRadioButton"
        Me.anexoIXRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.anexoIXRadioButton.TabIndex = 0
        Me.anexoIXRadioButton.TabStop = True
        Me.anexoIXRadioButton.Text = "Anexo IX"
        Me.anexoIXRadioButton.UseVisualStyleBackColor = True
        '
        'TempoContribuicaoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 287)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TempoContribuicaoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Declaração de Tempo de Contribuição  [TempoContribuicaoForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents buscaAtoNormativoButton As System.Windows.Forms.Button
    Friend WithEvents dataLegislacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents anoLegislacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents leiAutorizadoraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents idAtoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents anexoIXRadioButton As System.Windows.Forms.RadioButton
End Class
