Imports System.Drawing

Public Class CadastroGestores

    ''' <summary>
    ''' Sits above the column list, so it stays Nothing unless a query returns this name.
    ''' </summary>
    Public Property ImagemDelete As Image
    'Nome das colunas no banco de dados
    Public Property Codigo As Integer
    ''' <summary>
    ''' CargoAnterior keeps a second Cargo value alongside the current one.
    ''' </summary>
    Public Property Cargo As Integer
    Public Property CargoAnterior As Integer
    Public Property DescricaoCargo As String
    Public Property Nome As String
    Public Property Documento As String
End Class
