<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FichaContagemTempoForm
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
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.processarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.sairButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.dataBaseLabel = New System.Windows.Forms.Label()
        Me.dataBaseTextBox = New System.Windows.Forms.TextBox()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        Me.fichaGridControl = New DevExpress.XtraGrid.GridControl()
        Me.fichaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colfichaPosicao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colfichaCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colfichaNOME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colfichaFUNCDESCR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colfichaDIAS_ANT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colfichaDIAS_ATUAL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colfichaFALTAS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colfichaTOTAL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.fichaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fichaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'selecaoButton
        Me.selecaoButton.Image = Global.FolhaPagamento.My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(68, 22)
        Me.selecaoButton.Text = "S&eleção"
        'processarButton
        Me.processarButton.Image = Global.FolhaPagamento.My.Resources.Resources.ok
        Me.processarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.processarButton.Name = "processarButton"
        Me.processarButton.Size = New System.Drawing.Size(78, 22)
        Me.processarButton.Text = "&Processar"
        'imprimirButton
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'sairButton
        Me.sairButton.Image = Global.FolhaPagamento.My.Resources.Resources.Sair
        Me.sairButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.sairButton.Name = "sairButton"
        Me.sairButton.Size = New System.Drawing.Size(50, 22)
        Me.sairButton.Text = "Sai&r"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.processarButton, Me.imprimirButton, Me.sairButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.botoesToolStrip.TabIndex = 0
        'dataBaseLabel
        Me.dataBaseLabel.AutoSize = True
        Me.dataBaseLabel.Location = New System.Drawing.Point(4, 4)
        Me.dataBaseLabel.Name = "dataBaseLabel"
        Me.dataBaseLabel.Text = "Data Base*"
        'dataBaseTextBox
        Me.dataBaseTextBox.Location = New System.Drawing.Point(7, 20)
        Me.dataBaseTextBox.MaxLength = 10
        Me.dataBaseTextBox.Name = "dataBaseTextBox"
        Me.dataBaseTextBox.Size = New System.Drawing.Size(85, 21)
        Me.dataBaseTextBox.TabIndex = 2
        'situacaoLabel
        Me.situacaoLabel.AutoSize = True
        Me.situacaoLabel.Location = New System.Drawing.Point(100, 23)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Text = ""
        'colfichaPosicao
        Me.colfichaPosicao.Caption = "Pos."
        Me.colfichaPosicao.FieldName = "Posicao"
        Me.colfichaPosicao.Name = "colfichaPosicao"
        Me.colfichaPosicao.Visible = True
        Me.colfichaPosicao.VisibleIndex = 0
        Me.colfichaPosicao.Width = 40
        'colfichaCodigo
        Me.colfichaCodigo.Caption = "Código"
        Me.colfichaCodigo.FieldName = "Codigo"
        Me.colfichaCodigo.Name = "colfichaCodigo"
        Me.colfichaCodigo.Visible = True
        Me.colfichaCodigo.VisibleIndex = 1
        Me.colfichaCodigo.Width = 55
        'colfichaNOME
        Me.colfichaNOME.Caption = "Nome"
        Me.colfichaNOME.FieldName = "NOME"
        Me.colfichaNOME.Name = "colfichaNOME"
        Me.colfichaNOME.Visible = True
        Me.colfichaNOME.VisibleIndex = 2
        Me.colfichaNOME.Width = 170
        'colfichaFUNCDESCR
        Me.colfichaFUNCDESCR.Caption = "Função"
        Me.colfichaFUNCDESCR.FieldName = "FUNCDESCR"
        Me.colfichaFUNCDESCR.Name = "colfichaFUNCDESCR"
        Me.colfichaFUNCDESCR.Visible = True
        Me.colfichaFUNCDESCR.VisibleIndex = 3
        Me.colfichaFUNCDESCR.Width = 120
        'colfichaDIAS_ANT
        Me.colfichaDIAS_ANT.Caption = "Dias Ant."
        Me.colfichaDIAS_ANT.FieldName = "DIAS_ANT"
        Me.colfichaDIAS_ANT.Name = "colfichaDIAS_ANT"
        Me.colfichaDIAS_ANT.Visible = True
        Me.colfichaDIAS_ANT.VisibleIndex = 4
        Me.colfichaDIAS_ANT.Width = 60
        'colfichaDIAS_ATUAL
        Me.colfichaDIAS_ATUAL.Caption = "Dias Atual"
        Me.colfichaDIAS_ATUAL.FieldName = "DIAS_ATUAL"
        Me.colfichaDIAS_ATUAL.Name = "colfichaDIAS_ATUAL"
        Me.colfichaDIAS_ATUAL.Visible = True
        Me.colfichaDIAS_ATUAL.VisibleIndex = 5
        Me.colfichaDIAS_ATUAL.Width = 60
        'colfichaFALTAS
        Me.colfichaFALTAS.Caption = "Faltas"
        Me.colfichaFALTAS.FieldName = "FALTAS"
        Me.colfichaFALTAS.Name = "colfichaFALTAS"
        Me.colfichaFALTAS.Visible = True
        Me.colfichaFALTAS.VisibleIndex = 6
        Me.colfichaFALTAS.Width = 50
        'colfichaTOTAL
        Me.colfichaTOTAL.Caption = "Total"
        Me.colfichaTOTAL.FieldName = "TOTAL"
        Me.colfichaTOTAL.Name = "colfichaTOTAL"
        Me.colfichaTOTAL.Visible = True
        Me.colfichaTOTAL.VisibleIndex = 7
        Me.colfichaTOTAL.Width = 50
        'fichaGridControl
        Me.fichaGridControl.Location = New System.Drawing.Point(7, 48)
        Me.fichaGridControl.MainView = Me.fichaGridView
        Me.fichaGridControl.Name = "fichaGridControl"
        Me.fichaGridControl.Size = New System.Drawing.Size(608, 252)
        Me.fichaGridControl.TabIndex = 4
        Me.fichaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.fichaGridView})
        'fichaGridView
        Me.fichaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colfichaPosicao, Me.colfichaCodigo, Me.colfichaNOME, Me.colfichaFUNCDESCR, Me.colfichaDIAS_ANT, Me.colfichaDIAS_ATUAL, Me.colfichaFALTAS, Me.colfichaTOTAL})
        Me.fichaGridView.GridControl = Me.fichaGridControl
        Me.fichaGridView.Name = "fichaGridView"
        Me.fichaGridView.OptionsBehavior.Editable = False
        Me.fichaGridView.OptionsView.ColumnAutoWidth = False
        Me.fichaGridView.OptionsView.ShowGroupPanel = False
        Me.fichaGridView.OptionsView.ShowIndicator = False
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.dataBaseLabel)
        Me.principalPanel.Controls.Add(Me.dataBaseTextBox)
        Me.principalPanel.Controls.Add(Me.situacaoLabel)
        Me.principalPanel.Controls.Add(Me.fichaGridControl)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 310)
        Me.principalPanel.TabIndex = 5
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 308)
        Me.ShapeContainer1.TabIndex = 6
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 303)
        'FichaContagemTempoForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 346)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FichaContagemTempoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ficha de Contagem de Tempo [FichaContagemTempoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        CType(Me.fichaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fichaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents processarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents sairButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents dataBaseLabel As System.Windows.Forms.Label
    Friend WithEvents dataBaseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
    Friend WithEvents fichaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents fichaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colfichaPosicao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colfichaCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colfichaNOME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colfichaFUNCDESCR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colfichaDIAS_ANT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colfichaDIAS_ATUAL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colfichaFALTAS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colfichaTOTAL As DevExpress.XtraGrid.Columns.GridColumn
End Class
