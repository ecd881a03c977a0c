''' <summary>
''' Carries six settings as unvalidated strings, leaving all parsing, checking and defaults to
''' callers.
''' </summary>
Public Class PadraoTransparencia
    Public Property Ordem As String

    Public Property TipoRelatorio As String

    Public Property Relacao As String

    Public Property Resumido As String

    Public Property IncluirReferencia As String

    Public Property Funcionario As String
End Class
