''' <summary>
''' Holds integer Codigo and Digito plus two nullable decimal values, with no logic.
''' </summary>
Public Class TbRescisao
    Public Property Codigo() As Integer
    Public Property Digito() As Integer
    Public Property BaseCalculo() As Decimal?
    Public Property RemMesAnt() As Decimal?
End Class
