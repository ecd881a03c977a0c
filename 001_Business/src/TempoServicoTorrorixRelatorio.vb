''' <summary>
''' Three independent integer fields, Anos, Meses and Dias, with no normalisation between them.
''' </summary>
Public Class TempoServicoTorrorixRelatorio

    Public Property Anos As Integer
    Public Property Meses As Integer
    Public Property Dias As Integer

End Class
