''' <summary>
''' Links Item to ItemBase under CODVENDES; Proporcional is nullable, so Nothing differs from zero.
''' </summary>
Public Class BaseCalculo


    Public Property CODVENDES As Integer
    Public Property Item As Integer
    Public Property DescricaoItem As String
    Public Property ItemBase As Integer
    Public Property Proporcional As Integer?

End Class
