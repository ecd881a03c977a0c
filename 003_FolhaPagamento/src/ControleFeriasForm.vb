' Declares the controls and per-instance state fields that this partial form class keeps; none of
' the fields is given an initial value here.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These three text boxes hold dates as text, not as Date values.
    ''' </summary>
    Friend WithEvents dataDocumentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataConvocacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataCancelamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cancelarConvocacaoFeriasButton As System.Windows.Forms.ToolStripButton

    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' With no As clause, these fields are typed Object, so they accept any value and later use of
    ''' them is late-bound.
    ''' </summary>
    Private funcionariosNaoSelecionadosList
    Private fucaoNaoSelecionadosList
    Private rhResponsavelNaoSelecionadosList As List(Of Integer)
    Private funcionariosSelecionados As IEnumerable(Of Integer)
    Private funcoesSelecionadas As IEnumerable(Of Integer)
    Private RANDLE As Int32
    Private RANDLELancamento As Int32
    Private Item As Int32
    Private ItemLanc As Int32
    ''' <summary>
    ''' Declared Friend, so other code in the same assembly can read or set it.
    ''' </summary>
    Friend codigo As Integer
    Private Digito As Integer
    Private AqIni
    Private AqFim
    Private DataPagamento
    ''' <summary>
    ''' Unlike the untyped fields, this one starts at the Date default value rather than Nothing.
    ''' </summary>
    Private DataIni As Date
    Private SaldoC
    Private SaldoN
    Private QtFaltas
    Private QtAfastado
    Private QtAuxilio

End Class
