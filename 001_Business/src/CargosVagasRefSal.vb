''' <summary>
''' Carries one record keyed by CODFUN with Providas and NaoProvidas counts, where Valor and Vagas
''' may be Nothing.
''' </summary>
Public Class CargosVagasRefSal
        Public Property CODFUN As Integer
        Public Property DESCRICAO As String
        Public Property Valor As Decimal?
        Public Property Providas As Integer
        Public Property NaoProvidas As Integer
        Public Property Vagas As Integer?
End Class
