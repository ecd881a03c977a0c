Public Class Brazao
    ''' <summary>
    ''' Image bytes; arrays are references, so assignment shares the buffer.
    ''' </summary>
    Public Property boz As Byte()

End Class
