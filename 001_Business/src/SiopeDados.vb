''' <summary>
''' Nine independent String properties with no validation, each Nothing until set, so their format
''' is decided by whatever code fills them.
''' </summary>
Public Class SiopeDados
    Public Property NivelMedioSuperior As String
    Public Property Pedagogia As String
    Public Property CursoTecnico As String
    Public Property NotorioSaber As String
    Public Property ComplementacaoPedagogica As String
    Public Property OutrosLDB As String
    Public Property ServicoPsicologia As String
    Public Property ServicoSocial As String
    Public Property Outros As String
End Class
