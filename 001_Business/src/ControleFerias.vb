' Plain data holder made only of auto-implemented properties, with no methods, validation or links
' between fields. Callers fill and read every value, and Imports System.Drawing supplies the Image
' type for the first property.
Imports System.Drawing

Public Class ControleFerias
    ''' <summary>
    ''' The class only stores this Image reference, so whoever sets it owns the image and decides
    ''' when to dispose it.
    ''' </summary>
    Public Property ImageAlterar As Image
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property DIGITO As Integer
    ''' <summary>
    ''' Nullable dates stay Nothing until set, so readers should test HasValue first, because
    ''' reading Value on an empty one throws.
    ''' </summary>
    Public Property DTAADMISSAO As Nullable(Of Date)
    Public Property DTDEMISSAO As Nullable(Of Date)
    Public Property ATIVID As Integer
    Public Property Ferias_Prescrita As Boolean
    Public Property AquisitivoInicial As Nullable(Of Date)
    Public Property Aquisitivofinal As Nullable(Of Date)
    Public Property LimitePagamento As Nullable(Of Date)
    Public Property AqIni As Nullable(Of Date)
    Public Property AqFim As Nullable(Of Date)
    ''' <summary>
    ''' Unset Integer properties read as 0, so a stored 0 cannot be told apart from a value never
    ''' assigned.
    ''' </summary>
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
    ''' The date is kept as a String, so no date format or range is enforced here.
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
