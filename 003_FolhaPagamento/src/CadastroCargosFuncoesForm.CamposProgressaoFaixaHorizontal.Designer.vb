Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents faixa8ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents ano8ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa7ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents ano7ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa6ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents ano6ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa5ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents ano5ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa4ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents ano4ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa3ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents ano3ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa2ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents ano2ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa1ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents ano1ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label

    Friend WithEvents faixa35ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents ano35ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa34ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents ano34ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa33ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents ano33ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa32ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents ano32ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa31ProgHorTextBox As System.Windows.Forms.TextBox
End Class
