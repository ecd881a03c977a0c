''' <summary>
''' Groups the nullable estimated date, integer ValidadeUtilizacao and movement date of an EPI
''' movement.
''' </summary>
Public Class MovimentoUsoEpiDatas
    Public Property DataEstimada As Nullable(Of Date)
    Public Property ValidadeUtilizacao As Nullable(Of Integer)
    Public Property DataMovimento As Nullable(Of Date)
End Class
