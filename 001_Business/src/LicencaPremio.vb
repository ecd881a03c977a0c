' Holds one record as plain properties: integer codes paired with description strings, counters,
' flags, an image and dates that may be absent. The class does no computing or checking, so each
' property keeps whatever a caller assigns.
Imports System.Drawing

Public Class LicencaPremio

    ''' <summary>
    ''' Image comes from System.Drawing, hence the import; the property stays Nothing until
    ''' assigned.
    ''' </summary>
    Public Property ImageAlterar As Image
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property DIGITO As Integer
    ''' <summary>
    ''' Nullable dates let a record carry no date at all, so readers must check HasValue before
    ''' reading Value.
    ''' </summary>
    Public Property DTAADMISSAO As Nullable(Of Date)
    Public Property DTDEMISSAO As Nullable(Of Date)
    Public Property ATIVID As Integer
    Public Property LPAlteraPeriodo As Boolean
    Public Property FALTAS_LP As Integer
    Public Property AquisitivoInicial As Nullable(Of Date)
    Public Property Aquisitivofinal As Nullable(Of Date)
    Public Property LimitePagamento As Nullable(Of Date)
    ''' <summary>
    ''' No code here links AqIni and AqFim to AquisitivoInicial and Aquisitivofinal; each pair is
    ''' set independently.
    ''' </summary>
    Public Property AqIni As Nullable(Of Date)
    Public Property AqFim As Nullable(Of Date)
    Public Property Afastado As Integer
    Public Property Faltas As Integer
    Public Property Gozo As Integer
    Public Property GozoInicial As Nullable(Of Date)
    Public Property GozoFinal As Nullable(Of Date)
    Public Property Pecunia As Integer
    Public Property Saldo As Integer
    Public Property Prescrito As Integer
    Public Property Convocacao As Integer
    Public Property Verificado As Boolean
    ''' <summary>
    ''' Unlike the other dates this is a String, so its format is whatever the caller stores.
    ''' </summary>
    Public Property DataVerificacao As String
    Public Property Alt As Boolean
    Public Property FaltasInjustificadas As Integer
    Public Property Secao As Integer
    Public Property DescricaoSecao As String
    Public Property RHControle As Integer
    Public Property DescricaoRHControle As String
    Public Property LocalTrabalho As Integer
    Public Property RHResp As Integer
    Public Property DescricaoRHResp As String
    Public Property DescricaoLocalTrabalho As String
    Public Property Especialidade As Integer
    Public Property DescricaoEspecialidade As String
    Public Property CGFUNCAO As Integer
    Public Property DescricaoCGFUNCAO As String
    Public Property RHResponsavel As Integer
    Public Property FUNCDESCR As String
    Public Property VINCRAIS As Integer
    Public Property Provimento As Integer
    Public Property DescricaoProvimento As String
    Public Property Observacao As String
    Public Property FeriasAut As Boolean

    Public Property Periodicidade As Integer

End Class
