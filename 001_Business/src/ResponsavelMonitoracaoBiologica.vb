''' <summary>
''' Ties a health service and a professional to a period; DataInicio is typed Date but DataFim is a
''' String.
''' </summary>
Public Class ResponsavelMonitoracaoBiologica

    Property imageDelete As Image
    Public Property IdServicoSaude As String
    Public Property NomeServicoSaude As String
    Public Property ID As String
    Public Property IdProfissionalSaude As String
    Public Property NomeProfissionalSaude As String
    Public Property DataInicio As Date
    Public Property DataFim As String

End Class
