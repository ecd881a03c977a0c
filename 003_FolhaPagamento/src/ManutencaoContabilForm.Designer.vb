<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManutencaoContabilForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManutencaoContabilForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.confirmaButton = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SiopeCheckBox = New System.Windows.Forms.CheckBox()
        Me.ItemContabilizacaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.itemCheckBox = New System.Windows.Forms.CheckBox()
        Me.secaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.mesDestinoTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.anoDestinoTextBox = New System.Windows.Forms.TextBox()
        Me.mesOrigemTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.anoOrigemTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.confirmaButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(466, 25)
        Me.botoesToolStrip.TabIndex = 39
        '
        'confirmaButton
        '
        Me.confirmaButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirmaButton.Image = Global.FolhaPagamento.My.Resources.Resources.ok
        Me.confirmaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.confirmaButton.Name = "confirmaButton"
        Me.confirmaButton.Size = New System.Drawing.Size(74, 22)
        Me.confirmaButton.Text = "&Confirmar"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.mesDestinoTextBox)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.anoDestinoTextBox)
        Me.Panel1.Controls.Add(Me.mesOrigemTextBox)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.anoOrigemTextBox)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(12, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(441, 132)
        Me.Panel1.TabIndex = 40
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SiopeCheckBox)
        Me.GroupBox1.Controls.Add(Me.ItemContabilizacaoCheckBox)
        Me.GroupBox1.Controls.Add(Me.itemCheckBox)
        Me.GroupBox1.Controls.Add(Me.secaoCheckBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(229, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 115)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transferir"
        '
        'SiopeCheckBox
        '
        Me.SiopeCheckBox.AutoSize = True
        Me.SiopeCheckBox.Location = New System.Drawing.Point(9, 90)
        Me.SiopeCheckBox.Name = "SiopeCheckBox"
        Me.SiopeCheckBox.Size = New System.Drawing.Size(172, 17)
        Me.SiopeCheckBox.TabIndex = 3
        Me.SiopeCheckBox.Text = "Siope (Gera Siope das Seções)"
        Me.SiopeCheckBox.UseVisualStyleBackColor = True
        '
        'ItemContabilizacaoCheckBox
        '
        Me.ItemContabilizacaoCheckBox.AutoSize = True
        Me.ItemContabilizacaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemContabilizacaoCheckBox.Location = New System.Drawing.Point(9, 66)
        Me.ItemContabilizacaoCheckBox.Name = "ItemContabilizacaoCheckBox"
        Me.ItemContabilizacaoCheckBox.Size = New System.Drawing.Size(143, 17)
        Me.ItemContabilizacaoCheckBox.TabIndex = 2
        Me.ItemContabilizacaoCheckBox.Text = "Contabilização dos Itens"
        Me.ItemContabilizacaoCheckBox.UseVisualStyleBackColor = True
        '
        'itemCheckBox
        '
        Me.itemCheckBox.AutoSize = True
        Me.itemCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemCheckBox.Location = New System.Drawing.Point(9, 43)
        Me.itemCheckBox.Name = "itemCheckBox"
        Me.itemCheckBox.Size = New System.Drawing.Size(136, 17)
        Me.itemCheckBox.TabIndex = 1
        Me.itemCheckBox.Text = "SubElemento dos Itens"
        Me.itemCheckBox.UseVisualStyleBackColor = True
        '
        'secaoCheckBox
        '
        Me.secaoCheckBox.AutoSize = True
        Me.secaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoCheckBox.Location = New System.Drawing.Point(9, 20)
        Me.secaoCheckBox.Name = "secaoCheckBox"
        Me.secaoCheckBox.Size = New System.Drawing.Size(152, 17)
        Me.secaoCheckBox.TabIndex = 0
        Me.secaoCheckBox.Text = "Contabilização das Seções"
        Me.secaoCheckBox.UseVisualStyleBackColor = True
        '
        'mesDestinoTextBox
        '
        Me.mesDestinoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesDestinoTextBox.Location = New System.Drawing.Point(187, 50)
        Me.mesDestinoTextBox.MaxLength = 2
        Me.mesDestinoTextBox.Name = "mesDestinoTextBox"
        Me.mesDestinoTextBox.Size = New System.Drawing.Size(23, 21)
        Me.mesDestinoTextBox.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(37, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Para a competência:"
        '
        'anoDestinoTextBox
        '
        Me.anoDestinoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoDestinoTextBox.Location = New System.Drawing.Point(148, 50)
        Me.anoDestinoTextBox.MaxLength = 4
        Me.anoDestinoTextBox.Name = "anoDestinoTextBox"
        Me.anoDestinoTextBox.Size = New System.Drawing.Size(33, 21)
        Me.anoDestinoTextBox.TabIndex = 7
        '
        'mesOrigemTextBox
        '
        Me.mesOrigemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesOrigemTextBox.Location = New System.Drawing.Point(187, 24)
        Me.mesOrigemTextBox.MaxLength = 2
        Me.mesOrigemTextBox.Name = "mesOrigemTextBox"
        Me.mesOrigemTextBox.Size = New System.Drawing.Size(23, 21)
        Me.mesOrigemTextBox.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(184, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Mês"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Transferir da competência:"
        '
        'anoOrigemTextBox
        '
        Me.anoOrigemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoOrigemTextBox.Location = New System.Drawing.Point(148, 24)
        Me.anoOrigemTextBox.MaxLength = 4
        Me.anoOrigemTextBox.Name = "anoOrigemTextBox"
        Me.anoOrigemTextBox.Size = New System.Drawing.Size(33, 21)
        Me.anoOrigemTextBox.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(148, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ano"
        '
        'ManutencaoContabilForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 174)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ManutencaoContabilForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manutenção da Contabilização [ManutencaoContabilForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents confirmaButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mesDestinoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents anoDestinoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesOrigemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents anoOrigemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents itemCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents secaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ItemContabilizacaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SiopeCheckBox As System.Windows.Forms.CheckBox
End Class
