''' <summary>
''' Stores identifying fields as strings, so leading zeros and punctuation survive as given; only
''' the integer ID is numeric.
''' </summary>
Public Class ProfissionalSaude
    Public Property TIPO As String
    Public Property NOME As String
    Public Property CPF As String
    Public Property NIS As String
    Public Property ORGAOCLASSE As String
    Public Property UF As String
    Public Property NUMEROINSCRICAO As String
    Public Property ID As Integer
End Class
