''' <summary>
''' Holds one record as plain properties with no logic. It pairs a function code and description
''' with a person's admission and dismissal dates, and a numeric status sits beside its text.
''' </summary>
Public Class BaixaTempoDeterminadoSISCAA
    Public Property Exercicio As Integer
    Public Property Funcao As Integer
    Public Property FuncaoDescricao As String
    Public Property Numero As String
    Public Property Elaborador As String
    Public Property Responsavel As String
    Public Property Demissao As String
    Public Property Secao As Integer
    Public Property NumeroProcesso As String
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property PIS As String
    Public Property DataAdmissao As Date?
    Public Property DataDemissao As Date?
    Public Property Status As Integer
    Public Property StatusDescricao As String
End Class
