' Declares the controls of a Windows Forms window, plus two private state fields that hold a value
' of type EnumHelper.OperacaoNet and a CadastroAutonomo instance.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CadastroAutonomoForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents tipoDadosContratuaisComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents atividadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ufCarteiraComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents geraSefipCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' PowerPacks RectangleShape controls are drawn only when placed inside a ShapeContainer.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NaoGeraEsocialCheckBox As CheckBox
    Friend WithEvents ShapeContainer3 As PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As PowerPacks.RectangleShape

    ''' <summary>
    ''' Private and without WithEvents, so only this class's own code can read or replace it.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet


    Private autonomo As CadastroAutonomo

End Class
