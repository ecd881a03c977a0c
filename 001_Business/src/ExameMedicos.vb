''' <summary>
''' Every property here, Codigo and Digito included, is Nullable or String, so any may be Nothing.
''' </summary>
Public Class ExameMedicos
    Public Property Codigo As Nullable(Of Integer)
    Public Property Digito As Nullable(Of Integer)
    Public Property NomeFuncionario As String
    Public Property ValidadeMeses As Nullable(Of Integer)
    Public Property DataExame As Nullable(Of Date)
    Public Property DataVencimento As Nullable(Of Date)
End Class
