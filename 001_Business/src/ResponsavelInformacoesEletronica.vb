''' <summary>
''' Holds a responsible person's identity, contact, validity period and address. Tipo is a plain
''' Integer rather than TipoDescricao, so the enum values 0 (CNPJ), 1 (CEI) and 2 (CPF) must be cast
''' when reading or writing it. CPF is a separate string field. Area codes, phone numbers and both
''' dates are nullable.
''' </summary>
Public Class ResponsavelInformacoesEletronica

    Public Enum TipoDescricao
        CNPJ = 0
        CEI = 1
        CPF = 2
    End Enum

    Public Property Codigo As String
    Public Property NomeResponsavel As String
    Public Property DataNascimento As Date
    Public Property Tipo As Integer
    Public Property NumeroDocumento As String
    Public Property CPF As String
    Public Property RG As String
    Public Property OrgaoEmissor As String
    Public Property Email As String
    Public Property DDDCelular As Nullable(Of Integer)
    Public Property Celular As Nullable(Of Integer)
    Public Property DDD As Nullable(Of Integer)
    Public Property Telefone As Nullable(Of Integer)
    Public Property DataInicio As Nullable(Of Date)
    Public Property DataTermino As Nullable(Of Date)
    Public Property CEP As String
    Public Property Logradouro As String
    Public Property Numero As String
    Public Property Complemento As String
    Public Property Bairro As String
    Public Property Cidade As String
    Public Property UF As String

End Class
