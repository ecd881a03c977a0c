<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessoForm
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
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.tipoProcessoComboBox = New System.Windows.Forms.ComboBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.numeroProcessoTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.indAutoriaComboBox = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.indMateriaComboBox = New System.Windows.Forms.ComboBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.codigoMunicipioTextBox = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.municipioDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.ufTextBox = New System.Windows.Forms.TextBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.idVaraTextBox = New System.Windows.Forms.TextBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(571, 25)
        Me.botoesToolStrip.TabIndex = 19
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
        Me.pesquisarButton.Size = New System.Drawing.Size(74, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.tipoProcessoComboBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.numeroProcessoTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.indAutoriaComboBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.indMateriaComboBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.codigoMunicipioTextBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.municipioDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.ufTextBox)
        Me.principalPanel.Controls.Add(Me.label9)
        Me.principalPanel.Controls.Add(Me.idVaraTextBox)
        Me.principalPanel.Controls.Add(Me.label11)
        Me.principalPanel.Controls.Add(Me.observacaoTextBox)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(556, 223)
        Me.principalPanel.TabIndex = 20
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(4, 4)
        Me.label1.Name = "label1"
        Me.label1.TabIndex = 0
        Me.label1.Text = "Código"
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoTextBox.TabIndex = 1
        Me.codigoTextBox.TabStop = False
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(80, 4)
        Me.label2.Name = "label2"
        Me.label2.TabIndex = 2
        Me.label2.Text = "Tipo do Processo*"
        '
        'tipoProcessoComboBox
        '
        Me.tipoProcessoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoProcessoComboBox.FormattingEnabled = True
        Me.tipoProcessoComboBox.Items.AddRange(New Object() {"1 - Administrativo", "2 - Judicial", "3 - Número de Beneficio (NB) do INSS", "4 - Processo FAP"})
        Me.tipoProcessoComboBox.Location = New System.Drawing.Point(83, 20)
        Me.tipoProcessoComboBox.Name = "tipoProcessoComboBox"
        Me.tipoProcessoComboBox.Size = New System.Drawing.Size(463, 21)
        Me.tipoProcessoComboBox.TabIndex = 3
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(4, 44)
        Me.label3.Name = "label3"
        Me.label3.TabIndex = 4
        Me.label3.Text = "Número do Processo*"
        '
        'numeroProcessoTextBox
        '
        Me.numeroProcessoTextBox.Location = New System.Drawing.Point(7, 60)
        Me.numeroProcessoTextBox.MaxLength = 21
        Me.numeroProcessoTextBox.Name = "numeroProcessoTextBox"
        Me.numeroProcessoTextBox.Size = New System.Drawing.Size(160, 21)
        Me.numeroProcessoTextBox.TabIndex = 5
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(170, 44)
        Me.label4.Name = "label4"
        Me.label4.TabIndex = 6
        Me.label4.Text = "Indicativo de Autoria*"
        '
        'indAutoriaComboBox
        '
        Me.indAutoriaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.indAutoriaComboBox.FormattingEnabled = True
        Me.indAutoriaComboBox.Items.AddRange(New Object() {"1 - Próprio contribuinte", "2 - Outras entidades, empresa ou empregado"})
        Me.indAutoriaComboBox.Location = New System.Drawing.Point(173, 60)
        Me.indAutoriaComboBox.Name = "indAutoriaComboBox"
        Me.indAutoriaComboBox.Size = New System.Drawing.Size(373, 21)
        Me.indAutoriaComboBox.TabIndex = 7
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(4, 84)
        Me.label5.Name = "label5"
        Me.label5.TabIndex = 8
        Me.label5.Text = "Matéria do Processo*"
        '
        'indMateriaComboBox
        '
        Me.indMateriaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.indMateriaComboBox.FormattingEnabled = True
        Me.indMateriaComboBox.Items.AddRange(New Object() {"1 - Tributária ou relativa a FGTS", "2 - Autorização de trabalho de menor", "3 - Dispensa, ainda que parcial, de contratação de pessoa com deficiêcia(PCD)", "4 - Dispensa, ainda que parcial, de  contratação de aprendiz", "5 - Segurança e saúde do trabalho", "6 - Conversão de Licença Sáude em Acidente de Trabalho", "7 - FGTS ou Contribuição Social Rescisória (Lei Complementar 110/2001)", "8 - Contribuição sindical", "99 - Outros assuntos"})
        Me.indMateriaComboBox.Location = New System.Drawing.Point(7, 100)
        Me.indMateriaComboBox.Name = "indMateriaComboBox"
        Me.indMateriaComboBox.Size = New System.Drawing.Size(539, 21)
        Me.indMateriaComboBox.TabIndex = 9
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(4, 124)
        Me.label6.Name = "label6"
        Me.label6.TabIndex = 10
        Me.label6.Text = "Município (IBGE)"
        '
        'codigoMunicipioTextBox
        '
        Me.codigoMunicipioTextBox.Location = New System.Drawing.Point(7, 140)
        Me.codigoMunicipioTextBox.MaxLength = 7
        Me.codigoMunicipioTextBox.Name = "codigoMunicipioTextBox"
        Me.codigoMunicipioTextBox.Size = New System.Drawing.Size(80, 21)
        Me.codigoMunicipioTextBox.TabIndex = 11
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(90, 124)
        Me.label7.Name = "label7"
        Me.label7.TabIndex = 12
        Me.label7.Text = "Cidade"
        '
        'municipioDescricaoTextBox
        '
        Me.municipioDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.municipioDescricaoTextBox.Location = New System.Drawing.Point(93, 140)
        Me.municipioDescricaoTextBox.Name = "municipioDescricaoTextBox"
        Me.municipioDescricaoTextBox.ReadOnly = True
        Me.municipioDescricaoTextBox.Size = New System.Drawing.Size(340, 21)
        Me.municipioDescricaoTextBox.TabIndex = 13
        Me.municipioDescricaoTextBox.TabStop = False
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(436, 124)
        Me.label8.Name = "label8"
        Me.label8.TabIndex = 14
        Me.label8.Text = "UF"
        '
        'ufTextBox
        '
        Me.ufTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ufTextBox.Location = New System.Drawing.Point(439, 140)
        Me.ufTextBox.Name = "ufTextBox"
        Me.ufTextBox.ReadOnly = True
        Me.ufTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ufTextBox.TabIndex = 15
        Me.ufTextBox.TabStop = False
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(482, 124)
        Me.label9.Name = "label9"
        Me.label9.TabIndex = 16
        Me.label9.Text = "Vara"
        '
        'idVaraTextBox
        '
        Me.idVaraTextBox.Location = New System.Drawing.Point(485, 140)
        Me.idVaraTextBox.MaxLength = 4
        Me.idVaraTextBox.Name = "idVaraTextBox"
        Me.idVaraTextBox.Size = New System.Drawing.Size(61, 21)
        Me.idVaraTextBox.TabIndex = 17
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(4, 164)
        Me.label11.Name = "label11"
        Me.label11.TabIndex = 18
        Me.label11.Text = "Observação"
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Location = New System.Drawing.Point(7, 180)
        Me.observacaoTextBox.MaxLength = 225
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(539, 21)
        Me.observacaoTextBox.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(435, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(554, 221)
        Me.ShapeContainer1.TabIndex = 21
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(549, 216)
        '
        'ProcessoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 259)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ProcessoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Processos [ProcessoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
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
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents tipoProcessoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents numeroProcessoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents indAutoriaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents indMateriaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents codigoMunicipioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents municipioDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents ufTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents idVaraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
