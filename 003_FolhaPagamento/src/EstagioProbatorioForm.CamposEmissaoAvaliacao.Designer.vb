Partial Class EstagioProbatorioForm
    Inherits System.Windows.Forms.Form

    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents comprovanteButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirAvaliacaoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabEstagioProbatorio As System.Windows.Forms.TabControl
    Friend WithEvents tabEmissao As System.Windows.Forms.TabPage
    Private WithEvents principalPanel As System.Windows.Forms.Panel

    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents modeloComboBox As System.Windows.Forms.ComboBox

    Private WithEvents codigoFuncionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoFuncionarioFinalTextBox As System.Windows.Forms.TextBox

    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoVinculoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoVinculoTextBox As System.Windows.Forms.TextBox

    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents tabResultado As System.Windows.Forms.TabPage
    Friend WithEvents panelResultadoAvaliacao As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents promovidoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents tipoAvaliacaoComboBox As System.Windows.Forms.ComboBox
    Private WithEvents dataFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents seqTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label27 As System.Windows.Forms.Label
    Private WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabProgressao As System.Windows.Forms.TabPage
    Friend WithEvents PanelProgressao As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents mesTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoLocalTrabalhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoLocalTrabalhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoRHControleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoRHControleTextBox As System.Windows.Forms.TextBox
End Class
