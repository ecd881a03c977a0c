''' <summary>
''' Holds a person's ID, name, CPF and education; nationality, type and CBO each have a companion
''' Descricao text field.
''' </summary>
Public Class ResponsavelTreinamento

    Public Property ID As Integer
    Public Property Nome As String
    Public Property CPF As String
    Public Property Nacionalidade As String
    Public Property DescricaoNacionalidade As String
    Public Property Tipo As String
    Public Property DescricaoTipo As String
    Public Property Formacao As String
    Public Property CBO As String
    Public Property DescricaoCBO As String

End Class
