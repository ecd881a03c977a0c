''' <summary>
''' One record keyed by an integer ID; the start date may be Nothing, and the hour count is text
''' that callers must parse.
''' </summary>
Public Class Treinamentos
    Public Property ID As Integer
    Public Property Descricao As String
    Public Property CodigoTreinamento As String
    Public Property DescricaoCodigoTreinamento As String
    Public Property Observacao As String
    Public Property DataInicio As Nullable(Of DateTime)
    Public Property DuracaoHoras As String
    Public Property Modalidade As String
    Public Property Tipo As String

End Class
