' Builds the form's designer controls on construction, starts three empty per-instance lists, and
' on disposal releases designer components before the base form.
Imports Business

Partial Public Class EstagioProbatorioForm
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim estagioProbatorioList As List(Of EstagioProbatorio) = New List(Of EstagioProbatorio)
    Dim funcionarioProgressaoList As List(Of FuncionarioEstagioProbatorio) = New List(Of FuncionarioEstagioProbatorio)
    Dim ItemList As List(Of Item) = New List(Of Item)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
