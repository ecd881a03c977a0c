Partial Class EntidadeForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents horasMesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pisoSalarialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents esquerdaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents topoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents verbaVereadorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents verbaPresidenteCamaraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents verbaVicePrefeitoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents verbaPrefeitoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents anuenioLimiteFaltasTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents anuenioLimiteAnosTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents anuCalTempoAnteriorComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents porcAnuenioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents sextaPartePorcTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents sextaParteQuantAnosTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents limiteAnosTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents sobrepoeAdicionalComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents inicioTempoServicoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents geraSaldoNegativoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents relTerminoLancFixoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents calcDiferCargaHorariaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents calcPropFuncComCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents calDiasTrabalhadoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents diasAuxilioDoencaRGPSTextBox As System.Windows.Forms.TextBox
End Class
