Partial Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents faixa20ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents ano20ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa19ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents ano19ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa18ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ano18ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa17ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents ano17ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa16ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents ano16ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa15ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents ano15ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa14ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents ano14ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa13ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents ano13ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa12ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents ano12ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa11ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents ano11ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents faixa10ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents ano10ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixa9ProgFaixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents ano9ProgFaixaTextBox As System.Windows.Forms.TextBox
End Class
