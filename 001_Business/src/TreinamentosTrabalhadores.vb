''' <summary>
''' Pairs IDTreinamentos with an integer Trabalhador and its description, with an Image alongside.
''' </summary>
Public Class TreinamentosTrabalhadores
    Public Property imageDelete As Drawing.Image
    Public Property ID As Integer
    Public Property IDTreinamentos As Integer
    Public Property Trabalhador As Integer
    Public Property DescricaoTrabalhador As String
End Class
