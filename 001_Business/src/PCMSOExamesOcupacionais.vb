''' <summary>
''' Holds one exam record as auto-properties with no logic: integer keys, coded type and result each
''' stored beside a text description, the exam date, and complementary exams as one string.
''' </summary>
Public Class PCMSOExamesOcupacionais

    Public Property Id As Integer
    Public Property Codigo As Integer
    Public Property DescricaoTrabalhador As String
    Public Property IDProfissionalSaude As Integer
    Public Property DescricaoMedico As String
    Public Property TipoExame As String
    Public Property DescricaoTipoExame As String
    Public Property DataExame As Date
    Public Property Resultado As String
    Public Property DescricaoResultado As String
    Public Property ExamesComplementares As String


End Class
