' Declares the designer-managed controls of a Windows Forms form, along with a few private state
' fields. The controls include DevExpress flyout panels, a grid column, radio-button and check-box
' options, toolbar cancel buttons, text boxes, labels, a combo box, and PowerPacks rectangles
' drawn inside shape containers. Every control is a Friend WithEvents field, so any code in the
' same assembly can reach it and handlers can attach with Handles clauses. The last fields hold an
' operation mode and integer counters kept outside the designer's control list.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declare Handles clauses on this field's events; reassigning the
    ''' field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents historicoPrincipalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ColDescricaoTipoAlteracao As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' DevExpress places a flyout's visible content in a FlyoutPanelControl, so each FlyoutPanel
    ''' here pairs with a FlyoutPanelControl field below it.
    ''' </summary>
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents principalFlyoutPanel As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons that share a parent container are mutually exclusive, so only one option in
    ''' each GroupBox can be checked at a time.
    ''' </summary>
    Friend WithEvents referenciaSalarialRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents padraoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents funcoesAtivasCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents audespCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cancelarRelatorioButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FlyoutPanel2 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents funcoesInativasRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents funcoesAtivasRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents funcaoTelaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents todasFuncoesRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents cancelarCarreiraRelButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A PowerPacks RectangleShape is not a control and is drawn only through a ShapeContainer,
    ''' which is why each principalFrame field sits beside its own container.
    ''' </summary>
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer7 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer8 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents provimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents historicoPrincipalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents vagasRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents vagasprovidasRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PatronalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' Only these fields lack WithEvents, so they carry form state rather than controls; the
    ''' Integer fields start at 0 until assigned.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    Private operacaoHistorico As OperacaoHistoricoNet
    Private Situacao As Integer
    Private HistoricoVagas As Integer
    Private IdHistorico As Integer
End Class
