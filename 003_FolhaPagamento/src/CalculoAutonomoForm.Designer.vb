<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CalculoAutonomoForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Private WithEvents descricaoCategoriaeSocialTextBox As TextBox
    Private WithEvents principalPanel As Panel
    Private WithEvents Label7 As Label
    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalculoAutonomoForm))
        Me.descricaoCategoriaeSocialTextBox = New System.Windows.Forms.TextBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.digitoTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.categoriaTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCategoriaTextBox = New System.Windows.Forms.TextBox()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.ISSTextBox = New System.Windows.Forms.TextBox()
        Me.IRRFTextBox = New System.Windows.Forms.TextBox()
        Me.patronalTextBox = New System.Windows.Forms.TextBox()
        Me.ocorrenciaTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoOcorrenciaTextBox = New System.Windows.Forms.TextBox()
        Me.categoriaeSocialTextBox = New System.Windows.Forms.TextBox()
        Me.funcionalTextBox = New System.Windows.Forms.TextBox()
        Me.rendimentoTextBox = New System.Windows.Forms.TextBox()
        Me.dataPagamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ocorrenciaLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'descricaoCategoriaeSocialTextBox
        '
        Me.descricaoCategoriaeSocialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCategoriaeSocialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCategoriaeSocialTextBox.Location = New System.Drawing.Point(68, 124)
        Me.descricaoCategoriaeSocialTextBox.Name = "descricaoCategoriaeSocialTextBox"
        Me.descricaoCategoriaeSocialTextBox.ReadOnly = True
        Me.descricaoCategoriaeSocialTextBox.Size = New System.Drawing.Size(501, 21)
        Me.descricaoCategoriaeSocialTextBox.TabIndex = 7
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(597, 363)
        Me.principalPanel.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(471, 343)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "* Campos obrigatórios"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(595, 361)
        Me.ShapeContainer1.TabIndex = 4
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(590, 356)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nomeTextBox)
        Me.GroupBox1.Controls.Add(Me.codigoTextBox)
        Me.GroupBox1.Controls.Add(Me.digitoTextBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(577, 69)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Contrato"
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTextBox.Location = New System.Drawing.Point(63, 36)
        Me.nomeTextBox.MaxLength = 50
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.Size = New System.Drawing.Size(506, 21)
        Me.nomeTextBox.TabIndex = 3
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(11, 36)
        Me.codigoTextBox.MaxLength = 6
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(46, 21)
        Me.codigoTextBox.TabIndex = 1
        '
        'digitoTextBox
        '
        Me.digitoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.digitoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.digitoTextBox.Location = New System.Drawing.Point(393, 11)
        Me.digitoTextBox.MaxLength = 1
        Me.digitoTextBox.Name = "digitoTextBox"
        Me.digitoTextBox.ReadOnly = True
        Me.digitoTextBox.Size = New System.Drawing.Size(17, 21)
        Me.digitoTextBox.TabIndex = 3
        Me.digitoTextBox.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Código*"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(60, 19)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(101, 13)
        Me.label3.TabIndex = 2
        Me.label3.Text = "Nome do Autônomo"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.categoriaTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoCategoriaTextBox)
        Me.GroupBox2.Controls.Add(Me.observacaoTextBox)
        Me.GroupBox2.Controls.Add(Me.TotalTextBox)
        Me.GroupBox2.Controls.Add(Me.ISSTextBox)
        Me.GroupBox2.Controls.Add(Me.IRRFTextBox)
        Me.GroupBox2.Controls.Add(Me.patronalTextBox)
        Me.GroupBox2.Controls.Add(Me.ocorrenciaTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoOcorrenciaTextBox)
        Me.GroupBox2.Controls.Add(Me.categoriaeSocialTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoCategoriaeSocialTextBox)
        Me.GroupBox2.Controls.Add(Me.funcionalTextBox)
        Me.GroupBox2.Controls.Add(Me.rendimentoTextBox)
        Me.GroupBox2.Controls.Add(Me.dataPagamentoTextBox)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ocorrenciaLabel)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(577, 263)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lançamento(s)"
        '
        'categoriaTextBox
        '
        Me.categoriaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.categoriaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.categoriaTextBox.Location = New System.Drawing.Point(11, 80)
        Me.categoriaTextBox.MaxLength = 8
        Me.categoriaTextBox.Name = "categoriaTextBox"
        Me.categoriaTextBox.Size = New System.Drawing.Size(54, 21)
        Me.categoriaTextBox.TabIndex = 23
        '
        'descricaoCategoriaTextBox
        '
        Me.descricaoCategoriaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCategoriaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCategoriaTextBox.Location = New System.Drawing.Point(68, 80)
        Me.descricaoCategoriaTextBox.Name = "descricaoCategoriaTextBox"
        Me.descricaoCategoriaTextBox.ReadOnly = True
        Me.descricaoCategoriaTextBox.Size = New System.Drawing.Size(501, 21)
        Me.descricaoCategoriaTextBox.TabIndex = 24
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoTextBox.Location = New System.Drawing.Point(11, 212)
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(558, 42)
        Me.observacaoTextBox.TabIndex = 21
        '
        'TotalTextBox
        '
        Me.TotalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TotalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTextBox.Location = New System.Drawing.Point(416, 168)
        Me.TotalTextBox.MaxLength = 12
        Me.TotalTextBox.Name = "TotalTextBox"
        Me.TotalTextBox.ReadOnly = True
        Me.TotalTextBox.Size = New System.Drawing.Size(76, 21)
        Me.TotalTextBox.TabIndex = 19
        Me.TotalTextBox.Text = "0"
        Me.TotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ISSTextBox
        '
        Me.ISSTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ISSTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ISSTextBox.Location = New System.Drawing.Point(335, 168)
        Me.ISSTextBox.MaxLength = 12
        Me.ISSTextBox.Name = "ISSTextBox"
        Me.ISSTextBox.ReadOnly = True
        Me.ISSTextBox.Size = New System.Drawing.Size(75, 21)
        Me.ISSTextBox.TabIndex = 17
        Me.ISSTextBox.Text = "0"
        Me.ISSTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IRRFTextBox
        '
        Me.IRRFTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IRRFTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IRRFTextBox.Location = New System.Drawing.Point(254, 168)
        Me.IRRFTextBox.MaxLength = 12
        Me.IRRFTextBox.Name = "IRRFTextBox"
        Me.IRRFTextBox.ReadOnly = True
        Me.IRRFTextBox.Size = New System.Drawing.Size(75, 21)
        Me.IRRFTextBox.TabIndex = 15
        Me.IRRFTextBox.Text = "0"
        Me.IRRFTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'patronalTextBox
        '
        Me.patronalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.patronalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.patronalTextBox.Location = New System.Drawing.Point(173, 168)
        Me.patronalTextBox.MaxLength = 12
        Me.patronalTextBox.Name = "patronalTextBox"
        Me.patronalTextBox.ReadOnly = True
        Me.patronalTextBox.Size = New System.Drawing.Size(75, 21)
        Me.patronalTextBox.TabIndex = 13
        Me.patronalTextBox.Text = "0"
        Me.patronalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ocorrenciaTextBox
        '
        Me.ocorrenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ocorrenciaTextBox.Location = New System.Drawing.Point(94, 36)
        Me.ocorrenciaTextBox.MaxLength = 8
        Me.ocorrenciaTextBox.Name = "ocorrenciaTextBox"
        Me.ocorrenciaTextBox.Size = New System.Drawing.Size(45, 21)
        Me.ocorrenciaTextBox.TabIndex = 3
        '
        'descricaoOcorrenciaTextBox
        '
        Me.descricaoOcorrenciaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoOcorrenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoOcorrenciaTextBox.Location = New System.Drawing.Point(142, 36)
        Me.descricaoOcorrenciaTextBox.MaxLength = 255
        Me.descricaoOcorrenciaTextBox.Name = "descricaoOcorrenciaTextBox"
        Me.descricaoOcorrenciaTextBox.ReadOnly = True
        Me.descricaoOcorrenciaTextBox.Size = New System.Drawing.Size(427, 21)
        Me.descricaoOcorrenciaTextBox.TabIndex = 4
        '
        'categoriaeSocialTextBox
        '
        Me.categoriaeSocialTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.categoriaeSocialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.categoriaeSocialTextBox.Location = New System.Drawing.Point(11, 124)
        Me.categoriaeSocialTextBox.MaxLength = 8
        Me.categoriaeSocialTextBox.Name = "categoriaeSocialTextBox"
        Me.categoriaeSocialTextBox.Size = New System.Drawing.Size(54, 21)
        Me.categoriaeSocialTextBox.TabIndex = 6
        '
        'funcionalTextBox
        '
        Me.funcionalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.funcionalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionalTextBox.Location = New System.Drawing.Point(92, 168)
        Me.funcionalTextBox.MaxLength = 12
        Me.funcionalTextBox.Name = "funcionalTextBox"
        Me.funcionalTextBox.ReadOnly = True
        Me.funcionalTextBox.Size = New System.Drawing.Size(75, 21)
        Me.funcionalTextBox.TabIndex = 11
        Me.funcionalTextBox.Text = "0"
        Me.funcionalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rendimentoTextBox
        '
        Me.rendimentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.rendimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rendimentoTextBox.Location = New System.Drawing.Point(11, 168)
        Me.rendimentoTextBox.MaxLength = 12
        Me.rendimentoTextBox.Name = "rendimentoTextBox"
        Me.rendimentoTextBox.Size = New System.Drawing.Size(75, 21)
        Me.rendimentoTextBox.TabIndex = 9
        Me.rendimentoTextBox.Text = "0"
        Me.rendimentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dataPagamentoTextBox
        '
        Me.dataPagamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataPagamentoTextBox.Location = New System.Drawing.Point(11, 36)
        Me.dataPagamentoTextBox.MaxLength = 10
        Me.dataPagamentoTextBox.Name = "dataPagamentoTextBox"
        Me.dataPagamentoTextBox.Size = New System.Drawing.Size(77, 21)
        Me.dataPagamentoTextBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Categoria*"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 195)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Observação"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(413, 151)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Total Líquido"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(332, 151)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "ISS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(251, 151)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "IRRF"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(170, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "INSS Patronal"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(89, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "INSS Funcional"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Categoria (e-Social)*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Data do Pgto.*"
        '
        'ocorrenciaLabel
        '
        Me.ocorrenciaLabel.AutoSize = True
        Me.ocorrenciaLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ocorrenciaLabel.Location = New System.Drawing.Point(91, 19)
        Me.ocorrenciaLabel.Name = "ocorrenciaLabel"
        Me.ocorrenciaLabel.Size = New System.Drawing.Size(65, 13)
        Me.ocorrenciaLabel.TabIndex = 2
        Me.ocorrenciaLabel.Text = "Ocorrência*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Rendimentos*"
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
        Me.botoesToolStrip.Size = New System.Drawing.Size(620, 25)
        Me.botoesToolStrip.TabIndex = 0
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
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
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
        Me.ultimoButton.Visible = False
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
        Me.proximoButton.Visible = False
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
        Me.anteriorButton.Visible = False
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
        Me.primeiroButton.Visible = False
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
        'CalculoAutonomoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 402)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CalculoAutonomoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cálculo de Autônomo [CalculoAutonomoForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents funcionalTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents ocorrenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoOcorrenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents categoriaeSocialTextBox As System.Windows.Forms.TextBox
    Private WithEvents rendimentoTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataPagamentoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents ocorrenciaLabel As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents digitoTextBox As System.Windows.Forms.TextBox
    Private WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents TotalTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents ISSTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents IRRFTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents patronalTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents categoriaTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoCategoriaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
