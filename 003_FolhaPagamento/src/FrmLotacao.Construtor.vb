' Holds the designer-declared controls of a window form together with one
' Business.LotacaoHistorico object created per form instance. On construction it builds the
' controls and then attaches data binding, and on disposal it detaches that binding before
' releasing the component container. The same order has to hold in reverse: set up after the
' controls exist, and tear down before they are released.
Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents means any handler that uses a Handles clause on these fields follows whatever
    ''' control the field currently holds, so assigning a new control rewires those handlers.
    ''' </summary>
    Public WithEvents FraAguarde As System.Windows.Forms.Panel
    Public WithEvents codigoMunicipioTextBox As System.Windows.Forms.TextBox
    Public WithEvents codigoEntidadeTextBox As System.Windows.Forms.TextBox
    Public WithEvents descricaoCodMunLotadoTextBox As System.Windows.Forms.TextBox
    Public WithEvents descricaoCodEntLotadoTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents FraLotado As System.Windows.Forms.GroupBox
    Public WithEvents situacaoComboBox As System.Windows.Forms.ComboBox
    Public WithEvents dataHistoricoTextBox As System.Windows.Forms.TextBox
    Public WithEvents admissaoEntidadeTextBox As System.Windows.Forms.TextBox
    Public WithEvents matriculaEntidadeTextBox As System.Windows.Forms.TextBox
    Public WithEvents remunInfoEntidadeCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents CNPJEntidadeTextBox As System.Windows.Forms.TextBox
    Public WithEvents codigoMunTextBox As System.Windows.Forms.TextBox
    Public WithEvents codigoEntTextBox As System.Windows.Forms.TextBox
    Public WithEvents nomeMunicipioTextBox As System.Windows.Forms.TextBox
    Public WithEvents nomeEntidadeTextBox As System.Windows.Forms.TextBox
    Public WithEvents FraCedido As System.Windows.Forms.GroupBox
    Public WithEvents tipoAposentadoriaComboBox As System.Windows.Forms.ComboBox
    Public WithEvents FraAposentadoria As System.Windows.Forms.GroupBox
    Public WithEvents FraHistorico As System.Windows.Forms.GroupBox
    Public WithEvents FraCadastro As System.Windows.Forms.GroupBox
    Public WithEvents tipoCadastroComboBox As System.Windows.Forms.ComboBox
    Public WithEvents funcaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents funcaoCargoDescricaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents dataExercicioTextBox As System.Windows.Forms.TextBox
    Public WithEvents dataLotacaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents LblFuncao As System.Windows.Forms.Label
    Public WithEvents FraLotacao1 As System.Windows.Forms.GroupBox
    Public WithEvents cpfTextBox As System.Windows.Forms.TextBox
    Public WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Public WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Public WithEvents dataAdmissaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents todosRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents lotacaoRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents historicoRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents FraConsulta As System.Windows.Forms.GroupBox
    Public WithEvents LBLID As System.Windows.Forms.Label

    ''' <summary>
    ''' The field initializer runs before the constructor body, so this object already exists when
    ''' InitializeComponent and the binding setup run.
    ''' </summary>
    Private Lotacao As New Business.LotacaoHistorico

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' Called after InitializeComponent so the binding step finds the controls already created.
        VB6_AddADODataBinding()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, so managed members are touched only
        ' then and never from a finalizer.
        If Disposing Then
            ' Bindings are removed first, while the bound controls are still alive.
            VB6_RemoveADODataBinding()
            ' The container can be Nothing when the designer created no component needing it.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub
End Class
