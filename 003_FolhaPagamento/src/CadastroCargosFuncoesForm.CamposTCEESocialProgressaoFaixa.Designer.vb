Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents dataVigenciaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tipoCadastroGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents funcaoConfiancaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents beneficioPrevidenciarioRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents cargoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents funcaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents eSocialPanel As System.Windows.Forms.Panel
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents dedicacaoExclusivaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents contagemEspecialComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents acumuloCargoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents progressaoFaixaPanel As System.Windows.Forms.Panel
    Friend WithEvents faixa40ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ano40ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa39ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ano39ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa38ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ano38ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa37ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ano37ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa36ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ano36ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa35ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ano35ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa34ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents ano34ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa33ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ano33ProgFaixaTextBox As System.Windows.Forms.TextBox
End Class
