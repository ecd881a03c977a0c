''' <summary>
''' Holds an employee's personal, document, job, bank and contract data alongside the code,
''' descriptions, quantity and value of a single item. Every member is an auto-implemented property,
''' and the class has no logic of its own. Callers fill and read the values directly, and nothing
''' checks them or keeps them consistent with each other.
''' </summary>
Public Class FuncionarioValores
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property Digito As String
    Public Property UF As String
    Public Property Cidade As String
    Public Property CEP As String
    Public Property Endereco As String
    Public Property Bairro As String
    Public Property DDD As String
    Public Property Telefone As String
    ''' <summary>
    ''' Nullable so that an unknown birth date stays Nothing instead of defaulting to Date's minimum
    ''' value, which would look like a real date.
    ''' </summary>
    Public Property DataNascimento As Nullable(Of Date)
    Public Property CBO As String
    Public Property PIS As String
    Public Property CPF As String
    Public Property RG As String
    Public Property CTPS As String
    Public Property SerieCTPS As String
    Public Property UFCTPS As String
    Public Property Sexo As String
    ''' <summary>
    ''' Numeric section code; its text lives separately in SecaoDescricao, and nothing here keeps
    ''' the two in step.
    ''' </summary>
    Public Property Secao As Integer
    Public Property SecaoDescricao As String
    Public Property Funcao As Integer
    Public Property FuncaoDescricao As String
    Public Property FuncaoComissao As String
    Public Property FuncaoComissaoDescricao As String
    ''' <summary>
    ''' Commission start and end dates are plain strings, unlike the other dates, so no parsing or
    ''' validation happens here.
    ''' </summary>
    Public Property FuncaoComissaoDataInicial As String
    Public Property FuncaoComissaoDataFinal As String
    Public Property DataAdmissao As Nullable(Of Date)
    Public Property FaixaSalarial As String
    ''' <summary>
    ''' An unset salary reads as 0, so zero cannot be told apart from a missing value.
    ''' </summary>
    Public Property Salario As Decimal
    Public Property CargaHorariaMensal As Integer
    Public Property DataDemissao As Nullable(Of Date)
    Public Property Agencia As String
    Public Property Conta As String
    Public Property Vinculo As Integer
    Public Property CargaHorariaSemanal As Integer
    Public Property TipoPrevidencia As String
    Public Property TipoConta As String
    Public Property RegimeJuridico As String
    Public Property LocalTrabalho As Integer
    Public Property LocalTrabalhoDescricao As String
    Public Property GrauInstrucao As String
    Public Property EstadoCivil As String
    Public Property RacaCor As String
    Public Property PortadorDeficiencia As String
    Public Property Nacionalidade As String
    Public Property PensaoJudicial As String
    Public Property Atividade As String
    Public Property NaturezaAdmissao As String
    Public Property AnoConcurso As String
    Public Property NumeroConcurso As String
    Public Property DescricaoConcurso As String
    Public Property ProvimentoFuncao As String
    ''' <summary>
    ''' Only one item fits per instance, so several items for the same employee require several
    ''' instances.
    ''' </summary>
    Public Property ItemCodigo As Integer
    Public Property ItemDescricao As String
    Public Property ItemDescricaoResumida As String
    Public Property ItemQuantidade As Decimal
    Public Property ItemValor As Decimal
End Class
