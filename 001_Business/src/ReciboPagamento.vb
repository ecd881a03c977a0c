''' <summary>
''' A flat, mutable holder of auto-implemented properties with no methods, validation or derived
''' values, so each property only keeps what a caller assigns. Nothing keeps related values
''' consistent: Total, for example, is never computed from VencimentoRecibo and DescontoRecibo.
''' </summary>
Public Class ReciboPagamento
    Public Property Codigo As Integer
    Public Property DIGITO As Integer
    Public Property NOME As String
    Public Property CPF As String
    Public Property RG As String

    ''' <summary>
    ''' These Date properties are non-nullable, so an unassigned one reads as Date.MinValue
    ''' (1/1/0001, midnight) rather than Nothing, and callers must test for that value to detect
    ''' "not set".
    ''' </summary>
    Public Property DataNascimento As Date
    Public Property DataAdmissao As Date
    Public Property DataEmissao As Date

    ''' <summary>
    ''' Unlike the other dates, DTFGTS is Nullable, so it stays Nothing until assigned and readers
    ''' should check HasValue before using Value.
    ''' </summary>
    Public Property DTFGTS As Date?
    Public Property PensaoJudicial As String
    Public Property SECAO As String
    Public Property DESCRICAO As String
    Public Property CGFUNCAO As String
    Public Property FUNCDESCR As String
    Public Property FaixaSalarial As String
    Public Property COD_BANCO As String
    Public Property BancoDescricao As String
    Public Property BCOPAGTO As String
    Public Property AGENCIA As String
    Public Property NROCONTA As String
    Public Property FuncaoComissao As String
    Public Property DescricaoFComissao As String
    Public Property SalarioFComissao As String
    Public Property Departamento As String
    Public Property FxSalFuncaoComissao As String
    Public Property FxSal_fc_Calc As String
    Public Property MostrarSegunda As String

    ''' <summary>
    ''' DTAADMISSAO is a separate store from DataAdmissao; assigning one leaves the other at
    ''' Date.MinValue.
    ''' </summary>
    Public Property DTAADMISSAO As Date
    Public Property MSG As String

    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property NomeMes As String

    ''' <summary>
    ''' VencimentoRecibo (Decimal?, Nothing until set) and Vencimento (String) are independent, and
    ''' no conversion links them.
    ''' </summary>
    Public Property VencimentoRecibo As Decimal?
    Public Property Vencimento As String

    ''' <summary>
    ''' Desconto and DescontoRecibo likewise hold text and Decimal? separately, with no
    ''' synchronization.
    ''' </summary>
    Public Property Desconto As String
    Public Property DescontoRecibo As Decimal?

    ''' <summary>
    ''' Total defaults to Nothing, while Item defaults to 0, so an unset Item cannot be told apart
    ''' from an explicit 0.
    ''' </summary>
    Public Property Total As Decimal?
    Public Property Item As Integer
    Public Property Valor As String
    Public Property DescricaoItemVencimento As String
    Public Property DescricaoItemDesconto As String

    Public Property DescricaoItem As String

    Public Property Horas As String

    Public Property HorasVencimento As String
    Public Property HorasDesconto As String

    Public Property Referencia As String
    Public Property Endereco As String
    Public Property Numero As String
    Public Property Cidade As String
    Public Property UF As String

    Public Property ValorExtenso As String

    Public Property TipoPrev As String
    Public Property VincRais As String
    Public Property LocalTrabalho As String
    Public Property DescricaoLocalTrabalho As String
    Public Property Especialidade As String
    Public Property DescricaoEspecialidade As String
    Public Property RHResponsavel As String
    Public Property DescricaoRHResponsavel As String
    Public Property RHControle As String
    Public Property DescricaoRHControle As String

    Public Property Observacao As String
    Public Property Nivel As String
    Public Property Classe As String
    Public Property Padrao As String
    Public Property NomeBanco As String
    Public Property BASE As String
    Public Property INSS As String
    Public Property FGTS As String
    Public Property IRRF As String
    Public Property SalarioBase As String
    Public Property ValorFGTS As String
    Public Property PREV As String
    Public Property FXIRRF As String
    ''' <summary>
    ''' QtdQuinquenio defaults to 0; the String properties around it default to Nothing.
    ''' </summary>
    Public Property QtdQuinquenio As Integer
    Public Property CodTab As String

End Class
