' Declares this report form's designer-generated part: its toolbar buttons, flyout panels, radio
' buttons, check boxes, group boxes and text or combo boxes, plus form-level state for the
' selection lists and the date parts that the form's other code reads and writes.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RelatorioGeralFuncionarioForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handler methods elsewhere in the partial class attach
    ''' through Handles clauses, and that wiring is lost if a field is renamed or WithEvents is
    ''' removed.
    ''' </summary>
    Friend WithEvents voltarRelatorioButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents localTrabalhoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents descricaoMotivoDesligamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ordemCategoriaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents rhControleGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FlyoutPanel2 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents desligadosVoltarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FlyoutPanel3 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl2 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents nomCpfAdmDemVoltarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparatorControl2 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents outrosFiltrosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents faixaSalarialNomeRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MediaIdadeRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents nomFuncFuncComProvAtivRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SeparFunTodosRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents cargoFuncaoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents provimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents audespCheckBox As CheckBox
    Friend WithEvents Label19 As Label
    Friend WithEvents funcoesAtivasCheckBox As CheckBox
    Friend WithEvents anualCargoFuncaoCheckBox As CheckBox
    Friend WithEvents periodoCovidRadioButton As RadioButton
    Friend WithEvents nomFuncFuncComProvAtivLotHistRadioButton As RadioButton

    ''' <summary>
    ''' These three fields are declared without a type, so they are Object and can hold any list;
    ''' code using them binds late.
    ''' </summary>
    Private secoesNaoSelecionadosList
    Private funcionariosNaoSelecionadosList
    Private fucaoNaoSelecionadosList
    ''' <summary>
    ''' These fields stay Nothing until assigned, so any code reading them before a selection is
    ''' made must allow for Nothing.
    ''' </summary>
    Private funcionariosSelecionados As IEnumerable(Of Integer)
    Private secoesSelecionadas As IEnumerable(Of Integer)
    Private funcoesSelecionadas As IEnumerable(Of Integer)
    ''' <summary>
    ''' These Integer date parts default to 0 until set, so a 0 means not yet filled.
    ''' </summary>
    Private Ano As Integer
    Private Mes As Integer
    Private dia As Integer
    Private AnoCovid As Integer
    Private MesCovid As Integer
    Private diaCovid As Integer
    Private ANO_TRABCovid As Integer
    Private MES_TRABCovid As Integer
    Private DIAS_TRABCovid As Integer
    Private DIA_TRABCovid As Integer
    ''' <summary>
    ''' Being Public and defaulting to Nothing, this value can be set by the caller before the form
    ''' is shown.
    ''' </summary>
    Public funcionarioInicial As String

End Class
