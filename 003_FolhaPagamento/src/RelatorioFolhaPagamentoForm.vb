' A Windows Forms partial class for a payroll report form that holds the designer-declared option
' controls, the disposal logic and the form's working state. The state includes public
' calculation-type fields, SQL text, selected and unselected ID sets, and report and calculation
' lists. The constructor only runs InitializeComponent.
Imports Business
Imports System.Data.SqlClient
Imports Sistema

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RelatorioFolhaPagamentoForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose, when disposing is True, and
            ' only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to a
    ''' field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents dataAdmissaoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents apenasLiquidoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents apenasBrutoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents folhaResumidaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents brutoLiquidoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents brutoLiquidoResumidoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents secaoInvalidaButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents naturezaAdmissãoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cargoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents previdenciaFec13SalarioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents folhaEducacaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents funcaoRadioButton As System.Windows.Forms.RadioButton


    ''' <summary>
    ''' These public fields can be set from outside the form and are zero until assigned.
    ''' </summary>
    Public IDTipoCalculo, IDTipoCal As Integer
    Public TipoCalc As String


    Private Sqlano As String = ""
    Private Sql As String = ""
    Dim filtroItem As Boolean
    ''' <summary>
    ''' These fields are Object, so member calls on them are late-bound, and they are Nothing until
    ''' assigned.
    ''' </summary>
    Dim secoesNaoSelecionadosList,
        funcionariosNaoSelecionadosList,
        fucaoNaoSelecionadosList,
        itemNaoSelecionadosList As Object


    ''' <summary>
    ''' Unlike the lists created with New below, this list and the sequences after it stay Nothing
    ''' until code assigns them.
    ''' </summary>
    Private localTrabalhoNaoSelecionadosList As List(Of Integer)
    Private funcionariosSelecionados,
            secoesSelecionadas,
            funcoesSelecionadas,
            itemSelecionados,
            localTrabalhoSelecionados As IEnumerable(Of Integer)


    ''' <summary>
    ''' Each form instance gets its own fresh entity and list objects, created when the form is
    ''' constructed.
    ''' </summary>
    Dim folhaPagamento As New RelatorioFolhaPagamento
    Dim ContarTodos As New List(Of RelatorioFolhaPagamento)
    Dim reciboList As New List(Of RelatorioFolhaPagamento)
    Dim reciboListTotal As New List(Of RelatorioFolhaPagamento)
    Dim relatorioFolha As New RelatorioFolhaPagamento
    Dim relatorioFolhaList As New List(Of RelatorioFolhaPagamento)
    Dim relatorioSecao As New List(Of RelatorioFolhaPagamento)
    Dim secaoInvalida As New RelatorioFolhaPagamento
    Dim consultaCalculoList As New List(Of ConsultaCalculo)

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
