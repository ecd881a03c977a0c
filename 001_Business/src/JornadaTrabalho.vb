''' <summary>
''' Holds data only; ID is a string and HorNoturno starts as False.
''' </summary>
Public Class JornadaTrabalho
    Public Property ID As String
    Public Property Descricao As String
    Public Property TipoJornada As String
    Public Property TipoJornadaDescricao As String
    Public Property HorNoturno As Boolean
End Class
