''' <summary>
''' Plain string holder for a bank file layout, with caption, help text and separate file and batch
''' layouts.
''' </summary>
Public Class LeiauteBancarioBradesco

    Public Property Caption As String
    Public Property Ajuda As String
    Public Property LayoutArquivo As String
    Public Property LayoutLote As String
    Public Property Leiaute As String
    Public Property RazaoEntidade As String
    Public Property RazaoTrabalhador As String
End Class
