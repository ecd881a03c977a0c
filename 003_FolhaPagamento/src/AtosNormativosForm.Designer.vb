<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AtosNormativosForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AtosNormativosForm))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.dataVigenciaTextBox = New System.Windows.Forms.TextBox()
        Me.dataPublicacaoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.anoTextBox = New System.Windows.Forms.TextBox()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dataLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.principalPanel.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.dataVigenciaTextBox)
        Me.principalPanel.Controls.Add(Me.dataPublicacaoTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.tipoComboBox)
        Me.principalPanel.Controls.Add(Me.anoTextBox)
        Me.principalPanel.Controls.Add(Me.numeroTextBox)
        Me.principalPanel.Controls.Add(Me.Label9)
        Me.principalPanel.Controls.Add(Me.dataLabel)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Location = New System.Drawing.Point(12, 31)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(571, 159)
        Me.principalPanel.TabIndex = 24
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(569, 157)
        Me.ShapeContainer1.TabIndex = 16
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(564, 152)
        '
        'dataVigenciaTextBox
        '
        Me.dataVigenciaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataVigenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataVigenciaTextBox.Location = New System.Drawing.Point(472, 23)
        Me.dataVigenciaTextBox.MaxLength = 10
        Me.dataVigenciaTextBox.Name = "dataVigenciaTextBox"
        Me.dataVigenciaTextBox.Size = New System.Drawing.Size(86, 21)
        Me.dataVigenciaTextBox.TabIndex = 10
        '
        'dataPublicacaoTextBox
        '
        Me.dataPublicacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataPublicacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataPublicacaoTextBox.Location = New System.Drawing.Point(380, 23)
        Me.dataPublicacaoTextBox.MaxLength = 10
        Me.dataPublicacaoTextBox.Name = "dataPublicacaoTextBox"
        Me.dataPublicacaoTextBox.Size = New System.Drawing.Size(86, 21)
        Me.dataPublicacaoTextBox.TabIndex = 8
        '
        'descricaoTextBox
        '
        Me.descricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoTextBox.Location = New System.Drawing.Point(9, 67)
        Me.descricaoTextBox.MaxLength = 499
        Me.descricaoTextBox.Multiline = True
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(549, 67)
        Me.descricaoTextBox.TabIndex = 12
        '
        'tipoComboBox
        '
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoComboBox.FormattingEnabled = True
        Me.tipoComboBox.Items.AddRange(New Object() {"1 - Constituição Estadual", "2 - Constituição Federal", "3 - Decreto", "4 - Emenda Constitucional", "5 - Instruções", "6 - Lei", "7 - Lei Complementar", "8 - Portaria", "9 - Regimento Interno", "10 - Decreto Lei", "11 - Atos da Mesa", "12 - Lei Orgânica", "13 - Estatuto", "14 - Emenda Constitucional", "15 - Resolução", "16 - Medida Provisória", "17 - Acordo Coletivo de Trabalho (empresas)", "18 - Convenção", "19 - Ordem de Serviço", "20 - Convênio", "21 - Parecer", "22 - Ata de Assembleia"})
        Me.tipoComboBox.Location = New System.Drawing.Point(130, 23)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(244, 21)
        Me.tipoComboBox.TabIndex = 6
        '
        'anoTextBox
        '
        Me.anoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoTextBox.Location = New System.Drawing.Point(77, 23)
        Me.anoTextBox.MaxLength = 4
        Me.anoTextBox.Name = "anoTextBox"
        Me.anoTextBox.Size = New System.Drawing.Size(47, 21)
        Me.anoTextBox.TabIndex = 4
        '
        'numeroTextBox
        '
        Me.numeroTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.numeroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroTextBox.Location = New System.Drawing.Point(9, 23)
        Me.numeroTextBox.MaxLength = 10
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(62, 21)
        Me.numeroTextBox.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(469, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Data Vigência*"
        '
        'dataLabel
        '
        Me.dataLabel.AutoSize = True
        Me.dataLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataLabel.Location = New System.Drawing.Point(377, 6)
        Me.dataLabel.Name = "dataLabel"
        Me.dataLabel.Size = New System.Drawing.Size(83, 13)
        Me.dataLabel.TabIndex = 7
        Me.dataLabel.Text = "Data Publicação"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Descrição*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(127, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Tipo*"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(6, 6)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(50, 13)
        Me.label1.TabIndex = 1
        Me.label1.Text = "Número*"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(74, 6)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(32, 13)
        Me.label2.TabIndex = 3
        Me.label2.Text = "Ano*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(444, 138)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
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
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(596, 25)
        Me.botoesToolStrip.TabIndex = 23
        '
        'AtosNormativosForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 202)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AtosNormativosForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Atos Normativos  [AtosNormativosForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Private WithEvents anoTextBox As System.Windows.Forms.TextBox
    Private WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents dataVigenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents dataPublicacaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
