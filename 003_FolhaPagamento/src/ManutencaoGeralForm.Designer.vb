<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManutencaoGeralForm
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
        Me.anoDeTextBox = New System.Windows.Forms.TextBox()
        Me.anoDeLabel = New System.Windows.Forms.Label()
        Me.mesDeTextBox = New System.Windows.Forms.TextBox()
        Me.mesDeLabel = New System.Windows.Forms.Label()
        Me.anoParaTextBox = New System.Windows.Forms.TextBox()
        Me.anoParaLabel = New System.Windows.Forms.Label()
        Me.mesParaTextBox = New System.Windows.Forms.TextBox()
        Me.mesParaLabel = New System.Windows.Forms.Label()
        Me.consultaComboBox = New System.Windows.Forms.ComboBox()
        Me.consultaLabel = New System.Windows.Forms.Label()
        Me.consultarButton = New System.Windows.Forms.Button()
        Me.corrigirButton = New System.Windows.Forms.Button()
        Me.item99Button = New System.Windows.Forms.Button()
        Me.itemINSSButton = New System.Windows.Forms.Button()
        Me.chapaTextBox = New System.Windows.Forms.TextBox()
        Me.chapaLabel = New System.Windows.Forms.Label()
        Me.itemTextBox = New System.Windows.Forms.TextBox()
        Me.itemLabel = New System.Windows.Forms.Label()
        Me.lancamentoFixoButton = New System.Windows.Forms.Button()
        Me.consultaDataGridView = New System.Windows.Forms.DataGridView()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        CType(Me.consultaDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'anoDeLabel
        Me.anoDeLabel.AutoSize = True
        Me.anoDeLabel.Location = New System.Drawing.Point(7, 8)
        Me.anoDeLabel.Name = "anoDeLabel"
        Me.anoDeLabel.Text = "De Ano"
        'anoDeTextBox
        Me.anoDeTextBox.MaxLength = 4
        Me.anoDeTextBox.Location = New System.Drawing.Point(7, 24)
        Me.anoDeTextBox.Name = "anoDeTextBox"
        Me.anoDeTextBox.Size = New System.Drawing.Size(50, 21)
        Me.anoDeTextBox.TabIndex = 2
        'mesDeLabel
        Me.mesDeLabel.AutoSize = True
        Me.mesDeLabel.Location = New System.Drawing.Point(62, 8)
        Me.mesDeLabel.Name = "mesDeLabel"
        Me.mesDeLabel.Text = "Mês"
        'mesDeTextBox
        Me.mesDeTextBox.MaxLength = 2
        Me.mesDeTextBox.Location = New System.Drawing.Point(62, 24)
        Me.mesDeTextBox.Name = "mesDeTextBox"
        Me.mesDeTextBox.Size = New System.Drawing.Size(30, 21)
        Me.mesDeTextBox.TabIndex = 4
        'anoParaLabel
        Me.anoParaLabel.AutoSize = True
        Me.anoParaLabel.Location = New System.Drawing.Point(100, 8)
        Me.anoParaLabel.Name = "anoParaLabel"
        Me.anoParaLabel.Text = "Para Ano"
        'anoParaTextBox
        Me.anoParaTextBox.MaxLength = 4
        Me.anoParaTextBox.Location = New System.Drawing.Point(100, 24)
        Me.anoParaTextBox.Name = "anoParaTextBox"
        Me.anoParaTextBox.Size = New System.Drawing.Size(50, 21)
        Me.anoParaTextBox.TabIndex = 6
        'mesParaLabel
        Me.mesParaLabel.AutoSize = True
        Me.mesParaLabel.Location = New System.Drawing.Point(155, 8)
        Me.mesParaLabel.Name = "mesParaLabel"
        Me.mesParaLabel.Text = "Mês"
        'mesParaTextBox
        Me.mesParaTextBox.MaxLength = 2
        Me.mesParaTextBox.Location = New System.Drawing.Point(155, 24)
        Me.mesParaTextBox.Name = "mesParaTextBox"
        Me.mesParaTextBox.Size = New System.Drawing.Size(30, 21)
        Me.mesParaTextBox.TabIndex = 8
        'consultaLabel
        Me.consultaLabel.AutoSize = True
        Me.consultaLabel.Location = New System.Drawing.Point(193, 8)
        Me.consultaLabel.Name = "consultaLabel"
        Me.consultaLabel.Text = "Consulta"
        'consultaComboBox
        Me.consultaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.consultaComboBox.Items.AddRange(New Object() {"Diferenças entre competências", "Itens da competência", "Dados faltando para o eSocial", "Funcionários da área da saúde (2020/2021)"})
        Me.consultaComboBox.Location = New System.Drawing.Point(193, 24)
        Me.consultaComboBox.Name = "consultaComboBox"
        Me.consultaComboBox.Size = New System.Drawing.Size(260, 21)
        Me.consultaComboBox.TabIndex = 10
        'consultarButton
        Me.consultarButton.Location = New System.Drawing.Point(460, 23)
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(90, 23)
        Me.consultarButton.TabIndex = 11
        Me.consultarButton.Text = "&Consultar"
        Me.consultarButton.UseVisualStyleBackColor = True
        'corrigirButton
        Me.corrigirButton.Location = New System.Drawing.Point(555, 23)
        Me.corrigirButton.Name = "corrigirButton"
        Me.corrigirButton.Size = New System.Drawing.Size(140, 23)
        Me.corrigirButton.TabIndex = 12
        Me.corrigirButton.Text = "C&orrigir diferenças"
        Me.corrigirButton.UseVisualStyleBackColor = True
        'item99Button
        Me.item99Button.Location = New System.Drawing.Point(7, 52)
        Me.item99Button.Name = "item99Button"
        Me.item99Button.Size = New System.Drawing.Size(130, 23)
        Me.item99Button.TabIndex = 13
        Me.item99Button.Text = "Item fixo e geral"
        Me.item99Button.UseVisualStyleBackColor = True
        'itemINSSButton
        Me.itemINSSButton.Location = New System.Drawing.Point(142, 52)
        Me.itemINSSButton.Name = "itemINSSButton"
        Me.itemINSSButton.Size = New System.Drawing.Size(130, 23)
        Me.itemINSSButton.TabIndex = 14
        Me.itemINSSButton.Text = "Item incide INSS"
        Me.itemINSSButton.UseVisualStyleBackColor = True
        'chapaLabel
        Me.chapaLabel.AutoSize = True
        Me.chapaLabel.Location = New System.Drawing.Point(290, 52)
        Me.chapaLabel.Name = "chapaLabel"
        Me.chapaLabel.Text = "Funcionário"
        'chapaTextBox
        Me.chapaTextBox.MaxLength = 9
        Me.chapaTextBox.Location = New System.Drawing.Point(290, 68)
        Me.chapaTextBox.Name = "chapaTextBox"
        Me.chapaTextBox.Size = New System.Drawing.Size(70, 21)
        Me.chapaTextBox.TabIndex = 16
        'itemLabel
        Me.itemLabel.AutoSize = True
        Me.itemLabel.Location = New System.Drawing.Point(365, 52)
        Me.itemLabel.Name = "itemLabel"
        Me.itemLabel.Text = "Item"
        'itemTextBox
        Me.itemTextBox.MaxLength = 4
        Me.itemTextBox.Location = New System.Drawing.Point(365, 68)
        Me.itemTextBox.Name = "itemTextBox"
        Me.itemTextBox.Size = New System.Drawing.Size(50, 21)
        Me.itemTextBox.TabIndex = 18
        'lancamentoFixoButton
        Me.lancamentoFixoButton.Location = New System.Drawing.Point(420, 67)
        Me.lancamentoFixoButton.Name = "lancamentoFixoButton"
        Me.lancamentoFixoButton.Size = New System.Drawing.Size(130, 23)
        Me.lancamentoFixoButton.TabIndex = 19
        Me.lancamentoFixoButton.Text = "Lançamento fixo"
        Me.lancamentoFixoButton.UseVisualStyleBackColor = True
        'consultaDataGridView
        Me.consultaDataGridView.AllowUserToAddRows = False
        Me.consultaDataGridView.AllowUserToDeleteRows = False
        Me.consultaDataGridView.ReadOnly = True
        Me.consultaDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.consultaDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.consultaDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.consultaDataGridView.Location = New System.Drawing.Point(7, 96)
        Me.consultaDataGridView.Name = "consultaDataGridView"
        Me.consultaDataGridView.Size = New System.Drawing.Size(746, 378)
        Me.consultaDataGridView.TabIndex = 20
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 480)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(746, 16)
        Me.situacaoLabel.TabIndex = 21
        Me.situacaoLabel.Text = ""
        'ManutencaoGeralForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 500)
        Me.Controls.Add(Me.anoDeTextBox)
        Me.Controls.Add(Me.anoDeLabel)
        Me.Controls.Add(Me.mesDeTextBox)
        Me.Controls.Add(Me.mesDeLabel)
        Me.Controls.Add(Me.anoParaTextBox)
        Me.Controls.Add(Me.anoParaLabel)
        Me.Controls.Add(Me.mesParaTextBox)
        Me.Controls.Add(Me.mesParaLabel)
        Me.Controls.Add(Me.consultaComboBox)
        Me.Controls.Add(Me.consultaLabel)
        Me.Controls.Add(Me.consultarButton)
        Me.Controls.Add(Me.corrigirButton)
        Me.Controls.Add(Me.item99Button)
        Me.Controls.Add(Me.itemINSSButton)
        Me.Controls.Add(Me.chapaTextBox)
        Me.Controls.Add(Me.chapaLabel)
        Me.Controls.Add(Me.itemTextBox)
        Me.Controls.Add(Me.itemLabel)
        Me.Controls.Add(Me.lancamentoFixoButton)
        Me.Controls.Add(Me.consultaDataGridView)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ManutencaoGeralForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manutenção Geral [ManutencaoGeralForm]"
        CType(Me.consultaDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents anoDeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents anoDeLabel As System.Windows.Forms.Label
    Friend WithEvents mesDeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesDeLabel As System.Windows.Forms.Label
    Friend WithEvents anoParaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents anoParaLabel As System.Windows.Forms.Label
    Friend WithEvents mesParaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesParaLabel As System.Windows.Forms.Label
    Friend WithEvents consultaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents consultaLabel As System.Windows.Forms.Label
    Friend WithEvents consultarButton As System.Windows.Forms.Button
    Friend WithEvents corrigirButton As System.Windows.Forms.Button
    Friend WithEvents item99Button As System.Windows.Forms.Button
    Friend WithEvents itemINSSButton As System.Windows.Forms.Button
    Friend WithEvents chapaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents chapaLabel As System.Windows.Forms.Label
    Friend WithEvents itemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents itemLabel As System.Windows.Forms.Label
    Friend WithEvents lancamentoFixoButton As System.Windows.Forms.Button
    Friend WithEvents consultaDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class
