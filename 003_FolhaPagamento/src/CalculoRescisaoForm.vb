' Declares the controls and private fields of a Windows Forms form marked as designer-generated.
' The controls include a toolbar button, a main panel, group boxes with text boxes for dates and a
' calculation type with its lookup button, and a split button whose menu items sit among
' separators. It also declares a DevExpress grid with its view, repository editors, a
' BindingSource and ten grid columns. The private fields below hold decimals, dates, strings and
' integer identifiers, which no code in this file reads or sets.
Imports System.Data.SqlClient
Imports Business
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CalculoRescisaoForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, any handler attached to them with a Handles
    ''' clause moves to the new control if a field is reassigned.
    ''' </summary>
    Friend WithEvents informacaoButton As ToolStripButton
    Friend WithEvents principalPanel As Panel
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents dataFechamentoTextBox As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents dataPagamentoTextBox As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tipoCalculoDescricaoTextBox As TextBox
    Friend WithEvents tipoCalculoTextBox As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents tipoCalculoButton As Button
    Friend WithEvents ToolStripButton1 As ToolStripSplitButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents termoRescisaoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents termoHomologacaoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents termoQuitacaoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents demonstrativoLiquidacaoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents baseCalculo13ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents nomeTextBox As TextBox
    Friend WithEvents digitoTextBox As TextBox
    Friend WithEvents baseGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents baseGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckedComboBoxEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BaseCalculoRescisorioBindingSource As BindingSource
    Friend WithEvents colTipoBase As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCompetencia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricaoItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHVendes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colValvendes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodVendes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNomeBase As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDigito As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Clica is a String, so it is Nothing until something assigns it.
    ''' </summary>
    Private Clica As String
    ''' <summary>
    ''' A class-level Dim is private; Remun and the other Decimal fields start at zero, so reading
    ''' one before it is set gives 0 and raises no error.
    ''' </summary>
    Dim Remun As Decimal
    ''' <summary>
    ''' Unset DateTime fields hold DateTime.MinValue, which compares earlier than any real admission
    ''' or dismissal date.
    ''' </summary>
    Dim DataAdmissao, DataDemissao As DateTime
    Dim Total As Decimal

    Dim he_50 As Decimal
    Dim he_100 As Decimal
    ''' <summary>
    ''' Unlike the two dates above, DataAvisoPrevio is a String, so it starts as Nothing and needs
    ''' parsing before any date arithmetic.
    ''' </summary>
    Dim DataAvisoPrevio As String

    Dim TipoCalc As String
    ''' <summary>
    ''' IdTipoCalculo and IdMovimento are Integers that read as 0 until assigned.
    ''' </summary>
    Dim IdTipoCalculo As Integer

    Dim Base As Decimal
    Dim JORESP As Decimal
    Dim Salario As Decimal
    Dim HRAS As Decimal

    Dim IdMovimento As Integer

End Class
