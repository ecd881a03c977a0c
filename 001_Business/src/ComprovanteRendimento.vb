''' <summary>
''' Holds one income statement as a flat set of public read/write auto-properties, all typed String,
''' so identifiers, years and amounts are carried as text with no parsing, formatting or validation
''' here. The class has no methods or constructor logic. Each property stays Nothing until a caller
''' assigns it, so any conversion to numbers belongs to the code that reads it. Most amounts come in
''' groups sharing a prefix: a Meses member, twelve month members from Janeiro through Dezembro, and
''' a trailing 13 member. A value's name is therefore its prefix joined to one of those suffixes.
''' </summary>
Public Class ComprovanteRendimento
    ''' <summary>
    ''' Years are kept exactly as given, including any spaces, and nothing here checks that
    ''' Exercicio and AnoCalendario agree with each other.
    ''' </summary>
    Public Property AnoCalendario As String
    Public Property Exercicio As String
    ''' <summary>
    ''' CPF and CNPJ values have no mask or digit check, so formatted and unformatted forms, with or
    ''' without dots and dashes, are stored unchanged.
    ''' </summary>
    Public Property ResponsavelCPF As String
    Public Property ResponsavelNome As String
    Public Property DeclaranteCNPJ As String
    Public Property DeclaranteRazaoSocial As String
    Public Property IDREC As String
    Public Property BeneficiarioCPF As String
    Public Property BeneficiarioNome As String
    ''' <summary>
    ''' First monthly group. RTRTMeses comes before the months, and RTRT13 follows RTRTDezembro as a
    ''' thirteenth entry. The same layout repeats for RTPO, RTIRF, RTPA, RIDAC, RIIRP, RIAP, RIMOG
    ''' and RIP65.
    ''' </summary>
    Public Property RTRTMeses As String
    Public Property RTRTJaneiro As String
    Public Property RTRTFevereiro As String
    Public Property RTRTMarco As String
    Public Property RTRTAbril As String
    Public Property RTRTMaio As String
    Public Property RTRTJunho As String
    Public Property RTRTJulho As String
    Public Property RTRTAgosto As String
    Public Property RTRTSetembro As String
    Public Property RTRTOutubro As String
    Public Property RTRTNovembro As String
    Public Property RTRTDezembro As String
    Public Property RTRT13 As String
    Public Property RTPOMeses As String
    Public Property RTPOJaneiro As String
    Public Property RTPOFevereiro As String
    Public Property RTPOMarco As String
    Public Property RTPOAbril As String
    Public Property RTPOMaio As String
    Public Property RTPOJunho As String
    Public Property RTPOJulho As String
    Public Property RTPOAgosto As String
    Public Property RTPOSetembro As String
    Public Property RTPOOutubro As String
    Public Property RTPONovembro As String
    Public Property RTPODezembro As String
    Public Property RTPO13 As String
    'Rendimentos Recebidos de Dependente, Menor ou Interditado
    Public Property RTDPJaneiro As String
    Public Property RTDPFevereiro As String
    Public Property RTDPMarco As String
    Public Property RTDPAbril As String
    Public Property RTDPMaio As String
    Public Property RTDPJunho As String
    Public Property RTDPJulho As String
    Public Property RTDPAgosto As String
    Public Property RTDPSetembro As String
    Public Property RTDPOutubro As String
    Public Property RTDPNovembro As String
    Public Property RTDPDezembro As String
    Public Property RTDP13 As String
    'Imposto de Renda
    Public Property RTIRFMeses As String
    ''' <summary>
    ''' As in every group, the months are separate strings. A total across them means converting
    ''' each one, and any of them may still be Nothing or empty.
    ''' </summary>
    Public Property RTIRFJaneiro As String
    Public Property RTIRFFevereiro As String
    Public Property RTIRFMarco As String
    Public Property RTIRFAbril As String
    Public Property RTIRFMaio As String
    Public Property RTIRFJunho As String
    Public Property RTIRFJulho As String
    Public Property RTIRFAgosto As String
    Public Property RTIRFSetembro As String
    Public Property RTIRFOutubro As String
    Public Property RTIRFNovembro As String
    Public Property RTIRFDezembro As String
    Public Property RTIRF13 As String
    'Pensão Alimentícia
    Public Property RTPAMeses As String
    Public Property RTPAJaneiro As String
    Public Property RTPAFevereiro As String
    Public Property RTPAMarco As String
    Public Property RTPAAbril As String
    Public Property RTPAMaio As String
    Public Property RTPAJunho As String
    Public Property RTPAJulho As String
    Public Property RTPAAgosto As String
    Public Property RTPASetembro As String
    Public Property RTPAOutubro As String
    Public Property RTPANovembro As String
    Public Property RTPADezembro As String
    Public Property RTPA13 As String
    'Rendimentos Isentos de Diárias e Ajudas de Custo
    Public Property RIDACMeses As String
    Public Property RIDACJaneiro As String
    Public Property RIDACFevereiro As String
    Public Property RIDACMarco As String
    Public Property RIDACAbril As String
    Public Property RIDACMaio As String
    Public Property RIDACJunho As String
    Public Property RIDACJulho As String
    Public Property RIDACAgosto As String
    Public Property RIDACSetembro As String
    Public Property RIDACOutubro As String
    Public Property RIDACNovembro As String
    Public Property RIDACDezembro As String
    Public Property RIDAC13 As String
    ''' <summary>
    ''' RIIRP and RIAP follow without a heading comment. They use the same Meses, month and 13
    ''' layout as RIDAC above.
    ''' </summary>
    Public Property RIIRPMeses As String
    Public Property RIIRPJaneiro As String
    Public Property RIIRPFevereiro As String
    Public Property RIIRPMarco As String
    Public Property RIIRPAbril As String
    Public Property RIIRPMaio As String
    Public Property RIIRPJunho As String
    Public Property RIIRPJulho As String
    Public Property RIIRPAgosto As String
    Public Property RIIRPSetembro As String
    Public Property RIIRPOutubro As String
    Public Property RIIRPNovembro As String
    Public Property RIIRPDezembro As String
    Public Property RIIRP13 As String
    Public Property RIAPMeses As String
    Public Property RIAPJaneiro As String
    Public Property RIAPFevereiro As String
    Public Property RIAPMarco As String
    Public Property RIAPAbril As String
    Public Property RIAPMaio As String
    Public Property RIAPJunho As String
    Public Property RIAPJulho As String
    Public Property RIAPAgosto As String
    Public Property RIAPSetembro As String
    Public Property RIAPOutubro As String
    Public Property RIAPNovembro As String
    Public Property RIAPDezembro As String
    Public Property RIAP13 As String
    'Molestia Grave Outras Rendas
    Public Property RIMOGMeses As String
    Public Property RIMOGJaneiro As String
    Public Property RIMOGFevereiro As String
    Public Property RIMOGMarco As String
    Public Property RIMOGAbril As String
    Public Property RIMOGMaio As String
    Public Property RIMOGJunho As String
    Public Property RIMOGJulho As String
    Public Property RIMOGAgosto As String
    Public Property RIMOGSetembro As String
    Public Property RIMOGOutubro As String
    Public Property RIMOGNovembro As String
    Public Property RIMOGDezembro As String
    Public Property RIMOG13 As String
    'Parcela Isenta Proventos Acima de 65
    Public Property RIP65Meses As String
    Public Property RIP65Janeiro As String
    Public Property RIP65Fevereiro As String
    Public Property RIP65Marco As String
    Public Property RIP65Abril As String
    Public Property RIP65Maio As String
    Public Property RIP65Junho As String
    Public Property RIP65Julho As String
    Public Property RIP65Agosto As String
    Public Property RIP65Setembro As String
    Public Property RIP65Outubro As String
    Public Property RIP65Novembro As String
    Public Property RIP65Dezembro As String
    ''' <summary>
    ''' The 13 suffix is joined directly to the prefix RIP65, with no separator. The name built as
    ''' prefix plus 13 is therefore RIP6513.
    ''' </summary>
    Public Property RIP6513 As String
    'Outras Informações
    Public Property RIOValor As String
    Public Property RIODescricao As String
    Public Property RIO13 As String
    ''' <summary>
    ''' The remaining members have no month breakdown, and each one is a single String set directly
    ''' by the caller.
    ''' </summary>
    Public Property CJAC As String
    Public Property CJAA As String
    Public Property ESRT As String
    Public Property ESPO As String
    Public Property ESDP As String
    Public Property ESIR As String
    Public Property ESDJ As String
    Public Property INFPC As String
    Public Property RTPP As String
    Public Property RTFA As String
    Public Property ESPP As String
    Public Property INF As String
    ''' <summary>
    ''' RSTE13 carries the 13 suffix, but no RSTE monthly members exist alongside it.
    ''' </summary>
    Public Property RSTE13 As String
    Public Property RINTOutros As String
End Class
