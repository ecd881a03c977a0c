''' <summary>
''' A data holder with no logic. It has Int32 ID, IdTipoCalculo and CodVendes, an Image slot, and
''' text codes CodRubr, NatRubr and six CodInc fields, with descriptions for the calculation type
''' and NatRubr.
''' </summary>
Public Class ItemeSocial
    Public Property ImageDelete() As Image
    Public Property CodigoItem() As String
    Public Property ID() As Int32
    Public Property IdTipoCalculo() As Int32
    Public Property TipoCalculoDescricao() As String
    Public Property CodRubr() As String
    Public Property NatRubr() As String
    Public Property NaturezaRubricaDescricao() As String
    Public Property CodIncCP() As String
    Public Property CodIncCPRP() As String
    Public Property CodIncIRRF() As String
    Public Property CodIncPisPasep() As String
    Public Property CodIncFGTS() As String
    Public Property CodIncSind() As String
    Public Property CodVendes() As Int32
End Class
