''' <summary>
''' Puts IdConcurso, Lei and Validade beside one person's code, name and PIS. DataAdmissao and
''' DataTermino are nullable and unchecked for order, and Status is kept apart from StatusDescricao.
''' </summary>
Public Class TempoDeterminadoSISCAA
    Public Property IdConcurso As String
    Public Property Exercicio As Integer
    Public Property Funcao As Integer
    Public Property Descricao As String
    Public Property Numero As String
    Public Property Lei As String
    Public Property Validade As Date?
    Public Property Elaborador As String
    Public Property Responsavel As String
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property PIS As String
    Public Property DataAdmissao As Date?
    Public Property DataTermino As Date?
    Public Property Status As Integer
    Public Property StatusDescricao As String
End Class
