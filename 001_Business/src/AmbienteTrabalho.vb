''' <summary>
''' Holds workplace-style record data in settable properties with no logic; CNPJ is kept as text and
''' LocalAmbiente as an integer.
''' </summary>
Public Class AmbienteTrabalho
    Public Property ID As Integer
    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property DescricaoDetalhada As String
    Public Property LocalAmbiente As Integer
    Public Property CNPJ As String
End Class
