''' <summary>
''' Settable record for one person in an exercise year with an optional DataPensao; the integer
''' Status and StatusDescricao are stored separately and nothing here keeps them consistent.
''' </summary>
Public Class PensaoSISCAA
    Public Property Exercicio As Integer
    Public Property Elaborador As String
    Public Property Responsavel As String
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property PIS As String
    Public Property DataPensao As Date?
    Public Property NumeroProcesso As String
    Public Property FUNCDESCR As String
    Public Property Status As Integer
    Public Property StatusDescricao As String
End Class
