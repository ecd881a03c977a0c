''' <summary>
''' Pairs an IDTreinamentos value with an IDRespTreinamentos value and its description, with an
''' Image alongside.
''' </summary>
Public Class TreinamentosProfResp
    Public Property imageDelete As Drawing.Image
    Public Property ID As Integer
    Public Property IDTreinamentos As Integer
    Public Property IDRespTreinamentos As Integer
    Public Property DescricaoRespTreinamentos As String
End Class
