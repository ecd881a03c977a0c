''' <summary>
''' Plain record shaped like CondAtividadesPerigosas, but keyed by the string IDEPI.
''' </summary>
Public Class CondEPI
    Public Property imageDelete As System.Drawing.Image
    Public Property ID As Integer 'Tabela da PK
    Public Property IDAmbienteTrabalho As Integer
    Public Property IDEPI As String
    Public Property DescricaoIDEPI As String

End Class
