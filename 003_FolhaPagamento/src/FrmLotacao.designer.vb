Partial Class FrmLotacao
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLotacao))
        Me.FraAguarde = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.FraCadastro = New System.Windows.Forms.GroupBox()
        Me.FraLotacao = New System.Windows.Forms.GroupBox()
        Me.valorTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pesquisaFaixaSalarialButton = New System.Windows.Forms.Button()
        Me.optouSalarioEfetivoCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.funcaoReadaptadaCheckBox = New System.Windows.Forms.CheckBox()
        Me.FuncaoConfiancaAtualCheckBox = New System.Windows.Forms.CheckBox()
        Me.faixaSalarialTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoComissaoAtualCheckBox = New System.Windows.Forms.CheckBox()
        Me.cargoFuncaoPrincipalCheckBox = New System.Windows.Forms.CheckBox()
        Me.funcaoGovernoComboBox = New System.Windows.Forms.ComboBox()
        Me.formaProvimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.exercicioAtividadeComboBox = New System.Windows.Forms.ComboBox()
        Me.cargoRemuneradoComboBox = New System.Windows.Forms.ComboBox()
        Me.unidadeLotacaoTextBox = New System.Windows.Forms.TextBox()
        Me.FraLotado = New System.Windows.Forms.GroupBox()
        Me.pesquiEntidadeLotadoButton = New System.Windows.Forms.Button()
        Me.pesqMunicipioLotadoButton = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.codigoMunicipioTextBox = New System.Windows.Forms.TextBox()
        Me.codigoEntidadeTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCodMunLotadoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCodEntLotadoTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.FraHistorico = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.situacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.dataHistoricoTextBox = New System.Windows.Forms.TextBox()
        Me.FraCedido = New System.Windows.Forms.GroupBox()
        Me.pesqEntidadeCedidoButton = New System.Windows.Forms.Button()
        Me.pesqMunicipioCedidoButton = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.admissaoEntidadeTextBox = New System.Windows.Forms.TextBox()
        Me.matriculaEntidadeTextBox = New System.Windows.Forms.TextBox()
        Me.remunInfoEntidadeCheckBox = New System.Windows.Forms.CheckBox()
        Me.CNPJEntidadeTextBox = New System.Windows.Forms.TextBox()
        Me.codigoMunTextBox = New System.Windows.Forms.TextBox()
        Me.codigoEntTextBox = New System.Windows.Forms.TextBox()
        Me.nomeMunicipioTextBox = New System.Windows.Forms.TextBox()
        Me.nomeEntidadeTextBox = New System.Windows.Forms.TextBox()
        Me.FraAposentadoria = New System.Windows.Forms.GroupBox()
        Me.tipoAposentadoriaComboBox = New System.Windows.Forms.ComboBox()
        Me.FraLotacao1 = New System.Windows.Forms.GroupBox()
        Me.consultaFuncaoCargoButton = New System.Windows.Forms.Button()
        Me.continuarButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tipoCadastroComboBox = New System.Windows.Forms.ComboBox()
        Me.funcaoTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoCargoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.dataExercicioTextBox = New System.Windows.Forms.TextBox()
        Me.dataLotacaoTextBox = New System.Windows.Forms.TextBox()
        Me.LblFuncao = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cpfTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.dataAdmissaoTextBox = New System.Windows.Forms.TextBox()
        Me.FraConsulta = New System.Windows.Forms.GroupBox()
        Me.lotacaoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.lotacaoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colFuncao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoRegistro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataExercicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataLotacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataHistorico = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuncaoGoverno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFormaProvimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colExercicioAtividade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnidadeLotacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSituacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoAposentadoria = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataAudesp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChapa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTPREGISTRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.todosRadioButton = New System.Windows.Forms.RadioButton()
        Me.lotacaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.historicoRadioButton = New System.Windows.Forms.RadioButton()
        Me.LBLID = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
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
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.gerarXMLButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.LotacaoHistoricoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FraAguarde.SuspendLayout()
        Me.FraCadastro.SuspendLayout()
        Me.FraLotacao.SuspendLayout()
        Me.FraLotado.SuspendLayout()
        Me.FraHistorico.SuspendLayout()
        Me.FraCedido.SuspendLayout()
        Me.FraAposentadoria.SuspendLayout()
        Me.FraLotacao1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.FraConsulta.SuspendLayout()
        CType(Me.lotacaoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lotacaoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalPanel.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.LotacaoHistoricoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FraAguarde
        '
        Me.FraAguarde.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FraAguarde.Controls.Add(Me.Label12)
        Me.FraAguarde.Cursor = System.Windows.Forms.Cursors.Default
        Me.FraAguarde.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FraAguarde.Location = New System.Drawing.Point(950, 35)
        Me.FraAguarde.Name = "FraAguarde"
        Me.FraAguarde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraAguarde.Size = New System.Drawing.Size(525, 169)
        Me.FraAguarde.TabIndex = 11
        Me.FraAguarde.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(136, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(269, 49)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "CARREGANDO"
        '
        'FraCadastro
        '
        Me.FraCadastro.BackColor = System.Drawing.SystemColors.Control
        Me.FraCadastro.Controls.Add(Me.FraLotacao)
        Me.FraCadastro.Controls.Add(Me.FraLotado)
        Me.FraCadastro.Controls.Add(Me.FraHistorico)
        Me.FraCadastro.Enabled = False
        Me.FraCadastro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraCadastro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraCadastro.Location = New System.Drawing.Point(6, 130)
        Me.FraCadastro.Name = "FraCadastro"
        Me.FraCadastro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraCadastro.Size = New System.Drawing.Size(839, 259)
        Me.FraCadastro.TabIndex = 38
        Me.FraCadastro.TabStop = False
        Me.FraCadastro.Text = "Cadastro"
        '
        'FraLotacao
        '
        Me.FraLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.FraLotacao.Controls.Add(Me.valorTextBox)
        Me.FraLotacao.Controls.Add(Me.Label16)
        Me.FraLotacao.Controls.Add(Me.pesquisaFaixaSalarialButton)
        Me.FraLotacao.Controls.Add(Me.optouSalarioEfetivoCheckBox)
        Me.FraLotacao.Controls.Add(Me.Label11)
        Me.FraLotacao.Controls.Add(Me.Label7)
        Me.FraLotacao.Controls.Add(Me.Label26)
        Me.FraLotacao.Controls.Add(Me.Label25)
        Me.FraLotacao.Controls.Add(Me.Label2)
        Me.FraLotacao.Controls.Add(Me.Label3)
        Me.FraLotacao.Controls.Add(Me.funcaoReadaptadaCheckBox)
        Me.FraLotacao.Controls.Add(Me.FuncaoConfiancaAtualCheckBox)
        Me.FraLotacao.Controls.Add(Me.faixaSalarialTextBox)
        Me.FraLotacao.Controls.Add(Me.funcaoComissaoAtualCheckBox)
        Me.FraLotacao.Controls.Add(Me.cargoFuncaoPrincipalCheckBox)
        Me.FraLotacao.Controls.Add(Me.funcaoGovernoComboBox)
        Me.FraLotacao.Controls.Add(Me.formaProvimentoComboBox)
        Me.FraLotacao.Controls.Add(Me.exercicioAtividadeComboBox)
        Me.FraLotacao.Controls.Add(Me.cargoRemuneradoComboBox)
        Me.FraLotacao.Controls.Add(Me.unidadeLotacaoTextBox)
        Me.FraLotacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraLotacao.Location = New System.Drawing.Point(8, 14)
        Me.FraLotacao.Name = "FraLotacao"
        Me.FraLotacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraLotacao.Size = New System.Drawing.Size(555, 239)
        Me.FraLotacao.TabIndex = 72
        Me.FraLotacao.TabStop = False
        Me.FraLotacao.Text = "Lotação de Agente Público"
        Me.FraLotacao.Visible = False
        '
        'valorTextBox
        '
        Me.valorTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.valorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorTextBox.Location = New System.Drawing.Point(108, 122)
        Me.valorTextBox.Name = "valorTextBox"
        Me.valorTextBox.ReadOnly = True
        Me.valorTextBox.Size = New System.Drawing.Size(70, 21)
        Me.valorTextBox.TabIndex = 100
        Me.valorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(105, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 101
        Me.Label16.Text = "Valor"
        '
        'pesquisaFaixaSalarialButton
        '
        Me.pesquisaFaixaSalarialButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesquisaFaixaSalarialButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisaFaixaSalarialButton.Location = New System.Drawing.Point(77, 121)
        Me.pesquisaFaixaSalarialButton.Name = "pesquisaFaixaSalarialButton"
        Me.pesquisaFaixaSalarialButton.Size = New System.Drawing.Size(28, 23)
        Me.pesquisaFaixaSalarialButton.TabIndex = 99
        Me.pesquisaFaixaSalarialButton.UseVisualStyleBackColor = True
        '
        'optouSalarioEfetivoCheckBox
        '
        Me.optouSalarioEfetivoCheckBox.AutoSize = True
        Me.optouSalarioEfetivoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optouSalarioEfetivoCheckBox.Location = New System.Drawing.Point(195, 124)
        Me.optouSalarioEfetivoCheckBox.Name = "optouSalarioEfetivoCheckBox"
        Me.optouSalarioEfetivoCheckBox.Size = New System.Drawing.Size(198, 17)
        Me.optouSalarioEfetivoCheckBox.TabIndex = 96
        Me.optouSalarioEfetivoCheckBox.Text = "Optou pelo Salário do Cargo Efetivo"
        Me.optouSalarioEfetivoCheckBox.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 95
        Me.Label11.Text = "Faixa Salarial"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(85, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.TabIndex = 94
        Me.Label7.Text = "Unidade de Lotação"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 61)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 93
        Me.Label26.Text = "Remunerado"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(195, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(94, 13)
        Me.Label25.TabIndex = 92
        Me.Label25.Text = "Forma Provimento"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(355, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Exercício Atividade"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Função Governo"
        '
        'funcaoReadaptadaCheckBox
        '
        Me.funcaoReadaptadaCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.funcaoReadaptadaCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.funcaoReadaptadaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoReadaptadaCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.funcaoReadaptadaCheckBox.Location = New System.Drawing.Point(10, 218)
        Me.funcaoReadaptadaCheckBox.Name = "funcaoReadaptadaCheckBox"
        Me.funcaoReadaptadaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.funcaoReadaptadaCheckBox.Size = New System.Drawing.Size(143, 17)
        Me.funcaoReadaptadaCheckBox.TabIndex = 82
        Me.funcaoReadaptadaCheckBox.Text = "Função readaptada Atual"
        Me.funcaoReadaptadaCheckBox.UseVisualStyleBackColor = False
        '
        'FuncaoConfiancaAtualCheckBox
        '
        Me.FuncaoConfiancaAtualCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.FuncaoConfiancaAtualCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.FuncaoConfiancaAtualCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuncaoConfiancaAtualCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FuncaoConfiancaAtualCheckBox.Location = New System.Drawing.Point(10, 195)
        Me.FuncaoConfiancaAtualCheckBox.Name = "FuncaoConfiancaAtualCheckBox"
        Me.FuncaoConfiancaAtualCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FuncaoConfiancaAtualCheckBox.Size = New System.Drawing.Size(145, 17)
        Me.FuncaoConfiancaAtualCheckBox.TabIndex = 81
        Me.FuncaoConfiancaAtualCheckBox.Text = "Função Confiança Atual"
        Me.FuncaoConfiancaAtualCheckBox.UseVisualStyleBackColor = False
        '
        'faixaSalarialTextBox
        '
        Me.faixaSalarialTextBox.AcceptsReturn = True
        Me.faixaSalarialTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixaSalarialTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.faixaSalarialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaSalarialTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.faixaSalarialTextBox.Location = New System.Drawing.Point(11, 122)
        Me.faixaSalarialTextBox.MaxLength = 0
        Me.faixaSalarialTextBox.Name = "faixaSalarialTextBox"
        Me.faixaSalarialTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.faixaSalarialTextBox.Size = New System.Drawing.Size(63, 21)
        Me.faixaSalarialTextBox.TabIndex = 80
        Me.faixaSalarialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'funcaoComissaoAtualCheckBox
        '
        Me.funcaoComissaoAtualCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.funcaoComissaoAtualCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.funcaoComissaoAtualCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoComissaoAtualCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.funcaoComissaoAtualCheckBox.Location = New System.Drawing.Point(10, 172)
        Me.funcaoComissaoAtualCheckBox.Name = "funcaoComissaoAtualCheckBox"
        Me.funcaoComissaoAtualCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.funcaoComissaoAtualCheckBox.Size = New System.Drawing.Size(509, 17)
        Me.funcaoComissaoAtualCheckBox.TabIndex = 79
        Me.funcaoComissaoAtualCheckBox.Text = "Função Atual - (Caso possua uma segunda lotação. Ex.: Efetivo em comissão )"
        Me.funcaoComissaoAtualCheckBox.UseVisualStyleBackColor = False
        '
        'cargoFuncaoPrincipalCheckBox
        '
        Me.cargoFuncaoPrincipalCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.cargoFuncaoPrincipalCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.cargoFuncaoPrincipalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoFuncaoPrincipalCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cargoFuncaoPrincipalCheckBox.Location = New System.Drawing.Point(10, 149)
        Me.cargoFuncaoPrincipalCheckBox.Name = "cargoFuncaoPrincipalCheckBox"
        Me.cargoFuncaoPrincipalCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cargoFuncaoPrincipalCheckBox.Size = New System.Drawing.Size(515, 17)
        Me.cargoFuncaoPrincipalCheckBox.TabIndex = 78
        Me.cargoFuncaoPrincipalCheckBox.Text = "Cargo/Função principal - (Campo Sempre obrigatório - Independe de ser efetivo ou " & _
    "em comissão) "
        Me.cargoFuncaoPrincipalCheckBox.UseVisualStyleBackColor = False
        '
        'funcaoGovernoComboBox
        '
        Me.funcaoGovernoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.funcaoGovernoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.funcaoGovernoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.funcaoGovernoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoGovernoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.funcaoGovernoComboBox.Items.AddRange(New Object() {"01 - LEGISLATIVA", "02 - JUDICIÁRIA", "03 - ESSENCIAL À JUSTIÇA", "04 - ADMINISTRAÇÃO", "05 - DEFESA NACIONAL", "06 - SEGURANÇA PÚBLICA", "07 - RELAÇÕES EXTERIORES", "08 - ASSISTÊNCIA SOCIAL", "09 - PREVIDÊNCIA SOCIAL", "10 - SAÚDE", "11 - TRABALHO", "12 - EDUCAÇÃO", "13 - CULTURA", "14 - DIREITOS DA CIDADANIA", "15 - URBANISMO", "16 - HABITAÇÃO", "17 - SANEAMENTO", "18 - GESTÃO AMBIENTAL", "19 - CIÊNCIA E TECNOLOGIA", "20 - AGRICULTURA", "21 - ORGANIZAÇÃO AGRÁRIA", "22 - INDÚSTRIA", "23 - COMÉRCIO E SERVIÇOS", "24 - COMUNICAÇÕES", "25 - ENERGIA", "26 - TRANSPORTE", "27 - DESPORTO E LAZER", "28 - ENCARGOS ESPECIAIS", "99 - RESERVA DE CONTIGÊNCIA"})
        Me.funcaoGovernoComboBox.Location = New System.Drawing.Point(11, 34)
        Me.funcaoGovernoComboBox.Name = "funcaoGovernoComboBox"
        Me.funcaoGovernoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.funcaoGovernoComboBox.Size = New System.Drawing.Size(181, 21)
        Me.funcaoGovernoComboBox.TabIndex = 77
        '
        'formaProvimentoComboBox
        '
        Me.formaProvimentoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.formaProvimentoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.formaProvimentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.formaProvimentoComboBox.Enabled = False
        Me.formaProvimentoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.formaProvimentoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.formaProvimentoComboBox.Items.AddRange(New Object() {"   ", "01 - Concurso público", "02 - Tempo determinado", "03 - Livre Provimento", "04 - Eleição/Indicação"})
        Me.formaProvimentoComboBox.Location = New System.Drawing.Point(198, 34)
        Me.formaProvimentoComboBox.Name = "formaProvimentoComboBox"
        Me.formaProvimentoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.formaProvimentoComboBox.Size = New System.Drawing.Size(154, 21)
        Me.formaProvimentoComboBox.TabIndex = 76
        '
        'exercicioAtividadeComboBox
        '
        Me.exercicioAtividadeComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.exercicioAtividadeComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.exercicioAtividadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.exercicioAtividadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioAtividadeComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.exercicioAtividadeComboBox.Items.AddRange(New Object() {"  ", "01 - Efetivo", "02 - Efetivo em Comissão", "03 - Temporário", "04 - Aposentado", "05 - Exclusivamente em Comissão", "06 - Estável", "07 - Eletivo/Indicado"})
        Me.exercicioAtividadeComboBox.Location = New System.Drawing.Point(358, 34)
        Me.exercicioAtividadeComboBox.Name = "exercicioAtividadeComboBox"
        Me.exercicioAtividadeComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.exercicioAtividadeComboBox.Size = New System.Drawing.Size(187, 21)
        Me.exercicioAtividadeComboBox.TabIndex = 75
        '
        'cargoRemuneradoComboBox
        '
        Me.cargoRemuneradoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.cargoRemuneradoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.cargoRemuneradoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cargoRemuneradoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoRemuneradoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cargoRemuneradoComboBox.Items.AddRange(New Object() {"", "01 - Sim", "02 - Não"})
        Me.cargoRemuneradoComboBox.Location = New System.Drawing.Point(11, 78)
        Me.cargoRemuneradoComboBox.Name = "cargoRemuneradoComboBox"
        Me.cargoRemuneradoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cargoRemuneradoComboBox.Size = New System.Drawing.Size(71, 21)
        Me.cargoRemuneradoComboBox.TabIndex = 74
        '
        'unidadeLotacaoTextBox
        '
        Me.unidadeLotacaoTextBox.AcceptsReturn = True
        Me.unidadeLotacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.unidadeLotacaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.unidadeLotacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unidadeLotacaoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.unidadeLotacaoTextBox.Location = New System.Drawing.Point(88, 78)
        Me.unidadeLotacaoTextBox.MaxLength = 0
        Me.unidadeLotacaoTextBox.Name = "unidadeLotacaoTextBox"
        Me.unidadeLotacaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.unidadeLotacaoTextBox.Size = New System.Drawing.Size(457, 21)
        Me.unidadeLotacaoTextBox.TabIndex = 73
        '
        'FraLotado
        '
        Me.FraLotado.BackColor = System.Drawing.SystemColors.Control
        Me.FraLotado.Controls.Add(Me.pesquiEntidadeLotadoButton)
        Me.FraLotado.Controls.Add(Me.pesqMunicipioLotadoButton)
        Me.FraLotado.Controls.Add(Me.Label14)
        Me.FraLotado.Controls.Add(Me.Label13)
        Me.FraLotado.Controls.Add(Me.codigoMunicipioTextBox)
        Me.FraLotado.Controls.Add(Me.codigoEntidadeTextBox)
        Me.FraLotado.Controls.Add(Me.descricaoCodMunLotadoTextBox)
        Me.FraLotado.Controls.Add(Me.descricaoCodEntLotadoTextBox)
        Me.FraLotado.Controls.Add(Me.Label10)
        Me.FraLotado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraLotado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraLotado.Location = New System.Drawing.Point(567, 14)
        Me.FraLotado.Name = "FraLotado"
        Me.FraLotado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraLotado.Size = New System.Drawing.Size(266, 239)
        Me.FraLotado.TabIndex = 54
        Me.FraLotado.TabStop = False
        Me.FraLotado.Text = "Lotado em outra entidade"
        Me.FraLotado.Visible = False
        '
        'pesquiEntidadeLotadoButton
        '
        Me.pesquiEntidadeLotadoButton.Enabled = False
        Me.pesquiEntidadeLotadoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesquiEntidadeLotadoButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquiEntidadeLotadoButton.Location = New System.Drawing.Point(88, 139)
        Me.pesquiEntidadeLotadoButton.Name = "pesquiEntidadeLotadoButton"
        Me.pesquiEntidadeLotadoButton.Size = New System.Drawing.Size(28, 23)
        Me.pesquiEntidadeLotadoButton.TabIndex = 98
        Me.pesquiEntidadeLotadoButton.UseVisualStyleBackColor = True
        '
        'pesqMunicipioLotadoButton
        '
        Me.pesqMunicipioLotadoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesqMunicipioLotadoButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesqMunicipioLotadoButton.Location = New System.Drawing.Point(90, 66)
        Me.pesqMunicipioLotadoButton.Name = "pesqMunicipioLotadoButton"
        Me.pesqMunicipioLotadoButton.Size = New System.Drawing.Size(28, 23)
        Me.pesqMunicipioLotadoButton.TabIndex = 97
        Me.pesqMunicipioLotadoButton.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 13)
        Me.Label14.TabIndex = 96
        Me.Label14.Text = "Código da Entidade"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 13)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "Código do Município"
        '
        'codigoMunicipioTextBox
        '
        Me.codigoMunicipioTextBox.AcceptsReturn = True
        Me.codigoMunicipioTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoMunicipioTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codigoMunicipioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoMunicipioTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.codigoMunicipioTextBox.Location = New System.Drawing.Point(12, 67)
        Me.codigoMunicipioTextBox.MaxLength = 0
        Me.codigoMunicipioTextBox.Name = "codigoMunicipioTextBox"
        Me.codigoMunicipioTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.codigoMunicipioTextBox.Size = New System.Drawing.Size(75, 21)
        Me.codigoMunicipioTextBox.TabIndex = 58
        Me.codigoMunicipioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'codigoEntidadeTextBox
        '
        Me.codigoEntidadeTextBox.AcceptsReturn = True
        Me.codigoEntidadeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoEntidadeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codigoEntidadeTextBox.Enabled = False
        Me.codigoEntidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoEntidadeTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.codigoEntidadeTextBox.Location = New System.Drawing.Point(12, 140)
        Me.codigoEntidadeTextBox.MaxLength = 0
        Me.codigoEntidadeTextBox.Name = "codigoEntidadeTextBox"
        Me.codigoEntidadeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.codigoEntidadeTextBox.Size = New System.Drawing.Size(73, 21)
        Me.codigoEntidadeTextBox.TabIndex = 57
        Me.codigoEntidadeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'descricaoCodMunLotadoTextBox
        '
        Me.descricaoCodMunLotadoTextBox.AcceptsReturn = True
        Me.descricaoCodMunLotadoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCodMunLotadoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoCodMunLotadoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCodMunLotadoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoCodMunLotadoTextBox.Location = New System.Drawing.Point(12, 94)
        Me.descricaoCodMunLotadoTextBox.MaxLength = 0
        Me.descricaoCodMunLotadoTextBox.Name = "descricaoCodMunLotadoTextBox"
        Me.descricaoCodMunLotadoTextBox.ReadOnly = True
        Me.descricaoCodMunLotadoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoCodMunLotadoTextBox.Size = New System.Drawing.Size(246, 21)
        Me.descricaoCodMunLotadoTextBox.TabIndex = 56
        '
        'descricaoCodEntLotadoTextBox
        '
        Me.descricaoCodEntLotadoTextBox.AcceptsReturn = True
        Me.descricaoCodEntLotadoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCodEntLotadoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoCodEntLotadoTextBox.Enabled = False
        Me.descricaoCodEntLotadoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCodEntLotadoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoCodEntLotadoTextBox.Location = New System.Drawing.Point(12, 168)
        Me.descricaoCodEntLotadoTextBox.MaxLength = 0
        Me.descricaoCodEntLotadoTextBox.Name = "descricaoCodEntLotadoTextBox"
        Me.descricaoCodEntLotadoTextBox.ReadOnly = True
        Me.descricaoCodEntLotadoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoCodEntLotadoTextBox.Size = New System.Drawing.Size(246, 21)
        Me.descricaoCodEntLotadoTextBox.TabIndex = 55
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(9, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(244, 22)
        Me.Label10.TabIndex = 61
        Me.Label10.Text = "* Se lotado nesta entidade deixar campos abaixo em branco"
        '
        'FraHistorico
        '
        Me.FraHistorico.BackColor = System.Drawing.SystemColors.Control
        Me.FraHistorico.Controls.Add(Me.Label9)
        Me.FraHistorico.Controls.Add(Me.Label8)
        Me.FraHistorico.Controls.Add(Me.situacaoComboBox)
        Me.FraHistorico.Controls.Add(Me.dataHistoricoTextBox)
        Me.FraHistorico.Controls.Add(Me.FraCedido)
        Me.FraHistorico.Controls.Add(Me.FraAposentadoria)
        Me.FraHistorico.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraHistorico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraHistorico.Location = New System.Drawing.Point(8, 14)
        Me.FraHistorico.Name = "FraHistorico"
        Me.FraHistorico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraHistorico.Size = New System.Drawing.Size(555, 239)
        Me.FraHistorico.TabIndex = 39
        Me.FraHistorico.TabStop = False
        Me.FraHistorico.Text = "Historico de Lotação de Agente Público"
        Me.FraHistorico.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(100, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 97
        Me.Label9.Text = "Situação"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 96
        Me.Label8.Text = "Data"
        '
        'situacaoComboBox
        '
        Me.situacaoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.situacaoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.situacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.situacaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.situacaoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.situacaoComboBox.Items.AddRange(New Object() {"01 - Ativo", "02 - Aposentado", "03 - Cedido de", "04 - Cedido para", "05 - Demitido", "06 - Encerramento de Lotação", "07 - Exonerado", "08 - Falecido", "09 - Fim de cessão", "10 - Licença sem vencimento", "11 - Licença saúde superior a 15 dias", "12 - Reformado", "13 - Transferido para Reserva", "14 - Licença por Motivo de Doença em Pessoa da Família ", "15 - Licença por Motivo de Afastamento do Cônjuge ", "16 - Licença para o Serviço Militar ", "17 - Licença para Atividade Política ", "18 - Licença para Capacitação ", "19 - Licença Para Tratar Interesses Particulares ", "20 - Licença para desempenho de Mandato Classista ", "21 - Licença para Tratamento de Saúde ", "22 - Licença-Gestante ou Adotante ", "23 - Licença Paternidade ", "24 - Licença por acidente no exercício de suas atribuições ", "25 - Licença por doença profissional ", "26 - Licença sem Prejuízo de Vencimento"})
        Me.situacaoComboBox.Location = New System.Drawing.Point(103, 34)
        Me.situacaoComboBox.Name = "situacaoComboBox"
        Me.situacaoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.situacaoComboBox.Size = New System.Drawing.Size(441, 21)
        Me.situacaoComboBox.TabIndex = 50
        '
        'dataHistoricoTextBox
        '
        Me.dataHistoricoTextBox.AcceptsReturn = True
        Me.dataHistoricoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataHistoricoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataHistoricoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataHistoricoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataHistoricoTextBox.Location = New System.Drawing.Point(12, 34)
        Me.dataHistoricoTextBox.MaxLength = 0
        Me.dataHistoricoTextBox.Name = "dataHistoricoTextBox"
        Me.dataHistoricoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataHistoricoTextBox.Size = New System.Drawing.Size(85, 21)
        Me.dataHistoricoTextBox.TabIndex = 47
        Me.dataHistoricoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FraCedido
        '
        Me.FraCedido.BackColor = System.Drawing.SystemColors.Control
        Me.FraCedido.Controls.Add(Me.pesqEntidadeCedidoButton)
        Me.FraCedido.Controls.Add(Me.pesqMunicipioCedidoButton)
        Me.FraCedido.Controls.Add(Me.Label15)
        Me.FraCedido.Controls.Add(Me.Label6)
        Me.FraCedido.Controls.Add(Me.Label5)
        Me.FraCedido.Controls.Add(Me.Label4)
        Me.FraCedido.Controls.Add(Me.Label27)
        Me.FraCedido.Controls.Add(Me.admissaoEntidadeTextBox)
        Me.FraCedido.Controls.Add(Me.matriculaEntidadeTextBox)
        Me.FraCedido.Controls.Add(Me.remunInfoEntidadeCheckBox)
        Me.FraCedido.Controls.Add(Me.CNPJEntidadeTextBox)
        Me.FraCedido.Controls.Add(Me.codigoMunTextBox)
        Me.FraCedido.Controls.Add(Me.codigoEntTextBox)
        Me.FraCedido.Controls.Add(Me.nomeMunicipioTextBox)
        Me.FraCedido.Controls.Add(Me.nomeEntidadeTextBox)
        Me.FraCedido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraCedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraCedido.Location = New System.Drawing.Point(12, 61)
        Me.FraCedido.Name = "FraCedido"
        Me.FraCedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraCedido.Size = New System.Drawing.Size(532, 163)
        Me.FraCedido.TabIndex = 40
        Me.FraCedido.TabStop = False
        Me.FraCedido.Text = "Cedido"
        '
        'pesqEntidadeCedidoButton
        '
        Me.pesqEntidadeCedidoButton.Enabled = False
        Me.pesqEntidadeCedidoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesqEntidadeCedidoButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesqEntidadeCedidoButton.Location = New System.Drawing.Point(180, 46)
        Me.pesqEntidadeCedidoButton.Name = "pesqEntidadeCedidoButton"
        Me.pesqEntidadeCedidoButton.Size = New System.Drawing.Size(28, 23)
        Me.pesqEntidadeCedidoButton.TabIndex = 104
        Me.pesqEntidadeCedidoButton.UseVisualStyleBackColor = True
        '
        'pesqMunicipioCedidoButton
        '
        Me.pesqMunicipioCedidoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesqMunicipioCedidoButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesqMunicipioCedidoButton.Location = New System.Drawing.Point(180, 19)
        Me.pesqMunicipioCedidoButton.Name = "pesqMunicipioCedidoButton"
        Me.pesqMunicipioCedidoButton.Size = New System.Drawing.Size(28, 23)
        Me.pesqMunicipioCedidoButton.TabIndex = 103
        Me.pesqMunicipioCedidoButton.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(204, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(138, 13)
        Me.Label15.TabIndex = 102
        Me.Label15.Text = "Data Admissão na Entidade"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 13)
        Me.Label6.TabIndex = 101
        Me.Label6.Text = "Matrícula do Funcionário na Entidade"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "CNPJ da Entidade"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Código da Entidade"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(9, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 13)
        Me.Label27.TabIndex = 98
        Me.Label27.Text = "Código do Município"
        '
        'admissaoEntidadeTextBox
        '
        Me.admissaoEntidadeTextBox.AcceptsReturn = True
        Me.admissaoEntidadeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.admissaoEntidadeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.admissaoEntidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.admissaoEntidadeTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.admissaoEntidadeTextBox.Location = New System.Drawing.Point(237, 121)
        Me.admissaoEntidadeTextBox.MaxLength = 0
        Me.admissaoEntidadeTextBox.Name = "admissaoEntidadeTextBox"
        Me.admissaoEntidadeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.admissaoEntidadeTextBox.Size = New System.Drawing.Size(73, 21)
        Me.admissaoEntidadeTextBox.TabIndex = 71
        Me.admissaoEntidadeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'matriculaEntidadeTextBox
        '
        Me.matriculaEntidadeTextBox.AcceptsReturn = True
        Me.matriculaEntidadeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.matriculaEntidadeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.matriculaEntidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.matriculaEntidadeTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.matriculaEntidadeTextBox.Location = New System.Drawing.Point(67, 121)
        Me.matriculaEntidadeTextBox.MaxLength = 10
        Me.matriculaEntidadeTextBox.Name = "matriculaEntidadeTextBox"
        Me.matriculaEntidadeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.matriculaEntidadeTextBox.Size = New System.Drawing.Size(67, 21)
        Me.matriculaEntidadeTextBox.TabIndex = 69
        Me.matriculaEntidadeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'remunInfoEntidadeCheckBox
        '
        Me.remunInfoEntidadeCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.remunInfoEntidadeCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.remunInfoEntidadeCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remunInfoEntidadeCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.remunInfoEntidadeCheckBox.Location = New System.Drawing.Point(207, 80)
        Me.remunInfoEntidadeCheckBox.Name = "remunInfoEntidadeCheckBox"
        Me.remunInfoEntidadeCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.remunInfoEntidadeCheckBox.Size = New System.Drawing.Size(317, 17)
        Me.remunInfoEntidadeCheckBox.TabIndex = 67
        Me.remunInfoEntidadeCheckBox.Text = "Evento de remuneração informado pela entidade. (e-Social)"
        Me.remunInfoEntidadeCheckBox.UseVisualStyleBackColor = False
        '
        'CNPJEntidadeTextBox
        '
        Me.CNPJEntidadeTextBox.AcceptsReturn = True
        Me.CNPJEntidadeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CNPJEntidadeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CNPJEntidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNPJEntidadeTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CNPJEntidadeTextBox.Location = New System.Drawing.Point(107, 74)
        Me.CNPJEntidadeTextBox.MaxLength = 14
        Me.CNPJEntidadeTextBox.Name = "CNPJEntidadeTextBox"
        Me.CNPJEntidadeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CNPJEntidadeTextBox.Size = New System.Drawing.Size(94, 21)
        Me.CNPJEntidadeTextBox.TabIndex = 66
        '
        'codigoMunTextBox
        '
        Me.codigoMunTextBox.AcceptsReturn = True
        Me.codigoMunTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoMunTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codigoMunTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoMunTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.codigoMunTextBox.Location = New System.Drawing.Point(116, 20)
        Me.codigoMunTextBox.MaxLength = 0
        Me.codigoMunTextBox.Name = "codigoMunTextBox"
        Me.codigoMunTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.codigoMunTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoMunTextBox.TabIndex = 44
        Me.codigoMunTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'codigoEntTextBox
        '
        Me.codigoEntTextBox.AcceptsReturn = True
        Me.codigoEntTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoEntTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codigoEntTextBox.Enabled = False
        Me.codigoEntTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoEntTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.codigoEntTextBox.Location = New System.Drawing.Point(116, 47)
        Me.codigoEntTextBox.MaxLength = 0
        Me.codigoEntTextBox.Name = "codigoEntTextBox"
        Me.codigoEntTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.codigoEntTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoEntTextBox.TabIndex = 43
        Me.codigoEntTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nomeMunicipioTextBox
        '
        Me.nomeMunicipioTextBox.AcceptsReturn = True
        Me.nomeMunicipioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeMunicipioTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomeMunicipioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeMunicipioTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nomeMunicipioTextBox.Location = New System.Drawing.Point(211, 20)
        Me.nomeMunicipioTextBox.MaxLength = 0
        Me.nomeMunicipioTextBox.Name = "nomeMunicipioTextBox"
        Me.nomeMunicipioTextBox.ReadOnly = True
        Me.nomeMunicipioTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nomeMunicipioTextBox.Size = New System.Drawing.Size(310, 21)
        Me.nomeMunicipioTextBox.TabIndex = 42
        '
        'nomeEntidadeTextBox
        '
        Me.nomeEntidadeTextBox.AcceptsReturn = True
        Me.nomeEntidadeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeEntidadeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomeEntidadeTextBox.Enabled = False
        Me.nomeEntidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeEntidadeTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nomeEntidadeTextBox.Location = New System.Drawing.Point(211, 47)
        Me.nomeEntidadeTextBox.MaxLength = 0
        Me.nomeEntidadeTextBox.Name = "nomeEntidadeTextBox"
        Me.nomeEntidadeTextBox.ReadOnly = True
        Me.nomeEntidadeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nomeEntidadeTextBox.Size = New System.Drawing.Size(310, 21)
        Me.nomeEntidadeTextBox.TabIndex = 41
        '
        'FraAposentadoria
        '
        Me.FraAposentadoria.BackColor = System.Drawing.SystemColors.Control
        Me.FraAposentadoria.Controls.Add(Me.tipoAposentadoriaComboBox)
        Me.FraAposentadoria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraAposentadoria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraAposentadoria.Location = New System.Drawing.Point(12, 61)
        Me.FraAposentadoria.Name = "FraAposentadoria"
        Me.FraAposentadoria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraAposentadoria.Size = New System.Drawing.Size(176, 51)
        Me.FraAposentadoria.TabIndex = 48
        Me.FraAposentadoria.TabStop = False
        Me.FraAposentadoria.Text = "Tipo Aposentadoria"
        Me.FraAposentadoria.Visible = False
        '
        'tipoAposentadoriaComboBox
        '
        Me.tipoAposentadoriaComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.tipoAposentadoriaComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoAposentadoriaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoAposentadoriaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoAposentadoriaComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tipoAposentadoriaComboBox.Items.AddRange(New Object() {"", "01 - Compulsória", "02 - Invalidez", "03 - Voluntária"})
        Me.tipoAposentadoriaComboBox.Location = New System.Drawing.Point(9, 20)
        Me.tipoAposentadoriaComboBox.Name = "tipoAposentadoriaComboBox"
        Me.tipoAposentadoriaComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tipoAposentadoriaComboBox.Size = New System.Drawing.Size(157, 21)
        Me.tipoAposentadoriaComboBox.TabIndex = 49
        '
        'FraLotacao1
        '
        Me.FraLotacao1.BackColor = System.Drawing.SystemColors.Control
        Me.FraLotacao1.Controls.Add(Me.consultaFuncaoCargoButton)
        Me.FraLotacao1.Controls.Add(Me.continuarButton)
        Me.FraLotacao1.Controls.Add(Me.Label1)
        Me.FraLotacao1.Controls.Add(Me.Label22)
        Me.FraLotacao1.Controls.Add(Me.Label23)
        Me.FraLotacao1.Controls.Add(Me.Label24)
        Me.FraLotacao1.Controls.Add(Me.tipoCadastroComboBox)
        Me.FraLotacao1.Controls.Add(Me.funcaoTextBox)
        Me.FraLotacao1.Controls.Add(Me.funcaoCargoDescricaoTextBox)
        Me.FraLotacao1.Controls.Add(Me.dataExercicioTextBox)
        Me.FraLotacao1.Controls.Add(Me.dataLotacaoTextBox)
        Me.FraLotacao1.Controls.Add(Me.LblFuncao)
        Me.FraLotacao1.Enabled = False
        Me.FraLotacao1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraLotacao1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraLotacao1.Location = New System.Drawing.Point(6, 68)
        Me.FraLotacao1.Name = "FraLotacao1"
        Me.FraLotacao1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraLotacao1.Size = New System.Drawing.Size(839, 62)
        Me.FraLotacao1.TabIndex = 15
        Me.FraLotacao1.TabStop = False
        Me.FraLotacao1.Text = "Identificação Cadastral"
        '
        'consultaFuncaoCargoButton
        '
        Me.consultaFuncaoCargoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.consultaFuncaoCargoButton.Image = My.Resources.Resources.pesquisarButton
        Me.consultaFuncaoCargoButton.Location = New System.Drawing.Point(177, 33)
        Me.consultaFuncaoCargoButton.Name = "consultaFuncaoCargoButton"
        Me.consultaFuncaoCargoButton.Size = New System.Drawing.Size(28, 23)
        Me.consultaFuncaoCargoButton.TabIndex = 99
        Me.consultaFuncaoCargoButton.UseVisualStyleBackColor = True
        '
        'continuarButton
        '
        Me.continuarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.continuarButton.Location = New System.Drawing.Point(768, 33)
        Me.continuarButton.Name = "continuarButton"
        Me.continuarButton.Size = New System.Drawing.Size(62, 23)
        Me.continuarButton.TabIndex = 71
        Me.continuarButton.Text = "&Continuar"
        Me.continuarButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(691, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Data Lotação"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(613, 17)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 13)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "Data Exercício"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(204, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 13)
        Me.Label23.TabIndex = 68
        Me.Label23.Text = "Função/Cargo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(9, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 13)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Tipo"
        '
        'tipoCadastroComboBox
        '
        Me.tipoCadastroComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.tipoCadastroComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoCadastroComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoCadastroComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCadastroComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tipoCadastroComboBox.Items.AddRange(New Object() {"Lotação de Agente Público", "Histórico de Lotação"})
        Me.tipoCadastroComboBox.Location = New System.Drawing.Point(12, 34)
        Me.tipoCadastroComboBox.Name = "tipoCadastroComboBox"
        Me.tipoCadastroComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tipoCadastroComboBox.Size = New System.Drawing.Size(159, 21)
        Me.tipoCadastroComboBox.TabIndex = 18
        '
        'funcaoTextBox
        '
        Me.funcaoTextBox.AcceptsReturn = True
        Me.funcaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.funcaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.funcaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.funcaoTextBox.Location = New System.Drawing.Point(207, 34)
        Me.funcaoTextBox.MaxLength = 0
        Me.funcaoTextBox.Name = "funcaoTextBox"
        Me.funcaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.funcaoTextBox.Size = New System.Drawing.Size(51, 21)
        Me.funcaoTextBox.TabIndex = 20
        Me.funcaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'funcaoCargoDescricaoTextBox
        '
        Me.funcaoCargoDescricaoTextBox.AcceptsReturn = True
        Me.funcaoCargoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.funcaoCargoDescricaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.funcaoCargoDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoCargoDescricaoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.funcaoCargoDescricaoTextBox.Location = New System.Drawing.Point(261, 34)
        Me.funcaoCargoDescricaoTextBox.MaxLength = 0
        Me.funcaoCargoDescricaoTextBox.Name = "funcaoCargoDescricaoTextBox"
        Me.funcaoCargoDescricaoTextBox.ReadOnly = True
        Me.funcaoCargoDescricaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.funcaoCargoDescricaoTextBox.Size = New System.Drawing.Size(349, 21)
        Me.funcaoCargoDescricaoTextBox.TabIndex = 17
        '
        'dataExercicioTextBox
        '
        Me.dataExercicioTextBox.AcceptsReturn = True
        Me.dataExercicioTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataExercicioTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataExercicioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataExercicioTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataExercicioTextBox.Location = New System.Drawing.Point(616, 34)
        Me.dataExercicioTextBox.MaxLength = 0
        Me.dataExercicioTextBox.Name = "dataExercicioTextBox"
        Me.dataExercicioTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataExercicioTextBox.Size = New System.Drawing.Size(72, 21)
        Me.dataExercicioTextBox.TabIndex = 22
        Me.dataExercicioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataLotacaoTextBox
        '
        Me.dataLotacaoTextBox.AcceptsReturn = True
        Me.dataLotacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataLotacaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataLotacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataLotacaoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataLotacaoTextBox.Location = New System.Drawing.Point(694, 34)
        Me.dataLotacaoTextBox.MaxLength = 0
        Me.dataLotacaoTextBox.Name = "dataLotacaoTextBox"
        Me.dataLotacaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataLotacaoTextBox.Size = New System.Drawing.Size(68, 21)
        Me.dataLotacaoTextBox.TabIndex = 24
        Me.dataLotacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblFuncao
        '
        Me.LblFuncao.AutoSize = True
        Me.LblFuncao.BackColor = System.Drawing.SystemColors.Control
        Me.LblFuncao.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblFuncao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFuncao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblFuncao.Location = New System.Drawing.Point(507, 17)
        Me.LblFuncao.Name = "LblFuncao"
        Me.LblFuncao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblFuncao.Size = New System.Drawing.Size(0, 13)
        Me.LblFuncao.TabIndex = 19
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Label21)
        Me.Frame3.Controls.Add(Me.Label20)
        Me.Frame3.Controls.Add(Me.Label19)
        Me.Frame3.Controls.Add(Me.Label18)
        Me.Frame3.Controls.Add(Me.cpfTextBox)
        Me.Frame3.Controls.Add(Me.nomeTextBox)
        Me.Frame3.Controls.Add(Me.codigoTextBox)
        Me.Frame3.Controls.Add(Me.dataAdmissaoTextBox)
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(6, 6)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(839, 62)
        Me.Frame3.TabIndex = 25
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Trabalhador"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(748, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Admissão"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(647, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 13)
        Me.Label20.TabIndex = 65
        Me.Label20.Text = "CPF"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(70, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Nome"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "Código"
        '
        'cpfTextBox
        '
        Me.cpfTextBox.AcceptsReturn = True
        Me.cpfTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cpfTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cpfTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpfTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cpfTextBox.Location = New System.Drawing.Point(650, 34)
        Me.cpfTextBox.MaxLength = 0
        Me.cpfTextBox.Name = "cpfTextBox"
        Me.cpfTextBox.ReadOnly = True
        Me.cpfTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cpfTextBox.Size = New System.Drawing.Size(95, 21)
        Me.cpfTextBox.TabIndex = 30
        Me.cpfTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nomeTextBox
        '
        Me.nomeTextBox.AcceptsReturn = True
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nomeTextBox.Location = New System.Drawing.Point(73, 34)
        Me.nomeTextBox.MaxLength = 0
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nomeTextBox.Size = New System.Drawing.Size(571, 21)
        Me.nomeTextBox.TabIndex = 29
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.codigoTextBox.Location = New System.Drawing.Point(12, 34)
        Me.codigoTextBox.MaxLength = 0
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.codigoTextBox.Size = New System.Drawing.Size(58, 21)
        Me.codigoTextBox.TabIndex = 28
        Me.codigoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataAdmissaoTextBox
        '
        Me.dataAdmissaoTextBox.AcceptsReturn = True
        Me.dataAdmissaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dataAdmissaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataAdmissaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAdmissaoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataAdmissaoTextBox.Location = New System.Drawing.Point(751, 34)
        Me.dataAdmissaoTextBox.MaxLength = 0
        Me.dataAdmissaoTextBox.Name = "dataAdmissaoTextBox"
        Me.dataAdmissaoTextBox.ReadOnly = True
        Me.dataAdmissaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataAdmissaoTextBox.Size = New System.Drawing.Size(79, 21)
        Me.dataAdmissaoTextBox.TabIndex = 27
        Me.dataAdmissaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FraConsulta
        '
        Me.FraConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.FraConsulta.Controls.Add(Me.lotacaoGridControl)
        Me.FraConsulta.Controls.Add(Me.todosRadioButton)
        Me.FraConsulta.Controls.Add(Me.lotacaoRadioButton)
        Me.FraConsulta.Controls.Add(Me.historicoRadioButton)
        Me.FraConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraConsulta.Location = New System.Drawing.Point(4, 390)
        Me.FraConsulta.Name = "FraConsulta"
        Me.FraConsulta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraConsulta.Size = New System.Drawing.Size(841, 239)
        Me.FraConsulta.TabIndex = 32
        Me.FraConsulta.TabStop = False
        Me.FraConsulta.Text = "Consulta"
        '
        'lotacaoGridControl
        '
        Me.lotacaoGridControl.Location = New System.Drawing.Point(9, 43)
        Me.lotacaoGridControl.MainView = Me.lotacaoGridView
        Me.lotacaoGridControl.Name = "lotacaoGridControl"
        Me.lotacaoGridControl.Size = New System.Drawing.Size(823, 186)
        Me.lotacaoGridControl.TabIndex = 38
        Me.lotacaoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.lotacaoGridView})
        '
        'lotacaoGridView
        '
        Me.lotacaoGridView.ColumnPanelRowHeight = 30
        Me.lotacaoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colFuncao, Me.colTipoRegistro, Me.colDataExercicio, Me.colDataLotacao, Me.colDataHistorico, Me.colFuncaoGoverno, Me.colFormaProvimento, Me.colExercicioAtividade, Me.colUnidadeLotacao, Me.colSituacao, Me.colTipoAposentadoria, Me.colDataAudesp, Me.colChapa, Me.colNome, Me.colTPREGISTRO, Me.colID})
        Me.lotacaoGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.lotacaoGridView.GridControl = Me.lotacaoGridControl
        Me.lotacaoGridView.Name = "lotacaoGridView"
        Me.lotacaoGridView.OptionsBehavior.Editable = False
        Me.lotacaoGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.lotacaoGridView.OptionsView.ColumnAutoWidth = False
        Me.lotacaoGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.lotacaoGridView.OptionsView.ShowGroupPanel = False
        Me.lotacaoGridView.OptionsView.ShowIndicator = False
        '
        'colFuncao
        '
        Me.colFuncao.Caption = "<b>Cargo/Função</b>"
        Me.colFuncao.FieldName = "Funcao"
        Me.colFuncao.Name = "colFuncao"
        Me.colFuncao.OptionsColumn.AllowEdit = False
        Me.colFuncao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFuncao.OptionsColumn.AllowIncrementalSearch = False
        Me.colFuncao.OptionsColumn.AllowMove = False
        Me.colFuncao.OptionsColumn.AllowShowHide = False
        Me.colFuncao.OptionsColumn.AllowSize = False
        Me.colFuncao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFuncao.OptionsColumn.FixedWidth = True
        Me.colFuncao.OptionsColumn.ReadOnly = True
        Me.colFuncao.OptionsFilter.AllowAutoFilter = False
        Me.colFuncao.OptionsFilter.AllowFilter = False
        Me.colFuncao.Visible = True
        Me.colFuncao.VisibleIndex = 0
        Me.colFuncao.Width = 256
        '
        'colTipoRegistro
        '
        Me.colTipoRegistro.Caption = "<b>Registro</b>"
        Me.colTipoRegistro.FieldName = "TipoRegistro"
        Me.colTipoRegistro.Name = "colTipoRegistro"
        Me.colTipoRegistro.Visible = True
        Me.colTipoRegistro.VisibleIndex = 1
        Me.colTipoRegistro.Width = 88
        '
        'colDataExercicio
        '
        Me.colDataExercicio.Caption = "<b>Data Exercício</b>"
        Me.colDataExercicio.FieldName = "DataExercicio"
        Me.colDataExercicio.Name = "colDataExercicio"
        Me.colDataExercicio.Visible = True
        Me.colDataExercicio.VisibleIndex = 2
        Me.colDataExercicio.Width = 94
        '
        'colDataLotacao
        '
        Me.colDataLotacao.Caption = "<b>Data Lotação</b>"
        Me.colDataLotacao.FieldName = "DataLotacao"
        Me.colDataLotacao.Name = "colDataLotacao"
        Me.colDataLotacao.Visible = True
        Me.colDataLotacao.VisibleIndex = 3
        Me.colDataLotacao.Width = 90
        '
        'colDataHistorico
        '
        Me.colDataHistorico.Caption = "<b>Data Histórico</b>"
        Me.colDataHistorico.FieldName = "DataHistorico"
        Me.colDataHistorico.Name = "colDataHistorico"
        Me.colDataHistorico.Visible = True
        Me.colDataHistorico.VisibleIndex = 4
        Me.colDataHistorico.Width = 93
        '
        'colFuncaoGoverno
        '
        Me.colFuncaoGoverno.Caption = "<b>Função Governo</b>"
        Me.colFuncaoGoverno.FieldName = "FuncaoGoverno"
        Me.colFuncaoGoverno.Name = "colFuncaoGoverno"
        Me.colFuncaoGoverno.Visible = True
        Me.colFuncaoGoverno.VisibleIndex = 5
        Me.colFuncaoGoverno.Width = 210
        '
        'colFormaProvimento
        '
        Me.colFormaProvimento.Caption = "<b>Forma Provimento</b>"
        Me.colFormaProvimento.FieldName = "FormaProvimento"
        Me.colFormaProvimento.Name = "colFormaProvimento"
        Me.colFormaProvimento.Visible = True
        Me.colFormaProvimento.VisibleIndex = 6
        Me.colFormaProvimento.Width = 154
        '
        'colExercicioAtividade
        '
        Me.colExercicioAtividade.Caption = "<b>Exercício Atividade</b>"
        Me.colExercicioAtividade.FieldName = "ExercicioAtividade"
        Me.colExercicioAtividade.Name = "colExercicioAtividade"
        Me.colExercicioAtividade.Visible = True
        Me.colExercicioAtividade.VisibleIndex = 7
        Me.colExercicioAtividade.Width = 122
        '
        'colUnidadeLotacao
        '
        Me.colUnidadeLotacao.Caption = "<b>Unidade Lotação</b>"
        Me.colUnidadeLotacao.FieldName = "UnidadeLotacao"
        Me.colUnidadeLotacao.Name = "colUnidadeLotacao"
        Me.colUnidadeLotacao.Visible = True
        Me.colUnidadeLotacao.VisibleIndex = 8
        Me.colUnidadeLotacao.Width = 117
        '
        'colSituacao
        '
        Me.colSituacao.Caption = "<b>Situação</b>"
        Me.colSituacao.FieldName = "Situacao"
        Me.colSituacao.Name = "colSituacao"
        Me.colSituacao.Visible = True
        Me.colSituacao.VisibleIndex = 9
        Me.colSituacao.Width = 326
        '
        'colTipoAposentadoria
        '
        Me.colTipoAposentadoria.Caption = "<b>Tipo Aposentadoria</b>"
        Me.colTipoAposentadoria.FieldName = "TipoAposentadoria"
        Me.colTipoAposentadoria.Name = "colTipoAposentadoria"
        Me.colTipoAposentadoria.Visible = True
        Me.colTipoAposentadoria.VisibleIndex = 10
        Me.colTipoAposentadoria.Width = 129
        '
        'colDataAudesp
        '
        Me.colDataAudesp.Caption = "<b>Audesp</b>"
        Me.colDataAudesp.FieldName = "DataAudesp"
        Me.colDataAudesp.Name = "colDataAudesp"
        Me.colDataAudesp.Visible = True
        Me.colDataAudesp.VisibleIndex = 11
        Me.colDataAudesp.Width = 65
        '
        'colChapa
        '
        Me.colChapa.FieldName = "Chapa"
        Me.colChapa.Name = "colChapa"
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        '
        'colTPREGISTRO
        '
        Me.colTPREGISTRO.FieldName = "TPREGISTRO"
        Me.colTPREGISTRO.Name = "colTPREGISTRO"
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'todosRadioButton
        '
        Me.todosRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.todosRadioButton.Checked = True
        Me.todosRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.todosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todosRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.todosRadioButton.Location = New System.Drawing.Point(572, 20)
        Me.todosRadioButton.Name = "todosRadioButton"
        Me.todosRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.todosRadioButton.Size = New System.Drawing.Size(56, 17)
        Me.todosRadioButton.TabIndex = 36
        Me.todosRadioButton.TabStop = True
        Me.todosRadioButton.Text = "Todos"
        Me.todosRadioButton.UseVisualStyleBackColor = False
        '
        'lotacaoRadioButton
        '
        Me.lotacaoRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.lotacaoRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.lotacaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lotacaoRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lotacaoRadioButton.Location = New System.Drawing.Point(634, 20)
        Me.lotacaoRadioButton.Name = "lotacaoRadioButton"
        Me.lotacaoRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lotacaoRadioButton.Size = New System.Drawing.Size(67, 17)
        Me.lotacaoRadioButton.TabIndex = 35
        Me.lotacaoRadioButton.TabStop = True
        Me.lotacaoRadioButton.Text = "Lotação"
        Me.lotacaoRadioButton.UseVisualStyleBackColor = False
        '
        'historicoRadioButton
        '
        Me.historicoRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.historicoRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.historicoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.historicoRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.historicoRadioButton.Location = New System.Drawing.Point(707, 20)
        Me.historicoRadioButton.Name = "historicoRadioButton"
        Me.historicoRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.historicoRadioButton.Size = New System.Drawing.Size(125, 17)
        Me.historicoRadioButton.TabIndex = 34
        Me.historicoRadioButton.TabStop = True
        Me.historicoRadioButton.Text = "Historico de Lotacao"
        Me.historicoRadioButton.UseVisualStyleBackColor = False
        '
        'LBLID
        '
        Me.LBLID.BackColor = System.Drawing.SystemColors.Control
        Me.LBLID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBLID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBLID.Location = New System.Drawing.Point(903, 462)
        Me.LBLID.Name = "LBLID"
        Me.LBLID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBLID.Size = New System.Drawing.Size(65, 27)
        Me.LBLID.TabIndex = 13
        Me.LBLID.Text = "eltevel"
        Me.LBLID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.FraCadastro)
        Me.principalPanel.Controls.Add(Me.Frame3)
        Me.principalPanel.Controls.Add(Me.FraLotacao1)
        Me.principalPanel.Controls.Add(Me.FraConsulta)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(853, 637)
        Me.principalPanel.TabIndex = 15
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(851, 635)
        Me.ShapeContainer1.TabIndex = 39
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(846, 630)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.toolStripSeparator1, Me.imprimirButton, Me.gerarXMLButton, Me.pesquisarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(878, 25)
        Me.botoesToolStrip.TabIndex = 16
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
        Me.ultimoButton.Visible = False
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
        Me.proximoButton.Visible = False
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
        Me.anteriorButton.Visible = False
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
        Me.primeiroButton.Visible = False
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
        Me.imprimirButton.Visible = False
        '
        'gerarXMLButton
        '
        Me.gerarXMLButton.Image = My.Resources.Resources.gerador
        Me.gerarXMLButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarXMLButton.Name = "gerarXMLButton"
        Me.gerarXMLButton.Size = New System.Drawing.Size(76, 22)
        Me.gerarXMLButton.Text = "Gerar XML"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'LotacaoHistoricoBindingSource
        '
        Me.LotacaoHistoricoBindingSource.DataSource = GetType(Business.LotacaoHistorico)
        '
        'FrmLotacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(878, 676)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.FraAguarde)
        Me.Controls.Add(Me.LBLID)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(8, 30)
        Me.MaximizeBox = False
        Me.Name = "FrmLotacao"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lotação/Histórico de Agente Público  [FrmLotacao]"
        Me.FraAguarde.ResumeLayout(False)
        Me.FraCadastro.ResumeLayout(False)
        Me.FraLotacao.ResumeLayout(False)
        Me.FraLotacao.PerformLayout()
        Me.FraLotado.ResumeLayout(False)
        Me.FraLotado.PerformLayout()
        Me.FraHistorico.ResumeLayout(False)
        Me.FraHistorico.PerformLayout()
        Me.FraCedido.ResumeLayout(False)
        Me.FraCedido.PerformLayout()
        Me.FraAposentadoria.ResumeLayout(False)
        Me.FraLotacao1.ResumeLayout(False)
        Me.FraLotacao1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.FraConsulta.ResumeLayout(False)
        CType(Me.lotacaoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lotacaoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.LotacaoHistoricoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
