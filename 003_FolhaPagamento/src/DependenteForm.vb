Imports EnumHelper
Imports Business
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DependenteForm
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label18 As Label
    ''' <summary>
    ''' Power Packs shapes draw only inside a ShapeContainer, so gridFrame and principalFrame show
    ''' only while ShapeContainer1 stays on the form and holds them.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents gridFrame As PowerPacks.RectangleShape
    Friend WithEvents principalFrame As PowerPacks.RectangleShape
    Friend WithEvents colIncapacitadoTrabalho As DevExpress.XtraGrid.Columns.GridColumn

    '============================================
    'Atributos de classe
    '============================================
    Dim funcionariosNaoSelecionadosList          'Funcionarios nao selecionados para associacao um a um do tipo associacao
    ''' <summary>
    ''' Declared as IEnumerable, so the assigned value may be a deferred query that runs again on
    ''' each enumeration. Copy it to a list if the selection must stay fixed after its source
    ''' changes.
    ''' </summary>
    Dim funcionariosSelecionados As IEnumerable(Of Integer)  'funcionarios selecionados para associacao um a um
    Dim operacao As OperacaoNet

    ''' <summary>
    ''' Holds the earlier employee value as text and starts as Nothing until first assigned.
    ''' </summary>
    Dim funcionarioAnterior As String

    ''' <summary>
    ''' Both Integer fields start at 0 until assigned.
    ''' </summary>
    Dim Digito As Integer
End Class
