''' <summary>
''' A plain data holder for one record: identity, documents, address, contact and job details, each
''' an auto-implemented property with no logic of its own. Any parsing, validation or formatting is
''' left to the code that fills or reads it.
''' </summary>
Public Class AberturaContaCSV
    Property Chapa As Integer
    Property Secao As Integer
    Property Nome As String
    Property CPF As String
    Property Naturalidade As String
    ''' <summary>
    ''' Nullable, so a missing date stays Nothing instead of taking Date's default value.
    ''' </summary>
    Property DataNascimento As Nullable(Of Date)
    Property Nacionalidade As Integer
    Property Sexo As String
    Property Situacao As Integer
    Property TipoDocumento As String
    Property NumeroDocumento As String
    Property OrgaoEmissor As String
    Property DataEmissao As Nullable(Of Date)
    Property EstadoCivil As String
    Property GrauInstrucao As Integer
    Property CapacidadeCivil As String
    Property CEP As String
    Property Logradouro As String
    Property Bairro As String
    Property Numero As String
    Property Complemento As String
    Property Cidade As String
    Property UF As String
    Property DDD As String
    Property Celular As String
    Property Email As String
    Property CodigoOcupacao As Integer
    Property InicioEmprego As Nullable(Of Date)
    Property NaturezaOcupacao As Integer
    ''' <summary>
    ''' Rendimento is kept as text, so callers must convert it before doing arithmetic.
    ''' </summary>
    Property Rendimento As String
    Property NivelCargo As String
End Class
