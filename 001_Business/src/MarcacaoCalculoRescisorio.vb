''' <summary>
''' Carries one set of options and base values for a termination calculation, identified by the
''' integer Codigo, with no behavior of its own. Every field except Codigo and BaseCalculoFeriasProp
''' is nullable, so an unset option stays Nothing instead of reading as zero.
''' </summary>
Public Class MarcacaoCalculoRescisorio
    Public Property Codigo As Integer
    Public Property C1 As Nullable(Of Integer)
    Public Property SalarioProporcional As Nullable(Of Integer)
    Public Property FeriasProporcionais As Nullable(Of Integer)
    Public Property SobreFeriasProp As Nullable(Of Integer)
    Public Property FeriasVencidas As Nullable(Of Integer)
    Public Property SobreFeriasVencidas As Nullable(Of Integer)
    Public Property LicencaPremio As Nullable(Of Integer)
    Public Property Ferias13sobreAvisoPrevio As Nullable(Of Integer)
    Public Property AvisoPrevioIndeEmpre As Nullable(Of Integer)
    Public Property FeriasVencidasDobro As Nullable(Of Integer)
    Public Property SobreFeriasVencidasDobro As Nullable(Of Integer)
    Public Property SalarioAvisoPrevioIndenizado As Nullable(Of Integer)
    Public Property BaseCalculoFinsResc As Nullable(Of Decimal)
    ''' <summary>
    ''' Unlike the neighbouring bases this one is not nullable: when never assigned it reads as 0D,
    ''' so a caller cannot tell an unset base from a zero one.
    ''' </summary>
    Public Property BaseCalculoFeriasProp As Decimal
    Public Property BaseCalculo13 As Nullable(Of Decimal)
    Public Property B4 As Nullable(Of Decimal)
    Public Property BaseCalculada As Nullable(Of Decimal)
    Public Property RemMesAntAfast As Nullable(Of Decimal)
    Public Property BaseCalculoLicPre As Nullable(Of Decimal)
    Public Property TermoDeRescisao As Nullable(Of Integer)
    Public Property DataAvisoPrevio As Nullable(Of Integer)
    Public Property ManterCalculoMes As Nullable(Of Integer)
    Public Property Media13 As Nullable(Of Integer)
    Public Property RescisaoProfessorEventual As Nullable(Of Integer)
End Class
