' Declares the controls of a Windows Forms window (a tab page, group boxes, a check box, a combo
' box, two buttons and PowerPacks rectangle frames) along with private state that all partial
' parts of the class share.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CadastroPensaoForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events, and assigning a
    ''' new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents pagamentoTabPage As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents portalTransparenciaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents contaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents tipoContaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents convenioPesquisaButton As System.Windows.Forms.Button
    Friend WithEvents contaPesquisaButton As System.Windows.Forms.Button
    ''' <summary>
    ''' PowerPacks shapes draw only after they are added to a ShapeContainer's shapes.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' Each of these keeps its type's default value until code in the class assigns it.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    Private pensao As CadastroPensao
    Private convenio As Convenio
    Private agencia As Agencia
End Class
