' Declares the state behind a selection form. It holds two DevExpress grids, one for firms and one
' for vínculos, each with a grid view and a binding source. Public lists of business entities are
' kept alongside. Two further sets of Integer code lists hold the selection made on each category.
Imports Business.Funcionario
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SelecaoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing until something assigns a container; nothing in these declarations creates
    ''' one.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The firm grid control, its view and its binding source are declared WithEvents, so methods
    ''' elsewhere in the partial class can attach to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents firmaGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents firmaGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FirmaBindingSource As BindingSource
    Friend WithEvents colSelecionado2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome1 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The vínculo grid uses the same control, view and binding-source pattern as the firm grid.
    ''' </summary>
    Friend WithEvents vinculoGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents vinculoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents VinculoBindingSource As BindingSource
    Friend WithEvents colCodigo2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSelecionado3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProvimento As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' These entity lists are Public fields, so code outside the form can assign them directly;
    ''' each starts as Nothing until assigned.
    ''' </summary>
    Public especialidadeList As List(Of Business.Especialidade)
    Public rhResponsavelList As List(Of Business.RHResponsavel)
    Public rhControleList As List(Of Business.RHControle)
    Public localTrabalhoList As List(Of Business.LocalTrabalho)
    Public itemList As List(Of Business.Item)
    Public funcaoList As List(Of Business.Funcao)
    Public secaoList As List(Of Business.Secao)
    Public firmaList As List(Of Business.Firma)
    Public vinculoList As List(Of Business.Vinculo)
    Public funcionarioList As List(Of Business.Funcionario)
    Public gbtela As String
    Public alimentou As Integer

    ''' <summary>
    ''' The selection fields are typed as IEnumerable(Of Integer). A deferred LINQ query stored in
    ''' one is therefore re-evaluated on every enumeration, not snapshotted.
    ''' </summary>
    Private selecaoFuncionarioList As IEnumerable(Of Integer)
    Private selecaoFirmaList As IEnumerable(Of Integer)
    Private selecaoFuncaoList As IEnumerable(Of Integer)
    Private selecaoVinculoList As IEnumerable(Of Integer)

    ''' <summary>
    ''' Each list holds the Integer codes of one tab's entries that were left unselected (for
    ''' sections, functions and employees, the checked ones). For items, workplaces, HR controls and
    ''' people in charge, a save with nothing unchecked leaves the list Nothing, as if never filled.
    ''' </summary>
    Public secoesNaoSelecionadosList As List(Of Integer)
    Public fucaoNaoSelecionadosList As List(Of Integer)
    Public funcionariosNaoSelecionadosList As List(Of Integer)
    Public itemNaoSelecionadosList As List(Of Integer)
    Public localTrabalhoNaoSelecionadosList As List(Of Integer)
    Public RHControleNaoSelecionadosList As List(Of Integer)
    Public RHResponsavelNaoSelecionadosList As List(Of Integer)
    Public especialidadeNaoSelecionadosList As List(Of Integer)
    Public firmaNaoSelecionadosList As List(Of Integer)
    ''' <summary>
    ''' This list is named for selected codes, unlike every other list in this group.
    ''' </summary>
    Public vinculoSelecionadosList As List(Of Integer)

End Class
