' Holds the state of a Windows Forms window: designer-managed controls, lists of Business objects,
' and many scalar working fields that the class's other members share. Dispose releases the
' components container before letting the base Form clean up. The constructor calls
' InitializeComponent. Every WithEvents control field holds Nothing until it is assigned, so no
' control can be touched before that point.
Imports BS = Business
Imports DAOBase

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the components container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True). When
            ' disposing is False, managed objects are left alone, and a Nothing container is
            ' skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form runs last, after the form's own container has been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a different control to one
    ''' of these fields moves those handlers onto the new instance.
    ''' </summary>
    Friend WithEvents TipoCalculoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents funcionarioProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents MovtoIncorpTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MesIncorpTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AnoIncorpTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MvtoIncorpLabel As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tipoCalculoButton As System.Windows.Forms.Button
    Friend WithEvents pagamentosRetroativoCheckBox As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Created together with the form, so it is never Nothing at first. Because it is Public, code
    ''' outside the form can read it or replace it.
    ''' </summary>
    Public empresa As New Business.Empresa
    Dim firma As New Business.Firma
    Dim contar As Integer
    Dim result As Boolean
    ''' <summary>
    ''' The array has no size here and stays Nothing until something assigns it, so indexing it
    ''' earlier throws.
    ''' </summary>
    Dim bloqueados() As String
    Dim funcs As String = ""

    Dim AD_IRRF As Decimal
    Dim AdiantamentoIRRFAtual As Decimal
    Dim AD_INSS As Decimal
    Dim AD_FMSS As Decimal
    Dim AD_GERAL1 As Decimal
    Dim AD_GERAL2 As Decimal
    Dim DescontosFerias As Decimal
    Dim DescontoFeriasIncideIRRF As Decimal
    Dim SalarioFC As Decimal
    Public DiasAuxilioDoenca As Integer
    ''' <summary>
    ''' The field has three states: Nothing, True and False. Nothing stays separate from an explicit
    ''' False.
    ''' </summary>
    Dim geraSaldoNegativo As Nullable(Of Boolean)

    ''' <summary>
    ''' The field is Public and starts at 0 until outside code or the form sets it.
    ''' </summary>
    Public chapa As Long = 0
    Public gbrecalcular As String

    ' variável que representa o tipo de cálculo
    Dim calculando As String
    Public Incorpora As String
    Public TipoCalc As String

    Dim TipoCalculo As String
    Dim Bloqueado As String
    Dim Horas As Decimal
    Dim Total As Decimal
    Dim RMA As Integer
    Dim ProMaternidade As String
    Dim TotalAfast As String
    Dim TotalAfastM As String
    Dim TotalAfastProMat As String
    Dim TotalReal As Decimal
    Dim DiasAfast As Integer
    Dim DiasAfast15NaoTrib As Integer
    Dim DiasSaude As Integer
    Dim DiasMaternidade As Integer
    Dim DiasProMaternidade As Integer
    Dim DiasSaudeComissao As Integer
    Dim DiasAfastComissao As Integer
    Dim TRABALHOU As Integer
    Dim TRABALHOU_13 As Integer
    Dim TRABALHOUCOMISSAO As Integer

    ''' <summary>
    ''' Each list is created up front, so all of them start empty instead of Nothing. The Public
    ''' ones can be filled by code outside the form.
    ''' </summary>
    Dim funcionarioList As New List(Of Business.Funcionario)
    Dim itemList As New List(Of Business.Item)
    Public lancamentoMensalList As New List(Of Business.LancamentoMensal)
    Public lancamentoFixoList As New List(Of Business.LancamentoFixo)
    Public faixaSalarialList As New List(Of Business.FaixaSalarial)
    Public secaoList As New List(Of Business.Secao)
    Public funcaoList As New List(Of Business.Funcao)
    Public baseCalculoList As New List(Of Business.BaseCalculo)
    Public afastamentoList As New List(Of Business.Afastamento)
    Public advertenciasList As New List(Of Business.Advertencias)
    Public bloqueioList As New List(Of Business.Bloqueio)
    Dim lancamentoMensalAtual As Business.LancamentoMensal
    Dim lancamentoFixoAtual As Business.LancamentoFixo
    Dim lancamento13Atual As Business.Lancamento13
    Dim lancamentoRescisorioAtual As Business.LancamentoRescisorio
    ''' <summary>
    ''' Because the field is declared As Object, its members can be reached only through a cast or
    ''' late binding.
    ''' </summary>
    Dim funcionariosNaoSelecionadosList As Object
    ''' <summary>
    ''' These sequences stay Nothing until they are assigned.
    ''' </summary>
    Dim funcionariosSelecionados As IEnumerable(Of Integer)
    Dim secoesSelecionadas As IEnumerable(Of Integer)
    Dim itensSelecionados As IEnumerable(Of Integer)

    Dim Trab As Long
    ''' <summary>
    ''' The initializer assigns 0, so the field starts with HasValue True and a value of 0, not
    ''' Nothing.
    ''' </summary>
    Dim valorTrab As Nullable(Of Decimal) = 0
    Dim movativa As Boolean

    Dim FXIRRF As Decimal
    Dim FXINSS As Decimal
    Dim ItemPensao As String
    Dim Base As Decimal
    Dim Dias114 As String
    Dim JORESP As Decimal
    Dim CodFuncao As Integer

    Public gbfxsal As String
    Public fxSal As String
    ''' <summary>
    ''' Unlike valorTrab, this field has no initializer, so it starts as Nothing (HasValue False).
    ''' </summary>
    Dim mesesProporcional13 As Nullable(Of Decimal)

    Dim movimentacaoativaGlobal As Boolean
    Dim pode As String
    Dim WAFAST As String
    Dim WMESAFAST As Integer

    Dim ANO_TRAB As Integer
    Dim MES_TRAB As Integer
    Dim DIAS_TRAB As Integer
    Dim DIA_TRAB As Integer
    Dim wkDIA As String

    Dim rDiasFerias As Integer
    Dim rDiasFeriasPecunia As Integer
    Dim HRAS As Decimal
    Dim vlrintegro_itemanterior As Boolean
    Dim aux_doe As Boolean
    Dim lic_pat As Boolean
    Dim pro_mat As Boolean
    Dim CodvendesAnt As Integer

    Dim SalMaternidade As Decimal
    Dim SalAuxilioDoenca As Decimal

    Dim Calc13 As String
    Dim HMOVTO As Decimal
    Dim CALCULANDOPENSAO As String

    Dim Valor As Decimal
    Dim VALOR_ADICIONAL As Decimal

    Dim dia As Integer
    Dim mes As Integer
    Dim ano As Integer

    Dim FQuinquenio As String
    Dim FaixaPosterior As Integer
    Dim QTD As Integer
    Dim FXANOS As Decimal
    Dim FXMESES As Integer
    Dim FXPORC As Decimal

    Dim HorasProp13 As Decimal
    Dim BaseBP As Decimal

    Dim canccalc As Boolean

    Dim ValorTetoConstitucional As Decimal
    Dim ValorAfast15NaoTrib As Decimal

    Dim FxIni As String

    Dim SalarioF As Decimal
    Dim SalarioM As Decimal
    Dim VSF As Decimal

    Dim QuinquenioPosterior As Integer

    Dim CalculouMediaLP As String
    Dim ValorMediaFerias As Decimal
    Dim ValorMediaLicencaPremio As Decimal

    Dim BASE1 As Decimal
    Dim BASE2 As Decimal

    Dim ChapaMultVincPrev As Integer
    Dim ChapaMultVincIRRF As Long

    Dim Porc1 As Decimal
    Dim Porc2 As Decimal

    Dim VALOR_DESC As Decimal
    Dim PREV1 As Decimal
    Dim IRRFMultiploVinc As Decimal

    Public SPMBaseCalculo As Decimal

    Dim horasTempo As Decimal
    Dim minutosTempo As Decimal
    Dim segundosTempo As Decimal
    Dim tempoDeCalculo As Decimal

    Public gbtela As String = ""
    Public gbtela_aux As String = ""
    Public IdTipoCalculo As Integer

    Dim InconsistenciaCalculo As Integer
    Dim ResumoCalculo As String
    Dim MotAfast As String = ""

    Dim IdMovimento As Integer

    ''' <summary>
    ''' The explicit 0 matches the Integer default.
    ''' </summary>
    Dim GravaIRRFBase As Integer = 0

    ''' <summary>
    ''' The field holds a fresh Business.Item from construction onward.
    ''' </summary>
    Dim CODIVENDES As New Business.Item
    Dim TipoFerias As Integer

    Public covid19 As Integer
    Public IDTipoCal As Integer
    Dim HorasAvisoPrevio As Decimal
    Dim TotalAvisoPrevio As Decimal

    ''' <summary>
    ''' The field is Public and created with the form, so outside code can read or replace it before
    ''' the form uses it.
    ''' </summary>
    Public CalculoRescisaoForm As New Business.MarcacaoCalculoRescisorio

    ''' <summary>
    ''' The field starts at 0, the same as an Integer's default.
    ''' </summary>
    Dim INSSOutraEmpresaMaiorqueTeto As Integer = 0

    ''' <summary>
    ''' The designer's InitializeComponent runs first, so every control field is assigned before the
    ''' form is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
