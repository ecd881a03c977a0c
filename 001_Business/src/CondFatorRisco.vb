''' <summary>
''' Plain record tying IDFatorRisco to an IDAmbienteTrabalho, other values held as Integer or String
''' without validation.
''' </summary>
Public Class CondFatorRisco
    Public Property ID As Integer 'Tabela da PK
    Public Property IDAmbienteTrabalho As Integer
    Public Property IDFatorRisco As Integer
    Public Property DescricaoIDFatorRisco As String
    ''' <summary>
    ''' Non-nullable integers such as TpAval and UnMed read 0 when unset, so 0 cannot be told from
    ''' missing.
    ''' </summary>
    Public Property TpAval As Integer
    Public Property IntConc As String
    Public Property LimTol As String
    Public Property UnMed As Integer
    Public Property TecMedicao As String
    Public Property Insalubridade As String
    Public Property Periculosidade As String
    Public Property AposentEsp As String
    Public Property utilizEPC As String
    Public Property eficEpc As String
    Public Property utilizEPI As String
End Class
