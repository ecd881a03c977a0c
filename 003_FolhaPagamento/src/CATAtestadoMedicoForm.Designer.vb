<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CATAtestadoMedicoForm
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
    'Não o modifique usando o editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CATAtestadoMedicoForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip
        Me.novoButton = New System.Windows.Forms.ToolStripButton
        Me.alterarButton = New System.Windows.Forms.ToolStripButton
        Me.salvarButton = New System.Windows.Forms.ToolStripButton
        Me.excluirButton = New System.Windows.Forms.ToolStripButton
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton
        Me.proximoButton = New System.Windows.Forms.ToolStripButton
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton
        Me.principalPanel = New System.Windows.Forms.Panel
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.CodigoTextBox = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.EmpregadorTextBox = New System.Windows.Forms.TextBox
        Me.DataHoraAcidenteTextBox = New System.Windows.Forms.TextBox
        Me.TipoCATTextBox = New System.Windows.Forms.TextBox
        Me.EmitenteTextBox = New System.Windows.Forms.TextBox
        Me.AcidentadoDescricaoTextBox = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPrincipal = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.AtestadoMedicoPanel = New System.Windows.Forms.Panel
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.AtestadoFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.descLesaoTextBox = New System.Windows.Forms.TextBox
        Me.CRMTextBox = New System.Windows.Forms.TextBox
        Me.MedicoDescricaoTextBox = New System.Windows.Forms.TextBox
        Me.MedicoTextBox = New System.Windows.Forms.TextBox
        Me.DataTextBox = New System.Windows.Forms.TextBox
        Me.LocalTextBox = New System.Windows.Forms.TextBox
        Me.ObsTextBox = New System.Windows.Forms.TextBox
        Me.CidDescricaoTextBox = New System.Windows.Forms.TextBox
        Me.CidTextBox = New System.Windows.Forms.TextBox
        Me.DiagnosticoTextBox = New System.Windows.Forms.TextBox
        Me.LesaoTextBox = New System.Windows.Forms.TextBox
        Me.AfastamentoCheckBox = New System.Windows.Forms.CheckBox
        Me.InternacaoCheckBox = New System.Windows.Forms.CheckBox
        Me.DuracaoTratamentoTextBox = New System.Windows.Forms.TextBox
        Me.HoraAtendimentoTextBox = New System.Windows.Forms.TextBox
        Me.DataAtendimentoTextBox = New System.Windows.Forms.TextBox
        Me.CodigoCNESTextBox = New System.Windows.Forms.TextBox
        Me.UnidadeAtendimentoTextBox = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.INSSPanel = New System.Windows.Forms.Panel
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.INSSFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.ServidorTextBox = New System.Windows.Forms.TextBox
        Me.MatriculaTextBox = New System.Windows.Forms.TextBox
        Me.NumeroCATTextBox = New System.Windows.Forms.TextBox
        Me.CodigoUnidadeTextBox = New System.Windows.Forms.TextBox
        Me.RecebidaTextBox = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.AtestadoMedicoPanel.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.INSSPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(728, 25)
        Me.botoesToolStrip.TabIndex = 15
        '
        'novoButton
        '
        Me.novoButton.Image = CType(resources.GetObject("novoButton.Image"), System.Drawing.Image)
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = CType(resources.GetObject("alterarButton.Image"), System.Drawing.Image)
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = CType(resources.GetObject("salvarButton.Image"), System.Drawing.Image)
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = CType(resources.GetObject("excluirButton.Image"), System.Drawing.Image)
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = CType(resources.GetObject("cancelarButton.Image"), System.Drawing.Image)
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
        Me.ultimoButton.Image = CType(resources.GetObject("ultimoButton.Image"), System.Drawing.Image)
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = CType(resources.GetObject("proximoButton.Image"), System.Drawing.Image)
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = CType(resources.GetObject("anteriorButton.Image"), System.Drawing.Image)
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = CType(resources.GetObject("primeiroButton.Image"), System.Drawing.Image)
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = CType(resources.GetObject("pesquisarButton.Image"), System.Drawing.Image)
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        Me.pesquisarButton.Visible = False
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = CType(resources.GetObject("imprimirButton.Image"), System.Drawing.Image)
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.CodigoTextBox)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Location = New System.Drawing.Point(13, 29)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(703, 159)
        Me.principalPanel.TabIndex = 16
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(701, 157)
        Me.ShapeContainer1.TabIndex = 3
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.Size = New System.Drawing.Size(696, 152)
        '
        'CodigoTextBox
        '
        Me.CodigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodigoTextBox.Location = New System.Drawing.Point(80, 4)
        Me.CodigoTextBox.Name = "CodigoTextBox"
        Me.CodigoTextBox.Size = New System.Drawing.Size(45, 21)
        Me.CodigoTextBox.TabIndex = 1
        Me.CodigoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.EmpregadorTextBox)
        Me.GroupBox1.Controls.Add(Me.DataHoraAcidenteTextBox)
        Me.GroupBox1.Controls.Add(Me.TipoCATTextBox)
        Me.GroupBox1.Controls.Add(Me.EmitenteTextBox)
        Me.GroupBox1.Controls.Add(Me.AcidentadoDescricaoTextBox)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(682, 114)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Acidente"
        '
        'EmpregadorTextBox
        '
        Me.EmpregadorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmpregadorTextBox.Location = New System.Drawing.Point(256, 79)
        Me.EmpregadorTextBox.Name = "EmpregadorTextBox"
        Me.EmpregadorTextBox.Size = New System.Drawing.Size(415, 21)
        Me.EmpregadorTextBox.TabIndex = 25
        '
        'DataHoraAcidenteTextBox
        '
        Me.DataHoraAcidenteTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataHoraAcidenteTextBox.Location = New System.Drawing.Point(130, 79)
        Me.DataHoraAcidenteTextBox.Name = "DataHoraAcidenteTextBox"
        Me.DataHoraAcidenteTextBox.Size = New System.Drawing.Size(120, 21)
        Me.DataHoraAcidenteTextBox.TabIndex = 24
        '
        'TipoCATTextBox
        '
        Me.TipoCATTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoCATTextBox.Location = New System.Drawing.Point(11, 79)
        Me.TipoCATTextBox.Name = "TipoCATTextBox"
        Me.TipoCATTextBox.Size = New System.Drawing.Size(113, 21)
        Me.TipoCATTextBox.TabIndex = 23
        '
        'EmitenteTextBox
        '
        Me.EmitenteTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmitenteTextBox.Location = New System.Drawing.Point(383, 36)
        Me.EmitenteTextBox.Name = "EmitenteTextBox"
        Me.EmitenteTextBox.Size = New System.Drawing.Size(288, 21)
        Me.EmitenteTextBox.TabIndex = 22
        '
        'AcidentadoDescricaoTextBox
        '
        Me.AcidentadoDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcidentadoDescricaoTextBox.Location = New System.Drawing.Point(11, 36)
        Me.AcidentadoDescricaoTextBox.Name = "AcidentadoDescricaoTextBox"
        Me.AcidentadoDescricaoTextBox.Size = New System.Drawing.Size(366, 21)
        Me.AcidentadoDescricaoTextBox.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(127, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Data / Hora do Acidente"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(380, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Emitente"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(256, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Empregador"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Tipo da CAT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Trabalhador Acidentado(a)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código CAT* :"
        '
        'TabPrincipal
        '
        Me.TabPrincipal.Controls.Add(Me.TabPage1)
        Me.TabPrincipal.Controls.Add(Me.TabPage2)
        Me.TabPrincipal.Location = New System.Drawing.Point(13, 194)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.SelectedIndex = 0
        Me.TabPrincipal.Size = New System.Drawing.Size(704, 396)
        Me.TabPrincipal.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.AtestadoMedicoPanel)
        Me.TabPage1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(696, 370)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Atestado Médico"
        '
        'AtestadoMedicoPanel
        '
        Me.AtestadoMedicoPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AtestadoMedicoPanel.Controls.Add(Me.ShapeContainer2)
        Me.AtestadoMedicoPanel.Controls.Add(Me.descLesaoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.CRMTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.MedicoDescricaoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.MedicoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.DataTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.LocalTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.ObsTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.CidDescricaoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.CidTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.DiagnosticoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.LesaoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.AfastamentoCheckBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.InternacaoCheckBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.DuracaoTratamentoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.HoraAtendimentoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.DataAtendimentoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.CodigoCNESTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.UnidadeAtendimentoTextBox)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label25)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label19)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label16)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label17)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label18)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label15)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label14)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label13)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label12)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label11)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label10)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label9)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label8)
        Me.AtestadoMedicoPanel.Controls.Add(Me.Label7)
        Me.AtestadoMedicoPanel.Location = New System.Drawing.Point(7, 6)
        Me.AtestadoMedicoPanel.Name = "AtestadoMedicoPanel"
        Me.AtestadoMedicoPanel.Size = New System.Drawing.Size(682, 357)
        Me.AtestadoMedicoPanel.TabIndex = 0
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.AtestadoFrame})
        Me.ShapeContainer2.Size = New System.Drawing.Size(680, 355)
        Me.ShapeContainer2.TabIndex = 50
        Me.ShapeContainer2.TabStop = False
        '
        'AtestadoFrame
        '
        Me.AtestadoFrame.BorderColor = System.Drawing.Color.Transparent
        Me.AtestadoFrame.Location = New System.Drawing.Point(3, 2)
        Me.AtestadoFrame.Name = "AtestadoFrame"
        Me.AtestadoFrame.Size = New System.Drawing.Size(675, 350)
        '
        'descLesaoTextBox
        '
        Me.descLesaoTextBox.Location = New System.Drawing.Point(11, 109)
        Me.descLesaoTextBox.Name = "descLesaoTextBox"
        Me.descLesaoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.descLesaoTextBox.TabIndex = 49
        Me.descLesaoTextBox.Text = "[ENTER]"
        Me.descLesaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CRMTextBox
        '
        Me.CRMTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CRMTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMTextBox.Location = New System.Drawing.Point(580, 310)
        Me.CRMTextBox.Name = "CRMTextBox"
        Me.CRMTextBox.ReadOnly = True
        Me.CRMTextBox.Size = New System.Drawing.Size(90, 21)
        Me.CRMTextBox.TabIndex = 47
        '
        'MedicoDescricaoTextBox
        '
        Me.MedicoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MedicoDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MedicoDescricaoTextBox.Location = New System.Drawing.Point(354, 310)
        Me.MedicoDescricaoTextBox.Name = "MedicoDescricaoTextBox"
        Me.MedicoDescricaoTextBox.ReadOnly = True
        Me.MedicoDescricaoTextBox.Size = New System.Drawing.Size(223, 21)
        Me.MedicoDescricaoTextBox.TabIndex = 45
        '
        'MedicoTextBox
        '
        Me.MedicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MedicoTextBox.Location = New System.Drawing.Point(306, 310)
        Me.MedicoTextBox.Name = "MedicoTextBox"
        Me.MedicoTextBox.Size = New System.Drawing.Size(45, 21)
        Me.MedicoTextBox.TabIndex = 44
        Me.MedicoTextBox.Text = "[ENTER]"
        '
        'DataTextBox
        '
        Me.DataTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataTextBox.Location = New System.Drawing.Point(237, 310)
        Me.DataTextBox.Name = "DataTextBox"
        Me.DataTextBox.Size = New System.Drawing.Size(63, 21)
        Me.DataTextBox.TabIndex = 43
        '
        'LocalTextBox
        '
        Me.LocalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocalTextBox.Location = New System.Drawing.Point(11, 310)
        Me.LocalTextBox.Name = "LocalTextBox"
        Me.LocalTextBox.Size = New System.Drawing.Size(220, 21)
        Me.LocalTextBox.TabIndex = 40
        '
        'ObsTextBox
        '
        Me.ObsTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ObsTextBox.Location = New System.Drawing.Point(10, 231)
        Me.ObsTextBox.Multiline = True
        Me.ObsTextBox.Name = "ObsTextBox"
        Me.ObsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ObsTextBox.Size = New System.Drawing.Size(660, 57)
        Me.ObsTextBox.TabIndex = 38
        '
        'CidDescricaoTextBox
        '
        Me.CidDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CidDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CidDescricaoTextBox.Location = New System.Drawing.Point(58, 188)
        Me.CidDescricaoTextBox.Name = "CidDescricaoTextBox"
        Me.CidDescricaoTextBox.ReadOnly = True
        Me.CidDescricaoTextBox.Size = New System.Drawing.Size(612, 21)
        Me.CidDescricaoTextBox.TabIndex = 36
        '
        'CidTextBox
        '
        Me.CidTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CidTextBox.Location = New System.Drawing.Point(10, 188)
        Me.CidTextBox.Name = "CidTextBox"
        Me.CidTextBox.Size = New System.Drawing.Size(45, 21)
        Me.CidTextBox.TabIndex = 34
        Me.CidTextBox.Text = "[ENTER]"
        '
        'DiagnosticoTextBox
        '
        Me.DiagnosticoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiagnosticoTextBox.Location = New System.Drawing.Point(335, 109)
        Me.DiagnosticoTextBox.Multiline = True
        Me.DiagnosticoTextBox.Name = "DiagnosticoTextBox"
        Me.DiagnosticoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DiagnosticoTextBox.Size = New System.Drawing.Size(335, 57)
        Me.DiagnosticoTextBox.TabIndex = 32
        '
        'LesaoTextBox
        '
        Me.LesaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LesaoTextBox.Location = New System.Drawing.Point(84, 109)
        Me.LesaoTextBox.Multiline = True
        Me.LesaoTextBox.Name = "LesaoTextBox"
        Me.LesaoTextBox.ReadOnly = True
        Me.LesaoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LesaoTextBox.Size = New System.Drawing.Size(245, 57)
        Me.LesaoTextBox.TabIndex = 31
        '
        'AfastamentoCheckBox
        '
        Me.AfastamentoCheckBox.AutoSize = True
        Me.AfastamentoCheckBox.Location = New System.Drawing.Point(439, 62)
        Me.AfastamentoCheckBox.Name = "AfastamentoCheckBox"
        Me.AfastamentoCheckBox.Size = New System.Drawing.Size(231, 17)
        Me.AfastamentoCheckBox.TabIndex = 29
        Me.AfastamentoCheckBox.Text = "Permanecer Afastado Durante Tratamento"
        Me.AfastamentoCheckBox.UseVisualStyleBackColor = True
        '
        'InternacaoCheckBox
        '
        Me.InternacaoCheckBox.AutoSize = True
        Me.InternacaoCheckBox.Location = New System.Drawing.Point(320, 62)
        Me.InternacaoCheckBox.Name = "InternacaoCheckBox"
        Me.InternacaoCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.InternacaoCheckBox.TabIndex = 28
        Me.InternacaoCheckBox.Text = "Houve Internação"
        Me.InternacaoCheckBox.UseVisualStyleBackColor = True
        '
        'DuracaoTratamentoTextBox
        '
        Me.DuracaoTratamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DuracaoTratamentoTextBox.Location = New System.Drawing.Point(126, 60)
        Me.DuracaoTratamentoTextBox.Name = "DuracaoTratamentoTextBox"
        Me.DuracaoTratamentoTextBox.Size = New System.Drawing.Size(45, 21)
        Me.DuracaoTratamentoTextBox.TabIndex = 27
        '
        'HoraAtendimentoTextBox
        '
        Me.HoraAtendimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HoraAtendimentoTextBox.Location = New System.Drawing.Point(579, 23)
        Me.HoraAtendimentoTextBox.MaxLength = 5
        Me.HoraAtendimentoTextBox.Name = "HoraAtendimentoTextBox"
        Me.HoraAtendimentoTextBox.Size = New System.Drawing.Size(91, 21)
        Me.HoraAtendimentoTextBox.TabIndex = 26
        Me.HoraAtendimentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataAtendimentoTextBox
        '
        Me.DataAtendimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataAtendimentoTextBox.Location = New System.Drawing.Point(476, 23)
        Me.DataAtendimentoTextBox.Name = "DataAtendimentoTextBox"
        Me.DataAtendimentoTextBox.Size = New System.Drawing.Size(97, 21)
        Me.DataAtendimentoTextBox.TabIndex = 25
        Me.DataAtendimentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CodigoCNESTextBox
        '
        Me.CodigoCNESTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodigoCNESTextBox.Location = New System.Drawing.Point(393, 23)
        Me.CodigoCNESTextBox.MaxLength = 7
        Me.CodigoCNESTextBox.Name = "CodigoCNESTextBox"
        Me.CodigoCNESTextBox.Size = New System.Drawing.Size(77, 21)
        Me.CodigoCNESTextBox.TabIndex = 21
        Me.CodigoCNESTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UnidadeAtendimentoTextBox
        '
        Me.UnidadeAtendimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnidadeAtendimentoTextBox.Location = New System.Drawing.Point(10, 23)
        Me.UnidadeAtendimentoTextBox.Name = "UnidadeAtendimentoTextBox"
        Me.UnidadeAtendimentoTextBox.Size = New System.Drawing.Size(377, 21)
        Me.UnidadeAtendimentoTextBox.TabIndex = 19
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(174, 63)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 13)
        Me.Label25.TabIndex = 48
        Me.Label25.Text = "Dias."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(577, 294)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 13)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "CRM/CRO/RMS*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(303, 294)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Médico*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(234, 294)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 13)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Data*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 294)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "Local*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 215)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "Observações"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 172)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "CID*"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(332, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Diagnóstico Provável*"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(161, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Descrição e Natureza da Lesão*"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Duração Tratamento* :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(576, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Hora Atendimento*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(473, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Data Atendimento*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(390, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Código CNES*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Unidade de Atendimento Médico*"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.INSSPanel)
        Me.TabPage2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(696, 370)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "INSS"
        '
        'INSSPanel
        '
        Me.INSSPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.INSSPanel.Controls.Add(Me.ShapeContainer3)
        Me.INSSPanel.Controls.Add(Me.ServidorTextBox)
        Me.INSSPanel.Controls.Add(Me.MatriculaTextBox)
        Me.INSSPanel.Controls.Add(Me.NumeroCATTextBox)
        Me.INSSPanel.Controls.Add(Me.CodigoUnidadeTextBox)
        Me.INSSPanel.Controls.Add(Me.RecebidaTextBox)
        Me.INSSPanel.Controls.Add(Me.Label24)
        Me.INSSPanel.Controls.Add(Me.Label23)
        Me.INSSPanel.Controls.Add(Me.Label22)
        Me.INSSPanel.Controls.Add(Me.Label21)
        Me.INSSPanel.Controls.Add(Me.Label20)
        Me.INSSPanel.Location = New System.Drawing.Point(7, 6)
        Me.INSSPanel.Name = "INSSPanel"
        Me.INSSPanel.Size = New System.Drawing.Size(683, 358)
        Me.INSSPanel.TabIndex = 1
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.INSSFrame})
        Me.ShapeContainer3.Size = New System.Drawing.Size(681, 356)
        Me.ShapeContainer3.TabIndex = 30
        Me.ShapeContainer3.TabStop = False
        '
        'INSSFrame
        '
        Me.INSSFrame.BorderColor = System.Drawing.Color.Transparent
        Me.INSSFrame.Location = New System.Drawing.Point(2, 2)
        Me.INSSFrame.Name = "INSSFrame"
        Me.INSSFrame.Size = New System.Drawing.Size(676, 351)
        '
        'ServidorTextBox
        '
        Me.ServidorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServidorTextBox.Location = New System.Drawing.Point(10, 67)
        Me.ServidorTextBox.Name = "ServidorTextBox"
        Me.ServidorTextBox.Size = New System.Drawing.Size(437, 21)
        Me.ServidorTextBox.TabIndex = 29
        '
        'MatriculaTextBox
        '
        Me.MatriculaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MatriculaTextBox.Location = New System.Drawing.Point(342, 23)
        Me.MatriculaTextBox.Name = "MatriculaTextBox"
        Me.MatriculaTextBox.Size = New System.Drawing.Size(105, 21)
        Me.MatriculaTextBox.TabIndex = 27
        '
        'NumeroCATTextBox
        '
        Me.NumeroCATTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroCATTextBox.Location = New System.Drawing.Point(255, 23)
        Me.NumeroCATTextBox.Name = "NumeroCATTextBox"
        Me.NumeroCATTextBox.Size = New System.Drawing.Size(81, 21)
        Me.NumeroCATTextBox.TabIndex = 25
        '
        'CodigoUnidadeTextBox
        '
        Me.CodigoUnidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodigoUnidadeTextBox.Location = New System.Drawing.Point(103, 23)
        Me.CodigoUnidadeTextBox.Name = "CodigoUnidadeTextBox"
        Me.CodigoUnidadeTextBox.Size = New System.Drawing.Size(146, 21)
        Me.CodigoUnidadeTextBox.TabIndex = 23
        '
        'RecebidaTextBox
        '
        Me.RecebidaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecebidaTextBox.Location = New System.Drawing.Point(10, 23)
        Me.RecebidaTextBox.Name = "RecebidaTextBox"
        Me.RecebidaTextBox.Size = New System.Drawing.Size(87, 21)
        Me.RecebidaTextBox.TabIndex = 21
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 51)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Servidor*"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(339, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(108, 13)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Matrícula do Servidor"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(253, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Número CAT*"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(100, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 13)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Código da unidade*"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Recebida em*"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(602, 589)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 13)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "*Campos Obrigatórios"
        '
        'CATAtestadoMedicoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 608)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TabPrincipal)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CATAtestadoMedicoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAT - Atestado Médico [CATAtestadoMedicoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPrincipal.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.AtestadoMedicoPanel.ResumeLayout(False)
        Me.AtestadoMedicoPanel.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.INSSPanel.ResumeLayout(False)
        Me.INSSPanel.PerformLayout()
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CodigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EmpregadorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataHoraAcidenteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TipoCATTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmitenteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AcidentadoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPrincipal As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents AtestadoMedicoPanel As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents INSSPanel As System.Windows.Forms.Panel
    Friend WithEvents ObsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CidDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CidTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DiagnosticoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LesaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents AfastamentoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents InternacaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DuracaoTratamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HoraAtendimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataAtendimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CodigoCNESTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents UnidadeAtendimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CRMTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MedicoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MedicoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LocalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ServidorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents MatriculaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents NumeroCATTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CodigoUnidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents RecebidaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents INSSFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents AtestadoFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents descLesaoTextBox As System.Windows.Forms.TextBox
End Class
