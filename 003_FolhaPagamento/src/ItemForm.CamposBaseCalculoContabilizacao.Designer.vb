Partial Class ItemForm
    Inherits System.Windows.Forms.Form

#Region "Componentes Visuais"

    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents baseCalculoPage As System.Windows.Forms.TabPage
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents parametroBaseCalculoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents itemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents baseSalRefCarEfetivoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents baseCalCompeAnteriorCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents baseCalculoNuncaMenorSalMinCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents valorBaseIntegralRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents valorBaseProporcionalRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents baseGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents baseGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricaoItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemBase As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProporcional As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents baseCalculoPanel As System.Windows.Forms.Panel
    Dim WithEvents baseCalculoToolStrip As System.Windows.Forms.ToolStrip
    Dim WithEvents novoBaseButton As System.Windows.Forms.ToolStripButton
    Dim WithEvents salvarBaseButton As System.Windows.Forms.ToolStripButton
    Dim WithEvents excluirBaseButton As System.Windows.Forms.ToolStripButton
    Dim WithEvents cancelarBaseButton As System.Windows.Forms.ToolStripButton
    Dim WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents contabilizacaoTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents receitaOrcamentariaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoElementoDespesaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents digitoFornecedorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents digitoFichaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents elementoDespesaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoFichaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents fichaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoFornecedorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents fornecedorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lancamentoReceitaOrcamenComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents fichaReceitaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents digitoFichaReceitaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoFichaReceitaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents fichaReceitaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cancelarEmpenhoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents empenhoComboBox As System.Windows.Forms.ComboBox

#End Region

End Class
