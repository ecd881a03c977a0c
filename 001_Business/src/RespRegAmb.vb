''' <summary>
''' Stores a health professional's ID and name, a start date and a nullable end date.
''' </summary>
Public Class RespRegAmb

    Public Property ID As Integer
    Public Property IdProfissionalSaude As String
    Public Property NomeProfissionalSaude As String
    Public Property DataInicio As Date
    Public Property DataTermino As Nullable(Of Date)

End Class
