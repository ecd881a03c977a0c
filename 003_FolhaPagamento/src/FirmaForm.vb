' Declares one part of the partial class FirmaForm: the form's WinForms controls and PowerPacks
' shapes as WithEvents fields, a designer component container, and four private fields of form
' state.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FirmaForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-managed components whose lifetime is tied to the form rather than to any
    ''' single control.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring each control WithEvents lets methods of the class bind to its events with Handles
    ''' clauses, and assigning a new object to the field moves those bindings to it.
    ''' </summary>
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents deduzirApenasImpostoCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' PowerPacks shapes are not controls, so each RectangleShape must be hosted in a
    ''' ShapeContainer; that is why every frame field comes paired with a container field.
    ''' </summary>
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents codigoEstabelecimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame6 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RPPSDeduzSalarioMaternidadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents backupDiarioAutomaticoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents pesquisaCNAEButton As System.Windows.Forms.Button
    Friend WithEvents descricaoCNAETextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents FuncionalComplementarTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PatronalComplementarTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DiferencaTetoComplementarCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents DataComplementarTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents RPPSdeficitAtuarialValorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents RPPSPatronalValorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame3 As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' These four fields are not designer controls and are not set here, so each starts at its
    ''' language default (the enum's zero value, Nothing and False) and keeps its value for the life
    ''' of the form.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    Private firmaAtual As Business.Firma
    Private bloqueandoAtuarial As Boolean
    Private bloqueandoPatronal As Boolean
End Class
