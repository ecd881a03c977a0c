''' <summary>
''' Holds a flat set of settings as public auto-implemented properties with no logic, validation or
''' defaults of its own, so each value is whatever the caller last assigned. The Boolean, Integer,
''' Decimal and Date settings are nullable, which lets a reader tell an unset value (Nothing) from
''' zero or False. The String settings get no parsing here, so any conversion falls to the code that
''' reads them.
''' </summary>
Public Class Empresa
    Public Property RazaoSocial As String
    Public Property AdicionalSobrepoe As String
    Public Property CalculaComissionadaProporcional As Boolean?
    Public Property LicencaSaude As Boolean?
    Public Property DiasTrabalhados As Boolean?
    Public Property TetoConstitucional As Decimal?
    Public Property DiasAuxDoencaRPPS As Integer?
    Public Property DiasAuxDoencaRGPS As Integer?
    Public Property MensagemSaldoNegativo As String
    Public Property MensagemLancamentoFixo As String
    ''' <summary>
    ''' This group and the two after it, each numbered _01 to _04, are stored as strings rather than
    ''' decimals, so nothing here checks that they hold numbers or that the groups are filled
    ''' together.
    ''' </summary>
    Public Property SMTAB_01 As String
    Public Property SMTAB_02 As String
    Public Property SMTAB_03 As String
    Public Property SMTAB_04 As String
    Public Property ALIQTAB_01 As String
    Public Property ALIQTAB_02 As String
    Public Property ALIQTAB_03 As String
    Public Property ALIQTAB_04 As String
    Public Property DEDUINSS_01 As String
    Public Property DEDUINSS_02 As String
    Public Property DEDUINSS_03 As String
    Public Property DEDUINSS_04 As String
    ''' <summary>
    ''' Teto_Fmss (String) and TetoFMSS (Decimal?) are separate storage, so setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Public Property Teto_Fmss As String
    Public Property CargaHorariaDiferente As Boolean?
    Public Property AuxilioDoencaIntegral As String
    Public Property AuxilioDoenca As String
    Public Property HorasMensais As Decimal?
    Public Property LimiteAnuenio As Integer?
    Public Property AnuenioTempoAnterior As String
    Public Property InicioTempoServico As Integer?
    Public Property FaixaSalarioFamilia01 As String
    Public Property FaixaSalarioFamilia02 As String
    Public Property SalarioFamilia01 As Decimal?
    Public Property SalarioFamilia02 As Decimal?
    Public Property SextaParteAnos As Integer?
    Public Property SextaPartePorcentagem As Decimal?
    Public Property SalarioFamiliaEstatutario1 As Decimal?
    Public Property SalarioFamiliaEstatutario2 As Decimal?
    Public Property ReferenciaSalarioFamilia As Decimal?
    Public Property ReferenciaSalarioFamilia2 As Decimal?
    Public Property AnuenioFaltas As Integer?
    Public Property Anuenio As Integer?
    Public Property PorcentagemFMSS As Decimal?
    Public Property RPPSAcimaTeto As String
    Public Property TetoFMSS As Decimal?
    Public Property DescontoAcima65Anos As Decimal?
    Public Property DeducaoPorDependente As Decimal?
    ''' <summary>
    ''' The numbered 01 to 05 values here and in the next two groups are independent nullable
    ''' decimals, so the class does not enforce any ordering between them or require every number to
    ''' be set.
    ''' </summary>
    Public Property FaixaIRRF01 As Decimal?
    Public Property FaixaIRRF02 As Decimal?
    Public Property FaixaIRRF03 As Decimal?
    Public Property FaixaIRRF04 As Decimal?
    Public Property FaixaIRRF05 As Decimal?
    Public Property AliquotaIRRF01 As Decimal?
    Public Property AliquotaIRRF02 As Decimal?
    Public Property AliquotaIRRF03 As Decimal?
    Public Property AliquotaIRRF04 As Decimal?
    Public Property AliquotaIRRF05 As Decimal?
    Public Property DeducaoIRRF01 As Decimal?
    Public Property DeducaoIRRF02 As Decimal?
    Public Property DeducaoIRRF03 As Decimal?
    Public Property DeducaoIRRF04 As Decimal?
    Public Property DeducaoIRRF05 As Decimal?
    Public Property TetoIRRF As Decimal?
    Public Property MinimoIRRF As Decimal?
    Public Property TetoFMSINSS As Boolean?
    Public Property FimTempoServico As Integer?
    Public Property DevolverINSS13 As Boolean?
    Public Property Prim15DiaNaoTrib As Boolean?
    ''' <summary>
    ''' Nothing here means no date is set. It is not tied to TetoFMSINSS, so either can be set
    ''' without the other.
    ''' </summary>
    Public Property DataTetoFMSINSS As Date?
End Class
