''' <summary>
''' Holds one suspension row with Integer ID and IDProcesso and an Image in imageDelete beside the
''' data. Nothing here links IDProcesso to a Processo.
''' </summary>
Public Class ProcessoSuspensao
    Public Property imageDelete As Image
    Public Property ID As Integer
    Public Property IDProcesso As Integer
    Public Property IndSuspensao As String
    Public Property IndSuspensaoDescricao As String
    Public Property DescricaoIndSuspensao As String
    Public Property CodigoSuspensao As String
    Public Property DataDecisao As Date
    Public Property IndDeposito As String

End Class
