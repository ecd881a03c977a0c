''' <summary>
''' Holds the host IP, database name, user, password and port for a MySQL connection, all as
''' strings.
''' </summary>
Public Class MySqlBanco
    Public Property IP As String
    Public Property Banco As String
    Public Property UserID As String
    Public Property Senha As String
    Public Property Porta As String
End Class
