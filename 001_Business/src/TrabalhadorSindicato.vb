''' <summary>
''' Data holder for two integers, two strings and two Nullable DateTime values that stay Nothing
''' until set.
''' </summary>
Public Class TrabalhadorSindicato
    Public Property Codigo As Integer
    Public Property IDCADSINDICATO As Integer
    Public Property Nome As String
    Public Property CNPJ As String
    Public Property DATAFILIACAO As Nullable(Of DateTime)
    Public Property DATADESFILIACAO As Nullable(Of DateTime)
End Class
