''' <summary>
''' Holds one record as settable properties with no logic; every field except the three Nullable
''' dates is a String, including Pontos and the Qtd fields, so any arithmetic on them needs parsing
''' by the caller.
''' </summary>
Public Class EstagioProbatorio
    Public Property Codigo As String
    Public Property Nome As String
    Public Property Digito As String
    Public Property Seq As String
    Public Property Tipo As String
    Public Property Descricao As String
    Public Property DataInicial As Nullable(Of Date)
    Public Property DataFinal As Nullable(Of Date)
    Public Property Pontos As String
    Public Property Acumulados As String
    Public Property Promovido As String
    Public Property Conceito As String
    Public Property QtdExc As String
    Public Property QtdBom As String
    Public Property QtdReg As String
    Public Property QtdIns As String
    Public Property Observacao As String
    Public Property DataProgressao As Nullable(Of Date)
End Class
