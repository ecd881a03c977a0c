''' <summary>
''' Data holder where Chapa, Exame and Data may be Nothing, Codigo defaults to 0, and Hora is
''' unchecked text.
''' </summary>
Public Class ConvocacaoExame
    Public Property Codigo As Integer
    Public Property Chapa As Nullable(Of Integer)
    Public Property NomeFuncionario As String
    Public Property Exame As Nullable(Of Integer)
    Public Property DescricaoExame As String
    Public Property Data As Nullable(Of Date)
    Public Property Hora As String

End Class
