''' <summary>
''' ID and Codigo are non-nullable Integers defaulting to zero; the date and the other IDs are
''' Nullable, each Nullable ID paired with a description String.
''' </summary>
Public Class ExameToxicologico
    Public Property ID As Integer
    Public Property Codigo As Integer
    Public Property CodigoDescricao As String
    Public Property DataExame As Nullable(Of Date)
    Public Property CodigoExame As String
    Public Property IDLaboratorio As Nullable(Of Integer)
    Public Property LaboratorioDescricao As String
    Public Property IDProfissionalSaude As Nullable(Of Integer)
    Public Property ProfissionalSaudeDescricao As String
    Public Property Recusou As String
End Class
