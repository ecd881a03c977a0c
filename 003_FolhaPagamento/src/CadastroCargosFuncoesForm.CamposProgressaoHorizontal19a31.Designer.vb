Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents ano31ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents faixa30ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents ano30ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa29ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents ano29ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa28ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents ano28ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa27ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents ano27ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa26ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents ano26ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa25ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents ano25ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa24ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents ano24ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa23ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents ano23ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa22ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents ano22ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa21ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents ano21ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents faixa20ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents ano20ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa19ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents ano19ProgHorTextBox As System.Windows.Forms.TextBox
End Class
