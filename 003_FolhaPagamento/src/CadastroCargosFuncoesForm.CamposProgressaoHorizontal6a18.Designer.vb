Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents faixa18ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents ano18ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa17ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents ano17ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa16ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents ano16ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa15ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents ano15ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa14ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents ano14ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa13ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents ano13ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa12ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents ano12ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa11ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents ano11ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents faixa10ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents ano10ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa9ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents ano9ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa8ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents ano8ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa7ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents ano7ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa6ProgHorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
End Class
