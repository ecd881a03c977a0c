''' <summary>
''' Holds one leave record keyed by company, firm and employee numbers. Inicio must hold a date,
''' while Retorno and several flags are Nullable and may be Nothing.
''' </summary>
Public Class Afastamento
    Property Empresa As Integer
    Property Firma As Integer
    Property Funcionario As Integer
    Property FuncionarioDigito As Integer
    Property Codigo As Integer
    Property Inicio As Date
    Property Retorno As Nullable(Of Date)
    Property Motivo As String
    Property Ferias As Nullable(Of Integer)
    Property SAL13 As Nullable(Of Integer)
    Property Periodo As Integer
    Property Tipo As Nullable(Of Integer)
    Property CodigoMotivo As String
    Property AdicionalTempoServico As Nullable(Of Integer)
    Property MotivoTipo As Nullable(Of Integer)
    ''' <summary>
    ''' Exclusao and TempoServico are strings, unlike the numeric fields around them.
    ''' </summary>
    Property Exclusao As String
    Property TempoServico As String
    ''' <summary>
    ''' A plain Boolean, so it reads False unless it is assigned.
    ''' </summary>
    Property NaoCalculo As Boolean
    Property CodigoESocial As String
    Property Licenca As Integer
    ' Set by the calculation for a leave that moves the employee's pay; no query fills it.
    Property Movimentacao As Boolean
End Class
