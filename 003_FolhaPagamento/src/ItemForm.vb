' Declares the controls of an item-editing window and a few private state fields, as one part of a
' designer-generated partial form class. Each control is a Friend WithEvents field, so handlers in
' the class can attach to its events with Handles clauses, and other code in the same assembly can
' reach it. The Imports let members of EnumHelper and Business be used without qualification.
Imports EnumHelper
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ItemForm
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents empenhoLabel As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents subElementoPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' The GridControl hosts the GridView and paints it. The GridColumn fields after it become
    ''' visible only once they are added to a view's Columns collection.
    ''' </summary>
    Friend WithEvents subElementoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents subElementoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colSubElemento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipMovto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItem1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents tipoMovimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents descricaoSubelementoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents subelementoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents DIRFTabPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A PowerPacks RectangleShape is drawn only while it sits in a ShapeContainer's shape
    ''' collection, so each frame field here is paired with its own container.
    ''' </summary>
    Friend WithEvents ShapeContainer7 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame6 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents comprovanteRendimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents eSocialTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ShapeContainer8 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame7 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents eConsignadoTabPage As System.Windows.Forms.TabPage
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ShapeContainer9 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame8 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents eConsignadoFrame As System.Windows.Forms.GroupBox
    Friend WithEvents itemPensaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ManutençãoCompetenciaESocialToolStripMenuItem As ToolStripMenuItem

#Region "Variaveis locais/Construtor"

    ''' <summary>
    ''' These state fields are Private, unlike the Friend controls, so only code in this class can
    ''' read or replace them.
    ''' </summary>
    Private operacao As OperacaoNet

    Private operacaoBase As OperacaoBaseNet
    Private operacaoSubElemento As OperacaoSubElementoNet
    ''' <summary>
    ''' A Boolean field starts as False until some code assigns it.
    ''' </summary>
    Private ItemSistema As Boolean


    ''' <summary>
    ''' Because this field is typed As Object, member access on it is late-bound, which compiles
    ''' only with Option Strict Off. It holds Nothing until something is assigned.
    ''' </summary>
    Private gridInicio As Object

#End Region

End Class
