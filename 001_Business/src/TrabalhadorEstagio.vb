''' <summary>
''' Plain data holder with no logic, its fields mostly paired by the suffixes Ens and Ag with
''' matching names. Codigo is a String here, and CodMunAg is an Integer while CodMunEns is a String,
''' so code filling them must convert each differently. DataPrevTerm is non-nullable and reads as
''' Date.MinValue until it is assigned.
''' </summary>
Public Class TrabalhadorEstagio
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property NaturezaEst As String
    Public Property NivelEst As String
    Public Property AreaAtu As String
    Public Property NumeroApol As String
    Public Property DataPrevTerm As Date
    Public Property CNPJEns As String
    Public Property RazaoEns As String
    Public Property EnderecoEns As String
    Public Property NumeroEns As String
    Public Property BairroEns As String
    Public Property CEPEns As String
    Public Property CodMunEns As String
    Public Property UFEns As String
    Public Property CNPJAg As String
    Public Property RazaoAg As String
    Public Property EnderecoAg As String
    Public Property NumeroAg As String
    Public Property BairroAg As String
    Public Property CEPAg As String
    Public Property CodMunAg As Integer
    Public Property UFAg As String
    Public Property CPFSup As String
    Public Property NomeSup As String

End Class
