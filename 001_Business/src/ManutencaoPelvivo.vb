''' <summary>
''' Carries values as a flat set of public read-write auto-properties, with no constructor,
''' validation or logic of its own. Each property therefore starts at its type's default until a
''' caller assigns it: Nothing for strings and nullable types, 0 for Integer and Decimal, False for
''' Boolean, and Date.MinValue for Date.
''' </summary>
Public Class ManutencaoPelvivo
    Public Property Codigo As Integer
    Public Property Digito As Integer
    Public Property NOME As String
    Public Property NomeMae As String
    ''' <summary>
    ''' Unlike the Date? properties further down, these two cannot hold Nothing. An unassigned value
    ''' reads as Date.MinValue, so a check for a missing date must compare against that value.
    ''' </summary>
    Public Property DataNascimento As Date
    Public Property DataAdmissao As Date
    Public Property PensaoJudicial As String
    Public Property CODTAB As Integer
    ''' <summary>
    ''' This one is nullable, so an absent value stays Nothing, whereas CODTAB or CGFUNCAO would
    ''' read as 0.
    ''' </summary>
    Public Property SECAO As Integer?
    Public Property DESCRICAO As String
    Public Property SecaoDescricao As String
    Public Property Categoria As String
    Public Property CGFUNCAO As Integer
    Public Property FUNCDESCR As String
    Public Property TIPMOVTO As Integer
    Public Property TipoMovimento As String
    Public Property MOVTO As Integer
    Public Property Provimento As String
    Public Property DescricaoProvimento As String
    ''' <summary>
    ''' This and several later amount-like properties (ValorFaixa, SalarioFComissao, SalarioLiquido,
    ''' SalarioBase) are typed String. Any arithmetic on them needs parsing first, and their format
    ''' is whatever the caller supplied.
    ''' </summary>
    Public Property FaixaSalarial As String
    Public Property ValorFaixa As String
    Public Property FuncaoComissao As String
    Public Property DescricaoCargo As String
    Public Property DescricaoFComissao As String
    Public Property SalarioFComissao As String
    Public Property Departamento As String
    Public Property FxSalFuncaoComissao As String
    Public Property FxSal_fc_Calc As String
    Public Property MostrarSegunda As String
    Public Property Ano As Integer
    Public Property Mes As Integer
    ''' <summary>
    ''' This is Decimal? while Vencimento below is a String. The class does not link the two, so
    ''' assigning one leaves the other unchanged.
    ''' </summary>
    Public Property VencimentoRecibo As Decimal?
    Public Property Vencimento As String
    ''' <summary>
    ''' Being a non-nullable Decimal, an unset value and a real zero look the same, unlike the
    ''' Decimal? amounts around it.
    ''' </summary>
    Public Property RemuneracaoMesAnterior As Decimal
    Public Property Desconto As Decimal?
    Public Property DescontoRecibo As Decimal?
    Public Property Total As Decimal?
    Public Property Item As Integer
    Public Property Valor As Decimal?
    Public Property DescricaoItemVencimento As String
    Public Property DescricaoItemDesconto As String
    Public Property DescricaoItem As String
    Public Property Horas As Decimal?
    Public Property HorasVencimento As String
    Public Property HorasDesconto As String
    Public Property VincRais As String
    Public Property Jornada As Integer?
    Public Property LocalTrabalho As Integer
    Public Property DescricaoLocalTrabalho As String
    Public Property ENDERECO As String
    Public Property Numero As String
    Public Property BAIRRO As String
    Public Property CIDADE As String
    Public Property UF As String
    Public Property CEP As String
    Public Property NroProf As String
    Public Property SerieProf As String
    Public Property UFPROF As String
    Public Property EXT_CEP As String
    Public Property DDD As String
    Public Property TELEFONE As String
    ''' <summary>
    ''' Defaults to False when never assigned, so an unassigned object reads as False here.
    ''' </summary>
    Public Property ATIVID As Boolean
    ''' <summary>
    ''' As a Date?, an unset value stays Nothing and can be told apart from any real date.
    ''' </summary>
    Public Property DataDemissao As Date?
    Public Property DataAvisoPrevio As Date?
    Public Property SalarioBruto As Decimal?
    Public Property Insalubridade As Decimal?
    Public Property AdicionalNoturno As Decimal?
    Public Property ValorPatronal As Decimal?
    Public Property ValorFuncional As Decimal?
    Public Property SalarioLiquido As String
    Public Property SalarioBase As String
    Public Property PIS As String
    Public Property CBO As String
    Public Property CPF As String
    Public Property VantagemFixa As Decimal?
    Public Property VantagemVariavel As Decimal?
    Public Property ComplementoMensalUniao As String
    Public Property Observacao As String
    Public Property TipoContrato As String
    Public Property TipoContratoDescricao As String
    Public Property DescricaoFGTS As String
    Public Property CODAFAST As String
    Public Property BCOPAGTO As Integer?
    Public Property COD_BANCO As String
    Public Property Agencia As String
    Public Property NROCONTA As String
    Public Property RG As String
    Public Property DEMFGTS As String
    Public Property Maquina As String
    Public Property usuario As String
    ''' <summary>
    ''' DateTime is the same type as Date in Visual Basic, so an unset value also reads as
    ''' Date.MinValue.
    ''' </summary>
    Public Property datahora As DateTime
    Public Property coletivo As Integer?
    Public Property hhmm As String
    ''' <summary>
    ''' No check ties these two together, so CompetenciaIni may be later than CompetenciaFim, or
    ''' only one of them may be set.
    ''' </summary>
    Public Property CompetenciaIni As Date?
    Public Property CompetenciaFim As Date?
    Public Property TipoAto As Integer?
    Public Property NroAto As String
    Public Property AnoAto As Integer?
    Public Property DataAto As Date?
    Public Property OBS As String
    Public Property ReferenciaItem As String
    Public Property CLASSE As String
    Public Property Tipo As String
    Public Property PENSAO As Integer
    Public Property DIGPENSAO As Integer
    Public Property CODPENSAO As Integer
    Public Property DecimoTerceiro As String
    Public Property DataInicio As Date?
    Public Property LIMITE As Date?
    Public Property QUANTIDADE As Integer
    Public Property PARCELAS As Integer
    Public Property Chapa As Integer
    Public Property Lei191 As Integer
    Public Property Lei As String
    ''' <summary>
    ''' These are independent of DataInicio, LIMITE and the Competencia pair. Assigning one range
    ''' does not fill in or check the others.
    ''' </summary>
    Public Property DataIni As Date?
    Public Property DataFim As Date?
End Class
