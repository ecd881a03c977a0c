''' <summary>
''' Plain record of five string properties with no logic or validation.
''' </summary>
Public Class ESocial
    Public Property CNPJ As String
    Public Property RazaoSocial As String
    Public Property CodigoMunicipio As String
    Public Property NaturezaJuridica As String
    Public Property AnoBase As String
End Class
