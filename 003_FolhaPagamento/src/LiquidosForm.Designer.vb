<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LiquidosForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoSecaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents pensaoJudicialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents localAssinaturaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents todosItensCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents pensaoJudFuncCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents mostrarCPFCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dataNascimentoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents tipoVinculoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents secaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents agenciaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tipoCalculoCheckedListBoxControl As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents motivoAfastGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents funcaoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoAgenciaInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents vinculoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents secaoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents naoSepararRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents convenioSecaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents convenioRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents movimentoCheckBox As System.Windows.Forms.CheckBox

End Class
