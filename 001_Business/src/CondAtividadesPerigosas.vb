''' <summary>
''' Plain record linking CodAtiv to an IDAmbienteTrabalho, carrying a System.Drawing.Image in
''' imageDelete.
''' </summary>
Public Class CondAtividadesPerigosas
    Public Property imageDelete As System.Drawing.Image
    Public Property ID As Integer 'Tabela da PK
    Public Property IDAmbienteTrabalho As Integer
    Public Property CodAtiv As String
    Public Property DescricaoCodAtiv As String
End Class
