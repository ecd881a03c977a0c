''' <summary>
''' Data holder with two integers and four strings; DataReintegracao is Nullable, so an unset date
''' stays Nothing.
''' </summary>
Public Class TrabalhadorReintegracao
    Public Property ID As Integer
    Public Property Codigo As Integer
    Public Property TpReint As String
    Public Property NrProcJud As String
    Public Property NrLeiAnistia As String
    Public Property IndPagtoJuizo As String
    Public Property DataReintegracao As Nullable(Of Date)
End Class
