''' <summary>
''' Holds one benefit record as plain properties with no behavior. It carries the entity and insured
''' CPFs, start, end and payment dates, the benefit value and a numeric status with its text, which
''' nothing here keeps in step.
''' </summary>
Public Class BeneficioRPPS
    Public Property MatriculaBeneficio As Integer
    Public Property CNPJEntidade As String
    Public Property CPF As String
    Public Property DataNascimento As Date?
    Public Property InicioBeneficio As Date?
    Public Property RETORNO As Date?
    Public Property FimBeneficio As Date?
    Public Property DiasBeneficio As String
    Public Property ValorBeneficio As Decimal?
    Public Property IdPlanoBeneficio As String
    Public Property DataAtualizacaoValor As Date?
    ''' <summary>
    ''' MES and ANO are plain Integers, so an unset period reads as zero, unlike the nullable dates.
    ''' </summary>
    Public Property MES As Integer
    Public Property CodigoSegurado As Integer
    Public Property ANO As Integer
    Public Property CPFSegurado As String
    Public Property TipoBeneficio As Integer
    Public Property DataNascimentoPencionista As Date?
    Public Property Qualificacao As Integer?
    Public Property TipoDependencia As String
    Public Property Beneficio As String
    Public Property InicioPagamento As Date?
    Public Property Prorrogacao As Integer
    Public Property Status As Integer
    Public Property StatusDescricao As String
    Public Property DataAfastamento As Date?
End Class
