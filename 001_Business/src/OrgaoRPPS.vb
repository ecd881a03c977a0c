''' <summary>
''' Holds one entity's registration data: code, power, legal nature, company name, CNPJ, full
''' address, IBGE code and contacts.
''' </summary>
Public Class OrgaoRPPS
    Public Property CodigoEntidade As String
    Public Property Poder As String
    Public Property NaturezaJuridica As String
    Public Property RazaoSocial As String
    Public Property CNPJ As String
    Public Property CEP As String
    Public Property Endereco As String
    Public Property Numero As String
    Public Property BAIRRO As String
    Public Property Complemento As String
    Public Property CodigoIBGE As String
    Public Property Telefone As String
    Public Property EMail As String
    Public Property Orgao As String
    Public Property Celular As String
    ''' <summary>
    ''' Status is an integer and StatusDescricao is separate text. Nothing here keeps the two in
    ''' step.
    ''' </summary>
    Public Property Status As Integer
    Public Property StatusDescricao As String
End Class
