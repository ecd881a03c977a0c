''' <summary>
''' Flat row pairing a person's code, name and CPF with function, section and work place, each a
''' code beside its description. Bruto, SalarioBase and Salario are nullable, so missing amounts
''' stay Nothing, while Mensal, Semanal and Vencimentos are strings that callers must parse.
''' </summary>
Public Class SiopeRelatorio
    Public Property Codigo As Integer
    Public Property NOME As String
    Public Property CPF As String
    Public Property CGFUNCAO As Integer
    Public Property FUNCDESCR As String
    Public Property FuncaoComissao As String
    Public Property DescricaoFComissao As String
    Public Property SECAO As Integer
    Public Property DescricaoSecao As String
    Public Property LocalTrabalho As Integer
    Public Property DescricaoLocalTrabalho As String
    Public Property Mensal As String
    Public Property Semanal As String
    Public Property Bruto As Decimal?
    Public Property SalarioBase As Decimal?
    Public Property MES As Integer
    Public Property CODVENDES As Integer
    Public Property Vencimentos As String
    Public Property Salario As Decimal?
    Public Property GrauInstrucao As String
    Public Property Escolaridade As String
End Class
