''' <summary>
''' Extends CargosFuncoes with more properties and no logic. The nullable members can be Nothing
''' when unset, while Selecionado defaults to False and Codigo to 0.
''' </summary>
Public Class Funcao
    Inherits CargosFuncoes
    Public Property Codigo As Integer
    Public Property FaixaInicial As String
    Public Property HorasMensais As Decimal?
    Public Property Calcular14 As String
    Public Property AdicionalSobrepoe As String
    Public Property SextaParteAnos As Integer?
    Public Property SextaPartePorcentagem As Decimal?
    Public Property DTEXERCICIO As Date?
    Public Property DTLOTACAO As Date?
    Public Property Selecionado As Boolean
End Class
