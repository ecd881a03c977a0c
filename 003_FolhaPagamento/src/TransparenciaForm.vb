' Declares the controls and per-form state of a Windows Forms screen, together with its
' constructor and disposal. Each control is a Friend WithEvents field, so handler methods can
' attach to it with Handles clauses, and creating it is left to InitializeComponent, which the
' constructor runs. The selection, list and report fields start either empty or as Nothing, and
' the public calculation fields are set from outside the form. Dispose releases the components
' container and then hands off to the base form.
Imports Business
Imports GeneralUtilities
Imports AdmMotor
Imports System.Drawing.Printing
Imports Business.AppConfiguration
Imports Business.Constants
Imports Business.Validador
Imports System.Drawing
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TransparenciaForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to one of these fields moves any Handles-bound
    ''' handlers to that control, and Friend lets code anywhere in the assembly reach it.
    ''' </summary>
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents secaoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoSecaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents valorRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents incluiReferenciaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents resumidoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents efetivoComissionadoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents tipoRelatorio2RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio1RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tipoCalculoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents formaProvimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents relacaoCargoSalRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents relacaoNominalRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio11RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio10RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio9RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents folhaPagamentoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio5RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio8RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio7RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio4RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio3RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents comissionadoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents efetivoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio12RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio13RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoRelatorio14RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents LiquidoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TetoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents efetivoComissionado11GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents funcaoConfiancaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents funcaoComissaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cargoFuncaoCheckBox As System.Windows.Forms.CheckBox

#Region "Vars"

    ''' <summary>
    ''' Starts as False until some code sets it.
    ''' </summary>
    Dim filtroItem As Boolean
    ''' <summary>
    ''' Typed as Object, so any kind of list can be stored here, but a reader must cast it before
    ''' using its members.
    ''' </summary>
    Dim firmaNaoSelecionadosList As Object
    ''' <summary>
    ''' These IEnumerable fields start as Nothing, so code must assign or check them before
    ''' enumerating.
    ''' </summary>
    Dim funcoesSelecionadas As IEnumerable(Of Integer)
    Dim fucaoNaoSelecionadosList As Object
    Dim funcionariosNaoSelecionadosList As Object
    Dim funcionariosSelecionados As IEnumerable(Of Integer)
    Dim localTrabalhoSelecionados As IEnumerable(Of Integer)
    ''' <summary>
    ''' Unlike the As New lists further down, these List fields are Nothing until something assigns
    ''' them.
    ''' </summary>
    Dim localTrabalhoNaoSelecionadosList As List(Of Integer)
    Dim rhControleSelecionados As IEnumerable(Of Integer)
    Dim rhControleNaoSelecionadosList As List(Of Integer)
    Dim rhResponsavelSelecionados As IEnumerable(Of Integer)
    Dim rhResponsavelNaoSelecionadosList As List(Of Integer)

    ''' <summary>
    ''' These As New objects are built while the constructor runs, before InitializeComponent, so
    ''' they already exist when the controls are created.
    ''' </summary>
    Dim folhaPagamento As New Transparencia
    Dim transparencia As New Transparencia
    ''' <summary>
    ''' These lists start empty rather than Nothing, so they can be enumerated or added to straight
    ''' away.
    ''' </summary>
    Dim ContarTodos As New List(Of Transparencia)
    Dim reciboList As New List(Of Transparencia)
    Dim reciboListTotal As New List(Of Transparencia)
    Dim transparenciaList As New List(Of Transparencia)
    Dim transparenciaListTotal As New List(Of Transparencia)
    Dim relatorioFolha As New RelatorioFolhaPagamento
    Dim relatorioFolhaList As New List(Of RelatorioFolhaPagamento)
    Dim consultaCalculoList As New List(Of ConsultaCalculo)
    Dim padrao As New PadraoTransparencia
    Dim padraoTransparencia As New PadraoTransparencia
    Dim Sql As String = ""

    ''' <summary>
    ''' Public so the code that opens the form can set them, and each is 0 until it is assigned.
    ''' </summary>
    Public IDTipoCalculo As Int32
    Public IDTipoCal As Int32
    Public TipoCalc As String

#End Region

    ''' <summary>
    ''' InitializeComponent has to run before anything touches the WithEvents control fields, which
    ''' are Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is still disposed even if releasing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone, and the Nothing check covers a form with no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose releases the form's window handle and its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
