''' <summary>
''' Data holder pairing two integers with two Boolean flags that default to False.
''' </summary>
Public Class TrabalhadorJornada
    Public Property Codigo As Integer
    Public Property IDJORNADA As Integer
    Public Property CARTAOPONTO As Boolean
    Public Property HORARIOTRABALHO As Boolean
End Class
