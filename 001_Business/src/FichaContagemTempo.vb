''' <summary>
''' Flat record in which the admission, dismissal and period dates are nullable and stay Nothing
''' when unset, while the birth date defaults to Date's minimum value; day, hour and absence counts
''' are integers and the totals Decimal.
''' </summary>
Public Class FichaContagemTempo
    Public Property Posicao As Integer
    Public Property Codigo As Integer
    Public Property NOME As String
    Public Property DTNASC As Date
    Public Property CPF As String
    Public Property CGFUNCAO As Integer
    Public Property FUNCDESCR As String
    Public Property DTAADMISSAO As Date?
    Public Property DTDEMISSAO As Date?

    Public Property DataAtual As Date?
    Public Property DataFinal As Date?

    Public Property DIAS_ANT As Integer
    Public Property DIAS_ATUAL As Integer
    Public Property DiasAnterioresPeriodo As String

    Public Property HORAS_ATUAL As Integer
    Public Property FALTAS As Integer
    Public Property Especialidade As Integer

    Public Property ATIVID As Integer

    Public Property TOTAL As Decimal
    Public Property Pontos As Decimal
End Class
