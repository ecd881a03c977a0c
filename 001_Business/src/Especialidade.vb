''' <summary>
''' Plain data record of text, integer and boolean properties; with no initializers, Booleans start
''' False and integers zero.
''' </summary>
Public Class Especialidade
    Public Property Funcao As String
    Public Property DescricaoFuncao As String
    Public Property Especialidade As Integer
    Public Property Nome As String
    Public Property Vagas As String
    Public Property Inativa As Boolean
    Public Property CBO As String
    Public Property DescricaoCBO As String
    Public Property Selecionado As Boolean
    Public Property bpc As Integer
End Class
