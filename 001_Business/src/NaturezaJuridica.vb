''' <summary>
''' Holds one entry with an integer code, a description and a group text.
''' </summary>
Public Class NaturezaJuridica
    Public Property CODIGO As Integer
    Public Property DESCRICAO As String
    Public Property GRUPO As String
End Class
