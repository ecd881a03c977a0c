''' <summary>
''' Holds an organisation's identity, address and contacts followed by a responsible person's
''' documents and contacts; every field but Codigo is a string. DadosSindicato and DadosResponsavel
''' are stored on their own, and nothing here rebuilds them when the individual fields change.
''' </summary>
Public Class Sindicato
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property Fantasia As String
    Public Property CodigoEntidade As String
    Public Property CNPJ As String
    Public Property TipoContribuicao As String
    Public Property TelSindicato As String
    Public Property Endereco As String
    Public Property Numero As String
    Public Property Complemento As String
    Public Property Bairro As String
    Public Property Cep As String
    Public Property Cidade As String
    Public Property UF As String
    Public Property Email As String
    Public Property DadosSindicato As String
    Public Property NomeResponsavel As String
    Public Property RG As String
    Public Property CPF As String
    Public Property TelResponsavel As String
    Public Property Celular As String
    Public Property EmailResponsavel As String
    Public Property DadosResponsavel As String
End Class
