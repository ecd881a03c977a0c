Partial Class CalculoRescisaoForm
    Inherits System.Windows.Forms.Form

    'This procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalculoRescisaoForm))
        Me.salarioAvisoPrevioIndenizadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.ferias13sobreAvisoPrevioCheckBox = New System.Windows.Forms.CheckBox()
        Me.rescisaoProfessorEventualCheckBox = New System.Windows.Forms.CheckBox()
        Me.media13CheckBox = New System.Windows.Forms.CheckBox()
        Me.manterCalculoMesCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.avisoTextBox = New System.Windows.Forms.TextBox()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.dataAvisoPrevioCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.baseCalculoFinsRescTextBox = New System.Windows.Forms.TextBox()
        Me.remMesAntAfastTextBox = New System.Windows.Forms.TextBox()
        Me.baseCalculadaTextBox = New System.Windows.Forms.TextBox()
        Me.baseCalculoFeriasPropTextBox = New System.Windows.Forms.TextBox()
        Me.baseCalculo13TextBox = New System.Windows.Forms.TextBox()
        Me.basePrev13TextBox = New System.Windows.Forms.TextBox()
        Me.baseCalculoLicPreTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.digitoTextBox = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.sobreFeriasVencidasDobroCheckBox = New System.Windows.Forms.CheckBox()
        Me.feriasVencidasDobroCheckBox = New System.Windows.Forms.CheckBox()
        Me.licencaPremioCheckBox = New System.Windows.Forms.CheckBox()
        Me.avisoPrevioIndeEmpreCheckBox = New System.Windows.Forms.CheckBox()
        Me.desmarcarTodosCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataDesligamentoTrabCheckBox = New System.Windows.Forms.CheckBox()
        Me.salarioProporcionalCheckBox = New System.Windows.Forms.CheckBox()
        Me.feriasProporcionaisCheckBox = New System.Windows.Forms.CheckBox()
        Me.feriasVencidasCheckBox = New System.Windows.Forms.CheckBox()
        Me.sobreFeriasVencidasCheckBox = New System.Windows.Forms.CheckBox()
        Me.sobreFeriasPropCheckBox = New System.Windows.Forms.CheckBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.anexoIPortariaRadioButton = New System.Windows.Forms.RadioButton()
        Me.anexoRadioButton = New System.Windows.Forms.RadioButton()
        Me.anexoIRadioButton = New System.Windows.Forms.RadioButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.calcularButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lancamentosButton = New System.Windows.Forms.ToolStripButton()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.informacaoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.termoRescisaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.termoHomologacaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.termoQuitacaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.demonstrativoLiquidacaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.baseCalculo13ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.baseGridControl = New DevExpress.XtraGrid.GridControl()
        Me.BaseCalculoRescisorioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.baseGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTipoBase = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCompetencia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHVendes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValvendes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodVendes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeBase = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigito = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckedComboBoxEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.dataFechamentoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dataPagamentoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoButton = New System.Windows.Forms.Button()
        Me.tipoCalculoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.tipoCalculoTextBox = New System.Windows.Forms.TextBox()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.baseGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseCalculoRescisorioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.baseGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'salarioAvisoPrevioIndenizadoCheckBox
        '
        Me.salarioAvisoPrevioIndenizadoCheckBox.AutoSize = True
        Me.salarioAvisoPrevioIndenizadoCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.salarioAvisoPrevioIndenizadoCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.salarioAvisoPrevioIndenizadoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salarioAvisoPrevioIndenizadoCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.salarioAvisoPrevioIndenizadoCheckBox.Location = New System.Drawing.Point(9, 291)
        Me.salarioAvisoPrevioIndenizadoCheckBox.Name = "salarioAvisoPrevioIndenizadoCheckBox"
        Me.salarioAvisoPrevioIndenizadoCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.salarioAvisoPrevioIndenizadoCheckBox.Size = New System.Drawing.Size(201, 17)
        Me.salarioAvisoPrevioIndenizadoCheckBox.TabIndex = 43
        Me.salarioAvisoPrevioIndenizadoCheckBox.Text = "13º Saláro - Aviso Prévio Indenizado"
        Me.salarioAvisoPrevioIndenizadoCheckBox.UseVisualStyleBackColor = False
        Me.salarioAvisoPrevioIndenizadoCheckBox.Visible = False
        '
        'ferias13sobreAvisoPrevioCheckBox
        '
        Me.ferias13sobreAvisoPrevioCheckBox.AutoSize = True
        Me.ferias13sobreAvisoPrevioCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.ferias13sobreAvisoPrevioCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ferias13sobreAvisoPrevioCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ferias13sobreAvisoPrevioCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ferias13sobreAvisoPrevioCheckBox.Location = New System.Drawing.Point(9, 314)
        Me.ferias13sobreAvisoPrevioCheckBox.Name = "ferias13sobreAvisoPrevioCheckBox"
        Me.ferias13sobreAvisoPrevioCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ferias13sobreAvisoPrevioCheckBox.Size = New System.Drawing.Size(176, 17)
        Me.ferias13sobreAvisoPrevioCheckBox.TabIndex = 46
        Me.ferias13sobreAvisoPrevioCheckBox.Text = "Férias e 13º sobre Aviso Prévio"
        Me.ferias13sobreAvisoPrevioCheckBox.UseVisualStyleBackColor = False
        Me.ferias13sobreAvisoPrevioCheckBox.Visible = False
        '
        'rescisaoProfessorEventualCheckBox
        '
        Me.rescisaoProfessorEventualCheckBox.AutoSize = True
        Me.rescisaoProfessorEventualCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.rescisaoProfessorEventualCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.rescisaoProfessorEventualCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rescisaoProfessorEventualCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rescisaoProfessorEventualCheckBox.Location = New System.Drawing.Point(147, 20)
        Me.rescisaoProfessorEventualCheckBox.Name = "rescisaoProfessorEventualCheckBox"
        Me.rescisaoProfessorEventualCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rescisaoProfessorEventualCheckBox.Size = New System.Drawing.Size(162, 17)
        Me.rescisaoProfessorEventualCheckBox.TabIndex = 51
        Me.rescisaoProfessorEventualCheckBox.Text = "Rescisão Professor Eventual"
        Me.rescisaoProfessorEventualCheckBox.UseVisualStyleBackColor = False
        '
        'media13CheckBox
        '
        Me.media13CheckBox.AutoSize = True
        Me.media13CheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.media13CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.media13CheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.media13CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.media13CheckBox.Location = New System.Drawing.Point(325, 20)
        Me.media13CheckBox.Name = "media13CheckBox"
        Me.media13CheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.media13CheckBox.Size = New System.Drawing.Size(74, 17)
        Me.media13CheckBox.TabIndex = 48
        Me.media13CheckBox.Text = "Média 13º"
        Me.media13CheckBox.UseVisualStyleBackColor = False
        Me.media13CheckBox.Visible = False
        '
        'manterCalculoMesCheckBox
        '
        Me.manterCalculoMesCheckBox.AutoSize = True
        Me.manterCalculoMesCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.manterCalculoMesCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.manterCalculoMesCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.manterCalculoMesCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.manterCalculoMesCheckBox.Location = New System.Drawing.Point(9, 20)
        Me.manterCalculoMesCheckBox.Name = "manterCalculoMesCheckBox"
        Me.manterCalculoMesCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.manterCalculoMesCheckBox.Size = New System.Drawing.Size(132, 17)
        Me.manterCalculoMesCheckBox.TabIndex = 45
        Me.manterCalculoMesCheckBox.Text = "Manter cálculo do mês"
        Me.manterCalculoMesCheckBox.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(397, 536)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(177, 13)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "Os avisos não impedem de calcular."
        '
        'avisoTextBox
        '
        Me.avisoTextBox.BackColor = System.Drawing.Color.AliceBlue
        Me.avisoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.avisoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.avisoTextBox.Location = New System.Drawing.Point(9, 555)
        Me.avisoTextBox.MaxLength = 0
        Me.avisoTextBox.Multiline = True
        Me.avisoTextBox.Name = "avisoTextBox"
        Me.avisoTextBox.ReadOnly = True
        Me.avisoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.avisoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.avisoTextBox.Size = New System.Drawing.Size(565, 84)
        Me.avisoTextBox.TabIndex = 64
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.rescisaoProfessorEventualCheckBox)
        Me.Frame5.Controls.Add(Me.media13CheckBox)
        Me.Frame5.Controls.Add(Me.manterCalculoMesCheckBox)
        Me.Frame5.Controls.Add(Me.dataAvisoPrevioCheckBox)
        Me.Frame5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(9, 353)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(565, 46)
        Me.Frame5.TabIndex = 39
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Opções"
        '
        'dataAvisoPrevioCheckBox
        '
        Me.dataAvisoPrevioCheckBox.AutoSize = True
        Me.dataAvisoPrevioCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.dataAvisoPrevioCheckBox.Checked = True
        Me.dataAvisoPrevioCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.dataAvisoPrevioCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.dataAvisoPrevioCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAvisoPrevioCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dataAvisoPrevioCheckBox.Location = New System.Drawing.Point(405, 20)
        Me.dataAvisoPrevioCheckBox.Name = "dataAvisoPrevioCheckBox"
        Me.dataAvisoPrevioCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataAvisoPrevioCheckBox.Size = New System.Drawing.Size(126, 17)
        Me.dataAvisoPrevioCheckBox.TabIndex = 40
        Me.dataAvisoPrevioCheckBox.Text = "Data do Aviso Prêvio"
        Me.dataAvisoPrevioCheckBox.UseVisualStyleBackColor = False
        Me.dataAvisoPrevioCheckBox.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 536)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Avisos"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.baseCalculoFinsRescTextBox)
        Me.Frame4.Controls.Add(Me.remMesAntAfastTextBox)
        Me.Frame4.Controls.Add(Me.baseCalculadaTextBox)
        Me.Frame4.Controls.Add(Me.baseCalculoFeriasPropTextBox)
        Me.Frame4.Controls.Add(Me.baseCalculo13TextBox)
        Me.Frame4.Controls.Add(Me.basePrev13TextBox)
        Me.Frame4.Controls.Add(Me.baseCalculoLicPreTextBox)
        Me.Frame4.Controls.Add(Me.Label9)
        Me.Frame4.Controls.Add(Me.Label8)
        Me.Frame4.Controls.Add(Me.Label7)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Controls.Add(Me.Label5)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(248, 95)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(326, 164)
        Me.Frame4.TabIndex = 28
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Base de Cálculo"
        '
        'baseCalculoFinsRescTextBox
        '
        Me.baseCalculoFinsRescTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baseCalculoFinsRescTextBox.ForeColor = System.Drawing.Color.Blue
        Me.baseCalculoFinsRescTextBox.Location = New System.Drawing.Point(229, 14)
        Me.baseCalculoFinsRescTextBox.MaxLength = 10
        Me.baseCalculoFinsRescTextBox.Name = "baseCalculoFinsRescTextBox"
        Me.baseCalculoFinsRescTextBox.Size = New System.Drawing.Size(90, 21)
        Me.baseCalculoFinsRescTextBox.TabIndex = 32
        Me.baseCalculoFinsRescTextBox.Text = "0,00"
        Me.baseCalculoFinsRescTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'remMesAntAfastTextBox
        '
        Me.remMesAntAfastTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remMesAntAfastTextBox.ForeColor = System.Drawing.Color.Blue
        Me.remMesAntAfastTextBox.Location = New System.Drawing.Point(229, 134)
        Me.remMesAntAfastTextBox.MaxLength = 10
        Me.remMesAntAfastTextBox.Name = "remMesAntAfastTextBox"
        Me.remMesAntAfastTextBox.Size = New System.Drawing.Size(90, 21)
        Me.remMesAntAfastTextBox.TabIndex = 38
        Me.remMesAntAfastTextBox.Text = "0,00"
        Me.remMesAntAfastTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'baseCalculadaTextBox
        '
        Me.baseCalculadaTextBox.BackColor = System.Drawing.Color.SlateBlue
        Me.baseCalculadaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baseCalculadaTextBox.ForeColor = System.Drawing.SystemColors.Window
        Me.baseCalculadaTextBox.Location = New System.Drawing.Point(229, 110)
        Me.baseCalculadaTextBox.MaxLength = 10
        Me.baseCalculadaTextBox.Name = "baseCalculadaTextBox"
        Me.baseCalculadaTextBox.Size = New System.Drawing.Size(90, 21)
        Me.baseCalculadaTextBox.TabIndex = 37
        Me.baseCalculadaTextBox.Text = "0,00"
        Me.baseCalculadaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'baseCalculoFeriasPropTextBox
        '
        Me.baseCalculoFeriasPropTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baseCalculoFeriasPropTextBox.ForeColor = System.Drawing.Color.Blue
        Me.baseCalculoFeriasPropTextBox.Location = New System.Drawing.Point(229, 38)
        Me.baseCalculoFeriasPropTextBox.MaxLength = 10
        Me.baseCalculoFeriasPropTextBox.Name = "baseCalculoFeriasPropTextBox"
        Me.baseCalculoFeriasPropTextBox.Size = New System.Drawing.Size(90, 21)
        Me.baseCalculoFeriasPropTextBox.TabIndex = 33
        Me.baseCalculoFeriasPropTextBox.Text = "0,00"
        Me.baseCalculoFeriasPropTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'baseCalculo13TextBox
        '
        Me.baseCalculo13TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baseCalculo13TextBox.ForeColor = System.Drawing.Color.Blue
        Me.baseCalculo13TextBox.Location = New System.Drawing.Point(229, 86)
        Me.baseCalculo13TextBox.MaxLength = 10
        Me.baseCalculo13TextBox.Name = "baseCalculo13TextBox"
        Me.baseCalculo13TextBox.Size = New System.Drawing.Size(90, 21)
        Me.baseCalculo13TextBox.TabIndex = 35
        Me.baseCalculo13TextBox.Text = "0,00"
        Me.baseCalculo13TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'basePrev13TextBox
        '
        Me.basePrev13TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.basePrev13TextBox.ForeColor = System.Drawing.Color.Blue
        Me.basePrev13TextBox.Location = New System.Drawing.Point(215, 178)
        Me.basePrev13TextBox.MaxLength = 10
        Me.basePrev13TextBox.Name = "basePrev13TextBox"
        Me.basePrev13TextBox.Size = New System.Drawing.Size(69, 21)
        Me.basePrev13TextBox.TabIndex = 36
        Me.basePrev13TextBox.Text = "0,00"
        Me.basePrev13TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.basePrev13TextBox.Visible = False
        '
        'baseCalculoLicPreTextBox
        '
        Me.baseCalculoLicPreTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baseCalculoLicPreTextBox.ForeColor = System.Drawing.Color.Blue
        Me.baseCalculoLicPreTextBox.Location = New System.Drawing.Point(229, 62)
        Me.baseCalculoLicPreTextBox.MaxLength = 10
        Me.baseCalculoLicPreTextBox.Name = "baseCalculoLicPreTextBox"
        Me.baseCalculoLicPreTextBox.Size = New System.Drawing.Size(90, 21)
        Me.baseCalculoLicPreTextBox.TabIndex = 34
        Me.baseCalculoLicPreTextBox.Text = "0,00"
        Me.baseCalculoLicPreTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(9, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(163, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Base de Cálculo (Licença Prêmio)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(9, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(151, 13)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "Base Previdência (13° Salário)"
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(9, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(145, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Base de Cálculo (13° Salário)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(189, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Base de Cálculo (Férias Proporcionais)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(9, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(168, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Base de Cálculo (Fins Rescisórios)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(9, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Base Calculada"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(9, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(170, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Remuneração Mês Anterior Afast."
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codigoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.codigoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.codigoTextBox.MaxLength = 6
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.codigoTextBox.Size = New System.Drawing.Size(56, 21)
        Me.codigoTextBox.TabIndex = 0
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomeTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nomeTextBox.Location = New System.Drawing.Point(88, 24)
        Me.nomeTextBox.MaxLength = 0
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nomeTextBox.Size = New System.Drawing.Size(486, 21)
        Me.nomeTextBox.TabIndex = 11
        Me.nomeTextBox.TabStop = False
        '
        'digitoTextBox
        '
        Me.digitoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.digitoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.digitoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.digitoTextBox.Location = New System.Drawing.Point(68, 24)
        Me.digitoTextBox.MaxLength = 0
        Me.digitoTextBox.Name = "digitoTextBox"
        Me.digitoTextBox.ReadOnly = True
        Me.digitoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.digitoTextBox.Size = New System.Drawing.Size(17, 21)
        Me.digitoTextBox.TabIndex = 10
        Me.digitoTextBox.TabStop = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.salarioAvisoPrevioIndenizadoCheckBox)
        Me.Frame2.Controls.Add(Me.sobreFeriasVencidasDobroCheckBox)
        Me.Frame2.Controls.Add(Me.feriasVencidasDobroCheckBox)
        Me.Frame2.Controls.Add(Me.ferias13sobreAvisoPrevioCheckBox)
        Me.Frame2.Controls.Add(Me.licencaPremioCheckBox)
        Me.Frame2.Controls.Add(Me.avisoPrevioIndeEmpreCheckBox)
        Me.Frame2.Controls.Add(Me.desmarcarTodosCheckBox)
        Me.Frame2.Controls.Add(Me.dataDesligamentoTrabCheckBox)
        Me.Frame2.Controls.Add(Me.salarioProporcionalCheckBox)
        Me.Frame2.Controls.Add(Me.feriasProporcionaisCheckBox)
        Me.Frame2.Controls.Add(Me.feriasVencidasCheckBox)
        Me.Frame2.Controls.Add(Me.sobreFeriasVencidasCheckBox)
        Me.Frame2.Controls.Add(Me.sobreFeriasPropCheckBox)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(9, 95)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(233, 257)
        Me.Frame2.TabIndex = 15
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Cálculo"
        '
        'sobreFeriasVencidasDobroCheckBox
        '
        Me.sobreFeriasVencidasDobroCheckBox.AutoSize = True
        Me.sobreFeriasVencidasDobroCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.sobreFeriasVencidasDobroCheckBox.Checked = True
        Me.sobreFeriasVencidasDobroCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sobreFeriasVencidasDobroCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.sobreFeriasVencidasDobroCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sobreFeriasVencidasDobroCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sobreFeriasVencidasDobroCheckBox.Location = New System.Drawing.Point(9, 181)
        Me.sobreFeriasVencidasDobroCheckBox.Name = "sobreFeriasVencidasDobroCheckBox"
        Me.sobreFeriasVencidasDobroCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sobreFeriasVencidasDobroCheckBox.Size = New System.Drawing.Size(188, 17)
        Me.sobreFeriasVencidasDobroCheckBox.TabIndex = 63
        Me.sobreFeriasVencidasDobroCheckBox.Text = "1/3 sobre Férias Vencidas - Dobro"
        Me.sobreFeriasVencidasDobroCheckBox.UseVisualStyleBackColor = False
        '
        'feriasVencidasDobroCheckBox
        '
        Me.feriasVencidasDobroCheckBox.AutoSize = True
        Me.feriasVencidasDobroCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.feriasVencidasDobroCheckBox.Checked = True
        Me.feriasVencidasDobroCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.feriasVencidasDobroCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.feriasVencidasDobroCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.feriasVencidasDobroCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.feriasVencidasDobroCheckBox.Location = New System.Drawing.Point(9, 158)
        Me.feriasVencidasDobroCheckBox.Name = "feriasVencidasDobroCheckBox"
        Me.feriasVencidasDobroCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.feriasVencidasDobroCheckBox.Size = New System.Drawing.Size(139, 17)
        Me.feriasVencidasDobroCheckBox.TabIndex = 62
        Me.feriasVencidasDobroCheckBox.Text = "Férias Vencidas - Dobro"
        Me.feriasVencidasDobroCheckBox.UseVisualStyleBackColor = False
        '
        'licencaPremioCheckBox
        '
        Me.licencaPremioCheckBox.AutoSize = True
        Me.licencaPremioCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.licencaPremioCheckBox.Checked = True
        Me.licencaPremioCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.licencaPremioCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.licencaPremioCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.licencaPremioCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.licencaPremioCheckBox.Location = New System.Drawing.Point(9, 204)
        Me.licencaPremioCheckBox.Name = "licencaPremioCheckBox"
        Me.licencaPremioCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.licencaPremioCheckBox.Size = New System.Drawing.Size(96, 17)
        Me.licencaPremioCheckBox.TabIndex = 42
        Me.licencaPremioCheckBox.Text = "Licença Prêmio"
        Me.licencaPremioCheckBox.UseVisualStyleBackColor = False
        '
        'avisoPrevioIndeEmpreCheckBox
        '
        Me.avisoPrevioIndeEmpreCheckBox.AutoSize = True
        Me.avisoPrevioIndeEmpreCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.avisoPrevioIndeEmpreCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.avisoPrevioIndeEmpreCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.avisoPrevioIndeEmpreCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.avisoPrevioIndeEmpreCheckBox.Location = New System.Drawing.Point(9, 337)
        Me.avisoPrevioIndeEmpreCheckBox.Name = "avisoPrevioIndeEmpreCheckBox"
        Me.avisoPrevioIndeEmpreCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.avisoPrevioIndeEmpreCheckBox.Size = New System.Drawing.Size(225, 17)
        Me.avisoPrevioIndeEmpreCheckBox.TabIndex = 41
        Me.avisoPrevioIndeEmpreCheckBox.Text = "Aviso Prévio Indenizado pelo Empregador"
        Me.avisoPrevioIndeEmpreCheckBox.UseVisualStyleBackColor = False
        Me.avisoPrevioIndeEmpreCheckBox.Visible = False
        '
        'desmarcarTodosCheckBox
        '
        Me.desmarcarTodosCheckBox.AutoSize = True
        Me.desmarcarTodosCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.desmarcarTodosCheckBox.Checked = True
        Me.desmarcarTodosCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.desmarcarTodosCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.desmarcarTodosCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desmarcarTodosCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.desmarcarTodosCheckBox.Location = New System.Drawing.Point(9, 20)
        Me.desmarcarTodosCheckBox.Name = "desmarcarTodosCheckBox"
        Me.desmarcarTodosCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.desmarcarTodosCheckBox.Size = New System.Drawing.Size(109, 17)
        Me.desmarcarTodosCheckBox.TabIndex = 22
        Me.desmarcarTodosCheckBox.Text = "Desmarcar Todos"
        Me.desmarcarTodosCheckBox.UseVisualStyleBackColor = False
        '
        'dataDesligamentoTrabCheckBox
        '
        Me.dataDesligamentoTrabCheckBox.AutoSize = True
        Me.dataDesligamentoTrabCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.dataDesligamentoTrabCheckBox.Checked = True
        Me.dataDesligamentoTrabCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.dataDesligamentoTrabCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.dataDesligamentoTrabCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataDesligamentoTrabCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dataDesligamentoTrabCheckBox.Location = New System.Drawing.Point(9, 360)
        Me.dataDesligamentoTrabCheckBox.Name = "dataDesligamentoTrabCheckBox"
        Me.dataDesligamentoTrabCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataDesligamentoTrabCheckBox.Size = New System.Drawing.Size(188, 17)
        Me.dataDesligamentoTrabCheckBox.TabIndex = 21
        Me.dataDesligamentoTrabCheckBox.Text = "Data do Desligamento Trabalhada"
        Me.dataDesligamentoTrabCheckBox.UseVisualStyleBackColor = False
        Me.dataDesligamentoTrabCheckBox.Visible = False
        '
        'salarioProporcionalCheckBox
        '
        Me.salarioProporcionalCheckBox.AutoSize = True
        Me.salarioProporcionalCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.salarioProporcionalCheckBox.Checked = True
        Me.salarioProporcionalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.salarioProporcionalCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.salarioProporcionalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salarioProporcionalCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.salarioProporcionalCheckBox.Location = New System.Drawing.Point(9, 43)
        Me.salarioProporcionalCheckBox.Name = "salarioProporcionalCheckBox"
        Me.salarioProporcionalCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.salarioProporcionalCheckBox.Size = New System.Drawing.Size(140, 17)
        Me.salarioProporcionalCheckBox.TabIndex = 20
        Me.salarioProporcionalCheckBox.Text = "13º Salário Proporcional"
        Me.salarioProporcionalCheckBox.UseVisualStyleBackColor = False
        '
        'feriasProporcionaisCheckBox
        '
        Me.feriasProporcionaisCheckBox.AutoSize = True
        Me.feriasProporcionaisCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.feriasProporcionaisCheckBox.Checked = True
        Me.feriasProporcionaisCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.feriasProporcionaisCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.feriasProporcionaisCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.feriasProporcionaisCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.feriasProporcionaisCheckBox.Location = New System.Drawing.Point(9, 66)
        Me.feriasProporcionaisCheckBox.Name = "feriasProporcionaisCheckBox"
        Me.feriasProporcionaisCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.feriasProporcionaisCheckBox.Size = New System.Drawing.Size(122, 17)
        Me.feriasProporcionaisCheckBox.TabIndex = 19
        Me.feriasProporcionaisCheckBox.Text = "Férias Proporcionais"
        Me.feriasProporcionaisCheckBox.UseVisualStyleBackColor = False
        '
        'feriasVencidasCheckBox
        '
        Me.feriasVencidasCheckBox.AutoSize = True
        Me.feriasVencidasCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.feriasVencidasCheckBox.Checked = True
        Me.feriasVencidasCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.feriasVencidasCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.feriasVencidasCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.feriasVencidasCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.feriasVencidasCheckBox.Location = New System.Drawing.Point(9, 112)
        Me.feriasVencidasCheckBox.Name = "feriasVencidasCheckBox"
        Me.feriasVencidasCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.feriasVencidasCheckBox.Size = New System.Drawing.Size(100, 17)
        Me.feriasVencidasCheckBox.TabIndex = 18
        Me.feriasVencidasCheckBox.Text = "Férias Vencidas"
        Me.feriasVencidasCheckBox.UseVisualStyleBackColor = False
        '
        'sobreFeriasVencidasCheckBox
        '
        Me.sobreFeriasVencidasCheckBox.AutoSize = True
        Me.sobreFeriasVencidasCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.sobreFeriasVencidasCheckBox.Checked = True
        Me.sobreFeriasVencidasCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sobreFeriasVencidasCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.sobreFeriasVencidasCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sobreFeriasVencidasCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sobreFeriasVencidasCheckBox.Location = New System.Drawing.Point(9, 135)
        Me.sobreFeriasVencidasCheckBox.Name = "sobreFeriasVencidasCheckBox"
        Me.sobreFeriasVencidasCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sobreFeriasVencidasCheckBox.Size = New System.Drawing.Size(149, 17)
        Me.sobreFeriasVencidasCheckBox.TabIndex = 17
        Me.sobreFeriasVencidasCheckBox.Text = "1/3 sobre Férias Vencidas"
        Me.sobreFeriasVencidasCheckBox.UseVisualStyleBackColor = False
        '
        'sobreFeriasPropCheckBox
        '
        Me.sobreFeriasPropCheckBox.AutoSize = True
        Me.sobreFeriasPropCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.sobreFeriasPropCheckBox.Checked = True
        Me.sobreFeriasPropCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sobreFeriasPropCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.sobreFeriasPropCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sobreFeriasPropCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sobreFeriasPropCheckBox.Location = New System.Drawing.Point(9, 89)
        Me.sobreFeriasPropCheckBox.Name = "sobreFeriasPropCheckBox"
        Me.sobreFeriasPropCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sobreFeriasPropCheckBox.Size = New System.Drawing.Size(171, 17)
        Me.sobreFeriasPropCheckBox.TabIndex = 16
        Me.sobreFeriasPropCheckBox.Text = "1/3 sobre Férias Proporcionais"
        Me.sobreFeriasPropCheckBox.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.anexoIPortariaRadioButton)
        Me.Frame3.Controls.Add(Me.anexoRadioButton)
        Me.Frame3.Controls.Add(Me.anexoIRadioButton)
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(248, 260)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(326, 92)
        Me.Frame3.TabIndex = 25
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "TRCT - Termo de Rescisão"
        '
        'anexoIPortariaRadioButton
        '
        Me.anexoIPortariaRadioButton.AutoSize = True
        Me.anexoIPortariaRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.anexoIPortariaRadioButton.Checked = True
        Me.anexoIPortariaRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.anexoIPortariaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anexoIPortariaRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.anexoIPortariaRadioButton.Location = New System.Drawing.Point(12, 66)
        Me.anexoIPortariaRadioButton.Name = "anexoIPortariaRadioButton"
        Me.anexoIPortariaRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.anexoIPortariaRadioButton.Size = New System.Drawing.Size(185, 17)
        Me.anexoIPortariaRadioButton.TabIndex = 44
        Me.anexoIPortariaRadioButton.TabStop = True
        Me.anexoIPortariaRadioButton.Text = "Anexo I - Portaria Nº 1.057/2012"
        Me.anexoIPortariaRadioButton.UseVisualStyleBackColor = False
        '
        'anexoRadioButton
        '
        Me.anexoRadioButton.AutoSize = True
        Me.anexoRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.anexoRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.anexoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anexoRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.anexoRadioButton.Location = New System.Drawing.Point(12, 20)
        Me.anexoRadioButton.Name = "anexoRadioButton"
        Me.anexoRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.anexoRadioButton.Size = New System.Drawing.Size(156, 17)
        Me.anexoRadioButton.TabIndex = 27
        Me.anexoRadioButton.TabStop = True
        Me.anexoRadioButton.Text = "Anexo - Portaria Nº 302/02"
        Me.anexoRadioButton.UseVisualStyleBackColor = False
        '
        'anexoIRadioButton
        '
        Me.anexoIRadioButton.AutoSize = True
        Me.anexoIRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.anexoIRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.anexoIRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anexoIRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.anexoIRadioButton.Location = New System.Drawing.Point(12, 43)
        Me.anexoIRadioButton.Name = "anexoIRadioButton"
        Me.anexoIRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.anexoIRadioButton.Size = New System.Drawing.Size(169, 17)
        Me.anexoIRadioButton.TabIndex = 26
        Me.anexoIRadioButton.TabStop = True
        Me.anexoIRadioButton.Text = "Anexo I - Portaria Nº 1621/10"
        Me.anexoIRadioButton.UseVisualStyleBackColor = False
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.calcularButton, Me.toolStripSeparator1, Me.lancamentosButton, Me.consultarButton, Me.informacaoButton, Me.ToolStripButton1})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(612, 25)
        Me.botoesToolStrip.TabIndex = 15
        '
        'calcularButton
        '
        Me.calcularButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calcularButton.Image = CType(resources.GetObject("calcularButton.Image"), System.Drawing.Image)
        Me.calcularButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.calcularButton.Name = "calcularButton"
        Me.calcularButton.Size = New System.Drawing.Size(65, 22)
        Me.calcularButton.Text = "&Calcular"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'lancamentosButton
        '
        Me.lancamentosButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lancamentosButton.Image = My.Resources.Resources.Documento
        Me.lancamentosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lancamentosButton.Name = "lancamentosButton"
        Me.lancamentosButton.Size = New System.Drawing.Size(98, 22)
        Me.lancamentosButton.Text = "&Lançamento(s)"
        '
        'consultarButton
        '
        Me.consultarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.consultarButton.Image = My.Resources.Resources.pesquisarButton
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(73, 22)
        Me.consultarButton.Text = "&Consultar"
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator8, Me.termoRescisaoToolStripMenuItem, Me.ToolStripSeparator4, Me.termoHomologacaoToolStripMenuItem, Me.ToolStripSeparator2, Me.termoQuitacaoToolStripMenuItem, Me.ToolStripSeparator5, Me.demonstrativoLiquidacaoToolStripMenuItem, Me.ToolStripSeparator6, Me.baseCalculo13ToolStripMenuItem, Me.ToolStripSeparator7})
        Me.ToolStripButton1.Image = My.Resources.Resources.parametroButton
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripButton1.Text = "&Relatórios"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(226, 6)
        '
        'termoRescisaoToolStripMenuItem
        '
        Me.termoRescisaoToolStripMenuItem.Image = My.Resources.Resources.imprimirButton
        Me.termoRescisaoToolStripMenuItem.Name = "termoRescisaoToolStripMenuItem"
        Me.termoRescisaoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.termoRescisaoToolStripMenuItem.Text = "&Termo de Rescisão"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(226, 6)
        '
        'termoHomologacaoToolStripMenuItem
        '
        Me.termoHomologacaoToolStripMenuItem.Image = My.Resources.Resources.imprimirButton
        Me.termoHomologacaoToolStripMenuItem.Name = "termoHomologacaoToolStripMenuItem"
        Me.termoHomologacaoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.termoHomologacaoToolStripMenuItem.Text = "Termo &Homologação"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(226, 6)
        '
        'termoQuitacaoToolStripMenuItem
        '
        Me.termoQuitacaoToolStripMenuItem.Image = My.Resources.Resources.imprimirButton
        Me.termoQuitacaoToolStripMenuItem.Name = "termoQuitacaoToolStripMenuItem"
        Me.termoQuitacaoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.termoQuitacaoToolStripMenuItem.Text = "Termo de &Quitação"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(226, 6)
        '
        'demonstrativoLiquidacaoToolStripMenuItem
        '
        Me.demonstrativoLiquidacaoToolStripMenuItem.Image = My.Resources.Resources.imprimirButton
        Me.demonstrativoLiquidacaoToolStripMenuItem.Name = "demonstrativoLiquidacaoToolStripMenuItem"
        Me.demonstrativoLiquidacaoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.demonstrativoLiquidacaoToolStripMenuItem.Text = "&Demonstrativo de Liquidação"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(226, 6)
        '
        'baseCalculo13ToolStripMenuItem
        '
        Me.baseCalculo13ToolStripMenuItem.Image = My.Resources.Resources.imprimirButton
        Me.baseCalculo13ToolStripMenuItem.Name = "baseCalculo13ToolStripMenuItem"
        Me.baseCalculo13ToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.baseCalculo13ToolStripMenuItem.Text = "&Base de Cálculo 13º"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(226, 6)
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.baseGridControl)
        Me.principalPanel.Controls.Add(Me.avisoTextBox)
        Me.principalPanel.Controls.Add(Me.Label11)
        Me.principalPanel.Controls.Add(Me.Frame4)
        Me.principalPanel.Controls.Add(Me.Label12)
        Me.principalPanel.Controls.Add(Me.Frame2)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.Frame5)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Controls.Add(Me.Frame3)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.digitoTextBox)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(585, 652)
        Me.principalPanel.TabIndex = 16
        '
        'baseGridControl
        '
        Me.baseGridControl.DataSource = Me.BaseCalculoRescisorioBindingSource
        Me.baseGridControl.Location = New System.Drawing.Point(9, 405)
        Me.baseGridControl.MainView = Me.baseGridView
        Me.baseGridControl.Name = "baseGridControl"
        Me.baseGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckedComboBoxEdit1, Me.RepositoryItemCheckEdit1})
        Me.baseGridControl.Size = New System.Drawing.Size(565, 124)
        Me.baseGridControl.TabIndex = 73
        Me.baseGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.baseGridView})
        '
        'BaseCalculoRescisorioBindingSource
        '
        Me.BaseCalculoRescisorioBindingSource.DataSource = GetType(Business.BaseCalculoRescisorio)
        '
        'baseGridView
        '
        Me.baseGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTipoBase, Me.colCompetencia, Me.colDescricaoItem, Me.colHVendes, Me.colValvendes, Me.colCodVendes, Me.colNomeBase, Me.colDescricao, Me.colCodigo, Me.colDigito})
        Me.baseGridView.GridControl = Me.baseGridControl
        Me.baseGridView.Name = "baseGridView"
        Me.baseGridView.OptionsBehavior.Editable = False
        Me.baseGridView.OptionsCustomization.AllowColumnMoving = False
        Me.baseGridView.OptionsCustomization.AllowColumnResizing = False
        Me.baseGridView.OptionsCustomization.AllowFilter = False
        Me.baseGridView.OptionsCustomization.AllowGroup = False
        Me.baseGridView.OptionsCustomization.AllowSort = False
        Me.baseGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.baseGridView.OptionsView.ShowGroupPanel = False
        Me.baseGridView.OptionsView.ShowIndicator = False
        '
        'colTipoBase
        '
        Me.colTipoBase.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colTipoBase.AppearanceHeader.Options.UseFont = True
        Me.colTipoBase.Caption = "Tipo de Base"
        Me.colTipoBase.FieldName = "TipoBase"
        Me.colTipoBase.Name = "colTipoBase"
        Me.colTipoBase.Visible = True
        Me.colTipoBase.VisibleIndex = 0
        Me.colTipoBase.Width = 91
        '
        'colCompetencia
        '
        Me.colCompetencia.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colCompetencia.AppearanceHeader.Options.UseFont = True
        Me.colCompetencia.Caption = "Competência"
        Me.colCompetencia.FieldName = "Competencia"
        Me.colCompetencia.Name = "colCompetencia"
        Me.colCompetencia.Visible = True
        Me.colCompetencia.VisibleIndex = 1
        Me.colCompetencia.Width = 106
        '
        'colDescricaoItem
        '
        Me.colDescricaoItem.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colDescricaoItem.AppearanceHeader.Options.UseFont = True
        Me.colDescricaoItem.Caption = "Item"
        Me.colDescricaoItem.FieldName = "DescricaoItem"
        Me.colDescricaoItem.Name = "colDescricaoItem"
        Me.colDescricaoItem.Visible = True
        Me.colDescricaoItem.VisibleIndex = 2
        Me.colDescricaoItem.Width = 206
        '
        'colHVendes
        '
        Me.colHVendes.AppearanceCell.Options.UseTextOptions = True
        Me.colHVendes.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colHVendes.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colHVendes.AppearanceHeader.Options.UseFont = True
        Me.colHVendes.Caption = "Horas"
        Me.colHVendes.FieldName = "HVendes"
        Me.colHVendes.Name = "colHVendes"
        Me.colHVendes.Visible = True
        Me.colHVendes.VisibleIndex = 3
        Me.colHVendes.Width = 58
        '
        'colValvendes
        '
        Me.colValvendes.AppearanceCell.Options.UseTextOptions = True
        Me.colValvendes.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colValvendes.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colValvendes.AppearanceHeader.Options.UseFont = True
        Me.colValvendes.Caption = "Valor"
        Me.colValvendes.FieldName = "Valvendes"
        Me.colValvendes.Name = "colValvendes"
        Me.colValvendes.Visible = True
        Me.colValvendes.VisibleIndex = 4
        Me.colValvendes.Width = 67
        '
        'colCodVendes
        '
        Me.colCodVendes.FieldName = "CodVendes"
        Me.colCodVendes.Name = "colCodVendes"
        '
        'colNomeBase
        '
        Me.colNomeBase.FieldName = "NomeBase"
        Me.colNomeBase.Name = "colNomeBase"
        '
        'colDescricao
        '
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        '
        'colCodigo
        '
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        '
        'colDigito
        '
        Me.colDigito.FieldName = "Digito"
        Me.colDigito.Name = "colDigito"
        '
        'RepositoryItemCheckedComboBoxEdit1
        '
        Me.RepositoryItemCheckedComboBoxEdit1.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCheckedComboBoxEdit1.Name = "RepositoryItemCheckedComboBoxEdit1"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(85, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 13)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Nome do Funcionário(a)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Código*"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.dataFechamentoTextBox)
        Me.GroupBox5.Location = New System.Drawing.Point(490, 48)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(84, 44)
        Me.GroupBox5.TabIndex = 52
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fechamento"
        '
        'dataFechamentoTextBox
        '
        Me.dataFechamentoTextBox.Location = New System.Drawing.Point(8, 16)
        Me.dataFechamentoTextBox.MaxLength = 10
        Me.dataFechamentoTextBox.Name = "dataFechamentoTextBox"
        Me.dataFechamentoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.dataFechamentoTextBox.TabIndex = 45
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dataPagamentoTextBox)
        Me.GroupBox4.Location = New System.Drawing.Point(400, 48)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(84, 44)
        Me.GroupBox4.TabIndex = 51
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pagamento"
        '
        'dataPagamentoTextBox
        '
        Me.dataPagamentoTextBox.Location = New System.Drawing.Point(8, 16)
        Me.dataPagamentoTextBox.MaxLength = 10
        Me.dataPagamentoTextBox.Name = "dataPagamentoTextBox"
        Me.dataPagamentoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.dataPagamentoTextBox.TabIndex = 45
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tipoCalculoButton)
        Me.GroupBox1.Controls.Add(Me.tipoCalculoDescricaoTextBox)
        Me.GroupBox1.Controls.Add(Me.tipoCalculoTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(385, 44)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo de Cálculo"
        '
        'tipoCalculoButton
        '
        Me.tipoCalculoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoButton.Image = My.Resources.Resources.pesquisarButton
        Me.tipoCalculoButton.Location = New System.Drawing.Point(50, 15)
        Me.tipoCalculoButton.Name = "tipoCalculoButton"
        Me.tipoCalculoButton.Size = New System.Drawing.Size(29, 23)
        Me.tipoCalculoButton.TabIndex = 607
        Me.tipoCalculoButton.UseVisualStyleBackColor = True
        '
        'tipoCalculoDescricaoTextBox
        '
        Me.tipoCalculoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tipoCalculoDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoDescricaoTextBox.Location = New System.Drawing.Point(82, 16)
        Me.tipoCalculoDescricaoTextBox.Name = "tipoCalculoDescricaoTextBox"
        Me.tipoCalculoDescricaoTextBox.ReadOnly = True
        Me.tipoCalculoDescricaoTextBox.Size = New System.Drawing.Size(294, 21)
        Me.tipoCalculoDescricaoTextBox.TabIndex = 48
        Me.tipoCalculoDescricaoTextBox.TabStop = False
        '
        'tipoCalculoTextBox
        '
        Me.tipoCalculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoTextBox.Location = New System.Drawing.Point(7, 16)
        Me.tipoCalculoTextBox.MaxLength = 2
        Me.tipoCalculoTextBox.Name = "tipoCalculoTextBox"
        Me.tipoCalculoTextBox.Size = New System.Drawing.Size(40, 21)
        Me.tipoCalculoTextBox.TabIndex = 0
        '
        'CalculoRescisaoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(612, 692)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.Name = "CalculoRescisaoForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cálculo Rescisório [CalculoRescisaoForm]"
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.baseGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseCalculoRescisorioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.baseGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
