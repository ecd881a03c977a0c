' Builds the form's state and teardown: six lists, one per record type, are created empty with
' each instance, and Dispose releases the designer components before the base form.
Imports Business

Partial Public Class Atuarial2020Form
    Inherits Form

    'Exigido pelo Windows Form Designer

    Private ativos As New List(Of AtuarialAtivos)
    Private aposentados As New List(Of AtuarialAposentados)
    Private pensionistas As New List(Of AtuarialPensionista)
    Private ativoFalecidos As New List(Of AtuarialAtivosFalecidosExonerados)
    Private aposentadoFalecidos As New List(Of AtuarialAposentadosFalecidos)
    Private pensionistaFalecidos As New List(Of AtuarialPensionistaFalecidos)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and only when the designer
            ' created them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
