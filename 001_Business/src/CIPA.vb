''' <summary>
''' Holds plain data only, through auto-implemented properties with no logic: a main record with a
''' code, name, election, term and training dates and notes, followed by row types for actions and
''' members. The dates are Nullable, so an unset date stays Nothing instead of falling back to
''' Date.MinValue.
''' </summary>
Public Class CIPA

    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property DataEleicao As Nullable(Of Date)
    Public Property DataInicioMandato As Nullable(Of Date)
    Public Property DataFinalMandato As Nullable(Of Date)
    Public Property Observacao As String
    Public Property DataInicioTreinamento As Nullable(Of Date)
    Public Property DataTerminoTreinamento As Nullable(Of Date)
    Public Property ResponsavelCapacitor As String
    Public Property DescricaoTreinamento As String

End Class

Public Class CIPAAcao

    ''' <summary>
    ''' Carries an Image next to the row data; nothing in this class sets or reads it.
    ''' </summary>
    Public Property ImageDelete As Drawing.Image
    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property Tipo As Nullable(Of Integer)
    Public Property DataPrevista As Nullable(Of DateTime)
    Public Property Observacoes As String
    Public Property DataRealizacao As Nullable(Of DateTime)
    Public Property ConclusaoResumida As String
    Public Property Documento As Byte()

End Class

Public Class CIPAIntegrante

    Public Property ImageDelete As Drawing.Image
    ''' <summary>
    ''' An Integer of the same type as CIPA.Codigo, but no link between them is enforced here.
    ''' </summary>
    Public Property Cipa As Integer
    Public Property Chapa As Integer
    Public Property NomeFuncionario As String
    Public Property Representividade As Nullable(Of Integer)
    Public Property Tipo As Nullable(Of Integer)
    Public Property Atribuicao As Nullable(Of Integer)
    Public Property Mandato As Nullable(Of Integer)
    Public Property DataInicio As Nullable(Of DateTime)
    Public Property DataFim As Nullable(Of DateTime)

End Class
