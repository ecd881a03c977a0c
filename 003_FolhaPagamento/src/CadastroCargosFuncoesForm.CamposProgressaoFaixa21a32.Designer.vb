Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents faixa32ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ano32ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa31ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ano31ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents faixa30ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ano30ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa29ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ano29ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa28ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ano28ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa27ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents ano27ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa26ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents ano26ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa25ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ano25ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa24ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ano24ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa23ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ano23ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa22ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents ano22ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa21ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents ano21ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
End Class
