''' <summary>
''' Holds two byte arrays, boz and Brazao, with no behaviour.
''' </summary>
Public Class Brazao
    Public Property boz As Byte()
    Public Property Brazao As Byte()

End Class
