Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CadastroCargosFuncoesForm))
        '
        'vagasRadioButton
        '
        Me.vagasRadioButton.Location = New System.Drawing.Point(232, 18)
        Me.vagasRadioButton.Name = "vagasRadioButton"
        Me.vagasRadioButton.Size = New System.Drawing.Size(186, 17)
        Me.vagasRadioButton.TabIndex = 2
        Me.vagasRadioButton.Text = "Cargo, Vagas, Referência Salarial"
        Me.vagasRadioButton.UseVisualStyleBackColor = True
        '
        'referenciaSalarialRadioButton
        '
        Me.referenciaSalarialRadioButton.AutoSize = True
        Me.referenciaSalarialRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.referenciaSalarialRadioButton.Location = New System.Drawing.Point(76, 18)
        Me.referenciaSalarialRadioButton.Name = "referenciaSalarialRadioButton"
        Me.referenciaSalarialRadioButton.Size = New System.Drawing.Size(150, 17)
        Me.referenciaSalarialRadioButton.TabIndex = 1
        Me.referenciaSalarialRadioButton.Text = "Cargo, Referência Salarial"
        Me.referenciaSalarialRadioButton.UseVisualStyleBackColor = True
        '
        'padraoRadioButton
        '
        Me.padraoRadioButton.AutoSize = True
        Me.padraoRadioButton.Checked = True
        Me.padraoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.padraoRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.padraoRadioButton.Name = "padraoRadioButton"
        Me.padraoRadioButton.Size = New System.Drawing.Size(59, 17)
        Me.padraoRadioButton.TabIndex = 0
        Me.padraoRadioButton.TabStop = True
        Me.padraoRadioButton.Text = "Padrão"
        Me.padraoRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox4.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(169, 44)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ordem"
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(89, 18)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 1
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Checked = True
        Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numericaRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.TabStop = True
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'funcoesAtivasCheckBox
        '
        Me.funcoesAtivasCheckBox.AutoSize = True
        Me.funcoesAtivasCheckBox.Location = New System.Drawing.Point(461, 31)
        Me.funcoesAtivasCheckBox.Name = "funcoesAtivasCheckBox"
        Me.funcoesAtivasCheckBox.Size = New System.Drawing.Size(141, 17)
        Me.funcoesAtivasCheckBox.TabIndex = 9
        Me.funcoesAtivasCheckBox.Text = "Somente funções ativas"
        Me.funcoesAtivasCheckBox.UseVisualStyleBackColor = True
        '
        'audespCheckBox
        '
        Me.audespCheckBox.AutoSize = True
        Me.audespCheckBox.Location = New System.Drawing.Point(393, 31)
        Me.audespCheckBox.Name = "audespCheckBox"
        Me.audespCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.audespCheckBox.TabIndex = 8
        Me.audespCheckBox.Text = "Audesp"
        Me.audespCheckBox.UseVisualStyleBackColor = True
        '
        'imprimirToolStrip
        '
        Me.imprimirToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imprimirToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirRelatorioButton, Me.ToolStripSeparator3, Me.cancelarRelatorioButton})
        Me.imprimirToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.imprimirToolStrip.Name = "imprimirToolStrip"
        Me.imprimirToolStrip.Size = New System.Drawing.Size(871, 25)
        Me.imprimirToolStrip.TabIndex = 1
        '
        'imprimirRelatorioButton
        '
        Me.imprimirRelatorioButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirRelatorioButton.Name = "imprimirRelatorioButton"
        Me.imprimirRelatorioButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirRelatorioButton.Text = "&Imprimir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarRelatorioButton
        '
        Me.cancelarRelatorioButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarRelatorioButton.Name = "cancelarRelatorioButton"
        Me.cancelarRelatorioButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarRelatorioButton.Text = "&Cancelar"
        '
        'FlyoutPanel2
        '
        Me.FlyoutPanel2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel2.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel2.Controls.Add(Me.FlyoutPanelControl)
        Me.FlyoutPanel2.Location = New System.Drawing.Point(982, 347)
        Me.FlyoutPanel2.Name = "FlyoutPanel2"
        Me.FlyoutPanel2.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel2.OwnerControl = Me.principalPanel
        Me.FlyoutPanel2.Size = New System.Drawing.Size(875, 114)
        Me.FlyoutPanel2.TabIndex = 12
        '
        'FlyoutPanelControl
        '
        Me.FlyoutPanelControl.Controls.Add(Me.Panel2)
        Me.FlyoutPanelControl.Controls.Add(Me.imprimirCarreirasToolStrip)
        Me.FlyoutPanelControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl.FlyoutPanel = Me.FlyoutPanel2
        Me.FlyoutPanelControl.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl.Name = "FlyoutPanelControl"
        Me.FlyoutPanelControl.Size = New System.Drawing.Size(875, 114)
        Me.FlyoutPanelControl.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.GroupBox9)
        Me.Panel2.Location = New System.Drawing.Point(10, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(854, 67)
        Me.Panel2.TabIndex = 2
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.funcoesInativasRadioButton)
        Me.GroupBox9.Controls.Add(Me.funcoesAtivasRadioButton)
        Me.GroupBox9.Controls.Add(Me.funcaoTelaRadioButton)
        Me.GroupBox9.Controls.Add(Me.todasFuncoesRadioButton)
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(473, 51)
        Me.GroupBox9.TabIndex = 10
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Carreira"
        '
        'funcoesInativasRadioButton
        '
        Me.funcoesInativasRadioButton.AutoSize = True
        Me.funcoesInativasRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcoesInativasRadioButton.Location = New System.Drawing.Point(115, 23)
        Me.funcoesInativasRadioButton.Name = "funcoesInativasRadioButton"
        Me.funcoesInativasRadioButton.Size = New System.Drawing.Size(107, 17)
        Me.funcoesInativasRadioButton.TabIndex = 1
        Me.funcoesInativasRadioButton.Text = "Funções Inativas"
        Me.funcoesInativasRadioButton.UseVisualStyleBackColor = True
        '
        'funcoesAtivasRadioButton
        '
        Me.funcoesAtivasRadioButton.AutoSize = True
        Me.funcoesAtivasRadioButton.Checked = True
        Me.funcoesAtivasRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcoesAtivasRadioButton.Location = New System.Drawing.Point(11, 23)
        Me.funcoesAtivasRadioButton.Name = "funcoesAtivasRadioButton"
        Me.funcoesAtivasRadioButton.Size = New System.Drawing.Size(98, 17)
        Me.funcoesAtivasRadioButton.TabIndex = 0
        Me.funcoesAtivasRadioButton.TabStop = True
        Me.funcoesAtivasRadioButton.Text = "Funções Ativas"
        Me.funcoesAtivasRadioButton.UseVisualStyleBackColor = True
        '
        'funcaoTelaRadioButton
        '
        Me.funcaoTelaRadioButton.AutoSize = True
        Me.funcaoTelaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoTelaRadioButton.Location = New System.Drawing.Point(348, 23)
        Me.funcaoTelaRadioButton.Name = "funcaoTelaRadioButton"
        Me.funcaoTelaRadioButton.Size = New System.Drawing.Size(98, 17)
        Me.funcaoTelaRadioButton.TabIndex = 1
        Me.funcaoTelaRadioButton.Text = "Função da Tela"
        Me.funcaoTelaRadioButton.UseVisualStyleBackColor = True
        '
        'todasFuncoesRadioButton
        '
        Me.todasFuncoesRadioButton.AutoSize = True
        Me.todasFuncoesRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todasFuncoesRadioButton.Location = New System.Drawing.Point(228, 23)
        Me.todasFuncoesRadioButton.Name = "todasFuncoesRadioButton"
        Me.todasFuncoesRadioButton.Size = New System.Drawing.Size(114, 17)
        Me.todasFuncoesRadioButton.TabIndex = 0
        Me.todasFuncoesRadioButton.Text = "Todas as Funções "
        Me.todasFuncoesRadioButton.UseVisualStyleBackColor = True
        '
        'imprimirCarreirasToolStrip
        '
        Me.imprimirCarreirasToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imprimirCarreirasToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirCarreiraRelButton, Me.ToolStripSeparator4, Me.cancelarCarreiraRelButton})
        Me.imprimirCarreirasToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.imprimirCarreirasToolStrip.Name = "imprimirCarreirasToolStrip"
        Me.imprimirCarreirasToolStrip.Size = New System.Drawing.Size(871, 25)
        Me.imprimirCarreirasToolStrip.TabIndex = 1
        '
        'imprimirCarreiraRelButton
        '
        Me.imprimirCarreiraRelButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirCarreiraRelButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirCarreiraRelButton.Name = "imprimirCarreiraRelButton"
        Me.imprimirCarreiraRelButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirCarreiraRelButton.Text = "&Imprimir"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarCarreiraRelButton
        '
        Me.cancelarCarreiraRelButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarCarreiraRelButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarCarreiraRelButton.Name = "cancelarCarreiraRelButton"
        Me.cancelarCarreiraRelButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarCarreiraRelButton.Text = "&Cancelar"
        '
        'CadastroCargosFuncoesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 632)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.FlyoutPanel2)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.arquivoToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CadastroCargosFuncoesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Cargos/Funções  [CadastroCargosFuncoesForm]"
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.arquivoToolStrip.ResumeLayout(False)
        Me.arquivoToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.TabPrincipal.ResumeLayout(False)
        Me.geralPage.ResumeLayout(False)
        Me.geralPanel.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.funcaoSecretariaGroupBox.ResumeLayout(False)
        Me.funcaoSecretariaGroupBox.PerformLayout()
        CType(Me.secretariaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FuncaoSecretariaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secretariaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bloqueioItemGroupBox.ResumeLayout(False)
        Me.bloqueioItemGroupBox.PerformLayout()
        CType(Me.itemGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemBloqueadoFuncaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.itemGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.progressaoPage.ResumeLayout(False)
        Me.TabProgressao.ResumeLayout(False)
        Me.progressaoFaixaPage.ResumeLayout(False)
        Me.progressaoFaixaPanel.ResumeLayout(False)
        Me.progressaoFaixaPanel.PerformLayout()
        Me.progressaoHorizontalPage.ResumeLayout(False)
        Me.progressaoHorizontalPanel.ResumeLayout(False)
        Me.progressaoHorizontalPanel.PerformLayout()
        Me.historicosVagasPage.ResumeLayout(False)
        Me.historicosVagasPage.PerformLayout()
        Me.historicoToolStrip.ResumeLayout(False)
        Me.historicoToolStrip.PerformLayout()
        Me.historicoVagasPanel.ResumeLayout(False)
        Me.cadastroHistoricoGroupBox.ResumeLayout(False)
        Me.cadastroHistoricoGroupBox.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.fundamentoLegalGroupBox.ResumeLayout(False)
        Me.fundamentoLegalGroupBox.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.historicoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoricoVagasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.historicoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCETabPage.ResumeLayout(False)
        Me.TCEPanel.ResumeLayout(False)
        Me.TCEPanel.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.tipoCadastroGroupBox.ResumeLayout(False)
        Me.tipoCadastroGroupBox.PerformLayout()
        Me.regimeJuridicoGroupBox.ResumeLayout(False)
        Me.regimeJuridicoGroupBox.PerformLayout()
        Me.eSocialTabPage.ResumeLayout(False)
        Me.eSocialPanel.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.imprimirToolStrip.ResumeLayout(False)
        Me.imprimirToolStrip.PerformLayout()
        CType(Me.FlyoutPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel2.ResumeLayout(False)
        CType(Me.FlyoutPanelControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl.ResumeLayout(False)
        Me.FlyoutPanelControl.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.imprimirCarreirasToolStrip.ResumeLayout(False)
        Me.imprimirCarreirasToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
