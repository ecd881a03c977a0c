''' <summary>
''' Holds one flat record in public read/write auto-properties, with no logic, validation or links
''' between members, so keeping related values consistent is up to whoever fills it. Members of
''' value types start at their defaults (0, False, DateTime.MinValue), and String and Nullable
''' members start as Nothing.
''' </summary>
Public Class Transparencia

    Public Property Codigo As Integer

    Public Property CODFIRMA As Integer

    Public Property Anos As Integer

    Public Property Firma As Integer

    Public Property NOME As String

    Public Property NomeEmpresa As String

    Public Property Nomeacao As String

    ''' <summary>
    ''' Nullable, so Nothing can mark an absent date, unlike DataNascimento and DataAdmissao, which
    ''' cannot hold Nothing and read DateTime.MinValue when never set.
    ''' </summary>
    Public Property DataPublicacao As Nullable(Of DateTime)

    Public Property DataNascimento As DateTime

    Public Property DataAdmissao As DateTime

    Public Property PensaoJudicial As String

    Public Property SECAO As String

    Public Property DescricaoSecao As String

    Public Property Situacao As String

    Public Property DESCRICAO As String

    Public Property CGFUNCAO As String

    Public Property FuncaoConfianca As String

    Public Property FuncaoComissao As String

    ''' <summary>
    ''' Boolean flags default to False, so an unset record reads as not flagged.
    ''' </summary>
    Public Property FxSal_fc_Calc As Boolean

    Public Property Funcao As Integer

    Public Property TIPMOVTO As Integer

    Public Property DescricaoTipMovto As String

    Public Property FUNCDESCR As String

    Public Property Provimento As String

    Public Property DescricaoProvimento As String

    Public Property FaixaSalarial As String

    Public Property Referencia As String

    ''' <summary>
    ''' Held as String, so arithmetic on it needs parsing first, and nothing here checks its format.
    ''' </summary>
    Public Property ValorFaixa As String

    Public Property TIPSAL As String

    Public Property DescricaoTIPSAL As String

    Public Property JORESP As String

    Public Property CargaHoraria As String

    Public Property DescricaoCargo As String

    Public Property DescricaoFComissao As String

    Public Property HorasMensais As String

    Public Property SalarioFComissao As String

    Public Property Departamento As String

    Public Property FxSalFuncaoComissao As String

    Public Property CalculaComissionada As Boolean

    Public Property Ano As Integer

    Public Property Mes As Integer

    Public Property Estavel As String

    Public Property DataExercicio As Nullable(Of DateTime)

    ''' <summary>
    ''' Nothing means no value, which is distinct from zero. In VB, arithmetic on Nullable(Of
    ''' Decimal) yields Nothing when either operand is Nothing, so sums over these members need
    ''' If(x, 0) or GetValueOrDefault().
    ''' </summary>
    Public Property VencimentoRecibo As Nullable(Of Decimal)

    Public Property Vencimento As String

    Public Property Desconto As Nullable(Of Decimal)

    Public Property DescontosObrigatorios As Nullable(Of Decimal)

    Public Property DescontosFacultativos As Nullable(Of Decimal)

    Public Property AbatimentoRemuneratorio As Nullable(Of Decimal)

    Public Property INDENIZACOES As Nullable(Of Decimal)

    ''' <summary>
    ''' No member is derived from others, so totals such as this keep whatever was assigned and are
    ''' not recomputed when their parts change.
    ''' </summary>
    Public Property TotalBruto As Nullable(Of Decimal)

    Public Property TotalMes As Nullable(Of Decimal)

    Public Property TotalLiquido As Nullable(Of Decimal)

    Public Property TercoFerias As Nullable(Of Decimal)

    Public Property DescontoTotal As Nullable(Of Decimal)

    Public Property DescontoRecibo As Nullable(Of Decimal)

    Public Property Total As Nullable(Of Decimal)

    Public Property Item As Integer

    Public Property Valor As Nullable(Of Decimal)

    Public Property DescricaoItemVencimento As String

    Public Property DescricaoItemDesconto As String

    Public Property DescricaoItem As String

    Public Property Horas As String

    Public Property HorasVencimento As String

    Public Property HorasDesconto As String

    Public Property VincRais As String

    Public Property Jornada As String

    Public Property LocalTrabalho As Integer

    Public Property DescricaoLocalTrabalho As String

    Public Property RHControle As Integer

    Public Property RHResponsavel As Integer

    Public Property ENDERECO As String

    Public Property BAIRRO As String

    Public Property CIDADE As String

    Public Property UF As String

    Public Property CEP As String

    Public Property EXT_CEP As String

    Public Property DDD As String

    Public Property TELEFONE As String

    Public Property ATIVID As Integer

    Public Property DataDemissao As Nullable(Of DateTime)

    ''' <summary>
    ''' This is Nullable(Of Decimal), while SalarioLiquido and SalarioBase are String, so comparing
    ''' or combining them needs conversion.
    ''' </summary>
    Public Property SalarioBruto As Nullable(Of Decimal)

    Public Property SalarioLiquido As String

    Public Property SalarioBase As String
End Class
