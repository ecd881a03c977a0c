''' <summary>
''' The eSocial codes of a pay item (S-1010) that ItemForm and ManutencaoEsocialForm store per
''' calculation type, read from the item's own incidences (ItemBusiness.ItemeSocial loads them).
''' tipocalculo "20"-"22" are the 13th-salary types, whose bases get the 13th codes ("12"/"32").
''' An item that is not found gives Nothing, as the IRRF code does.
''' </summary>
Public Class ItemESocialIncidencia

    Private Shared Function Decimo(ByVal tipocalculo As String) As Boolean
        Return tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22"
    End Function

    Public Shared Function NatRubr(ByVal item As Item) As String
        If item Is Nothing Then Return Nothing
        Return Trim(item.NatRubr)
    End Function

    ''' <summary>RGPS: 9201 (the contribution withheld) gives 31/32; an INSS base 11/12; else 00.</summary>
    Public Shared Function CodIncCP(ByVal item As Item, ByVal tipocalculo As String) As String
        If item Is Nothing Then Return Nothing
        If Trim(item.NatRubr) = "9201" Then Return If(Decimo(tipocalculo), "32", "31")
        If item.INCINSS = "S" Then Return If(Decimo(tipocalculo), "12", "11")
        Return "00"
    End Function

    ''' <summary>RPPS: 9203 (the contribution withheld) gives 31/32; an RPPS base 11/12; else 00.</summary>
    Public Shared Function CodIncCPRP(ByVal item As Item, ByVal tipocalculo As String) As String
        If item Is Nothing Then Return Nothing
        If Trim(item.NatRubr) = "9203" Then Return If(Decimo(tipocalculo), "32", "31")
        If item.Incrpps = "S" Then Return If(Decimo(tipocalculo), "12", "11")
        Return "00"
    End Function

    Public Shared Function CodIncFGTS(ByVal item As Item, ByVal tipocalculo As String) As String
        If item Is Nothing Then Return Nothing
        If item.INCFGTS = "S" Then Return If(Decimo(tipocalculo), "12", "11")
        Return "00"
    End Function

    ''' <summary>The PIS/PASEP code is kept on the item itself; blank means 00.</summary>
    Public Shared Function CodIncPisPasep(ByVal item As Item) As String
        If item Is Nothing Then Return Nothing
        Return If(Trim(item.codIncPisPasep) = "", "00", Trim(item.codIncPisPasep))
    End Function

    Public Shared Function CodIncSIND(ByVal item As Item) As String
        If item Is Nothing Then Return Nothing
        Return If(item.CodIncSIND, "11", "00")
    End Function

End Class
