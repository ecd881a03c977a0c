''' <summary>
''' Holds Banco, Agencia, Conta and related descriptive fields as auto-implemented properties with
''' no logic. Every field is a String except Selecionado, a Boolean defaulting to False.
''' </summary>
Public Class Agencia
    Public Property Banco As String
    Public Property BancoDescricao As String

    Public Property COD_BANCO As String

    Public Property Codigo As String
    Public Property Descricao As String

    Public Property NomeFantasia As String
    Public Property NomeAgencia As String
    Public Property Agencia As String
    Public Property Conta As String

    Public Property UF As String
    Public Property TransmitirDados As String
    Public Property Selecionado As Boolean

End Class
