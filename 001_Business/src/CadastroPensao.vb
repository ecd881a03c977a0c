''' <summary>
''' Carries one pension record as plain settable properties: identity and documents, address, phone
''' and email, section and provider codes, end date, banking details and three descriptive text
''' fields.
''' </summary>
Public Class CadastroPensao
    'Nome das colunas no banco de dados
    Public Property Codigo As Integer
    Public Property NOME As String
    ''' <summary>
    ''' Dates use Nullable(Of Date), so an unset date stays Nothing instead of defaulting to
    ''' Date.MinValue.
    ''' </summary>
    Public Property DataNascimento As Nullable(Of Date)
    Public Property DataAdmissao As Nullable(Of Date)
    Public Property CPF As String
    Public Property RG As String
    Public Property RGOrgao As String
    Public Property DataExpedicao As Nullable(Of Date)
    Public Property Qualificacao As Integer
    Public Property Especificar As String
    Public Property ENDERECO As String
    Public Property NUMERO As String
    Public Property Complemento As String
    Public Property BAIRRO As String
    Public Property CodigoCidadeIBGE As String
    Public Property CIDADE As String
    Public Property UF As String
    Public Property CEP As String
    Public Property EXT_CEP As String
    ''' <summary>
    ''' Phone parts and the bank number are Nullable(Of Integer): absent values stay Nothing, and
    ''' leading zeros cannot be held.
    ''' </summary>
    Public Property DDD As Nullable(Of Integer)
    Public Property TELEFONE As Nullable(Of Integer)
    Public Property celddd As Nullable(Of Integer)
    Public Property celfone As Nullable(Of Integer)
    Public Property EMail As String
    Public Property SECAO As Integer
    Public Property ProvedorPensao As Integer
    Public Property EncerraPensao As Nullable(Of Date)
    Public Property GerarTransparencia As Integer
    Public Property IDConvenios As Integer
    Public Property BCOPAGTO As Nullable(Of Integer)
    Public Property AGENCIA As String
    Public Property NROCONTA As String
    Public Property TipoConta As String
    Public Property ATIVID As String

    ''' <summary>
    ''' Plain strings; nothing here ties them to the codes above.
    ''' </summary>
    Public Property DescQualificacao As String
    Public Property DescricaoSecao As String
    Public Property NomeProvedor As String
End Class
