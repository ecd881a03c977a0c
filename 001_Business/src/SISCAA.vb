''' <summary>
''' Holds an exercise year, two responsible-person identifiers as strings, and a Caminho path
''' string, keyed by ID.
''' </summary>
Public Class SISCAA
    Public Property ID As Integer
    Public Property Exercicio As Integer
    Public Property IDResponsavelInformacoesEletronicaElaborador As String
    Public Property IDResponsavelInformacoesEletronicaResponsavel As String
    Public Property Caminho As String
End Class
