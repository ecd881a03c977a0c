''' <summary>
''' Plain holder for a code, a Senha string and a nullable date.
''' </summary>
Public Class LiberacaoSistema
    Public Property Codigo As String

    Public Property Senha As String

    Public Property Data As Date?

End Class
