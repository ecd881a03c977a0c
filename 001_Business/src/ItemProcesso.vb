' A data holder combining Int32 identifiers, their description strings, an Image slot and a
' DELETADO flag.
Imports System.Drawing
Public Class ItemProcesso
    Public Property ImagemDelete As Image
    Public Property IDAFPAI03 As Int32
    Public Property ID As Int32
    Public Property IDPROCESSO As Int32
    Public Property DescricaoProcesso As String
    Public Property INCIDENCIA As Int32
    Public Property DescricaoIncidencia As String
    ''' <summary>
    ''' This is nullable, so a record can have no EXTDECISAO, unlike the other Int32 fields.
    ''' </summary>
    Public Property EXTDECISAO As Nullable(Of Int32)
    Public Property Extensao As String
    Public Property DELETADO As Boolean
End Class
