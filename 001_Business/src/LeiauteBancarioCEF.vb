''' <summary>
''' Holds data only: five string auto-properties, with no checks on length or content.
''' </summary>
Public Class LeiauteBancarioCEF
    Public Property Leiaute As String
    Public Property TipoCompromisso As String
    Public Property CodigoCompromisso As String
    Public Property TipoRegistroCNAB As String
    Public Property TipoInscricao As String
End Class
