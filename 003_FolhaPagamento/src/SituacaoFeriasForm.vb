' Windows Forms form that gathers filter choices for a vacation-status query: work location and RH
' control text boxes, payment-limit check boxes and a minimum field. Selection state lives in
' form-level fields shared by the form's code. The constructor must build the controls before any
' use, and Dispose releases them.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SituacaoFeriasForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents localTrabalhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoLocalTrabalhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RHControleGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents rhControleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoRHControleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents limitePagamentoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents anterioPeriodoDigitadoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents noPeriodoDigitadoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents minimoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

#Region "Objetos de negocio"
    ''' <summary>
    ''' These three have no declared type, so they are Object and any use of them is late-bound.
    ''' </summary>
    Dim secoesNaoSelecionadosList
    Dim funcionariosNaoSelecionadosList
    Dim fucaoNaoSelecionadosList
    ''' <summary>
    ''' These remain Nothing until code assigns them.
    ''' </summary>
    Dim funcionariosSelecionados As IEnumerable(Of Integer)
    Dim secoesSelecionadas As IEnumerable(Of Integer)
    Dim funcoesSelecionadas As IEnumerable(Of Integer)

    Dim localTrabalhoNaoSelecionadosList As List(Of Integer)
    Dim rhControleNaoSelecionadosList As List(Of Integer)
    Dim rhResponsavelNaoSelecionadosList As List(Of Integer)
    Dim especialidadeNaoSelecionadosList As List(Of Integer)

    ''' <summary>
    ''' These lists start empty rather than Nothing, so items can be added straight away.
    ''' </summary>
    Dim controleFeriasList As List(Of ControleFerias) = New List(Of ControleFerias)
    Dim contFeriasList As List(Of ControleFerias) = New List(Of ControleFerias)
#End Region

    ''' <summary>
    ''' InitializeComponent creates the WithEvents controls; touching them before this call would
    ''' fail.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the components throws.
        Try
            ' When disposing is False, managed components are left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
