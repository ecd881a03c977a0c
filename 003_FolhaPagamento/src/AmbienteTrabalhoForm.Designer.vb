<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AmbienteTrabalhoForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AmbienteTrabalhoForm))
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cnpjTextBox = New System.Windows.Forms.TextBox()
        Me.cnpjLabel = New System.Windows.Forms.Label()
        Me.prestacaoSer03RadioButton = New System.Windows.Forms.RadioButton()
        Me.estabTerceiro02RadioButton = New System.Windows.Forms.RadioButton()
        Me.estabProprio01RadioButton = New System.Windows.Forms.RadioButton()
        Me.descricaoDetalhadaTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.nomeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTextBox.Location = New System.Drawing.Point(72, 37)
        Me.nomeTextBox.MaxLength = 50
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(477, 21)
        Me.nomeTextBox.TabIndex = 3
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(9, 20)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(46, 13)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Código*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(455, 247)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "* Campos obrigatórios"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.descricaoDetalhadaTextBox)
        Me.GroupBox1.Controls.Add(Me.nomeTextBox)
        Me.GroupBox1.Controls.Add(Me.codigoTextBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 239)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ambiente Trabalho"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Nome*"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cnpjTextBox)
        Me.GroupBox2.Controls.Add(Me.prestacaoSer03RadioButton)
        Me.GroupBox2.Controls.Add(Me.estabTerceiro02RadioButton)
        Me.GroupBox2.Controls.Add(Me.estabProprio01RadioButton)
        Me.GroupBox2.Controls.Add(Me.cnpjLabel)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 124)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(537, 106)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Local do Ambiente*"
        '
        'cnpjTextBox
        '
        Me.cnpjTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnpjTextBox.Location = New System.Drawing.Point(332, 43)
        Me.cnpjTextBox.MaxLength = 14
        Me.cnpjTextBox.Name = "cnpjTextBox"
        Me.cnpjTextBox.Size = New System.Drawing.Size(104, 21)
        Me.cnpjTextBox.TabIndex = 4
        Me.cnpjTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cnpjLabel
        '
        Me.cnpjLabel.AutoSize = True
        Me.cnpjLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnpjLabel.Location = New System.Drawing.Point(329, 26)
        Me.cnpjLabel.Name = "cnpjLabel"
        Me.cnpjLabel.Size = New System.Drawing.Size(32, 13)
        Me.cnpjLabel.TabIndex = 3
        Me.cnpjLabel.Text = "CNPJ"
        '
        'prestacaoSer03RadioButton
        '
        Me.prestacaoSer03RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prestacaoSer03RadioButton.Location = New System.Drawing.Point(9, 67)
        Me.prestacaoSer03RadioButton.Name = "prestacaoSer03RadioButton"
        Me.prestacaoSer03RadioButton.Size = New System.Drawing.Size(314, 31)
        Me.prestacaoSer03RadioButton.TabIndex = 2
        Me.prestacaoSer03RadioButton.TabStop = True
        Me.prestacaoSer03RadioButton.Text = "03. Prestação de serviços em instalações de terceiros não consideradas como lotaç" & _
    "ões dos tipos 03 a 09 da Tabela 10."
        Me.prestacaoSer03RadioButton.UseVisualStyleBackColor = True
        '
        'estabTerceiro02RadioButton
        '
        Me.estabTerceiro02RadioButton.AutoSize = True
        Me.estabTerceiro02RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.estabTerceiro02RadioButton.Location = New System.Drawing.Point(9, 44)
        Me.estabTerceiro02RadioButton.Name = "estabTerceiro02RadioButton"
        Me.estabTerceiro02RadioButton.Size = New System.Drawing.Size(184, 17)
        Me.estabTerceiro02RadioButton.TabIndex = 1
        Me.estabTerceiro02RadioButton.TabStop = True
        Me.estabTerceiro02RadioButton.Text = "02. Estabelecimento de Terceiros"
        Me.estabTerceiro02RadioButton.UseVisualStyleBackColor = True
        '
        'estabProprio01RadioButton
        '
        Me.estabProprio01RadioButton.AutoSize = True
        Me.estabProprio01RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.estabProprio01RadioButton.Location = New System.Drawing.Point(9, 20)
        Me.estabProprio01RadioButton.Name = "estabProprio01RadioButton"
        Me.estabProprio01RadioButton.Size = New System.Drawing.Size(235, 17)
        Me.estabProprio01RadioButton.TabIndex = 0
        Me.estabProprio01RadioButton.TabStop = True
        Me.estabProprio01RadioButton.Text = "01. Estabelecimento do próprio empregador"
        Me.estabProprio01RadioButton.UseVisualStyleBackColor = True
        '
        'descricaoDetalhadaTextBox
        '
        Me.descricaoDetalhadaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoDetalhadaTextBox.Location = New System.Drawing.Point(12, 81)
        Me.descricaoDetalhadaTextBox.MaxLength = 255
        Me.descricaoDetalhadaTextBox.Multiline = True
        Me.descricaoDetalhadaTextBox.Name = "descricaoDetalhadaTextBox"
        Me.descricaoDetalhadaTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.descricaoDetalhadaTextBox.Size = New System.Drawing.Size(537, 37)
        Me.descricaoDetalhadaTextBox.TabIndex = 5
        '
        'codigoTextBox
        '
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.codigoTextBox.MaxLength = 8
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.codigoTextBox.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Descrição*"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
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
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(582, 266)
        Me.principalPanel.TabIndex = 19
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(607, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(575, 259)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(580, 264)
        Me.ShapeContainer1.TabIndex = 3
        Me.ShapeContainer1.TabStop = False
        '
        'AmbienteTrabalhoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 306)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AmbienteTrabalhoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ambientes de Trabalho  [AmbienteTrabalhoForm]"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoDetalhadaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents prestacaoSer03RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents estabTerceiro02RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents estabProprio01RadioButton As System.Windows.Forms.RadioButton
    Private WithEvents cnpjTextBox As System.Windows.Forms.TextBox
    Private WithEvents cnpjLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
