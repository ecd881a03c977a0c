''' <summary>
''' Plain data holder with no logic; unset integers default to 0.
''' </summary>
Public Class Fornecedor
    Public Property CODIGO As Integer
    Public Property DIGITO As Integer
    Public Property RAZAOSOCIAL As String
End Class
