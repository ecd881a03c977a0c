' Declares the fields of a Windows Forms form: DevExpress grid columns with an in-place check
' editor, Visual Basic PowerPacks rectangle shapes inside shape containers, check boxes, text
' boxes and labels, plus the form's own state such as the current operation, integer codes and a
' public file dialog. Because the class is Partial and marked designer-generated, its declarations
' can be split across several blocks that compile into one type.
Imports Business
Imports System.Resources
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EntidadeForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods handle these columns' events through Handles clauses; each field
    ''' stays Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCargo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricaoCargo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDocumento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColImagemDelete As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A DevExpress repository item is an editor template that grid columns can share to edit cells
    ''' in place.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    ''' <summary>
    ''' A PowerPacks RectangleShape draws only inside a ShapeContainer, and one container can host
    ''' several shapes.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer7 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame7 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents principalFrame6 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents devolverINSSCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents DtSegregacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents prim15DiaNaoTribCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents dataTetoFMSInssTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape

    Public FileDialog As OpenFileDialog

    ''' <summary>
    ''' As an enum field it holds zero until assigned.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet


    Private codigo As Integer
    ''' <summary>
    ''' With no As clause this is typed Object under Option Strict Off, so its uses are late-bound;
    ''' it starts as Nothing.
    ''' </summary>
    Private codigoGestor

    ''' <summary>
    ''' Also typed Object for lack of an As clause, starting as Nothing.
    ''' </summary>
    Private CargoAnterior

    ''' <summary>
    ''' Public, so code outside the form can set it; it starts at 0.
    ''' </summary>
    Public ExistenteGridGestores As Integer

End Class
