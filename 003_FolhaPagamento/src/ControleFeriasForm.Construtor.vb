' Builds the form and releases its designer components on disposal, and declares per-instance
' objects and lists, each created new and empty when the form is instantiated.
Imports Business
Imports DevExpress.XtraEditors
Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form
    Dim controle As New ControleFerias
    Dim controleList As New List(Of ControleFerias)
    Dim ContarTodos As New List(Of ControleFerias)
    Dim controleFeriasVerificacao As New ControleFeriasVerificacao
    Dim feriasLancamentoList As New List(Of FeriasLancamento)
    Dim feriasLancamento As New FeriasLancamento
    Dim tbControleFerias As New TbControleFerias
    Dim LancamentoMensalList As New List(Of LancamentoMensal)

    ''' <summary>
    ''' InitializeComponent runs first so the designer-created controls exist before anything else
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on explicit disposal, not from a finalizer; components
            ' may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, base disposal still runs even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
