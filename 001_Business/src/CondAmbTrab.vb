''' <summary>
''' Plain settable-property record with two integer keys and one text field.
''' </summary>
Public Class CondAmbTrab
    Public Property ID As Integer 'Tabela da PK
    Public Property IDAmbienteTrabalho As Integer
    Public Property DescricaoIDAmbienteTrabalho As String
End Class
