Partial Class TrabalhadorAdmissaoForm
    Inherits System.Windows.Forms.Form

    Public WithEvents processoTextBox As System.Windows.Forms.TextBox
    Public WithEvents indicativoAdmissaoComboBox As System.Windows.Forms.ComboBox
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents admissaoTabPage As System.Windows.Forms.TabPage
    Public WithEvents descricaoFatoTextBox As System.Windows.Forms.TextBox
    Public WithEvents clausulaCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Frame15 As System.Windows.Forms.GroupBox
    Public WithEvents trabalhoIntermitenteCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents teletrabalhoCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents trabalhoParcialCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Frame14 As System.Windows.Forms.GroupBox
    Public WithEvents tipoContratoComboBox As System.Windows.Forms.ComboBox
    Public WithEvents _Label26_17 As System.Windows.Forms.Label
    Public WithEvents Frame13 As System.Windows.Forms.GroupBox
    Public WithEvents dataTerminoTextBox As System.Windows.Forms.TextBox
    Public WithEvents dataTerminoLabel As System.Windows.Forms.Label
    Public WithEvents _SSTab3_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents hipoteseLegalComboBox As System.Windows.Forms.ComboBox
    Public WithEvents tipoInclusaoComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents _SSTab3_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents tempoParcialComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents _SSTab3_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents SSTab3 As System.Windows.Forms.TabControl
    Public WithEvents duracaoContratoTabPage As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
End Class
