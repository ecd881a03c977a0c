''' <summary>
''' Row per person and period; Deducao defaults to zero while Rendimento may be Nothing, and IRRF is
''' stored as text for callers to parse.
''' </summary>
Public Class RelatorioIRRF
    Public Property Codigo As Integer
    Public Property DIGITO As Integer
    Public Property NOME As String
    Public Property CPF As String
    Public Property ANO As Integer
    Public Property MES As Integer
    Public Property DescTpCalc As String
    Public Property MesDescricao As String
    Public Property Deducao As Decimal
    Public Property IRRF As String
    Public Property Rendimento As Decimal?
End Class
