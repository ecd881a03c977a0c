''' <summary>
''' Holds sixteen fixed, numbered slots in one flat object, each made of four auto-implemented
''' properties with the same numeric suffix: an Integer, a description string, an hours string and a
''' nullable Decimal. The class has no methods or checks. Callers set and read each slot directly,
''' and nothing ties a slot's four properties together or requires the slots to be filled in order.
''' </summary>
Public Class RelatorioItemVencimento

    ''' <summary>
    ''' An Integer left unset stays 0, so an unused slot reads as 0 here rather than as empty; the
    ''' same holds for Item2 through Item16.
    ''' </summary>
    Public Property Item1 As Integer
    Public Property DescricaoItemVencimento1 As String
    ''' <summary>
    ''' Hours are kept as text, so whatever format the caller supplies passes through unconverted
    ''' and unchecked, and an unset slot holds Nothing.
    ''' </summary>
    Public Property HorasVencimento1 As String
    ''' <summary>
    ''' Being Decimal?, an unfilled value stays Nothing, which keeps it distinct from a real amount
    ''' of 0 in the same slot.
    ''' </summary>
    Public Property ValorVencimento1 As Decimal?

    Public Property Item2 As Integer
    Public Property DescricaoItemVencimento2 As String
    Public Property HorasVencimento2 As String
    Public Property ValorVencimento2 As Decimal?

    Public Property Item3 As Integer
    Public Property DescricaoItemVencimento3 As String
    Public Property HorasVencimento3 As String
    Public Property ValorVencimento3 As Decimal?

    Public Property Item4 As Integer
    Public Property DescricaoItemVencimento4 As String
    Public Property HorasVencimento4 As String
    Public Property ValorVencimento4 As Decimal?

    Public Property Item5 As Integer
    Public Property DescricaoItemVencimento5 As String
    Public Property HorasVencimento5 As String
    Public Property ValorVencimento5 As Decimal?

    Public Property Item6 As Integer
    Public Property DescricaoItemVencimento6 As String
    Public Property HorasVencimento6 As String
    Public Property ValorVencimento6 As Decimal?

    Public Property Item7 As Integer
    Public Property DescricaoItemVencimento7 As String
    Public Property HorasVencimento7 As String
    Public Property ValorVencimento7 As Decimal?

    Public Property Item8 As Integer
    Public Property DescricaoItemVencimento8 As String
    Public Property HorasVencimento8 As String
    Public Property ValorVencimento8 As Decimal?

    Public Property Item9 As Integer
    Public Property DescricaoItemVencimento9 As String
    Public Property HorasVencimento9 As String
    Public Property ValorVencimento9 As Decimal?

    Public Property Item10 As Integer
    Public Property DescricaoItemVencimento10 As String
    Public Property HorasVencimento10 As String
    Public Property ValorVencimento10 As Decimal?

    Public Property Item11 As Integer
    Public Property DescricaoItemVencimento11 As String
    Public Property HorasVencimento11 As String
    Public Property ValorVencimento11 As Decimal?

    Public Property Item12 As Integer
    Public Property DescricaoItemVencimento12 As String
    Public Property HorasVencimento12 As String
    Public Property ValorVencimento12 As Decimal?

    Public Property Item13 As Integer
    Public Property DescricaoItemVencimento13 As String
    Public Property HorasVencimento13 As String
    Public Property ValorVencimento13 As Decimal?

    Public Property Item14 As Integer
    Public Property DescricaoItemVencimento14 As String
    Public Property HorasVencimento14 As String
    Public Property ValorVencimento14 As Decimal?

    Public Property Item15 As Integer
    Public Property DescricaoItemVencimento15 As String
    Public Property HorasVencimento15 As String
    Public Property ValorVencimento15 As Decimal?

    Public Property Item16 As Integer
    Public Property DescricaoItemVencimento16 As String
    Public Property HorasVencimento16 As String
    ''' <summary>
    ''' This is the last slot, so a seventeenth entry has no property to go into.
    ''' </summary>
    Public Property ValorVencimento16 As Decimal?

End Class
