''' <summary>
''' Holds sixteen numbered slots of four values each (an Integer, two Strings and a nullable
''' Decimal) as auto-implemented properties, with no logic, validation or link between slots.
''' </summary>
Public Class RelatorioItemDesconto

    ''' <summary>
    ''' Item is a non-nullable Integer, so an unset slot reads 0 rather than Nothing, and a reader
    ''' cannot tell an unset item from one set to 0 by this field alone.
    ''' </summary>
    Public Property Item1 As Integer
    Public Property DescricaoItemDesconto1 As String
    ''' <summary>
    ''' Hours are kept as text, so nothing here parses or checks their format, and any arithmetic on
    ''' them needs a conversion first.
    ''' </summary>
    Public Property HorasDesconto1 As String
    ''' <summary>
    ''' Unlike Item1, an unset value is Nothing, so a sum over slots must handle it; for example,
    ''' GetValueOrDefault turns Nothing into 0D.
    ''' </summary>
    Public Property ValorDesconto1 As Decimal?

    ''' <summary>
    ''' Slots 2 to 16 repeat slot 1's four properties with the same types and defaults.
    ''' </summary>
    Public Property Item2 As Integer
    Public Property DescricaoItemDesconto2 As String
    Public Property HorasDesconto2 As String
    Public Property ValorDesconto2 As Decimal?

    Public Property Item3 As Integer
    Public Property DescricaoItemDesconto3 As String
    Public Property HorasDesconto3 As String
    Public Property ValorDesconto3 As Decimal?

    Public Property Item4 As Integer
    Public Property DescricaoItemDesconto4 As String
    Public Property HorasDesconto4 As String
    Public Property ValorDesconto4 As Decimal?

    Public Property Item5 As Integer
    Public Property DescricaoItemDesconto5 As String
    Public Property HorasDesconto5 As String
    Public Property ValorDesconto5 As Decimal?

    Public Property Item6 As Integer
    Public Property DescricaoItemDesconto6 As String
    Public Property HorasDesconto6 As String
    Public Property ValorDesconto6 As Decimal?

    Public Property Item7 As Integer
    Public Property DescricaoItemDesconto7 As String
    Public Property HorasDesconto7 As String
    Public Property ValorDesconto7 As Decimal?

    Public Property Item8 As Integer
    Public Property DescricaoItemDesconto8 As String
    Public Property HorasDesconto8 As String
    Public Property ValorDesconto8 As Decimal?

    Public Property Item9 As Integer
    Public Property DescricaoItemDesconto9 As String
    Public Property HorasDesconto9 As String
    Public Property ValorDesconto9 As Decimal?

    Public Property Item10 As Integer
    Public Property DescricaoItemDesconto10 As String
    Public Property HorasDesconto10 As String
    Public Property ValorDesconto10 As Decimal?

    Public Property Item11 As Integer
    Public Property DescricaoItemDesconto11 As String
    Public Property HorasDesconto11 As String
    Public Property ValorDesconto11 As Decimal?

    Public Property Item12 As Integer
    Public Property DescricaoItemDesconto12 As String
    Public Property HorasDesconto12 As String
    Public Property ValorDesconto12 As Decimal?

    Public Property Item13 As Integer
    Public Property DescricaoItemDesconto13 As String
    Public Property HorasDesconto13 As String
    Public Property ValorDesconto13 As Decimal?

    Public Property Item14 As Integer
    Public Property DescricaoItemDesconto14 As String
    Public Property HorasDesconto14 As String
    Public Property ValorDesconto14 As Decimal?

    Public Property Item15 As Integer
    Public Property DescricaoItemDesconto15 As String
    Public Property HorasDesconto15 As String
    Public Property ValorDesconto15 As Decimal?

    ''' <summary>
    ''' Slot 16 is the last, and there is no collection behind the slots, so a seventeenth entry has
    ''' no place unless four more properties are added.
    ''' </summary>
    Public Property Item16 As Integer
    Public Property DescricaoItemDesconto16 As String
    Public Property HorasDesconto16 As String
    Public Property ValorDesconto16 As Decimal?

End Class
