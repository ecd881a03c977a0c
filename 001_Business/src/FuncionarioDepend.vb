''' <summary>
''' Plain data holder; DataNascimento is nullable, so it can be Nothing.
''' </summary>
Public Class FuncionarioDepend
    Public Property CODIGO As Integer
    Public Property NOME As String
    Public Property DataNascimento As Date?
End Class
