''' <summary>
''' Extends ContribuicoesPrev with a String TipoEntidade and an Integer TIPMOVTO.
''' </summary>
Public Class ContribuicoesRPPS
    Inherits ContribuicoesPrev
    Public Property TipoEntidade As String
    Public Property TIPMOVTO As Integer
End Class
