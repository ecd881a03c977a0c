Partial Class ItemForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents atuarialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents recalFinalCalculoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents recalBasePrevidenciaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents portTranpTotalBrutoLiquidoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents margConsigCompulsorioDVDCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents margConsignavelDVDCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents naoUnificaAuxDoencaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents portTranTotalMesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents calcuAuxDoeSomAcidTraCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents naoUnifLincMaterCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents naoCalAuxDoencaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents propTempServicoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents valItemIntCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents naoCalLincMatCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents oculHolWebCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents calculoAniversarioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents naoCalcula12CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents novCalcAniNovDezCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents naoPagaProAnoAdmCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents quantMesesAteMesAniCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents janCalAniJanFevCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents categoriaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents anivVinculo03TextBox As System.Windows.Forms.TextBox
    Friend WithEvents anivVinculo02TextBox As System.Windows.Forms.TextBox
    Friend WithEvents anivVinculo01TextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesAniversarioComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents calculaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents mesAniversarioLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OutrosParametrosGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents IncorporarSBCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents IncidenciasPage As System.Windows.Forms.TabPage
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents codIncPisPasepComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents tipoMediaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents pesquisaFeriasButton As System.Windows.Forms.Button
    Friend WithEvents pesquisaLicencaMaternidadeButton As System.Windows.Forms.Button
    Friend WithEvents pesquisa13SalarioButton As System.Windows.Forms.Button
    Friend WithEvents rescisaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents licencaMaternidadeComboBox As System.Windows.Forms.ComboBox
End Class
