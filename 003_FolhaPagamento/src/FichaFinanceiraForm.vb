' Declares the controls and per-instance state of a Windows Forms window built from standard and
' DevExpress controls: month check boxes, a checked list, a text box, two toolbar buttons and a
' grouped pair of check boxes. The form also holds query strings, a start and end year, a model
' number and several lists of Business.FichaFinanceira records, all kept for the form's lifetime.
' Construction runs designer initialization, and disposal releases the component container before
' the base form cleans up.
Imports DevExpress.XtraEditors
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FichaFinanceiraForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Nine month check boxes, declared here out of calendar order.
    ''' </summary>
    Friend WithEvents SetCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AgoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents JulCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents JunCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MaiCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AbrCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MarCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents JanCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FevCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents tipoCalculoCheckedListBoxControl As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents modelo1Button As System.Windows.Forms.ToolStripButton
    Friend WithEvents modelo2Button As System.Windows.Forms.ToolStripButton
    Friend WithEvents funcionarioExercicioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents funcionarioExercicioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents pagamentosRetroativoCheckBox As System.Windows.Forms.CheckBox

    Public TipoCalc As String
    Dim Sqlano As String = ""
    Dim Sql As String = ""
    Dim SqlAf As String = ""
    Dim AnIni As Integer
    Dim AnFim As Integer
    ''' <summary>
    ''' Starts at 2 for every new form instance until code changes it.
    ''' </summary>
    Dim Modelo As Integer = 2
    Dim CountAfast As Integer
    Dim funcionariosSelecionadosList
    Dim itemNaoSelecionadosList
    Dim vinculoSelecionadosList
    Dim fucaoNaoSelecionadosList
    Dim funcionariosSelecionados As IEnumerable(Of Integer)
    Dim itemSelecionados As IEnumerable(Of Integer)
    Dim vinculoSelecionados As IEnumerable(Of Integer)
    ''' <summary>
    ''' Two separate FichaFinanceira instances, each created when the form is constructed.
    ''' </summary>
    Dim valoresFicha As New Business.FichaFinanceira
    Dim fichaFinanceira As New Business.FichaFinanceira
    Dim ContarTodos As New List(Of Business.FichaFinanceira)
    Dim fichaList As New List(Of Business.FichaFinanceira)
    Dim fichaListTotal As New List(Of Business.FichaFinanceira)
    Dim consultaCalculoList As New List(Of Business.FichaFinanceira)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Components are released only on an explicit Dispose call, and only when the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
