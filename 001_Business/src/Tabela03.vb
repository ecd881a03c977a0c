''' <summary>
''' Holds a text code, name and description; the start and end dates are nullable, so either may be
''' Nothing.
''' </summary>
Public Class Tabela03
    ' Cargo
    Public Property Codigo() As String
    Public Property Nome() As String
    Public Property Descricao() As String
    Public Property DataInicio() As Date?
    Public Property DataTermino() As Date?
End Class
