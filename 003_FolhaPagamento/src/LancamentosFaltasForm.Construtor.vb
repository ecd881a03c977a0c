' Sets up the form's starting state (two integer fields at zero, one Business.Faltas object, and
' empty lists of Faltas and Secao), builds its controls in the constructor, and releases the
' designer component container when disposed.
Partial Public Class LancamentosFaltasForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private Funcionario As Integer = 0
    Private Click As Integer = 0
    Private faltas As New Business.Faltas
    Private faltasList As New List(Of Business.Faltas)
    Private faltasRelatorioList As New List(Of Business.Faltas)
    Private faltasRelatList As New List(Of Business.Faltas)
    Public secaoList As New List(Of Business.Secao)

    ''' <summary>
    ''' InitializeComponent runs here so the designer-created controls exist once construction ends.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added no components, so it is disposed
            ' only when present and only on an explicit Dispose call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form still releases its resources even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
