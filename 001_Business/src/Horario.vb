''' <summary>
''' A data holder in which every value except Flexivel is a String, so any parsing or arithmetic
''' happens in callers. Flexivel is a Boolean that defaults to False.
''' </summary>
Public Class Horario

    Public Property ID As String

    Public Property Descricao As String

    Public Property Entrada As String

    Public Property Saida As String

    Public Property Duracao As String

    Public Property InicioIntervalo As String

    Public Property FimIntervalo As String

    Public Property DuracaoIntervalo As String

    Public Property Flexivel As Boolean

    Public Property TipoIntervalo As String

    Public Property TipoDescricao As String

End Class
