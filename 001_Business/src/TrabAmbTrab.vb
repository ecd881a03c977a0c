''' <summary>
''' Plain data holder with no logic: an Image, three integers, two strings and a non-nullable Date.
''' </summary>
Public Class TrabAmbTrab
    Public Property imageDelete As Image
    Public Property ID As Integer
    Public Property Codigo As Integer
    Public Property IDAmbienteTrabalho As Integer
    Public Property DescricaoAtividades As String
    Public Property Descricao As String
    Public Property Data As Date
End Class
