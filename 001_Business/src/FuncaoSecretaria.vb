''' <summary>
''' Plain data holder with no logic: an image, three integer properties and one description string.
''' </summary>
Public Class FuncaoSecretaria

    Property ImageDelete As Image
    Property CODFUN As Integer
    Property SECRETARIA As Integer
    Property DescricaoSecretaria As String
    Property VAGAS As Integer

End Class
