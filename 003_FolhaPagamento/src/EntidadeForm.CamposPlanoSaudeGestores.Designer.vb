Partial Class EntidadeForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents plaIndRenda2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndRenda1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents plaIndividual4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndividual3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndPorc4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndPorc3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndRenda4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndRenda3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents calcularValoresButton As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents plaFamiliar2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaFamiliar1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaFamiliar4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaFamiliar3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents planoIndividualTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents incluirButton As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents documentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents documentoVicePrefeitoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents vicePrefeitoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents documentoPrefeitoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents prefeitoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents gestoresGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents gestoresGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cargoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CadastroGestoresBindingSource As System.Windows.Forms.BindingSource
End Class
