' Constructs the form through the designer's InitializeComponent and keeps one instance plus one
' list for each of four Business entity types; disposal frees designer components, then the base
' form.
Imports Business
Partial Public Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim funcao As New FuncaoSecretaria
    Dim funcaoList As New List(Of FuncaoSecretaria)
    Dim item As New ItemBloqueadoFuncao
    Dim itemList As New List(Of ItemBloqueadoFuncao)
    Dim historico As New Business.HistoricoVagas
    Dim historicoList As New List(Of Business.HistoricoVagas)
    Dim cargos As New CargosFuncoes
    Dim cargosList As New List(Of CargosFuncoes)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and only when the designer
            ' created any.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
