Partial Class EntidadeForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabPrevAliq2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrevAliq1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrevRenda2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrevRenda1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents tabPrevDed4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrevDed3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrevAliq4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrevAliq3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrevRenda4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrevRenda3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents tetoINSSCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RPPSAcimaTetoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents tetoFMSSTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents percFMSSTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents salFamValor2RPPSTextBox As System.Windows.Forms.TextBox
    Friend WithEvents salFamValor1RPPSTextBox As System.Windows.Forms.TextBox
    Friend WithEvents salFamRenda2RPPSTextBox As System.Windows.Forms.TextBox
    Friend WithEvents salFamRenda1RPPSTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents descAcima65TextBox As System.Windows.Forms.TextBox
End Class
