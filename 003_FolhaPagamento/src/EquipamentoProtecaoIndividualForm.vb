' Declares the designer-managed controls of a Windows Forms form: group boxes, a movement-type
' combo box, two date pickers, two selection buttons, and a DevExpress grid with its view, columns
' and a check editor. It also declares private fields for an operation value, one EPI with a list
' of EPI, and one PesquisaUsoEpi with a list of them.
Imports Business
Imports ClassesSentinela


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EquipamentoProtecaoIndividualForm
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach event handlers directly to each
    ''' control.
    ''' </summary>
    Friend WithEvents selecionarButton As System.Windows.Forms.Button
    Friend WithEvents saidaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents entradaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents movimentoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents tipoMovimentacaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents dataMovimentacaoDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents movimentoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents movimentoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colImageDelete2 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A DevExpress repository item is a shared editor that grid columns can use for in-place cell
    ''' editing.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents dataSubtituicaoDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents movimentacaoSelecionarButton As System.Windows.Forms.Button

#Region "Atriburos"

    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Keeps a single EPI apart from the epiList collection declared next.
    ''' </summary>
    Private epi As EPI
    Private epiList As List(Of EPI)
    ''' <summary>
    ''' Keeps a single PesquisaUsoEpi apart from the listUsoEpi collection declared next.
    ''' </summary>
    Private usoEpi As PesquisaUsoEpi
    Private listUsoEpi As List(Of PesquisaUsoEpi)

#End Region

End Class
