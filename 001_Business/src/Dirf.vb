''' <summary>
''' Five String properties, so even ANOBASE and CODRETENCAO are held as text.
''' </summary>
Public Class Dirf
    Public Property ANOBASE As String
    Public Property CODRETENCAO As String
    Public Property Natureza As String
    Public Property CPFEMPRESA As String
    Public Property NOMERESP As String
End Class
