''' <summary>
''' Holds an entity's name and code with its municipality's name and code, all as plain strings.
''' </summary>
Public Class OrgaoAudesp
    Public Property CodigoMunicipio As String
    Public Property NomeEntidade As String
    Public Property Municipio As String
    Public Property CodigoEntidade As String
End Class
