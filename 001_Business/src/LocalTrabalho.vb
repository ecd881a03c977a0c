' Describes a work site with its address fields, INEP code, selection flag and optional segment.
Imports System.ComponentModel.DataAnnotations

Public Class LocalTrabalho
    Public Property Codigo As Int32
    Public Property Descricao As String
    Public Property Bairro As String
    Public Property Endereco As String
    Public Property Numero As String
    Public Property Distrito As String
    Public Property CodigoINEP As String

    ''' <summary>
    ''' Starts False until set.
    ''' </summary>
    Public Property Selecionado As Boolean

    ''' <summary>
    ''' Nullable, so Nothing means no segment, which is not the same as segment zero.
    ''' </summary>
    Public Property SegmentoAtuacao As Nullable(Of Integer)

    Public Property DescricaoSegmentoAtuacao As String
End Class
