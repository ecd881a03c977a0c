Partial Class EntidadeForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents diasAuxilioDoencaRPPSTextBox As System.Windows.Forms.TextBox
    Friend WithEvents calLicencaSaudeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents calDiasTrabalhadoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents calAuxilioDoencaIntegralCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents calAuxilioDoencaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents reajustaFGTSCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents reajustaRPPSCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents reajustaINSSCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents qtdQuinquenioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents faixaSalarialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dataNascCarHorMenCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dataAssinaturaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents assinaturaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents deducaoIdade2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents deducaoIdade1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents idade2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents idade1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents deducaoIdade4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents deducaoIdade3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents idade4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents idade3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents planoFamiliarTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents plaIndividual2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndividual1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndPorc2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents plaIndPorc1TextBox As System.Windows.Forms.TextBox
End Class
