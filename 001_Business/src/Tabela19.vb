''' <summary>
''' Holds a text code and description, with nullable start and end dates and no logic.
''' </summary>
Public Class Tabela19
    ' Salario
    Public Property Codigo() As String
    Public Property Descricao() As String
    Public Property DataInicio() As Date?
    Public Property DataTermino() As Date?
End Class
