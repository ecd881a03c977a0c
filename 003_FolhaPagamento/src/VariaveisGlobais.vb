''' <summary>
''' Values one screen leaves for the routines it calls during a run (the calculation's leave flags,
''' "S" while the current employee is on sick or maternity leave; the termination's competence; the
''' bank being matched by FrmManutencaoConvenio). Process-wide, like Business.[Shared].
''' </summary>
Public Class VariaveisGlobais
    Public Shared AuxilioDoenca As String = ""
    Public Shared LicencaMaternidade As String = ""
    Public Shared PrevVerificaErro As String = ""
    Public Shared Covid19 As Integer
    Public Shared DtDemissaoGlobal As Date
    Public Shared Ano As Integer
    Public Shared mes As Integer
    Public Shared Banco As String = ""
End Class
