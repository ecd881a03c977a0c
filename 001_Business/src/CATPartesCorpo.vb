''' <summary>
''' Has the same shape as CATAgentesCausadores: CodigoCAT and ID keys, a nullable Deletado flag,
''' Maquina, Usuario and DataHora stamps, and an Image. It adds a Lateralidade code with its
''' LateralidadeDescricao text.
''' </summary>
Public Class CATPartesCorpo

    Public Property ImagemDelete As System.Drawing.Image
    Public Property CodigoCAT As Integer
    Public Property ID As Integer
    Public Property CodParteAtingida As String
    Public Property Lateralidade As String
    Public Property Deletado As Nullable(Of Boolean)
    Public Property Maquina As String
    Public Property Usuario As String
    Public Property DataHora As Date
    Public Property Descricao As String
    Public Property LateralidadeDescricao As String
End Class
