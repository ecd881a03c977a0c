''' <summary>
''' Minimal Id and Nome pair, with Id held as a String rather than a number.
''' </summary>
Public Class Bancos
    Public Property Id As String


    Public Property Nome As String

End Class
