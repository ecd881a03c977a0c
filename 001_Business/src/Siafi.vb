''' <summary>
''' Maps an integer CODIGO to UF, MUNICIPIO and ESFERA text.
''' </summary>
Public Class Siafi
    Public Property CODIGO As Integer
    Public Property UF As String
    Public Property MUNICIPIO As String
    Public Property ESFERA As String
End Class
