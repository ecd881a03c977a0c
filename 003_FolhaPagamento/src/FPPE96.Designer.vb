Partial Class FPPE96
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPPE96))
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.VinculoSelecionarRadioButton = New System.Windows.Forms.RadioButton()
        Me.VinculoTodosRadioButton = New System.Windows.Forms.RadioButton()
        Me.Vinculo6TextBox = New System.Windows.Forms.TextBox()
        Me.Vinculo5TextBox = New System.Windows.Forms.TextBox()
        Me.Vinculo4TextBox = New System.Windows.Forms.TextBox()
        Me.Vinculo3TextBox = New System.Windows.Forms.TextBox()
        Me.Vinculo2TextBox = New System.Windows.Forms.TextBox()
        Me.Vinculo1TextBox = New System.Windows.Forms.TextBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.VinculoCheckBox = New System.Windows.Forms.CheckBox()
        Me.frameOutras = New System.Windows.Forms.GroupBox()
        Me.contribuicaoPrevCheckBox = New System.Windows.Forms.CheckBox()
        Me.categoriaESocialCheckBox = New System.Windows.Forms.CheckBox()
        Me.segregacaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.Anual13CheckBox = New System.Windows.Forms.CheckBox()
        Me.OcorrenciaCheckBox = New System.Windows.Forms.CheckBox()
        Me.AnualCheckBox = New System.Windows.Forms.CheckBox()
        Me.SecaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.CategoriaCheckBox = New System.Windows.Forms.CheckBox()
        Me.SaltarCheckBox = New System.Windows.Forms.CheckBox()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.VelsadexRadioButton = New System.Windows.Forms.RadioButton()
        Me.GRPSRadioButton = New System.Windows.Forms.RadioButton()
        Me.FraJuros = New System.Windows.Forms.GroupBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.RecolhimentoFuncionalCheckBox = New System.Windows.Forms.CheckBox()
        Me.RecolhimentoPatronalCheckBox = New System.Windows.Forms.CheckBox()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.JurosPatronalCheckBox = New System.Windows.Forms.CheckBox()
        Me.JurosFuncionalCheckBox = New System.Windows.Forms.CheckBox()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.ContribuicaoPrevRadioButton = New System.Windows.Forms.RadioButton()
        Me.TaxaRadioButton = New System.Windows.Forms.RadioButton()
        Me.ContribuicaoAdicionalCheckBox = New System.Windows.Forms.CheckBox()
        Me.PatroRadioButton = New System.Windows.Forms.RadioButton()
        Me.TaxaAdministrativaCheckBox = New System.Windows.Forms.CheckBox()
        Me.FuncRadioButton = New System.Windows.Forms.RadioButton()
        Me.PatronalCheckBox = New System.Windows.Forms.CheckBox()
        Me.TodosRadioButton = New System.Windows.Forms.RadioButton()
        Me.FuncionalCheckBox = New System.Windows.Forms.CheckBox()
        Me.AgenteGroupBox = New System.Windows.Forms.GroupBox()
        Me.AgNaoPoliticoRadioButton = New System.Windows.Forms.RadioButton()
        Me.AgPoliticoRadioButton = New System.Windows.Forms.RadioButton()
        Me.AgTodosRadioButton = New System.Windows.Forms.RadioButton()
        Me.PrevidenciaGroupBox = New System.Windows.Forms.GroupBox()
        Me.PropriaCheckBox = New System.Windows.Forms.CheckBox()
        Me.FederalCheckBox = New System.Windows.Forms.CheckBox()
        Me.frameImpressao = New System.Windows.Forms.GroupBox()
        Me.GuiasRadioButton = New System.Windows.Forms.RadioButton()
        Me.RelatorioRadioButton = New System.Windows.Forms.RadioButton()
        Me.AtividadeGroupBox = New System.Windows.Forms.GroupBox()
        Me.AfastadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.DemitidoCheckBox = New System.Windows.Forms.CheckBox()
        Me.AtivoCheckBox = New System.Windows.Forms.CheckBox()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CalTodMovCheckBox = New System.Windows.Forms.CheckBox()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.SecaoSelecionarRadioButton = New System.Windows.Forms.RadioButton()
        Me.SecaoTodosRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.ordemGroupBox = New System.Windows.Forms.GroupBox()
        Me.valorRadioButton = New System.Windows.Forms.RadioButton()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.TipoCalculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoCheckedListBoxControl = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.NormalRadioButton = New System.Windows.Forms.RadioButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Frame7.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.frameOutras.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.FraJuros.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.AgenteGroupBox.SuspendLayout()
        Me.PrevidenciaGroupBox.SuspendLayout()
        Me.frameImpressao.SuspendLayout()
        Me.AtividadeGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.ordemGroupBox.SuspendLayout()
        Me.TipoCalculoGroupBox.SuspendLayout()
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.VinculoSelecionarRadioButton)
        Me.Frame7.Controls.Add(Me.VinculoTodosRadioButton)
        Me.Frame7.Controls.Add(Me.Vinculo6TextBox)
        Me.Frame7.Controls.Add(Me.Vinculo5TextBox)
        Me.Frame7.Controls.Add(Me.Vinculo4TextBox)
        Me.Frame7.Controls.Add(Me.Vinculo3TextBox)
        Me.Frame7.Controls.Add(Me.Vinculo2TextBox)
        Me.Frame7.Controls.Add(Me.Vinculo1TextBox)
        Me.Frame7.Controls.Add(Me.Frame4)
        Me.Frame7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(502, 139)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(174, 114)
        Me.Frame7.TabIndex = 12
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Vínculo"
        '
        'VinculoSelecionarRadioButton
        '
        Me.VinculoSelecionarRadioButton.AutoSize = True
        Me.VinculoSelecionarRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VinculoSelecionarRadioButton.Location = New System.Drawing.Point(71, 20)
        Me.VinculoSelecionarRadioButton.Name = "VinculoSelecionarRadioButton"
        Me.VinculoSelecionarRadioButton.Size = New System.Drawing.Size(74, 17)
        Me.VinculoSelecionarRadioButton.TabIndex = 81
        Me.VinculoSelecionarRadioButton.Text = "Selecionar"
        Me.VinculoSelecionarRadioButton.UseVisualStyleBackColor = True
        '
        'VinculoTodosRadioButton
        '
        Me.VinculoTodosRadioButton.AutoSize = True
        Me.VinculoTodosRadioButton.Checked = True
        Me.VinculoTodosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VinculoTodosRadioButton.Location = New System.Drawing.Point(11, 20)
        Me.VinculoTodosRadioButton.Name = "VinculoTodosRadioButton"
        Me.VinculoTodosRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.VinculoTodosRadioButton.TabIndex = 80
        Me.VinculoTodosRadioButton.TabStop = True
        Me.VinculoTodosRadioButton.Text = "Todos"
        Me.VinculoTodosRadioButton.UseVisualStyleBackColor = True
        '
        'Vinculo6TextBox
        '
        Me.Vinculo6TextBox.AcceptsReturn = True
        Me.Vinculo6TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Vinculo6TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Vinculo6TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vinculo6TextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Vinculo6TextBox.Location = New System.Drawing.Point(136, 43)
        Me.Vinculo6TextBox.MaxLength = 2
        Me.Vinculo6TextBox.Name = "Vinculo6TextBox"
        Me.Vinculo6TextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vinculo6TextBox.Size = New System.Drawing.Size(19, 21)
        Me.Vinculo6TextBox.TabIndex = 20
        Me.Vinculo6TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vinculo5TextBox
        '
        Me.Vinculo5TextBox.AcceptsReturn = True
        Me.Vinculo5TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Vinculo5TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Vinculo5TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vinculo5TextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Vinculo5TextBox.Location = New System.Drawing.Point(111, 43)
        Me.Vinculo5TextBox.MaxLength = 2
        Me.Vinculo5TextBox.Name = "Vinculo5TextBox"
        Me.Vinculo5TextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vinculo5TextBox.Size = New System.Drawing.Size(19, 21)
        Me.Vinculo5TextBox.TabIndex = 19
        Me.Vinculo5TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vinculo4TextBox
        '
        Me.Vinculo4TextBox.AcceptsReturn = True
        Me.Vinculo4TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Vinculo4TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Vinculo4TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vinculo4TextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Vinculo4TextBox.Location = New System.Drawing.Point(86, 43)
        Me.Vinculo4TextBox.MaxLength = 2
        Me.Vinculo4TextBox.Name = "Vinculo4TextBox"
        Me.Vinculo4TextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vinculo4TextBox.Size = New System.Drawing.Size(19, 21)
        Me.Vinculo4TextBox.TabIndex = 18
        Me.Vinculo4TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vinculo3TextBox
        '
        Me.Vinculo3TextBox.AcceptsReturn = True
        Me.Vinculo3TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Vinculo3TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Vinculo3TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vinculo3TextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Vinculo3TextBox.Location = New System.Drawing.Point(61, 43)
        Me.Vinculo3TextBox.MaxLength = 2
        Me.Vinculo3TextBox.Name = "Vinculo3TextBox"
        Me.Vinculo3TextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vinculo3TextBox.Size = New System.Drawing.Size(19, 21)
        Me.Vinculo3TextBox.TabIndex = 16
        Me.Vinculo3TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vinculo2TextBox
        '
        Me.Vinculo2TextBox.AcceptsReturn = True
        Me.Vinculo2TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.Vinculo2TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Vinculo2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vinculo2TextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Vinculo2TextBox.Location = New System.Drawing.Point(36, 43)
        Me.Vinculo2TextBox.MaxLength = 2
        Me.Vinculo2TextBox.Name = "Vinculo2TextBox"
        Me.Vinculo2TextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vinculo2TextBox.Size = New System.Drawing.Size(19, 21)
        Me.Vinculo2TextBox.TabIndex = 15
        Me.Vinculo2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vinculo1TextBox
        '
        Me.Vinculo1TextBox.AcceptsReturn = True
        Me.Vinculo1TextBox.BackColor = System.Drawing.Color.White
        Me.Vinculo1TextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Vinculo1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vinculo1TextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Vinculo1TextBox.Location = New System.Drawing.Point(11, 43)
        Me.Vinculo1TextBox.MaxLength = 2
        Me.Vinculo1TextBox.Name = "Vinculo1TextBox"
        Me.Vinculo1TextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vinculo1TextBox.Size = New System.Drawing.Size(19, 21)
        Me.Vinculo1TextBox.TabIndex = 14
        Me.Vinculo1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.VinculoCheckBox)
        Me.Frame4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(11, 64)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(152, 43)
        Me.Frame4.TabIndex = 66
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Agrupar"
        '
        'VinculoCheckBox
        '
        Me.VinculoCheckBox.AutoSize = True
        Me.VinculoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VinculoCheckBox.Location = New System.Drawing.Point(11, 18)
        Me.VinculoCheckBox.Name = "VinculoCheckBox"
        Me.VinculoCheckBox.Size = New System.Drawing.Size(59, 17)
        Me.VinculoCheckBox.TabIndex = 84
        Me.VinculoCheckBox.Text = "Vínculo"
        Me.VinculoCheckBox.UseVisualStyleBackColor = True
        '
        'frameOutras
        '
        Me.frameOutras.BackColor = System.Drawing.SystemColors.Control
        Me.frameOutras.Controls.Add(Me.contribuicaoPrevCheckBox)
        Me.frameOutras.Controls.Add(Me.categoriaESocialCheckBox)
        Me.frameOutras.Controls.Add(Me.segregacaoCheckBox)
        Me.frameOutras.Controls.Add(Me.Anual13CheckBox)
        Me.frameOutras.Controls.Add(Me.OcorrenciaCheckBox)
        Me.frameOutras.Controls.Add(Me.AnualCheckBox)
        Me.frameOutras.Controls.Add(Me.SecaoCheckBox)
        Me.frameOutras.Controls.Add(Me.CategoriaCheckBox)
        Me.frameOutras.Controls.Add(Me.SaltarCheckBox)
        Me.frameOutras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameOutras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameOutras.Location = New System.Drawing.Point(8, 251)
        Me.frameOutras.Name = "frameOutras"
        Me.frameOutras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameOutras.Size = New System.Drawing.Size(668, 66)
        Me.frameOutras.TabIndex = 9
        Me.frameOutras.TabStop = False
        Me.frameOutras.Text = "Outras Opções"
        '
        'contribuicaoPrevCheckBox
        '
        Me.contribuicaoPrevCheckBox.AutoSize = True
        Me.contribuicaoPrevCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contribuicaoPrevCheckBox.Location = New System.Drawing.Point(132, 43)
        Me.contribuicaoPrevCheckBox.Name = "contribuicaoPrevCheckBox"
        Me.contribuicaoPrevCheckBox.Size = New System.Drawing.Size(212, 17)
        Me.contribuicaoPrevCheckBox.TabIndex = 87
        Me.contribuicaoPrevCheckBox.Text = "Contribuição previdência acima do teto"
        Me.contribuicaoPrevCheckBox.UseVisualStyleBackColor = True
        '
        'categoriaESocialCheckBox
        '
        Me.categoriaESocialCheckBox.AutoSize = True
        Me.categoriaESocialCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.categoriaESocialCheckBox.Location = New System.Drawing.Point(11, 43)
        Me.categoriaESocialCheckBox.Name = "categoriaESocialCheckBox"
        Me.categoriaESocialCheckBox.Size = New System.Drawing.Size(109, 17)
        Me.categoriaESocialCheckBox.TabIndex = 86
        Me.categoriaESocialCheckBox.Text = "Categoria eSocial"
        Me.categoriaESocialCheckBox.UseVisualStyleBackColor = True
        '
        'segregacaoCheckBox
        '
        Me.segregacaoCheckBox.AutoSize = True
        Me.segregacaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segregacaoCheckBox.Location = New System.Drawing.Point(474, 20)
        Me.segregacaoCheckBox.Name = "segregacaoCheckBox"
        Me.segregacaoCheckBox.Size = New System.Drawing.Size(187, 17)
        Me.segregacaoCheckBox.TabIndex = 85
        Me.segregacaoCheckBox.Text = "Separar por Plano de Segregação"
        Me.segregacaoCheckBox.UseVisualStyleBackColor = True
        '
        'Anual13CheckBox
        '
        Me.Anual13CheckBox.AutoSize = True
        Me.Anual13CheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anual13CheckBox.Location = New System.Drawing.Point(365, 43)
        Me.Anual13CheckBox.Name = "Anual13CheckBox"
        Me.Anual13CheckBox.Size = New System.Drawing.Size(69, 17)
        Me.Anual13CheckBox.TabIndex = 84
        Me.Anual13CheckBox.Text = "Anual-13"
        Me.Anual13CheckBox.UseVisualStyleBackColor = True
        Me.Anual13CheckBox.Visible = False
        '
        'OcorrenciaCheckBox
        '
        Me.OcorrenciaCheckBox.AutoSize = True
        Me.OcorrenciaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OcorrenciaCheckBox.Location = New System.Drawing.Point(365, 20)
        Me.OcorrenciaCheckBox.Name = "OcorrenciaCheckBox"
        Me.OcorrenciaCheckBox.Size = New System.Drawing.Size(103, 17)
        Me.OcorrenciaCheckBox.TabIndex = 82
        Me.OcorrenciaCheckBox.Text = "Cat./Ocorrência"
        Me.OcorrenciaCheckBox.UseVisualStyleBackColor = True
        '
        'AnualCheckBox
        '
        Me.AnualCheckBox.AutoSize = True
        Me.AnualCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnualCheckBox.Location = New System.Drawing.Point(227, 20)
        Me.AnualCheckBox.Name = "AnualCheckBox"
        Me.AnualCheckBox.Size = New System.Drawing.Size(53, 17)
        Me.AnualCheckBox.TabIndex = 83
        Me.AnualCheckBox.Text = "Anual"
        Me.AnualCheckBox.UseVisualStyleBackColor = True
        '
        'SecaoCheckBox
        '
        Me.SecaoCheckBox.AutoSize = True
        Me.SecaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecaoCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.SecaoCheckBox.Name = "SecaoCheckBox"
        Me.SecaoCheckBox.Size = New System.Drawing.Size(115, 17)
        Me.SecaoCheckBox.TabIndex = 79
        Me.SecaoCheckBox.Text = "Separar por Seção"
        Me.SecaoCheckBox.UseVisualStyleBackColor = True
        '
        'CategoriaCheckBox
        '
        Me.CategoriaCheckBox.AutoSize = True
        Me.CategoriaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoriaCheckBox.Location = New System.Drawing.Point(286, 20)
        Me.CategoriaCheckBox.Name = "CategoriaCheckBox"
        Me.CategoriaCheckBox.Size = New System.Drawing.Size(73, 17)
        Me.CategoriaCheckBox.TabIndex = 80
        Me.CategoriaCheckBox.Text = "Categoria"
        Me.CategoriaCheckBox.UseVisualStyleBackColor = True
        '
        'SaltarCheckBox
        '
        Me.SaltarCheckBox.AutoSize = True
        Me.SaltarCheckBox.Enabled = False
        Me.SaltarCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaltarCheckBox.Location = New System.Drawing.Point(132, 20)
        Me.SaltarCheckBox.Name = "SaltarCheckBox"
        Me.SaltarCheckBox.Size = New System.Drawing.Size(89, 17)
        Me.SaltarCheckBox.TabIndex = 81
        Me.SaltarCheckBox.Text = "Saltar Página"
        Me.SaltarCheckBox.UseVisualStyleBackColor = True
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.VelsadexRadioButton)
        Me.Frame9.Controls.Add(Me.GRPSRadioButton)
        ' The Seprem guide option, read by the guide and RPPS handlers, had lost its layout.
        Me.SepremRadioButton = New System.Windows.Forms.RadioButton() With {.AutoSize = True, .Font = New System.Drawing.Font("Tahoma", 8.25!), .Location = New System.Drawing.Point(11, 66), .Name = "SepremRadioButton", .Text = "Seprem"}
        Me.Frame9.Controls.Add(Me.SepremRadioButton)
        Me.Frame9.Controls.Add(Me.FraJuros)
        Me.Frame9.Enabled = False
        Me.Frame9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(176, 139)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(320, 114)
        Me.Frame9.TabIndex = 77
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Opções de Guias"
        '
        'VelsadexRadioButton
        '
        Me.VelsadexRadioButton.AutoSize = True
        Me.VelsadexRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VelsadexRadioButton.Location = New System.Drawing.Point(11, 43)
        Me.VelsadexRadioButton.Name = "VelsadexRadioButton"
        Me.VelsadexRadioButton.Size = New System.Drawing.Size(61, 17)
        Me.VelsadexRadioButton.TabIndex = 79
        Me.VelsadexRadioButton.Text = "Velsadex"
        Me.VelsadexRadioButton.UseVisualStyleBackColor = True
        '
        'GRPSRadioButton
        '
        Me.GRPSRadioButton.AutoSize = True
        Me.GRPSRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRPSRadioButton.Location = New System.Drawing.Point(11, 20)
        Me.GRPSRadioButton.Name = "GRPSRadioButton"
        Me.GRPSRadioButton.Size = New System.Drawing.Size(51, 17)
        Me.GRPSRadioButton.TabIndex = 78
        Me.GRPSRadioButton.Text = "GRPS"
        Me.GRPSRadioButton.UseVisualStyleBackColor = True
        '
        'FraJuros
        '
        Me.FraJuros.BackColor = System.Drawing.SystemColors.Control
        Me.FraJuros.Controls.Add(Me.Frame6)
        Me.FraJuros.Controls.Add(Me.Frame5)
        Me.FraJuros.Enabled = False
        Me.FraJuros.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraJuros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraJuros.Location = New System.Drawing.Point(78, 16)
        Me.FraJuros.Name = "FraJuros"
        Me.FraJuros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraJuros.Size = New System.Drawing.Size(234, 90)
        Me.FraJuros.TabIndex = 80
        Me.FraJuros.TabStop = False
        Me.FraJuros.Text = "GRPS"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.RecolhimentoFuncionalCheckBox)
        Me.Frame6.Controls.Add(Me.RecolhimentoPatronalCheckBox)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(120, 14)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(105, 69)
        Me.Frame6.TabIndex = 81
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Recolhimento"
        '
        'RecolhimentoFuncionalCheckBox
        '
        Me.RecolhimentoFuncionalCheckBox.AutoSize = True
        Me.RecolhimentoFuncionalCheckBox.Checked = True
        Me.RecolhimentoFuncionalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RecolhimentoFuncionalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecolhimentoFuncionalCheckBox.Location = New System.Drawing.Point(11, 43)
        Me.RecolhimentoFuncionalCheckBox.Name = "RecolhimentoFuncionalCheckBox"
        Me.RecolhimentoFuncionalCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.RecolhimentoFuncionalCheckBox.TabIndex = 85
        Me.RecolhimentoFuncionalCheckBox.Text = "Funcional"
        Me.RecolhimentoFuncionalCheckBox.UseVisualStyleBackColor = True
        '
        'RecolhimentoPatronalCheckBox
        '
        Me.RecolhimentoPatronalCheckBox.AutoSize = True
        Me.RecolhimentoPatronalCheckBox.Checked = True
        Me.RecolhimentoPatronalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RecolhimentoPatronalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecolhimentoPatronalCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.RecolhimentoPatronalCheckBox.Name = "RecolhimentoPatronalCheckBox"
        Me.RecolhimentoPatronalCheckBox.Size = New System.Drawing.Size(66, 17)
        Me.RecolhimentoPatronalCheckBox.TabIndex = 84
        Me.RecolhimentoPatronalCheckBox.Text = "Patronal"
        Me.RecolhimentoPatronalCheckBox.UseVisualStyleBackColor = True
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.JurosPatronalCheckBox)
        Me.Frame5.Controls.Add(Me.JurosFuncionalCheckBox)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(9, 14)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(105, 69)
        Me.Frame5.TabIndex = 84
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Juros"
        '
        'JurosPatronalCheckBox
        '
        Me.JurosPatronalCheckBox.AutoSize = True
        Me.JurosPatronalCheckBox.Checked = True
        Me.JurosPatronalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.JurosPatronalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JurosPatronalCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.JurosPatronalCheckBox.Name = "JurosPatronalCheckBox"
        Me.JurosPatronalCheckBox.Size = New System.Drawing.Size(66, 17)
        Me.JurosPatronalCheckBox.TabIndex = 82
        Me.JurosPatronalCheckBox.Text = "Patronal"
        Me.JurosPatronalCheckBox.UseVisualStyleBackColor = True
        '
        'JurosFuncionalCheckBox
        '
        Me.JurosFuncionalCheckBox.AutoSize = True
        Me.JurosFuncionalCheckBox.Checked = True
        Me.JurosFuncionalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.JurosFuncionalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JurosFuncionalCheckBox.Location = New System.Drawing.Point(11, 43)
        Me.JurosFuncionalCheckBox.Name = "JurosFuncionalCheckBox"
        Me.JurosFuncionalCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.JurosFuncionalCheckBox.TabIndex = 83
        Me.JurosFuncionalCheckBox.Text = "Funcional"
        Me.JurosFuncionalCheckBox.UseVisualStyleBackColor = True
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.ContribuicaoPrevRadioButton)
        Me.Frame8.Controls.Add(Me.TaxaRadioButton)
        Me.Frame8.Controls.Add(Me.ContribuicaoAdicionalCheckBox)
        Me.Frame8.Controls.Add(Me.PatroRadioButton)
        Me.Frame8.Controls.Add(Me.TaxaAdministrativaCheckBox)
        Me.Frame8.Controls.Add(Me.FuncRadioButton)
        Me.Frame8.Controls.Add(Me.PatronalCheckBox)
        Me.Frame8.Controls.Add(Me.TodosRadioButton)
        Me.Frame8.Controls.Add(Me.FuncionalCheckBox)
        Me.Frame8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 139)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(162, 113)
        Me.Frame8.TabIndex = 71
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Oções de Relatórios"
        '
        'ContribuicaoPrevRadioButton
        '
        Me.ContribuicaoPrevRadioButton.AutoSize = True
        Me.ContribuicaoPrevRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContribuicaoPrevRadioButton.Location = New System.Drawing.Point(185, 111)
        Me.ContribuicaoPrevRadioButton.Name = "ContribuicaoPrevRadioButton"
        Me.ContribuicaoPrevRadioButton.Size = New System.Drawing.Size(114, 17)
        Me.ContribuicaoPrevRadioButton.TabIndex = 82
        Me.ContribuicaoPrevRadioButton.Text = "Contribuição Prev."
        Me.ContribuicaoPrevRadioButton.UseVisualStyleBackColor = True
        '
        'TaxaRadioButton
        '
        Me.TaxaRadioButton.AutoSize = True
        Me.TaxaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxaRadioButton.Location = New System.Drawing.Point(185, 88)
        Me.TaxaRadioButton.Name = "TaxaRadioButton"
        Me.TaxaRadioButton.Size = New System.Drawing.Size(120, 17)
        Me.TaxaRadioButton.TabIndex = 81
        Me.TaxaRadioButton.Text = "Taxa Administrativa"
        Me.TaxaRadioButton.UseVisualStyleBackColor = True
        '
        'ContribuicaoAdicionalCheckBox
        '
        Me.ContribuicaoAdicionalCheckBox.AutoSize = True
        Me.ContribuicaoAdicionalCheckBox.Checked = True
        Me.ContribuicaoAdicionalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ContribuicaoAdicionalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContribuicaoAdicionalCheckBox.Location = New System.Drawing.Point(11, 89)
        Me.ContribuicaoAdicionalCheckBox.Name = "ContribuicaoAdicionalCheckBox"
        Me.ContribuicaoAdicionalCheckBox.Size = New System.Drawing.Size(131, 17)
        Me.ContribuicaoAdicionalCheckBox.TabIndex = 81
        Me.ContribuicaoAdicionalCheckBox.Text = "Contribuição Adicional"
        Me.ContribuicaoAdicionalCheckBox.UseVisualStyleBackColor = True
        '
        'PatroRadioButton
        '
        Me.PatroRadioButton.AutoSize = True
        Me.PatroRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PatroRadioButton.Location = New System.Drawing.Point(185, 65)
        Me.PatroRadioButton.Name = "PatroRadioButton"
        Me.PatroRadioButton.Size = New System.Drawing.Size(65, 17)
        Me.PatroRadioButton.TabIndex = 80
        Me.PatroRadioButton.Text = "Patronal"
        Me.PatroRadioButton.UseVisualStyleBackColor = True
        '
        'TaxaAdministrativaCheckBox
        '
        Me.TaxaAdministrativaCheckBox.AutoSize = True
        Me.TaxaAdministrativaCheckBox.Checked = True
        Me.TaxaAdministrativaCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TaxaAdministrativaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxaAdministrativaCheckBox.Location = New System.Drawing.Point(11, 66)
        Me.TaxaAdministrativaCheckBox.Name = "TaxaAdministrativaCheckBox"
        Me.TaxaAdministrativaCheckBox.Size = New System.Drawing.Size(121, 17)
        Me.TaxaAdministrativaCheckBox.TabIndex = 80
        Me.TaxaAdministrativaCheckBox.Text = "Taxa Administrativa"
        Me.TaxaAdministrativaCheckBox.UseVisualStyleBackColor = True
        '
        'FuncRadioButton
        '
        Me.FuncRadioButton.AutoSize = True
        Me.FuncRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuncRadioButton.Location = New System.Drawing.Point(185, 42)
        Me.FuncRadioButton.Name = "FuncRadioButton"
        Me.FuncRadioButton.Size = New System.Drawing.Size(70, 17)
        Me.FuncRadioButton.TabIndex = 79
        Me.FuncRadioButton.Text = "Funcional"
        Me.FuncRadioButton.UseVisualStyleBackColor = True
        '
        'PatronalCheckBox
        '
        Me.PatronalCheckBox.AutoSize = True
        Me.PatronalCheckBox.Checked = True
        Me.PatronalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PatronalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PatronalCheckBox.Location = New System.Drawing.Point(11, 43)
        Me.PatronalCheckBox.Name = "PatronalCheckBox"
        Me.PatronalCheckBox.Size = New System.Drawing.Size(66, 17)
        Me.PatronalCheckBox.TabIndex = 79
        Me.PatronalCheckBox.Text = "Patronal"
        Me.PatronalCheckBox.UseVisualStyleBackColor = True
        '
        'TodosRadioButton
        '
        Me.TodosRadioButton.AutoSize = True
        Me.TodosRadioButton.Checked = True
        Me.TodosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TodosRadioButton.Location = New System.Drawing.Point(185, 19)
        Me.TodosRadioButton.Name = "TodosRadioButton"
        Me.TodosRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.TodosRadioButton.TabIndex = 78
        Me.TodosRadioButton.TabStop = True
        Me.TodosRadioButton.Text = "Todos"
        Me.TodosRadioButton.UseVisualStyleBackColor = True
        '
        'FuncionalCheckBox
        '
        Me.FuncionalCheckBox.AutoSize = True
        Me.FuncionalCheckBox.Checked = True
        Me.FuncionalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FuncionalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuncionalCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.FuncionalCheckBox.Name = "FuncionalCheckBox"
        Me.FuncionalCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.FuncionalCheckBox.TabIndex = 78
        Me.FuncionalCheckBox.Text = "Funcional"
        Me.FuncionalCheckBox.UseVisualStyleBackColor = True
        '
        'AgenteGroupBox
        '
        Me.AgenteGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.AgenteGroupBox.Controls.Add(Me.AgNaoPoliticoRadioButton)
        Me.AgenteGroupBox.Controls.Add(Me.AgPoliticoRadioButton)
        Me.AgenteGroupBox.Controls.Add(Me.AgTodosRadioButton)
        Me.AgenteGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenteGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AgenteGroupBox.Location = New System.Drawing.Point(224, 3)
        Me.AgenteGroupBox.Name = "AgenteGroupBox"
        Me.AgenteGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AgenteGroupBox.Size = New System.Drawing.Size(100, 91)
        Me.AgenteGroupBox.TabIndex = 58
        Me.AgenteGroupBox.TabStop = False
        Me.AgenteGroupBox.Text = "Agente"
        '
        'AgNaoPoliticoRadioButton
        '
        Me.AgNaoPoliticoRadioButton.AutoSize = True
        Me.AgNaoPoliticoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgNaoPoliticoRadioButton.Location = New System.Drawing.Point(11, 66)
        Me.AgNaoPoliticoRadioButton.Name = "AgNaoPoliticoRadioButton"
        Me.AgNaoPoliticoRadioButton.Size = New System.Drawing.Size(80, 17)
        Me.AgNaoPoliticoRadioButton.TabIndex = 62
        Me.AgNaoPoliticoRadioButton.Text = "Não Político"
        Me.AgNaoPoliticoRadioButton.UseVisualStyleBackColor = True
        '
        'AgPoliticoRadioButton
        '
        Me.AgPoliticoRadioButton.AutoSize = True
        Me.AgPoliticoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgPoliticoRadioButton.Location = New System.Drawing.Point(11, 43)
        Me.AgPoliticoRadioButton.Name = "AgPoliticoRadioButton"
        Me.AgPoliticoRadioButton.Size = New System.Drawing.Size(58, 17)
        Me.AgPoliticoRadioButton.TabIndex = 61
        Me.AgPoliticoRadioButton.Text = "Político"
        Me.AgPoliticoRadioButton.UseVisualStyleBackColor = True
        '
        'AgTodosRadioButton
        '
        Me.AgTodosRadioButton.AutoSize = True
        Me.AgTodosRadioButton.Checked = True
        Me.AgTodosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgTodosRadioButton.Location = New System.Drawing.Point(11, 20)
        Me.AgTodosRadioButton.Name = "AgTodosRadioButton"
        Me.AgTodosRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.AgTodosRadioButton.TabIndex = 60
        Me.AgTodosRadioButton.TabStop = True
        Me.AgTodosRadioButton.Text = "Todos"
        Me.AgTodosRadioButton.UseVisualStyleBackColor = True
        '
        'PrevidenciaGroupBox
        '
        Me.PrevidenciaGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.PrevidenciaGroupBox.Controls.Add(Me.PropriaCheckBox)
        Me.PrevidenciaGroupBox.Controls.Add(Me.FederalCheckBox)
        Me.PrevidenciaGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrevidenciaGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevidenciaGroupBox.Location = New System.Drawing.Point(330, 3)
        Me.PrevidenciaGroupBox.Name = "PrevidenciaGroupBox"
        Me.PrevidenciaGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevidenciaGroupBox.Size = New System.Drawing.Size(88, 91)
        Me.PrevidenciaGroupBox.TabIndex = 22
        Me.PrevidenciaGroupBox.TabStop = False
        Me.PrevidenciaGroupBox.Text = "Previdência"
        '
        'PropriaCheckBox
        '
        Me.PropriaCheckBox.AutoSize = True
        Me.PropriaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PropriaCheckBox.Location = New System.Drawing.Point(11, 43)
        Me.PropriaCheckBox.Name = "PropriaCheckBox"
        Me.PropriaCheckBox.Size = New System.Drawing.Size(51, 17)
        Me.PropriaCheckBox.TabIndex = 61
        Me.PropriaCheckBox.Text = "RPPS"
        Me.PropriaCheckBox.UseVisualStyleBackColor = True
        '
        'FederalCheckBox
        '
        Me.FederalCheckBox.AutoSize = True
        Me.FederalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FederalCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.FederalCheckBox.Name = "FederalCheckBox"
        Me.FederalCheckBox.Size = New System.Drawing.Size(49, 17)
        Me.FederalCheckBox.TabIndex = 60
        Me.FederalCheckBox.Text = "INSS"
        Me.FederalCheckBox.UseVisualStyleBackColor = True
        '
        'frameImpressao
        '
        Me.frameImpressao.BackColor = System.Drawing.SystemColors.Control
        Me.frameImpressao.Controls.Add(Me.GuiasRadioButton)
        Me.frameImpressao.Controls.Add(Me.RelatorioRadioButton)
        Me.frameImpressao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameImpressao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameImpressao.Location = New System.Drawing.Point(8, 94)
        Me.frameImpressao.Name = "frameImpressao"
        Me.frameImpressao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameImpressao.Size = New System.Drawing.Size(151, 45)
        Me.frameImpressao.TabIndex = 21
        Me.frameImpressao.TabStop = False
        Me.frameImpressao.Text = "Opções de Impressão"
        '
        'GuiasRadioButton
        '
        Me.GuiasRadioButton.AutoSize = True
        Me.GuiasRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GuiasRadioButton.Location = New System.Drawing.Point(90, 20)
        Me.GuiasRadioButton.Name = "GuiasRadioButton"
        Me.GuiasRadioButton.Size = New System.Drawing.Size(51, 17)
        Me.GuiasRadioButton.TabIndex = 79
        Me.GuiasRadioButton.Text = "Guias"
        Me.GuiasRadioButton.UseVisualStyleBackColor = True
        '
        'RelatorioRadioButton
        '
        Me.RelatorioRadioButton.AutoSize = True
        Me.RelatorioRadioButton.Checked = True
        Me.RelatorioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelatorioRadioButton.Location = New System.Drawing.Point(11, 20)
        Me.RelatorioRadioButton.Name = "RelatorioRadioButton"
        Me.RelatorioRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.RelatorioRadioButton.TabIndex = 78
        Me.RelatorioRadioButton.TabStop = True
        Me.RelatorioRadioButton.Text = "Relatórios"
        Me.RelatorioRadioButton.UseVisualStyleBackColor = True
        '
        'AtividadeGroupBox
        '
        Me.AtividadeGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.AtividadeGroupBox.Controls.Add(Me.AfastadoCheckBox)
        Me.AtividadeGroupBox.Controls.Add(Me.DemitidoCheckBox)
        Me.AtividadeGroupBox.Controls.Add(Me.AtivoCheckBox)
        Me.AtividadeGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AtividadeGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AtividadeGroupBox.Location = New System.Drawing.Point(107, 3)
        Me.AtividadeGroupBox.Name = "AtividadeGroupBox"
        Me.AtividadeGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AtividadeGroupBox.Size = New System.Drawing.Size(111, 91)
        Me.AtividadeGroupBox.TabIndex = 4
        Me.AtividadeGroupBox.TabStop = False
        Me.AtividadeGroupBox.Text = "Atividade"
        '
        'AfastadoCheckBox
        '
        Me.AfastadoCheckBox.AutoSize = True
        Me.AfastadoCheckBox.Checked = True
        Me.AfastadoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AfastadoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AfastadoCheckBox.Location = New System.Drawing.Point(11, 66)
        Me.AfastadoCheckBox.Name = "AfastadoCheckBox"
        Me.AfastadoCheckBox.Size = New System.Drawing.Size(83, 17)
        Me.AfastadoCheckBox.TabIndex = 64
        Me.AfastadoCheckBox.Text = "Afastado(s)"
        Me.AfastadoCheckBox.UseVisualStyleBackColor = True
        '
        'DemitidoCheckBox
        '
        Me.DemitidoCheckBox.AutoSize = True
        Me.DemitidoCheckBox.Checked = True
        Me.DemitidoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DemitidoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DemitidoCheckBox.Location = New System.Drawing.Point(11, 43)
        Me.DemitidoCheckBox.Name = "DemitidoCheckBox"
        Me.DemitidoCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.DemitidoCheckBox.TabIndex = 63
        Me.DemitidoCheckBox.Text = "Demitido(s)"
        Me.DemitidoCheckBox.UseVisualStyleBackColor = True
        '
        'AtivoCheckBox
        '
        Me.AtivoCheckBox.AutoSize = True
        Me.AtivoCheckBox.Checked = True
        Me.AtivoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AtivoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AtivoCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.AtivoCheckBox.Name = "AtivoCheckBox"
        Me.AtivoCheckBox.Size = New System.Drawing.Size(64, 17)
        Me.AtivoCheckBox.TabIndex = 62
        Me.AtivoCheckBox.Text = "Ativo(s)"
        Me.AtivoCheckBox.UseVisualStyleBackColor = True
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(710, 25)
        Me.botoesToolStrip.TabIndex = 49
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Controls.Add(Me.Frame9)
        Me.principalPanel.Controls.Add(Me.ordemGroupBox)
        Me.principalPanel.Controls.Add(Me.Frame7)
        Me.principalPanel.Controls.Add(Me.Frame8)
        Me.principalPanel.Controls.Add(Me.TipoCalculoGroupBox)
        Me.principalPanel.Controls.Add(Me.AtividadeGroupBox)
        Me.principalPanel.Controls.Add(Me.AgenteGroupBox)
        Me.principalPanel.Controls.Add(Me.frameImpressao)
        Me.principalPanel.Controls.Add(Me.PrevidenciaGroupBox)
        Me.principalPanel.Controls.Add(Me.frameOutras)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(685, 563)
        Me.principalPanel.TabIndex = 50
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.CalTodMovCheckBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(165, 94)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(253, 45)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        '
        'CalTodMovCheckBox
        '
        Me.CalTodMovCheckBox.AutoSize = True
        Me.CalTodMovCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalTodMovCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.CalTodMovCheckBox.Name = "CalTodMovCheckBox"
        Me.CalTodMovCheckBox.Size = New System.Drawing.Size(181, 17)
        Me.CalTodMovCheckBox.TabIndex = 83
        Me.CalTodMovCheckBox.Text = "Calculo de Todos os Movimentos"
        Me.CalTodMovCheckBox.UseVisualStyleBackColor = True
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.SecaoSelecionarRadioButton)
        Me.secaoGroupBox.Controls.Add(Me.SecaoTodosRadioButton)
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label6)
        Me.secaoGroupBox.Controls.Add(Me.Label7)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoGroupBox.Location = New System.Drawing.Point(8, 419)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(668, 135)
        Me.secaoGroupBox.TabIndex = 79
        Me.secaoGroupBox.TabStop = False
        Me.secaoGroupBox.Text = "Seção"
        '
        'SecaoSelecionarRadioButton
        '
        Me.SecaoSelecionarRadioButton.AutoSize = True
        Me.SecaoSelecionarRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecaoSelecionarRadioButton.Location = New System.Drawing.Point(71, 20)
        Me.SecaoSelecionarRadioButton.Name = "SecaoSelecionarRadioButton"
        Me.SecaoSelecionarRadioButton.Size = New System.Drawing.Size(74, 17)
        Me.SecaoSelecionarRadioButton.TabIndex = 83
        Me.SecaoSelecionarRadioButton.Text = "Selecionar"
        Me.SecaoSelecionarRadioButton.UseVisualStyleBackColor = True
        '
        'SecaoTodosRadioButton
        '
        Me.SecaoTodosRadioButton.AutoSize = True
        Me.SecaoTodosRadioButton.Checked = True
        Me.SecaoTodosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecaoTodosRadioButton.Location = New System.Drawing.Point(11, 20)
        Me.SecaoTodosRadioButton.Name = "SecaoTodosRadioButton"
        Me.SecaoTodosRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.SecaoTodosRadioButton.TabIndex = 82
        Me.SecaoTodosRadioButton.TabStop = True
        Me.SecaoTodosRadioButton.Text = "Todos"
        Me.SecaoTodosRadioButton.UseVisualStyleBackColor = True
        '
        'secaoInicialTextBox
        '
        Me.secaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoInicialTextBox.Location = New System.Drawing.Point(11, 61)
        Me.secaoInicialTextBox.MaxLength = 8
        Me.secaoInicialTextBox.Name = "secaoInicialTextBox"
        Me.secaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoInicialTextBox.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Seção Inicial"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Seção Final"
        '
        'descricaoSecaoFinalTextBox
        '
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(75, 106)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(582, 21)
        Me.descricaoSecaoFinalTextBox.TabIndex = 5
        '
        'secaoFinalTextBox
        '
        Me.secaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoFinalTextBox.Location = New System.Drawing.Point(11, 106)
        Me.secaoFinalTextBox.MaxLength = 8
        Me.secaoFinalTextBox.Name = "secaoFinalTextBox"
        Me.secaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoFinalTextBox.TabIndex = 4
        '
        'descricaoSecaoInicialTextBox
        '
        Me.descricaoSecaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoInicialTextBox.Location = New System.Drawing.Point(75, 61)
        Me.descricaoSecaoInicialTextBox.MaxLength = 255
        Me.descricaoSecaoInicialTextBox.Name = "descricaoSecaoInicialTextBox"
        Me.descricaoSecaoInicialTextBox.ReadOnly = True
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(582, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.Label4)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.Label5)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 316)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(668, 104)
        Me.funcionarioGroupBox.TabIndex = 78
        Me.funcionarioGroupBox.TabStop = False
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Funcionário Inicial"
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(75, 31)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(582, 21)
        Me.descricaoInicialTextBox.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(75, 76)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(582, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(11, 76)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        '
        'ordemGroupBox
        '
        Me.ordemGroupBox.Controls.Add(Me.valorRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.alfabeticaRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.numericaRadioButton)
        Me.ordemGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ordemGroupBox.Location = New System.Drawing.Point(8, 3)
        Me.ordemGroupBox.Name = "ordemGroupBox"
        Me.ordemGroupBox.Size = New System.Drawing.Size(93, 91)
        Me.ordemGroupBox.TabIndex = 59
        Me.ordemGroupBox.TabStop = False
        Me.ordemGroupBox.Text = "Ordem"
        '
        'valorRadioButton
        '
        Me.valorRadioButton.AutoSize = True
        Me.valorRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorRadioButton.Location = New System.Drawing.Point(11, 64)
        Me.valorRadioButton.Name = "valorRadioButton"
        Me.valorRadioButton.Size = New System.Drawing.Size(49, 17)
        Me.valorRadioButton.TabIndex = 2
        Me.valorRadioButton.Text = "Valor"
        Me.valorRadioButton.UseVisualStyleBackColor = True
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Checked = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(11, 19)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 1
        Me.alfabeticaRadioButton.TabStop = True
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numericaRadioButton.Location = New System.Drawing.Point(11, 42)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'TipoCalculoGroupBox
        '
        Me.TipoCalculoGroupBox.Controls.Add(Me.tipoCalculoCheckedListBoxControl)
        Me.TipoCalculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoCalculoGroupBox.Location = New System.Drawing.Point(424, 3)
        Me.TipoCalculoGroupBox.Name = "TipoCalculoGroupBox"
        Me.TipoCalculoGroupBox.Size = New System.Drawing.Size(252, 136)
        Me.TipoCalculoGroupBox.TabIndex = 3
        Me.TipoCalculoGroupBox.TabStop = False
        Me.TipoCalculoGroupBox.Text = "Tipo de Cálculo"
        '
        'tipoCalculoCheckedListBoxControl
        '
        Me.tipoCalculoCheckedListBoxControl.Appearance.BackColor = System.Drawing.Color.White
        Me.tipoCalculoCheckedListBoxControl.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tipoCalculoCheckedListBoxControl.Appearance.Options.UseBackColor = True
        Me.tipoCalculoCheckedListBoxControl.Appearance.Options.UseForeColor = True
        Me.tipoCalculoCheckedListBoxControl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tipoCalculoCheckedListBoxControl.CheckOnClick = True
        Me.tipoCalculoCheckedListBoxControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoCalculoCheckedListBoxControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tipoCalculoCheckedListBoxControl.Location = New System.Drawing.Point(3, 17)
        Me.tipoCalculoCheckedListBoxControl.Name = "tipoCalculoCheckedListBoxControl"
        Me.tipoCalculoCheckedListBoxControl.Size = New System.Drawing.Size(246, 116)
        Me.tipoCalculoCheckedListBoxControl.TabIndex = 0
        '
        'NormalRadioButton
        '
        Me.NormalRadioButton.AutoSize = True
        Me.NormalRadioButton.Checked = True
        Me.NormalRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NormalRadioButton.Location = New System.Drawing.Point(741, 106)
        Me.NormalRadioButton.Name = "NormalRadioButton"
        Me.NormalRadioButton.Size = New System.Drawing.Size(87, 17)
        Me.NormalRadioButton.TabIndex = 61
        Me.NormalRadioButton.TabStop = True
        Me.NormalRadioButton.Text = "Folha Mensal"
        Me.NormalRadioButton.UseVisualStyleBackColor = True
        Me.NormalRadioButton.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FPPE96
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(710, 604)
        Me.Controls.Add(Me.NormalRadioButton)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(46, 23)
        Me.MaximizeBox = False
        Me.Name = "FPPE96"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INSS/RPPS  [FPPE96]"
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.frameOutras.ResumeLayout(False)
        Me.frameOutras.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.FraJuros.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.AgenteGroupBox.ResumeLayout(False)
        Me.AgenteGroupBox.PerformLayout()
        Me.PrevidenciaGroupBox.ResumeLayout(False)
        Me.PrevidenciaGroupBox.PerformLayout()
        Me.frameImpressao.ResumeLayout(False)
        Me.frameImpressao.PerformLayout()
        Me.AtividadeGroupBox.ResumeLayout(False)
        Me.AtividadeGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.ordemGroupBox.ResumeLayout(False)
        Me.ordemGroupBox.PerformLayout()
        Me.TipoCalculoGroupBox.ResumeLayout(False)
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
