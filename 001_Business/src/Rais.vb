''' <summary>
''' Groups ten header values, all typed as String, including AnoBase, MESBASE, QTD1 and QTD2, so any
''' numeric parsing is left to callers.
''' </summary>
Public Class Rais
    Public Property CodigoMunicipio As String
    Public Property NaturezaJuridica As String
    Public Property AnoBase As String
    Public Property RESPONSA As String
    Public Property MESBASE As String
    Public Property PAT As String
    Public Property PORTE As String
    Public Property OPCAO As String
    Public Property QTD1 As String
    Public Property QTD2 As String
End Class
