''' <summary>
''' Holds one file entry with two Image properties, a path, name, CHECKSUM, size as a string, and
''' date.
''' </summary>
Public Class FTP
    Public Property ImageExcluir As Image
    Public Property ImageBaixar As Image
    Public Property Caminho As String
    Public Property Nome As String
    Public Property CHECKSUM As String
    Public Property Tamanho As String
    Public Property Data As Date


End Class
