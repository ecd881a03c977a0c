' Declares the controls and private state of a Windows Forms window. The controls are DevExpress
' grid columns with check-box and text repository editors, a binding source, a progress bar, and
' three rectangle frames, each drawn through its own PowerPacks shape container. The private
' fields hold business objects along with string and Object working values, and nothing in this
' declaration assigns any of them.
Imports Business
Imports EnumHelper

Imports System.Drawing.Printing
Imports System.Resources
Imports Microsoft.Win32
Imports DevExpress.XtraGrid.Columns
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EstagioProbatorioForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can attach event handlers directly to each
    ''' column.
    ''' </summary>
    Friend WithEvents colQtdBom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQtdReg As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQtdIns As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDigito As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObservacao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataProgressao As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item is an editor template that a grid column can use in place of its default
    ''' editor; this one is a check box.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents FuncionarioBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSalario As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProximoSalario As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFaixaSalarial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProximaFaixaSalarial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RelatorioProgressBar As DevExpress.XtraEditors.ProgressBarControl
    ''' <summary>
    ''' A RectangleShape is drawn only inside a ShapeContainer, so each frame below is paired with
    ''' the container declared just above it.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame3 As Microsoft.VisualBasic.PowerPacks.RectangleShape

    'objeto de controle das operações realizadas nos dados
    Private operacao As OperacaoNet

    ''' <summary>
    ''' These are form-level fields, so whatever is assigned to them lasts as long as the form
    ''' instance rather than a single handler call.
    ''' </summary>
    Private estagioProbatorio As EstagioProbatorio
    Private progressao As Progressao
    Private historicoFaixa As HistoricoFaixa
    Private funcionario As FuncionarioEstagioProbatorio
    Private item As Item

    Private Sequencia As String
    Private digito As String
    Private codigoAnt As Integer
    Private SQL As String
    Private trib As String
    Private Fmes As String
    Private status As String
    ''' <summary>
    ''' Declared As Object, so these fields accept any value and member access on them is
    ''' late-bound.
    ''' </summary>
    Private AnoRef, MesRef As Object
    Private ProximaFaixaSalarial As String
    Private Datamodelo As Object

End Class
