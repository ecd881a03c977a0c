''' <summary>
''' Holds one report log line: employee code, status and name, calculation type, a nullable date
''' with the time as separate text, the item and its description, gross and net values, and the user
''' and machine.
''' </summary>
Public Class LogRelatorio
    Public Property Codigo As Integer
    Public Property Status As String
    Public Property StatusFuncionario As String
    Public Property Nome As String
    Public Property TipoCalculo As String
    Public Property Data As Date?
    Public Property Hora As String
    Public Property Item As Integer
    Public Property ItemDescricao As String
    Public Property Valor As Decimal?
    Public Property ValorLiquido As Decimal?
    Public Property Usuario As String
    Public Property NomeMaquina As String
End Class
