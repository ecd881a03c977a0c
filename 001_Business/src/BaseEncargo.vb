''' <summary>
''' Every field, including Codigo, Digito and Salario, is a String defaulting to Nothing.
''' </summary>
Public Class BaseEncargo
    Public Property Codigo As String
    Public Property Digito As String
    Public Property Funcionario As String
    Public Property Secao As String
    Public Property Descricao As String
    Public Property Salario As String

End Class
