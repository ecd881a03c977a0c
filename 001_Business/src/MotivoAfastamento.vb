''' <summary>
''' Pairs an integer code with the text of a leave reason, as plain data.
''' </summary>
Public Class MotivoAfastamento
    Public Property Codigo As Integer
    Public Property Motivo As String
End Class
