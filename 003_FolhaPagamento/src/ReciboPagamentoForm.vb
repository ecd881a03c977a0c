' Windows Forms form for payment receipts, built on types from the Business namespace. The
' constructor builds the controls, Dispose releases the component container before the base form,
' and the fields hold the form's calculation, period, selection and receipt-list state.
Imports Business

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form's Dispose runs even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, and may be Nothing if
            ' the designer created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents descricaoFuncaoInicialTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Being Public, these fields can be read and written from outside the form.
    ''' </summary>
    Public IndexTipoCalculo As Integer
    Public TipoCalc As String
    Public CodigoDescricaoItem As String
    Public CodigoFuncionario As String
    Public Ano As Integer
    Public Mes As Integer
    ''' <summary>
    ''' With no As clause, this field and the similar ones below are typed Object.
    ''' </summary>
    Dim Holerith
    Dim QtdQuinquenio As Boolean
    Dim Click As Integer = 0
    Public IDTipoCalculo As Integer
    Public IDTipoCal As Integer
    Dim WkEncerrado1 As Boolean
    Dim TipoRecibo As String
    Dim dt_nasc_carga_horaria_mensal
    Dim dtass
    Dim fxsal
    Dim Ass
    Dim WKFiltro As Boolean
    Dim MesAtual As String
    Dim AnoAtual As String
    Dim MesAniv As Integer
    Dim cod As Integer = 0
    Public gbtela As String = ""
    Dim WkErro As Boolean = False

    ''' <summary>
    ''' These selections start as Nothing, unlike the lists below, which are created empty when the
    ''' form is constructed.
    ''' </summary>
    Dim funcionariosSelecionados As IEnumerable(Of Integer)
    Dim secoesSelecionadas As IEnumerable(Of Integer)
    Dim funcoesSelecionadas As IEnumerable(Of Integer)

    Dim ContarTodos As New List(Of ReciboPagamento)

    Dim reciboPagamento As New ReciboPagamento
    Dim reciboList As New List(Of ReciboPagamento)
    Dim reciboListTotal As New List(Of ReciboPagamento)

    Dim relatorio As New RelatorioReciboPagamento
    Dim relatorioListTotal As New List(Of RelatorioReciboPagamento)

    Dim consultaCalculoList As New List(Of ConsultaCalculo)
    Dim itemList As New List(Of ConsultaCalculo)

End Class
