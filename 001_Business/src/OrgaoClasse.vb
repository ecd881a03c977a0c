''' <summary>
''' Holds one entry with an integer ID and a description.
''' </summary>
Public Class OrgaoClasse
    Public Property ID As Integer
    Public Property DESCRICAO As String
End Class
