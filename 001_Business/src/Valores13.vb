''' <summary>
''' Carries one employee's payroll figures: identifying codes and month, plus bases and amounts for
''' FGTS, employee and employer social security, administrative fee, actuarial rate, deduction,
''' maternity and family pay, income tax and complementary pension. Most fields are nullable, so a
''' missing value stays distinct from zero. Mes and the four complementary-pension fields default to
''' 0. TipoPrevidencia is a plain Integer, not the enum.
''' </summary>
Public Class Valores13

    Public Property Funcionario As Integer?
    Public Property Digito As Integer?
    Public Property Secao As Integer?
    Public Property VinculoRais As Integer?
    Public Property BaseFGTS As Decimal?
    Public Property FGTS As Decimal?
    Public Property BasePrevidencia As Decimal?
    Public Property ValorPatronal As Decimal?
    Public Property ValorFuncional As Decimal?
    Public Property ValorTaxaAdministrativa As Decimal?
    Public Property TipoPrevidencia As Integer?
    Public Property Movimento As Integer?
    Public Property Deducao As Decimal?
    Public Property TaxaAtuarial As Decimal?
    Public Property BasePrevidenciaFunc As Decimal?
    Public Property VrSalMat As Decimal?
    Public Property VrSalFam As Decimal?
    Public Property BaseIR As Decimal?
    Public Property Mes As Integer
    Public Property BasePrevComplementarFunc As Decimal
    Public Property BaseprevComplementarPatro As Decimal
    Public Property ValorPrevComplementarFunc As Decimal
    Public Property ValorPrevComplementarPatro As Decimal

End Class
