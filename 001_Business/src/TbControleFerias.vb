''' <summary>
''' A plain record with integer code, item, days and document number, five nullable dates, and
''' document-type and notes text; no code here relates the fields to each other.
''' </summary>
Public Class TbControleFerias
    Public Property Codigo() As Integer
    Public Property AquisitivoInicial() As Date?
    Public Property AqIni() As Date?
    Public Property Item() As Integer
    Public Property Dias() As Integer
    Public Property Data_Canc() As Date?
    Public Property Data_Conv() As Date?
    Public Property Tip_Doc() As String
    Public Property N_Doc() As Integer
    Public Property Data_Doc() As Date?
    Public Property Obs() As String
End Class
