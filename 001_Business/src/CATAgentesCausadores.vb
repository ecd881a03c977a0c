''' <summary>
''' Holds one CATAgentesCausadores row as auto-properties with no logic. Deletado is Nullable(Of
''' Boolean), so it can be unset as well as True or False. ImagemDelete carries an Image next to the
''' data.
''' </summary>
Public Class CATAgentesCausadores

    Public Property ImagemDelete As System.Drawing.Image
    Public Property CodigoCAT As Integer
    Public Property ID As Integer
    Public Property CodAgenteCausador As String
    Public Property Deletado As Nullable(Of Boolean)
    Public Property Maquina As String
    Public Property Usuario As String
    Public Property DataHora As Date
    Public Property Tipo As String
    Public Property Descricao As String
End Class
