Partial Class EntidadeForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents tetoIsencaoTextBox As TextBox
    Friend WithEvents deducaoDependenteTextBox As TextBox
    Friend WithEvents valorMinimoTextBox As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents tabIRRFDed2TextBox As TextBox
    Friend WithEvents tabIRRFDed1TextBox As TextBox
    Friend WithEvents tabIRRFAliq2TextBox As TextBox
    Friend WithEvents tabIRRFAliq1TextBox As TextBox
    Friend WithEvents tabIRRFRenda2TextBox As TextBox
    Friend WithEvents tabIRRFRenda1TextBox As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents tabIRRFDed4TextBox As TextBox
    Friend WithEvents tabIRRFDed3TextBox As TextBox
    Friend WithEvents tabIRRFAliq4TextBox As TextBox
    Friend WithEvents tabIRRFAliq3TextBox As TextBox
    Friend WithEvents tabIRRFRenda4TextBox As TextBox
    Friend WithEvents tabIRRFRenda3TextBox As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label33 As Label
    Friend WithEvents reciboComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents hollerithComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As Label
    Friend WithEvents incorporarRescisaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As Label
    Friend WithEvents tetoConstitucionalTextBox As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents salarioEsposaTextBox As TextBox
    Friend WithEvents salMinFederalTextBox As TextBox
End Class
