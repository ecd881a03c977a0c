Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.atsSobrepoeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atsSobrepoeComboBox.FormattingEnabled = True
        Me.atsSobrepoeComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.atsSobrepoeComboBox.Location = New System.Drawing.Point(91, 20)
        Me.atsSobrepoeComboBox.Name = "atsSobrepoeComboBox"
        Me.atsSobrepoeComboBox.Size = New System.Drawing.Size(43, 21)
        Me.atsSobrepoeComboBox.TabIndex = 2
        '
        'atsComboBox
        '
        Me.atsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.atsComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atsComboBox.FormattingEnabled = True
        Me.atsComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.atsComboBox.Location = New System.Drawing.Point(9, 20)
        Me.atsComboBox.Name = "atsComboBox"
        Me.atsComboBox.Size = New System.Drawing.Size(43, 21)
        Me.atsComboBox.TabIndex = 0
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(140, 25)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(53, 13)
        Me.Label52.TabIndex = 3
        Me.Label52.Text = "Sobrepõe"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(58, 25)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(26, 13)
        Me.Label53.TabIndex = 1
        Me.Label53.Text = "ATS"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.porcentagemTextBox)
        Me.GroupBox1.Controls.Add(Me.anosTextBox)
        Me.GroupBox1.Controls.Add(Me.sextaParteComboBox)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(345, 51)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sexta Parte"
        '
        'porcentagemTextBox
        '
        Me.porcentagemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagemTextBox.Location = New System.Drawing.Point(216, 20)
        Me.porcentagemTextBox.MaxLength = 3
        Me.porcentagemTextBox.Name = "porcentagemTextBox"
        Me.porcentagemTextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagemTextBox.TabIndex = 4
        Me.porcentagemTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'anosTextBox
        '
        Me.anosTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anosTextBox.Location = New System.Drawing.Point(128, 20)
        Me.anosTextBox.MaxLength = 3
        Me.anosTextBox.Name = "anosTextBox"
        Me.anosTextBox.Size = New System.Drawing.Size(43, 21)
        Me.anosTextBox.TabIndex = 2
        Me.anosTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sextaParteComboBox
        '
        Me.sextaParteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sextaParteComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sextaParteComboBox.FormattingEnabled = True
        Me.sextaParteComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.sextaParteComboBox.Location = New System.Drawing.Point(9, 20)
        Me.sextaParteComboBox.Name = "sextaParteComboBox"
        Me.sextaParteComboBox.Size = New System.Drawing.Size(43, 21)
        Me.sextaParteComboBox.TabIndex = 0
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(265, 25)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(70, 13)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "Porcentagem"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(177, 25)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(31, 13)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "Anos"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(58, 25)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 13)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Sexta Parte"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(392, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 13)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "13º Salário"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(506, 25)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(98, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "Evolução Funcional"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(278, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(59, 13)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "14º Salário"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(162, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Quinquênio"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(61, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Anuênio"
        '
        'funcaoSecretariaGroupBox
        '
        Me.funcaoSecretariaGroupBox.Controls.Add(Me.salvarFuncaoSecretariaButton)
        Me.funcaoSecretariaGroupBox.Controls.Add(Me.secretariaGridControl)
        Me.funcaoSecretariaGroupBox.Controls.Add(Me.vagasFuncaoSecTextBox)
        Me.funcaoSecretariaGroupBox.Controls.Add(Me.descricaoSecretariaTextBox)
        Me.funcaoSecretariaGroupBox.Controls.Add(Me.codigoSecretariaTextBox)
        Me.funcaoSecretariaGroupBox.Controls.Add(Me.Label56)
        Me.funcaoSecretariaGroupBox.Controls.Add(Me.Label54)
        Me.funcaoSecretariaGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoSecretariaGroupBox.Location = New System.Drawing.Point(6, 226)
        Me.funcaoSecretariaGroupBox.Name = "funcaoSecretariaGroupBox"
        Me.funcaoSecretariaGroupBox.Size = New System.Drawing.Size(410, 156)
        Me.funcaoSecretariaGroupBox.TabIndex = 2
        Me.funcaoSecretariaGroupBox.TabStop = False
        Me.funcaoSecretariaGroupBox.Text = "Vincular Função a Secretaria"
        '
        'salvarFuncaoSecretariaButton
        '
        Me.salvarFuncaoSecretariaButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salvarFuncaoSecretariaButton.Image = My.Resources.Resources.salvarButton
        Me.salvarFuncaoSecretariaButton.Location = New System.Drawing.Point(369, 36)
        Me.salvarFuncaoSecretariaButton.Name = "salvarFuncaoSecretariaButton"
        Me.salvarFuncaoSecretariaButton.Size = New System.Drawing.Size(31, 23)
        Me.salvarFuncaoSecretariaButton.TabIndex = 5
        Me.salvarFuncaoSecretariaButton.UseVisualStyleBackColor = True
        '
        'secretariaGridControl
        '
        Me.secretariaGridControl.DataSource = Me.FuncaoSecretariaBindingSource
        Me.secretariaGridControl.Location = New System.Drawing.Point(12, 64)
        Me.secretariaGridControl.MainView = Me.secretariaGridView
        Me.secretariaGridControl.Name = "secretariaGridControl"
        Me.secretariaGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit3, Me.RepositoryItemCheckEdit4})
        Me.secretariaGridControl.Size = New System.Drawing.Size(388, 83)
        Me.secretariaGridControl.TabIndex = 6
        Me.secretariaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.secretariaGridView})
        '
        'FuncaoSecretariaBindingSource
        '
        Me.FuncaoSecretariaBindingSource.DataSource = GetType(Business.FuncaoSecretaria)
        '
        'secretariaGridView
        '
        Me.secretariaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColDescricaoSecretaria, Me.colVAGAS, Me.colImageDelete, Me.colCODFUN, Me.colSECRETARIA})
        Me.secretariaGridView.GridControl = Me.secretariaGridControl
        Me.secretariaGridView.Name = "secretariaGridView"
        Me.secretariaGridView.OptionsCustomization.AllowColumnMoving = False
        Me.secretariaGridView.OptionsCustomization.AllowColumnResizing = False
        Me.secretariaGridView.OptionsCustomization.AllowFilter = False
        Me.secretariaGridView.OptionsCustomization.AllowGroup = False
        Me.secretariaGridView.OptionsCustomization.AllowSort = False
        Me.secretariaGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.secretariaGridView.OptionsView.ShowGroupPanel = False
        Me.secretariaGridView.OptionsView.ShowIndicator = False
        '
        'ColDescricaoSecretaria
        '
        Me.ColDescricaoSecretaria.Caption = "Secretaria"
        Me.ColDescricaoSecretaria.FieldName = "DescricaoSecretaria"
        Me.ColDescricaoSecretaria.Name = "ColDescricaoSecretaria"
        Me.ColDescricaoSecretaria.OptionsColumn.AllowEdit = False
        Me.ColDescricaoSecretaria.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColDescricaoSecretaria.OptionsColumn.AllowIncrementalSearch = False
        Me.ColDescricaoSecretaria.OptionsColumn.AllowMove = False
        Me.ColDescricaoSecretaria.OptionsColumn.AllowShowHide = False
        Me.ColDescricaoSecretaria.OptionsColumn.AllowSize = False
        Me.ColDescricaoSecretaria.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColDescricaoSecretaria.OptionsColumn.FixedWidth = True
        Me.ColDescricaoSecretaria.OptionsColumn.ReadOnly = True
        Me.ColDescricaoSecretaria.OptionsFilter.AllowAutoFilter = False
        Me.ColDescricaoSecretaria.OptionsFilter.AllowFilter = False
        Me.ColDescricaoSecretaria.Visible = True
        Me.ColDescricaoSecretaria.VisibleIndex = 0
        Me.ColDescricaoSecretaria.Width = 333
        '
        'colVAGAS
        '
        Me.colVAGAS.Caption = "Vagas"
        Me.colVAGAS.FieldName = "VAGAS"
        Me.colVAGAS.Name = "colVAGAS"
        Me.colVAGAS.OptionsColumn.AllowEdit = False
        Me.colVAGAS.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVAGAS.OptionsColumn.AllowIncrementalSearch = False
        Me.colVAGAS.OptionsColumn.AllowMove = False
        Me.colVAGAS.OptionsColumn.AllowShowHide = False
        Me.colVAGAS.OptionsColumn.AllowSize = False
        Me.colVAGAS.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVAGAS.OptionsColumn.FixedWidth = True
        Me.colVAGAS.OptionsColumn.ReadOnly = True
        Me.colVAGAS.OptionsFilter.AllowAutoFilter = False
        Me.colVAGAS.OptionsFilter.AllowFilter = False
        Me.colVAGAS.Visible = True
        Me.colVAGAS.VisibleIndex = 1
        Me.colVAGAS.Width = 50
        '
        'colImageDelete
        '
        Me.colImageDelete.ColumnEdit = Me.RepositoryItemCheckEdit3
        Me.colImageDelete.Name = "colImageDelete"
        Me.colImageDelete.OptionsColumn.AllowEdit = False
        Me.colImageDelete.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageDelete.OptionsColumn.AllowIncrementalSearch = False
        Me.colImageDelete.OptionsColumn.AllowMove = False
        Me.colImageDelete.OptionsColumn.AllowShowHide = False
        Me.colImageDelete.OptionsColumn.AllowSize = False
        Me.colImageDelete.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageDelete.OptionsColumn.FixedWidth = True
        Me.colImageDelete.OptionsColumn.ReadOnly = True
        Me.colImageDelete.OptionsFilter.AllowAutoFilter = False
        Me.colImageDelete.OptionsFilter.AllowFilter = False
        Me.colImageDelete.Visible = True
        Me.colImageDelete.VisibleIndex = 2
        Me.colImageDelete.Width = 25
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        Me.RepositoryItemCheckEdit3.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit3.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit3.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'colCODFUN
        '
        Me.colCODFUN.FieldName = "CODFUN"
        Me.colCODFUN.Name = "colCODFUN"
        Me.colCODFUN.OptionsColumn.AllowEdit = False
        Me.colCODFUN.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCODFUN.OptionsColumn.AllowIncrementalSearch = False
        Me.colCODFUN.OptionsColumn.AllowMove = False
        Me.colCODFUN.OptionsColumn.AllowShowHide = False
        Me.colCODFUN.OptionsColumn.AllowSize = False
        Me.colCODFUN.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCODFUN.OptionsColumn.FixedWidth = True
        Me.colCODFUN.OptionsColumn.ReadOnly = True
        Me.colCODFUN.OptionsFilter.AllowAutoFilter = False
        Me.colCODFUN.OptionsFilter.AllowFilter = False
        Me.colCODFUN.Width = 113
        '
        'colSECRETARIA
        '
        Me.colSECRETARIA.FieldName = "SECRETARIA"
        Me.colSECRETARIA.Name = "colSECRETARIA"
        Me.colSECRETARIA.OptionsColumn.AllowEdit = False
        Me.colSECRETARIA.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSECRETARIA.OptionsColumn.AllowIncrementalSearch = False
        Me.colSECRETARIA.OptionsColumn.AllowMove = False
        Me.colSECRETARIA.OptionsColumn.AllowShowHide = False
        Me.colSECRETARIA.OptionsColumn.AllowSize = False
        Me.colSECRETARIA.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSECRETARIA.OptionsColumn.FixedWidth = True
        Me.colSECRETARIA.OptionsColumn.ReadOnly = True
        Me.colSECRETARIA.OptionsFilter.AllowAutoFilter = False
        Me.colSECRETARIA.OptionsFilter.AllowFilter = False
        Me.colSECRETARIA.Width = 113
        '
        'RepositoryItemCheckEdit4
        '
        Me.RepositoryItemCheckEdit4.AutoHeight = False
        Me.RepositoryItemCheckEdit4.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit4.Name = "RepositoryItemCheckEdit4"
        Me.RepositoryItemCheckEdit4.PictureChecked = My.Resources.Resources.salvarButton
        Me.RepositoryItemCheckEdit4.PictureGrayed = My.Resources.Resources.salvarButton
        Me.RepositoryItemCheckEdit4.PictureUnchecked = My.Resources.Resources.salvarButton
        '
        'vagasFuncaoSecTextBox
        '
        Me.vagasFuncaoSecTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vagasFuncaoSecTextBox.Location = New System.Drawing.Point(329, 37)
        Me.vagasFuncaoSecTextBox.MaxLength = 3
        Me.vagasFuncaoSecTextBox.Name = "vagasFuncaoSecTextBox"
        Me.vagasFuncaoSecTextBox.Size = New System.Drawing.Size(37, 21)
        Me.vagasFuncaoSecTextBox.TabIndex = 4
        Me.vagasFuncaoSecTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'descricaoSecretariaTextBox
        '
        Me.descricaoSecretariaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecretariaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecretariaTextBox.Location = New System.Drawing.Point(68, 37)
        Me.descricaoSecretariaTextBox.Name = "descricaoSecretariaTextBox"
        Me.descricaoSecretariaTextBox.ReadOnly = True
        Me.descricaoSecretariaTextBox.Size = New System.Drawing.Size(255, 21)
        Me.descricaoSecretariaTextBox.TabIndex = 2
        '
        'codigoSecretariaTextBox
        '
        Me.codigoSecretariaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoSecretariaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoSecretariaTextBox.Location = New System.Drawing.Point(12, 37)
        Me.codigoSecretariaTextBox.MaxLength = 10
        Me.codigoSecretariaTextBox.Name = "codigoSecretariaTextBox"
        Me.codigoSecretariaTextBox.Size = New System.Drawing.Size(53, 21)
        Me.codigoSecretariaTextBox.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(326, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(36, 13)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "Vagas"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(9, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(56, 13)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Secretaria"
        '
        'bloqueioItemGroupBox
        '
        Me.bloqueioItemGroupBox.Controls.Add(Me.salvarItemBloqueadoButton)
        Me.bloqueioItemGroupBox.Controls.Add(Me.itemGridControl)
        Me.bloqueioItemGroupBox.Controls.Add(Me.descricaoItemTextBox)
        Me.bloqueioItemGroupBox.Controls.Add(Me.codigoItemTextBox)
        Me.bloqueioItemGroupBox.Controls.Add(Me.Label55)
        Me.bloqueioItemGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bloqueioItemGroupBox.Location = New System.Drawing.Point(422, 226)
        Me.bloqueioItemGroupBox.Name = "bloqueioItemGroupBox"
        Me.bloqueioItemGroupBox.Size = New System.Drawing.Size(408, 156)
        Me.bloqueioItemGroupBox.TabIndex = 3
        Me.bloqueioItemGroupBox.TabStop = False
        Me.bloqueioItemGroupBox.Text = "Bloqueio de Item"
        '
        'salvarItemBloqueadoButton
        '
        Me.salvarItemBloqueadoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salvarItemBloqueadoButton.Image = My.Resources.Resources.salvarButton
        Me.salvarItemBloqueadoButton.Location = New System.Drawing.Point(369, 36)
        Me.salvarItemBloqueadoButton.Name = "salvarItemBloqueadoButton"
        Me.salvarItemBloqueadoButton.Size = New System.Drawing.Size(31, 23)
        Me.salvarItemBloqueadoButton.TabIndex = 3
        Me.salvarItemBloqueadoButton.UseVisualStyleBackColor = True
        '
        'itemGridControl
        '
        Me.itemGridControl.DataSource = Me.ItemBloqueadoFuncaoBindingSource
        Me.itemGridControl.Location = New System.Drawing.Point(12, 64)
        Me.itemGridControl.MainView = Me.itemGridView
        Me.itemGridControl.Name = "itemGridControl"
        Me.itemGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit2, Me.RepositoryItemCheckEdit5})
        Me.itemGridControl.Size = New System.Drawing.Size(388, 83)
        Me.itemGridControl.TabIndex = 4
        Me.itemGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.itemGridView})
        '
        'ItemBloqueadoFuncaoBindingSource
        '
        Me.ItemBloqueadoFuncaoBindingSource.DataSource = GetType(Business.ItemBloqueadoFuncao)
        '
        'itemGridView
        '
        Me.itemGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColItemDescricao, Me.colItem, Me.colDescricaoItem, Me.colImageDelete1, Me.colAno, Me.colMes, Me.colCodFuncao})
        Me.itemGridView.GridControl = Me.itemGridControl
        Me.itemGridView.Name = "itemGridView"
        Me.itemGridView.OptionsCustomization.AllowColumnMoving = False
        Me.itemGridView.OptionsCustomization.AllowColumnResizing = False
        Me.itemGridView.OptionsCustomization.AllowFilter = False
        Me.itemGridView.OptionsCustomization.AllowGroup = False
        Me.itemGridView.OptionsCustomization.AllowSort = False
        Me.itemGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.itemGridView.OptionsView.ShowGroupPanel = False
        Me.itemGridView.OptionsView.ShowIndicator = False
        '
        'ColItemDescricao
        '
        Me.ColItemDescricao.Caption = "Item"
        Me.ColItemDescricao.FieldName = "ItemDescricao"
        Me.ColItemDescricao.Name = "ColItemDescricao"
        Me.ColItemDescricao.OptionsColumn.AllowEdit = False
        Me.ColItemDescricao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColItemDescricao.OptionsColumn.AllowIncrementalSearch = False
        Me.ColItemDescricao.OptionsColumn.AllowMove = False
        Me.ColItemDescricao.OptionsColumn.AllowShowHide = False
        Me.ColItemDescricao.OptionsColumn.AllowSize = False
        Me.ColItemDescricao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColItemDescricao.OptionsColumn.FixedWidth = True
        Me.ColItemDescricao.OptionsColumn.ReadOnly = True
        Me.ColItemDescricao.OptionsFilter.AllowAutoFilter = False
        Me.ColItemDescricao.OptionsFilter.AllowFilter = False
        Me.ColItemDescricao.Visible = True
        Me.ColItemDescricao.VisibleIndex = 0
        Me.ColItemDescricao.Width = 334
        '
        'colItem
        '
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.OptionsColumn.AllowEdit = False
        Me.colItem.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colItem.OptionsColumn.AllowIncrementalSearch = False
        Me.colItem.OptionsColumn.AllowMove = False
        Me.colItem.OptionsColumn.AllowShowHide = False
        Me.colItem.OptionsColumn.AllowSize = False
        Me.colItem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colItem.OptionsColumn.FixedWidth = True
        Me.colItem.OptionsColumn.ReadOnly = True
        Me.colItem.OptionsFilter.AllowAutoFilter = False
        Me.colItem.OptionsFilter.AllowFilter = False
        Me.colItem.Width = 186
        '
        'colDescricaoItem
        '
        Me.colDescricaoItem.FieldName = "DescricaoItem"
        Me.colDescricaoItem.Name = "colDescricaoItem"
        Me.colDescricaoItem.OptionsColumn.AllowEdit = False
        Me.colDescricaoItem.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoItem.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricaoItem.OptionsColumn.AllowMove = False
        Me.colDescricaoItem.OptionsColumn.AllowShowHide = False
        Me.colDescricaoItem.OptionsColumn.AllowSize = False
        Me.colDescricaoItem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricaoItem.OptionsColumn.FixedWidth = True
        Me.colDescricaoItem.OptionsColumn.ReadOnly = True
        Me.colDescricaoItem.OptionsFilter.AllowAutoFilter = False
        Me.colDescricaoItem.OptionsFilter.AllowFilter = False
        Me.colDescricaoItem.Width = 200
        '
        'colImageDelete1
        '
        Me.colImageDelete1.ColumnEdit = Me.RepositoryItemCheckEdit5
        Me.colImageDelete1.Name = "colImageDelete1"
        Me.colImageDelete1.OptionsColumn.AllowEdit = False
        Me.colImageDelete1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageDelete1.OptionsColumn.AllowIncrementalSearch = False
        Me.colImageDelete1.OptionsColumn.AllowMove = False
        Me.colImageDelete1.OptionsColumn.AllowShowHide = False
        Me.colImageDelete1.OptionsColumn.AllowSize = False
        Me.colImageDelete1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageDelete1.OptionsColumn.FixedWidth = True
        Me.colImageDelete1.OptionsColumn.ReadOnly = True
        Me.colImageDelete1.OptionsFilter.AllowAutoFilter = False
        Me.colImageDelete1.OptionsFilter.AllowFilter = False
        Me.colImageDelete1.Visible = True
        Me.colImageDelete1.VisibleIndex = 1
        Me.colImageDelete1.Width = 25
        '
        'RepositoryItemCheckEdit5
        '
        Me.RepositoryItemCheckEdit5.AutoHeight = False
        Me.RepositoryItemCheckEdit5.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit5.Name = "RepositoryItemCheckEdit5"
        Me.RepositoryItemCheckEdit5.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit5.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit5.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'colAno
        '
        Me.colAno.FieldName = "Ano"
        Me.colAno.Name = "colAno"
        Me.colAno.OptionsColumn.AllowEdit = False
        Me.colAno.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAno.OptionsColumn.AllowIncrementalSearch = False
        Me.colAno.OptionsColumn.AllowMove = False
        Me.colAno.OptionsColumn.AllowShowHide = False
        Me.colAno.OptionsColumn.AllowSize = False
        Me.colAno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAno.OptionsColumn.FixedWidth = True
        Me.colAno.OptionsColumn.ReadOnly = True
        Me.colAno.OptionsFilter.AllowAutoFilter = False
        Me.colAno.OptionsFilter.AllowFilter = False
        '
        'colMes
        '
        Me.colMes.FieldName = "Mes"
        Me.colMes.Name = "colMes"
        Me.colMes.OptionsColumn.AllowEdit = False
        Me.colMes.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colMes.OptionsColumn.AllowIncrementalSearch = False
        Me.colMes.OptionsColumn.AllowMove = False
        Me.colMes.OptionsColumn.AllowShowHide = False
        Me.colMes.OptionsColumn.AllowSize = False
        Me.colMes.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colMes.OptionsColumn.FixedWidth = True
        Me.colMes.OptionsColumn.ReadOnly = True
        Me.colMes.OptionsFilter.AllowAutoFilter = False
        Me.colMes.OptionsFilter.AllowFilter = False
        '
        'colCodFuncao
        '
        Me.colCodFuncao.FieldName = "CodFuncao"
        Me.colCodFuncao.Name = "colCodFuncao"
        Me.colCodFuncao.OptionsColumn.AllowEdit = False
        Me.colCodFuncao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodFuncao.OptionsColumn.AllowIncrementalSearch = False
        Me.colCodFuncao.OptionsColumn.AllowMove = False
        Me.colCodFuncao.OptionsColumn.AllowShowHide = False
        Me.colCodFuncao.OptionsColumn.AllowSize = False
        Me.colCodFuncao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodFuncao.OptionsColumn.FixedWidth = True
        Me.colCodFuncao.OptionsColumn.ReadOnly = True
        Me.colCodFuncao.OptionsFilter.AllowAutoFilter = False
        Me.colCodFuncao.OptionsFilter.AllowFilter = False
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        Me.RepositoryItemCheckEdit2.PictureChecked = My.Resources.Resources.salvarButton
        Me.RepositoryItemCheckEdit2.PictureGrayed = My.Resources.Resources.salvarButton
        Me.RepositoryItemCheckEdit2.PictureUnchecked = My.Resources.Resources.salvarButton
        '
        'descricaoItemTextBox
        '
        Me.descricaoItemTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoItemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoItemTextBox.Location = New System.Drawing.Point(68, 37)
        Me.descricaoItemTextBox.Name = "descricaoItemTextBox"
        Me.descricaoItemTextBox.ReadOnly = True
        Me.descricaoItemTextBox.Size = New System.Drawing.Size(298, 21)
        Me.descricaoItemTextBox.TabIndex = 2
        '
        'codigoItemTextBox
        '
        Me.codigoItemTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoItemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoItemTextBox.Location = New System.Drawing.Point(12, 37)
        Me.codigoItemTextBox.MaxLength = 8
        Me.codigoItemTextBox.Name = "codigoItemTextBox"
        Me.codigoItemTextBox.Size = New System.Drawing.Size(53, 21)
        Me.codigoItemTextBox.TabIndex = 1
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(9, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(29, 13)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Item"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.descricaoCargoTextBox)
        Me.GroupBox11.Controls.Add(Me.codigoCargoTextBox)
        Me.GroupBox11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(6, 388)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(410, 58)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Cargo/Função vinculada da Firma 1"
        '
        'descricaoCargoTextBox
        '
        Me.descricaoCargoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCargoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCargoTextBox.Location = New System.Drawing.Point(70, 23)
        Me.descricaoCargoTextBox.Name = "descricaoCargoTextBox"
        Me.descricaoCargoTextBox.ReadOnly = True
        Me.descricaoCargoTextBox.Size = New System.Drawing.Size(330, 21)
        Me.descricaoCargoTextBox.TabIndex = 1
        '
        'codigoCargoTextBox
        '
        Me.codigoCargoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoCargoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCargoTextBox.Location = New System.Drawing.Point(9, 23)
        Me.codigoCargoTextBox.MaxLength = 8
        Me.codigoCargoTextBox.Name = "codigoCargoTextBox"
        Me.codigoCargoTextBox.Size = New System.Drawing.Size(58, 21)
        Me.codigoCargoTextBox.TabIndex = 0
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.descricaoCarreiraPublicaTextBox)
        Me.GroupBox12.Controls.Add(Me.codigoCarreiraPublicaTextBox)
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(422, 388)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(408, 58)
        Me.GroupBox12.TabIndex = 5
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Carreira Pública"
        '
        'descricaoCarreiraPublicaTextBox
        '
        Me.descricaoCarreiraPublicaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCarreiraPublicaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCarreiraPublicaTextBox.Location = New System.Drawing.Point(70, 23)
        Me.descricaoCarreiraPublicaTextBox.Name = "descricaoCarreiraPublicaTextBox"
        Me.descricaoCarreiraPublicaTextBox.ReadOnly = True
        Me.descricaoCarreiraPublicaTextBox.Size = New System.Drawing.Size(330, 21)
        Me.descricaoCarreiraPublicaTextBox.TabIndex = 1
        '
        'codigoCarreiraPublicaTextBox
        '
        Me.codigoCarreiraPublicaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoCarreiraPublicaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCarreiraPublicaTextBox.Location = New System.Drawing.Point(9, 23)
        Me.codigoCarreiraPublicaTextBox.MaxLength = 8
        Me.codigoCarreiraPublicaTextBox.Name = "codigoCarreiraPublicaTextBox"
        Me.codigoCarreiraPublicaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.codigoCarreiraPublicaTextBox.TabIndex = 0
        '
        'progressaoPage
        '
        Me.progressaoPage.BackColor = System.Drawing.SystemColors.Control
        Me.progressaoPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.progressaoPage.Controls.Add(Me.TabProgressao)
        Me.progressaoPage.Location = New System.Drawing.Point(4, 22)
        Me.progressaoPage.Name = "progressaoPage"
        Me.progressaoPage.Padding = New System.Windows.Forms.Padding(3)
        Me.progressaoPage.Size = New System.Drawing.Size(850, 466)
        Me.progressaoPage.TabIndex = 1
        Me.progressaoPage.Text = "Progressão"
        '
        'TabProgressao
        '
        Me.TabProgressao.Controls.Add(Me.progressaoFaixaPage)
        Me.TabProgressao.Controls.Add(Me.progressaoHorizontalPage)
        Me.TabProgressao.Location = New System.Drawing.Point(9, 9)
        Me.TabProgressao.Name = "TabProgressao"
        Me.TabProgressao.SelectedIndex = 0
        Me.TabProgressao.Size = New System.Drawing.Size(832, 451)
        Me.TabProgressao.TabIndex = 0
        '
        'progressaoFaixaPage
        '
        Me.progressaoFaixaPage.BackColor = System.Drawing.SystemColors.Control
        Me.progressaoFaixaPage.Controls.Add(Me.progressaoFaixaPanel)
        Me.progressaoFaixaPage.Location = New System.Drawing.Point(4, 22)
        Me.progressaoFaixaPage.Name = "progressaoFaixaPage"
        Me.progressaoFaixaPage.Padding = New System.Windows.Forms.Padding(3)
        Me.progressaoFaixaPage.Size = New System.Drawing.Size(824, 425)
        Me.progressaoFaixaPage.TabIndex = 0
        Me.progressaoFaixaPage.Text = "Progressão de Faixas Salariais/Adicional Tempo de Serviço"
        '
        'progressaoFaixaPanel
        '
        Me.progressaoFaixaPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.progressaoFaixaPanel.Controls.Add(Me.ShapeContainer5)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa10ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano10ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa9ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano9ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa8ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano8ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa7ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano7ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa6ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano6ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa5ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano5ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa4ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano4ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa3ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano3ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa2ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano2ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa1ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano1ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa20ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano20ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa19ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano19ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa18ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano18ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa17ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano17ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa16ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano16ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa15ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano15ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa14ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano14ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa13ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano13ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa12ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano12ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa11ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano11ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa30ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano30ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa29ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano29ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa28ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano28ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa27ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano27ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa26ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano26ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa25ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano25ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa24ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano24ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa23ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano23ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa22ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano22ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa21ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano21ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.porcentagemProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa40ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano40ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa39ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano39ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa38ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano38ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa37ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano37ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa36ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano36ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa35ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano35ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa34ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano34ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa33ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano33ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa32ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano32ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.faixa31ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.ano31ProgFaixaTextBox)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label80)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label81)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label82)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label83)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label84)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label85)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label86)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label87)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label88)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label89)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label90)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label91)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label68)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label69)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label70)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label71)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label72)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label73)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label74)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label75)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label76)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label77)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label78)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label79)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label46)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label57)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label58)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label59)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label60)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label61)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label62)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label63)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label64)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label65)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label66)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label67)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label93)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label8)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label9)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label33)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label34)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label37)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label38)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label39)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label41)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label42)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label43)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label44)
        Me.progressaoFaixaPanel.Controls.Add(Me.Label45)
        Me.progressaoFaixaPanel.Location = New System.Drawing.Point(6, 6)
        Me.progressaoFaixaPanel.Name = "progressaoFaixaPanel"
        Me.progressaoFaixaPanel.Size = New System.Drawing.Size(812, 413)
        Me.progressaoFaixaPanel.TabIndex = 0
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2})
        Me.ShapeContainer5.Size = New System.Drawing.Size(810, 411)
        Me.ShapeContainer5.TabIndex = 130
        Me.ShapeContainer5.TabStop = False
        '
        'principalFrame2
        '
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Size = New System.Drawing.Size(805, 406)
        '
        'faixa10ProgFaixaTextBox
        '
        Me.faixa10ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa10ProgFaixaTextBox.Location = New System.Drawing.Point(672, 61)
        Me.faixa10ProgFaixaTextBox.MaxLength = 10
        Me.faixa10ProgFaixaTextBox.Name = "faixa10ProgFaixaTextBox"
        Me.faixa10ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa10ProgFaixaTextBox.TabIndex = 31
        Me.faixa10ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano10ProgFaixaTextBox
        '
        Me.ano10ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano10ProgFaixaTextBox.Location = New System.Drawing.Point(672, 34)
        Me.ano10ProgFaixaTextBox.MaxLength = 4
        Me.ano10ProgFaixaTextBox.Name = "ano10ProgFaixaTextBox"
        Me.ano10ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano10ProgFaixaTextBox.TabIndex = 19
        Me.ano10ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa9ProgFaixaTextBox
        '
        Me.faixa9ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa9ProgFaixaTextBox.Location = New System.Drawing.Point(608, 61)
        Me.faixa9ProgFaixaTextBox.MaxLength = 10
        Me.faixa9ProgFaixaTextBox.Name = "faixa9ProgFaixaTextBox"
        Me.faixa9ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa9ProgFaixaTextBox.TabIndex = 30
        Me.faixa9ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano9ProgFaixaTextBox
        '
        Me.ano9ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano9ProgFaixaTextBox.Location = New System.Drawing.Point(608, 34)
        Me.ano9ProgFaixaTextBox.MaxLength = 4
        Me.ano9ProgFaixaTextBox.Name = "ano9ProgFaixaTextBox"
        Me.ano9ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano9ProgFaixaTextBox.TabIndex = 17
        Me.ano9ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa8ProgFaixaTextBox
        '
        Me.faixa8ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa8ProgFaixaTextBox.Location = New System.Drawing.Point(544, 61)
        Me.faixa8ProgFaixaTextBox.MaxLength = 10
        Me.faixa8ProgFaixaTextBox.Name = "faixa8ProgFaixaTextBox"
        Me.faixa8ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa8ProgFaixaTextBox.TabIndex = 29
        Me.faixa8ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano8ProgFaixaTextBox
        '
        Me.ano8ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano8ProgFaixaTextBox.Location = New System.Drawing.Point(544, 34)
        Me.ano8ProgFaixaTextBox.MaxLength = 4
        Me.ano8ProgFaixaTextBox.Name = "ano8ProgFaixaTextBox"
        Me.ano8ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano8ProgFaixaTextBox.TabIndex = 15
        Me.ano8ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa7ProgFaixaTextBox
        '
        Me.faixa7ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa7ProgFaixaTextBox.Location = New System.Drawing.Point(480, 61)
        Me.faixa7ProgFaixaTextBox.MaxLength = 10
        Me.faixa7ProgFaixaTextBox.Name = "faixa7ProgFaixaTextBox"
        Me.faixa7ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa7ProgFaixaTextBox.TabIndex = 28
        Me.faixa7ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano7ProgFaixaTextBox
        '
        Me.ano7ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano7ProgFaixaTextBox.Location = New System.Drawing.Point(480, 34)
        Me.ano7ProgFaixaTextBox.MaxLength = 4
        Me.ano7ProgFaixaTextBox.Name = "ano7ProgFaixaTextBox"
        Me.ano7ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano7ProgFaixaTextBox.TabIndex = 13
        Me.ano7ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa6ProgFaixaTextBox
        '
        Me.faixa6ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa6ProgFaixaTextBox.Location = New System.Drawing.Point(416, 61)
        Me.faixa6ProgFaixaTextBox.MaxLength = 10
        Me.faixa6ProgFaixaTextBox.Name = "faixa6ProgFaixaTextBox"
        Me.faixa6ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa6ProgFaixaTextBox.TabIndex = 27
        Me.faixa6ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano6ProgFaixaTextBox
        '
        Me.ano6ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano6ProgFaixaTextBox.Location = New System.Drawing.Point(416, 34)
        Me.ano6ProgFaixaTextBox.MaxLength = 4
        Me.ano6ProgFaixaTextBox.Name = "ano6ProgFaixaTextBox"
        Me.ano6ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano6ProgFaixaTextBox.TabIndex = 11
        Me.ano6ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa5ProgFaixaTextBox
        '
        Me.faixa5ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa5ProgFaixaTextBox.Location = New System.Drawing.Point(352, 61)
        Me.faixa5ProgFaixaTextBox.MaxLength = 10
        Me.faixa5ProgFaixaTextBox.Name = "faixa5ProgFaixaTextBox"
        Me.faixa5ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa5ProgFaixaTextBox.TabIndex = 26
        Me.faixa5ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano5ProgFaixaTextBox
        '
        Me.ano5ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano5ProgFaixaTextBox.Location = New System.Drawing.Point(352, 34)
        Me.ano5ProgFaixaTextBox.MaxLength = 4
        Me.ano5ProgFaixaTextBox.Name = "ano5ProgFaixaTextBox"
        Me.ano5ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano5ProgFaixaTextBox.TabIndex = 9
        Me.ano5ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa4ProgFaixaTextBox
        '
        Me.faixa4ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa4ProgFaixaTextBox.Location = New System.Drawing.Point(288, 61)
        Me.faixa4ProgFaixaTextBox.MaxLength = 10
        Me.faixa4ProgFaixaTextBox.Name = "faixa4ProgFaixaTextBox"
        Me.faixa4ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa4ProgFaixaTextBox.TabIndex = 25
        Me.faixa4ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano4ProgFaixaTextBox
        '
        Me.ano4ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano4ProgFaixaTextBox.Location = New System.Drawing.Point(288, 34)
        Me.ano4ProgFaixaTextBox.MaxLength = 4
        Me.ano4ProgFaixaTextBox.Name = "ano4ProgFaixaTextBox"
        Me.ano4ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano4ProgFaixaTextBox.TabIndex = 7
        Me.ano4ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa3ProgFaixaTextBox
        '
        Me.faixa3ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa3ProgFaixaTextBox.Location = New System.Drawing.Point(224, 61)
        Me.faixa3ProgFaixaTextBox.MaxLength = 10
        Me.faixa3ProgFaixaTextBox.Name = "faixa3ProgFaixaTextBox"
        Me.faixa3ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa3ProgFaixaTextBox.TabIndex = 24
        Me.faixa3ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano3ProgFaixaTextBox
        '
        Me.ano3ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano3ProgFaixaTextBox.Location = New System.Drawing.Point(224, 34)
        Me.ano3ProgFaixaTextBox.MaxLength = 4
        Me.ano3ProgFaixaTextBox.Name = "ano3ProgFaixaTextBox"
        Me.ano3ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano3ProgFaixaTextBox.TabIndex = 5
        Me.ano3ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'faixa2ProgFaixaTextBox
        '
        Me.faixa2ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixa2ProgFaixaTextBox.Location = New System.Drawing.Point(160, 61)
        Me.faixa2ProgFaixaTextBox.MaxLength = 10
        Me.faixa2ProgFaixaTextBox.Name = "faixa2ProgFaixaTextBox"
        Me.faixa2ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.faixa2ProgFaixaTextBox.TabIndex = 23
        Me.faixa2ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ano2ProgFaixaTextBox
        '
        Me.ano2ProgFaixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ano2ProgFaixaTextBox.Location = New System.Drawing.Point(160, 34)
        Me.ano2ProgFaixaTextBox.MaxLength = 4
        Me.ano2ProgFaixaTextBox.Name = "ano2ProgFaixaTextBox"
        Me.ano2ProgFaixaTextBox.Size = New System.Drawing.Size(58, 21)
        Me.ano2ProgFaixaTextBox.TabIndex = 3
        Me.ano2ProgFaixaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    End Sub

End Class
