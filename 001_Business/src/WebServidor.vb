''' <summary>
''' Describes one named database server, with its port stored as a string.
''' </summary>
Public Class WebServidor

    Public Property Nome As String
    Public Property Host As String
    Public Property Banco As String
    Public Property Porta As String
    Public Property User As String
    Public Property Senha As String

End Class
