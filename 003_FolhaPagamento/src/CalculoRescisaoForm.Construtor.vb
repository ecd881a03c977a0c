' Defines a Windows Forms window that holds the input controls for a termination calculation,
' along with the business objects and lists that back them. Instance field initializers create the
' business objects and empty lists before the constructor body calls InitializeComponent, so every
' control and list exists before any event handler can touch them. Each form instance owns its own
' objects and lists, so two open forms never share state. Dispose releases the component container
' and then hands off to the base form.
Partial Public Class CalculoRescisaoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are declared WithEvents so that methods can attach to their events through Handles
    ''' clauses. They are Public, so any code holding a reference to the form can read or change
    ''' them.
    ''' </summary>
    Public WithEvents avisoTextBox As System.Windows.Forms.TextBox
    Public WithEvents baseCalculoFinsRescTextBox As System.Windows.Forms.TextBox
    Public WithEvents remMesAntAfastTextBox As System.Windows.Forms.TextBox
    Public WithEvents baseCalculadaTextBox As System.Windows.Forms.TextBox
    Public WithEvents baseCalculoFeriasPropTextBox As System.Windows.Forms.TextBox
    Public WithEvents baseCalculo13TextBox As System.Windows.Forms.TextBox
    Public WithEvents basePrev13TextBox As System.Windows.Forms.TextBox
    Public WithEvents baseCalculoLicPreTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Public WithEvents salarioAvisoPrevioIndenizadoCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents sobreFeriasVencidasDobroCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents feriasVencidasDobroCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents ferias13sobreAvisoPrevioCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents licencaPremioCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents avisoPrevioIndeEmpreCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents desmarcarTodosCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents dataDesligamentoTrabCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents salarioProporcionalCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents feriasProporcionaisCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents feriasVencidasCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents sobreFeriasVencidasCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents sobreFeriasPropCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents anexoIPortariaRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents anexoRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents anexoIRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents rescisaoProfessorEventualCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents media13CheckBox As System.Windows.Forms.CheckBox
    Public WithEvents manterCalculoMesCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents dataAvisoPrevioCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label

    ''' <summary>
    ''' These are public string fields that outside code can set on the form; they start
    ''' initialised, so they are never Nothing when the form is first used.
    ''' </summary>
    Public gbtela As String = ""
    Public gbtela_aux As String = ""
    ''' <summary>
    ''' These objects are created once per form instance when it is constructed, so every method of
    ''' the form works on the same three objects for the form's whole lifetime.
    ''' </summary>
    Private empresa As New Business.Empresa
    Private firma As New Business.Firma
    Private marcacao As New Business.MarcacaoCalculoRescisorio

    ''' <summary>
    ''' Every list starts empty instead of Nothing, so code can Add to it or loop over it without a
    ''' null check, even before any data is loaded.
    ''' </summary>
    Private itemList As List(Of Business.Item) = New List(Of Business.Item)
    Private funcionarioList As List(Of Business.Funcionario) = New List(Of Business.Funcionario)
    Private funcaoList As List(Of Business.Funcao) = New List(Of Business.Funcao)
    Private lancamentoMensalList As List(Of Business.LancamentoMensal) = New List(Of Business.LancamentoMensal)
    Private lancamentoFixoList As List(Of Business.LancamentoFixo) = New List(Of Business.LancamentoFixo)
    Private baseCalculoList As List(Of Business.BaseCalculo) = New List(Of Business.BaseCalculo)
    Private baseCalculoRescisorioList As List(Of Business.BaseCalculoRescisorio) = New List(Of Business.BaseCalculoRescisorio)
    Private afastamentoList As List(Of Business.Afastamento) = New List(Of Business.Afastamento)
    Private advertenciasList As List(Of Business.Advertencias) = New List(Of Business.Advertencias)
    Private bloqueioList As List(Of Business.Bloqueio) = New List(Of Business.Bloqueio)
    Private secaoList As List(Of Business.Secao) = New List(Of Business.Secao)
    Private faixaSalarialList As List(Of Business.FaixaSalarial) = New List(Of Business.FaixaSalarial)

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Child components are released only when Disposing is True, which is the explicit Dispose
        ' path; on the finalizer path Disposing is False and this block is skipped.
        If Disposing Then
            ' This guard skips the call when no component container was ever created, which avoids
            ' a NullReferenceException.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own window resources are released
        ' whether or not Disposing is True.
        MyBase.Dispose(Disposing)
    End Sub

End Class
