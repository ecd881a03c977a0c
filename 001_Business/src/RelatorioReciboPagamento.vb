' Holds one payslip as a flat record: employee, period, department, function and bank-account
' fields, summary amounts, and nineteen numbered line-item slots that all share one shape. No
' property computes or validates anything; each is an auto-implemented read/write property. If
' instances are filled by Dapper, which maps result columns to properties by matching names,
' renaming a property changes which column lands in it.
Imports Dapper
Public Class RelatorioReciboPagamento
    Property Codigo As Integer
    Property NOME As String
    ''' <summary>
    ''' Ano and Mes are plain integers and NomeMes is a separate string, so nothing here keeps the
    ''' month name in step with the month number.
    ''' </summary>
    Property Ano As Integer
    Property Mes As Integer
    Property NomeMes As String
    Property DIGITO As Integer
    Property MSG As String
    Property SECAO As String
    Property DESCRICAO As String
    Property CGFUNCAO As String
    Property FUNCDESCR As String
    Property BCOPAGTO As String
    Property COD_BANCO As String
    Property AGENCIA As String
    Property NROCONTA As String


    ''' <summary>
    ''' The three totals are nullable, so Nothing (no value) stays distinct from zero; nothing here
    ''' derives Total from the other two.
    ''' </summary>
    Property VencimentoRecibo As Decimal?
    Property DescontoRecibo As Decimal?
    Property Total As Decimal?
    ''' <summary>
    ''' These fields are strings rather than numbers, so arithmetic or numeric formatting on them
    ''' requires parsing first.
    ''' </summary>
    Property BASE As String
    Property INSS As String
    Property FGTS As String
    Property IRRF As String

    Property ValorFGTS As String
    Property FXIRRF As String
    Property FaixaSalarial As String
    ''' <summary>
    ''' DataAdmissao is a non-nullable Date, so a missing admission date reads as Date's default
    ''' (year 1) rather than Nothing.
    ''' </summary>
    Property DataAdmissao As Date
    Property Observacao As String

    ''' <summary>
    ''' Each slot holds an Integer item, hours, earning, deduction and description. Item is
    ''' non-nullable, so an unused slot reads 0 while its amounts read Nothing.
    ''' </summary>
    Property Item1 As Integer
    ''' <summary>
    ''' Hours are kept as text, so a value such as "08:30" passes through unchanged.
    ''' </summary>
    Property Horas1 As String
    Property Vencimento1 As Decimal?
    Property Desconto1 As Decimal?
    Property DescricaoItem1 As String

    Property Item2 As Integer
    Property Horas2 As String
    Property Vencimento2 As Decimal?
    Property Desconto2 As Decimal?
    Property DescricaoItem2 As String

    Property Item3 As Integer
    Property Horas3 As String
    Property Vencimento3 As Decimal?
    Property Desconto3 As Decimal?
    Property DescricaoItem3 As String

    Property Item4 As Integer
    Property Horas4 As String
    Property Vencimento4 As Decimal?
    Property Desconto4 As Decimal?
    Property DescricaoItem4 As String

    Property Item5 As Integer
    Property Horas5 As String
    Property Vencimento5 As Decimal?
    Property Desconto5 As Decimal?
    Property DescricaoItem5 As String

    Property Item6 As Integer
    Property Horas6 As String
    Property Vencimento6 As Decimal?
    Property Desconto6 As Decimal?
    Property DescricaoItem6 As String

    Property Item7 As Integer
    Property Horas7 As String
    Property Vencimento7 As Decimal?
    Property Desconto7 As Decimal?
    Property DescricaoItem7 As String

    Property Item8 As Integer
    Property Horas8 As String
    Property Vencimento8 As Decimal?
    Property Desconto8 As Decimal?
    Property DescricaoItem8 As String

    Property Item9 As Integer
    Property Horas9 As String
    Property Vencimento9 As Decimal?
    Property Desconto9 As Decimal?
    Property DescricaoItem9 As String


    Property Item10 As Integer
    Property Horas10 As String
    Property Vencimento10 As Decimal?
    Property Desconto10 As Decimal?
    Property DescricaoItem10 As String

    Property Item11 As Integer
    Property Horas11 As String
    Property Vencimento11 As Decimal?
    Property Desconto11 As Decimal?
    Property DescricaoItem11 As String

    Property Item12 As Integer
    Property Horas12 As String
    Property Vencimento12 As Decimal?
    Property Desconto12 As Decimal?
    Property DescricaoItem12 As String

    Property Item13 As Integer
    Property Horas13 As String
    Property Vencimento13 As Decimal?
    Property Desconto13 As Decimal?
    Property DescricaoItem13 As String

    Property Item14 As Integer
    Property Horas14 As String
    Property Vencimento14 As Decimal?
    Property Desconto14 As Decimal?
    Property DescricaoItem14 As String

    Property Item15 As Integer
    Property Horas15 As String
    Property Vencimento15 As Decimal?
    Property Desconto15 As Decimal?
    Property DescricaoItem15 As String

    Property Item16 As Integer
    Property Horas16 As String
    Property Vencimento16 As Decimal?
    Property Desconto16 As Decimal?
    Property DescricaoItem16 As String

    Property Item17 As Integer
    Property Horas17 As String
    Property Vencimento17 As Decimal?
    Property Desconto17 As Decimal?
    Property DescricaoItem17 As String

    Property Item18 As Integer
    Property Horas18 As String
    Property Vencimento18 As Decimal?
    Property Desconto18 As Decimal?
    Property DescricaoItem18 As String

    ''' <summary>
    ''' Slot 19 is the last one, so a payslip with more than nineteen lines has nowhere to put the
    ''' rest.
    ''' </summary>
    Property Item19 As Integer
    Property Horas19 As String
    Property Vencimento19 As Decimal?
    Property Desconto19 As Decimal?
    Property DescricaoItem19 As String

End Class
