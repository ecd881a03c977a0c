''' <summary>
''' Holds a flat set of values as auto-implemented properties, with no logic, validation or calls
''' between members, so any rule about their ranges or how they relate lives in the code that fills
''' and reads the object. Almost every numeric, Boolean and date member is Nullable, so a value
''' never loaded reads as Nothing rather than zero or False, and arithmetic on it needs HasValue or
''' GetValueOrDefault first.
''' </summary>
Public Class Entidade
    ''' <summary>
    ''' Not Nullable, so a new instance holds 0 here until it is set, and that looks the same as a
    ''' stored 0.
    ''' </summary>
    Public Property CODEMP As Int32
    Public Property NOMEMP As String
    Public Property CNPJ As String
    ''' <summary>
    ''' Each numbered suffix is a separate property rather than an array element, so code that walks
    ''' a group must name every member; there is no index to loop over.
    ''' </summary>
    Public Property SMTAB_01 As Decimal?
    Public Property SMTAB_02 As Decimal?
    Public Property SMTAB_03 As Decimal?
    Public Property SMTAB_04 As Decimal?
    Public Property ALIQTAB_01 As Decimal?
    Public Property ALIQTAB_02 As Decimal?
    Public Property ALIQTAB_03 As Decimal?
    Public Property ALIQTAB_04 As Decimal?
    Public Property DeduINSS_01 As Decimal?
    Public Property DeduINSS_02 As Decimal?
    Public Property DeduINSS_03 As Decimal?
    Public Property DeduINSS_04 As Decimal?
    ''' <summary>
    ''' The FXSALFAM and SALFAM groups have two members each, unlike the four-member groups above.
    ''' </summary>
    Public Property FXSALFAM_01 As Decimal?
    Public Property FXSALFAM_02 As Decimal?
    Public Property SALFAM_01 As Decimal?
    Public Property SALFAM_02 As Decimal?
    Public Property SALFAM_EST1 As Decimal?
    Public Property SALFAM_EST2 As Decimal?
    Public Property REFER As Decimal?
    Public Property REFER2 As Decimal?
    Public Property TETO_FMSS As Decimal?
    ''' <summary>
    ''' Yes/no-like members come both as String and as Boolean?, so check each member's type before
    ''' treating it as a flag.
    ''' </summary>
    Public Property RPPSAcimaTeto As String
    Public Property TetoFMSINSS As Boolean?
    Public Property PERC_FMSS As Decimal?
    ''' <summary>
    ''' This group has four members, while ALIQIRRF and DEDIRRF below have five each, so the two
    ''' later groups carry one extra entry.
    ''' </summary>
    Public Property FXIRRF_01 As Decimal?
    Public Property FXIRRF_02 As Decimal?
    Public Property FXIRRF_03 As Decimal?
    Public Property FXIRRF_04 As Decimal?
    Public Property ALIQIRRF_01 As Decimal?
    Public Property ALIQIRRF_02 As Decimal?
    Public Property ALIQIRRF_03 As Decimal?
    Public Property ALIQIRRF_04 As Decimal?
    Public Property ALIQIRRF_05 As Decimal?
    Public Property DEDIRRF_01 As Decimal?
    Public Property DEDIRRF_02 As Decimal?
    Public Property DEDIRRF_03 As Decimal?
    Public Property DEDIRRF_04 As Decimal?
    Public Property DEDIRRF_05 As Decimal?
    Public Property TETOIR As Decimal?
    Public Property MINIR As Decimal?
    Public Property MINIMO_IR As Decimal?
    Public Property DEDIRDEP As Decimal?
    Public Property SALMIN As Decimal?
    Public Property SAL_ESPOSA As Decimal?
    Public Property PISO As Decimal?
    Public Property HMES As Int32?
    Public Property TetoConstitucional As Decimal?
    Public Property RESCISAO As String
    Public Property INITEMPSERV As Int32?
    Public Property ADIC_SOB As String
    Public Property FimTempServ As Int32?
    Public Property HOLERITH As Int32?
    Public Property Recibo As String
    Public Property Assinatura As String
    Public Property DataAssinatura As Boolean?
    Public Property Dt_Nasc_Carga_Horaria_Mensal As Boolean?
    Public Property FaixaSalarial As Boolean?
    Public Property PARTE6 As Int32?
    Public Property PorcSextaParte As Decimal?
    Public Property ANUENIO As Decimal?
    Public Property AnuenioTempAnt As String
    Public Property LimiteAnuenio As Int32?
    Public Property AnuenioFaltas As Int32?
    Public Property DiasAuxDoencaRPPS As Int32?
    Public Property DiasAuxDoencaRGPS As Int32?
    Public Property AuxDoenca As String
    Public Property Prim15DiaNaoTrib As Boolean?
    Public Property AuxDoencaIntegral As String
    Public Property Licenca_Saude As Boolean?
    Public Property Dias_Trabalhados As Boolean?
    Public Property TOPO As Decimal?
    Public Property MARG As Decimal?
    Public Property Vrp As Decimal?
    Public Property Vrvp As Decimal?
    Public Property Vrpc As Decimal?
    Public Property Vrv As Decimal?
    Public Property CalcFcProp As Boolean?
    Public Property CargaHorariaDiferente As Boolean?
    Public Property MsgSaldoNegativo As String
    Public Property MsgLancFixo As String
    Public Property DevolverINSS13 As Boolean?
    ''' <summary>
    ''' The only other non-Nullable member besides CODEMP, so it defaults to 0 when not set.
    ''' </summary>
    Public Property TamanhoFonte As Int32
    ''' <summary>
    ''' The empty parentheses declare no parameters, so this is an ordinary DateTime? property,
    ''' reachable as DATA or DATA().
    ''' </summary>
    Public Property DATA() As DateTime?
    Public Property QtdQuinquenio As Boolean?
    ''' <summary>
    ''' Date is the Visual Basic alias of DateTime, so this member and the next share the type of
    ''' DATA.
    ''' </summary>
    Public Property DataSegregacao As Date?
    Public Property DataTetoFMSINSS As Date?


End Class
