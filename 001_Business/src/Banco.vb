''' <summary>
''' Has the same fields as Agencia minus COD_BANCO and Selecionado, all String properties with no
''' validation or behavior.
''' </summary>
Public Class Banco
    Public Property Banco As String
    Public Property BancoDescricao As String
    Public Property Codigo As String
    Public Property Descricao As String

    Public Property NomeFantasia As String
    Public Property NomeAgencia As String
    Public Property Agencia As String
    Public Property Conta As String

    Public Property UF As String
    Public Property TransmitirDados As String


End Class
