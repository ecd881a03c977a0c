Public Class CadastroLaboratorio
    'Nome das colunas no banco de dados
    Public Property ID As Integer
    ''' <summary>
    ''' A String keeps leading zeros and any mask characters intact.
    ''' </summary>
    Public Property CNPJ As String
    Public Property RazaoSocial As String

End Class
