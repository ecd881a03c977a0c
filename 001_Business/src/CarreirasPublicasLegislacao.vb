''' <summary>
''' Carries one record linked by IDCARREIRAPUBLICA, with Numero and Ano kept as strings, a Date, and
''' an Image held in imageDelete beside the data fields.
''' </summary>
Public Class CarreirasPublicasLegislacao

    Public Property imageDelete As System.Drawing.Image

    Public Property IDAtosNormativo As Integer

    Public Property Descricao As String

    Public Property Tipo As String

    Public Property IDCARREIRAPUBLICA As Integer

    Public Property Numero As String

    Public Property Ano As String

    Public Property Data As Date

    Public Property Situacao As String


End Class
