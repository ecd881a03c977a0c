''' <summary>
''' Holds one process record with every field, including ID, UF and CodigoMunicipio, typed as
''' String, so nothing here checks numbers or formats.
''' </summary>
Public Class Processo
    Public Property ID As String
    Public Property TipoProcesso As String
    Public Property NumeroProcesso As String
    Public Property IndAutoria As String
    Public Property IndMateria As String
    Public Property Observacao As String
    Public Property UF As String
    Public Property CodigoMunicipio As String
    Public Property IdVara As String

End Class
