''' <summary>
''' A plain data holder with only auto-implemented properties and no behaviour. It carries
''' identifying and personal fields for one record, then twelve month-suffixed blocks of nine
''' properties each, from Jan to Dez. Nothing here validates, computes or links the values, so
''' whatever fills an instance decides which are set. Unset properties keep their defaults: 0 for
''' Integer, Nothing for String and Nullable, and DateTime.MinValue for DataNascimento.
''' </summary>
Public Class FichaFinanceira
    ''' <summary>
    ''' Integer properties such as this default to 0, so a stored 0 cannot be told apart from a
    ''' value that was never assigned.
    ''' </summary>
    Public Property Codigo As Integer
    ''' <summary>
    ''' The numeric id and the DescricaoTipocalculo text below are separate properties, and nothing
    ''' keeps them consistent. The same holds for SECAO with DescricaoSecao and FuncaoComissao with
    ''' DescricaoFComissao.
    ''' </summary>
    Public Property IDTipoCalculo As Integer
    Public Property DescricaoTipocalculo As String
    Public Property Digito As Integer
    Public Property Nome As String
    Public Property DescricaoExercicio As String
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property Movimento As Integer
    Public Property VinculoRais As Integer
    Public Property Item As Integer
    Public Property Descricao As String
    Public Property CODTAB As Integer
    ''' <summary>
    ''' Kept as a String and never parsed here, like IRRF and PREV further down. Callers comparing
    ''' it must use the exact text that was loaded.
    ''' </summary>
    Public Property INCIRRF As String
    ''' <summary>
    ''' Non-nullable, unlike the admission and dismissal dates that follow. A missing birth date
    ''' therefore shows up as DateTime.MinValue rather than Nothing.
    ''' </summary>
    Public Property DataNascimento As DateTime
    ''' <summary>
    ''' May be Nothing. Read it through HasValue or GetValueOrDefault, because .Value throws
    ''' InvalidOperationException when it is empty.
    ''' </summary>
    Public Property DataAdmissao As Nullable(Of DateTime)
    Public Property DataDemissao As Nullable(Of DateTime)
    Public Property PIS As String
    Public Property CPF As String
    Public Property RG As String
    Public Property NROPROF As String
    Public Property SERIEPROF As String
    Public Property CTPS As String
    Public Property CARTEIRA As String
    Public Property CGFUNCAO As String
    Public Property FUNCDESCR As String
    Public Property SECAO As Integer
    Public Property DescricaoSecao As String
    Public Property Jornada As Integer
    Public Property FaixaSalarial As String
    Public Property BasePrevidencia As Nullable(Of Decimal)
    Public Property FuncaoComissao As String
    Public Property DescricaoFComissao As String
    Public Property DescricaoItem As String
    Public Property IRRF As String
    Public Property PREV As String
    ''' <summary>
    ''' Nullable arithmetic in Visual Basic is lifted, so any sum that includes an unset value
    ''' becomes Nothing. For example, Valor = 50 plus an unset BasePrevidencia yields Nothing, not
    ''' 50.
    ''' </summary>
    Public Property Valor As Nullable(Of Decimal)


    ''' <summary>
    ''' Each month block repeats the same nine properties in the same order: Status, Horas, Valor,
    ''' BasePrev, BaseFGTS, ValorFGTS, Pat, BaseIRRF and Salario. No indexer or collection ties the
    ''' blocks together, so code must pick a month's property by name. Adding a field means adding
    ''' it to all twelve blocks.
    ''' </summary>
    Public Property StatusJan As String
    ''' <summary>
    ''' Hours are held as text in every month, so any numeric use needs parsing by the caller.
    ''' </summary>
    Public Property HorasJan As String
    Public Property ValorJan As Nullable(Of Decimal)
    ''' <summary>
    ''' Declared as plain Decimal, while BasePrev in the other eleven months is Nullable(Of
    ''' Decimal). An unset January base therefore reads as 0, where the same gap in any other month
    ''' reads as Nothing. Code that loops over all months must handle both types.
    ''' </summary>
    Public Property BasePrevJan As Decimal
    Public Property BaseFGTSJan As Nullable(Of Decimal)
    Public Property ValorFGTSJan As Nullable(Of Decimal)
    Public Property PatJan As Nullable(Of Decimal)
    Public Property BaseIRRFJan As Nullable(Of Decimal)
    Public Property SalarioJan As Nullable(Of Decimal)

    Public Property StatusFev As String
    Public Property HorasFev As String
    Public Property ValorFev As Nullable(Of Decimal)
    Public Property BasePrevFev As Nullable(Of Decimal)
    Public Property BaseFGTSFev As Nullable(Of Decimal)
    Public Property ValorFGTSFev As Nullable(Of Decimal)
    Public Property PatFev As Nullable(Of Decimal)
    Public Property BaseIRRFFev As Nullable(Of Decimal)
    Public Property SalarioFev As Nullable(Of Decimal)


    Public Property StatusMar As String
    Public Property HorasMar As String
    Public Property ValorMar As Nullable(Of Decimal)
    Public Property BasePrevMar As Nullable(Of Decimal)
    Public Property BaseFGTSMar As Nullable(Of Decimal)
    Public Property ValorFGTSMar As Nullable(Of Decimal)
    Public Property PatMar As Nullable(Of Decimal)
    Public Property BaseIRRFMar As Nullable(Of Decimal)
    Public Property SalarioMar As Nullable(Of Decimal)


    Public Property StatusAbr As String
    Public Property HorasAbr As String
    Public Property ValorAbr As Nullable(Of Decimal)
    Public Property BasePrevAbr As Nullable(Of Decimal)
    Public Property BaseFGTSAbr As Nullable(Of Decimal)
    Public Property ValorFGTSAbr As Nullable(Of Decimal)
    Public Property PatAbr As Nullable(Of Decimal)
    Public Property BaseIRRFAbr As Nullable(Of Decimal)
    Public Property SalarioAbr As Nullable(Of Decimal)

    Public Property StatusMai As String
    Public Property HorasMai As String
    Public Property ValorMai As Nullable(Of Decimal)
    Public Property BasePrevMai As Nullable(Of Decimal)
    Public Property BaseFGTSMai As Nullable(Of Decimal)
    Public Property ValorFGTSMai As Nullable(Of Decimal)
    Public Property PatMai As Nullable(Of Decimal)
    Public Property BaseIRRFMai As Nullable(Of Decimal)
    Public Property SalarioMai As Nullable(Of Decimal)

    Public Property StatusJun As String
    Public Property HorasJun As String
    Public Property ValorJun As Nullable(Of Decimal)
    Public Property BasePrevJun As Nullable(Of Decimal)
    Public Property BaseFGTSJun As Nullable(Of Decimal)
    Public Property ValorFGTSJun As Nullable(Of Decimal)
    Public Property PatJun As Nullable(Of Decimal)
    Public Property BaseIRRFJun As Nullable(Of Decimal)
    Public Property SalarioJun As Nullable(Of Decimal)

    Public Property StatusJul As String
    Public Property HorasJul As String
    Public Property ValorJul As Nullable(Of Decimal)
    Public Property BasePrevJul As Nullable(Of Decimal)
    Public Property BaseFGTSJul As Nullable(Of Decimal)
    Public Property ValorFGTSJul As Nullable(Of Decimal)
    Public Property PatJul As Nullable(Of Decimal)
    Public Property BaseIRRFJul As Nullable(Of Decimal)
    Public Property SalarioJul As Nullable(Of Decimal)

    Public Property StatusAgo As String
    Public Property HorasAgo As String
    Public Property ValorAgo As Nullable(Of Decimal)
    Public Property BasePrevAgo As Nullable(Of Decimal)
    Public Property BaseFGTSAgo As Nullable(Of Decimal)
    Public Property ValorFGTSAgo As Nullable(Of Decimal)
    Public Property PatAgo As Nullable(Of Decimal)
    Public Property BaseIRRFAgo As Nullable(Of Decimal)
    Public Property SalarioAgo As Nullable(Of Decimal)

    Public Property StatusSet As String
    Public Property HorasSet As String
    Public Property ValorSet As Nullable(Of Decimal)
    Public Property BasePrevSet As Nullable(Of Decimal)
    Public Property BaseFGTSSet As Nullable(Of Decimal)
    Public Property ValorFGTSSet As Nullable(Of Decimal)
    Public Property PatSet As Nullable(Of Decimal)
    Public Property BaseIRRFSet As Nullable(Of Decimal)
    Public Property SalarioSet As Nullable(Of Decimal)

    Public Property StatusOut As String
    Public Property HorasOut As String
    Public Property ValorOut As Nullable(Of Decimal)
    Public Property BasePrevOut As Nullable(Of Decimal)
    Public Property BaseFGTSOut As Nullable(Of Decimal)
    Public Property ValorFGTSOut As Nullable(Of Decimal)
    Public Property PatOut As Nullable(Of Decimal)
    Public Property BaseIRRFOut As Nullable(Of Decimal)
    Public Property SalarioOut As Nullable(Of Decimal)

    Public Property StatusNov As String
    Public Property HorasNov As String
    Public Property ValorNov As Nullable(Of Decimal)
    Public Property BasePrevNov As Nullable(Of Decimal)
    Public Property BaseFGTSNov As Nullable(Of Decimal)
    Public Property ValorFGTSNov As Nullable(Of Decimal)
    Public Property PatNov As Nullable(Of Decimal)
    Public Property BaseIRRFNov As Nullable(Of Decimal)
    Public Property SalarioNov As Nullable(Of Decimal)

    ''' <summary>
    ''' The last block; the class has no yearly total properties. A total has to be built from the
    ''' twelve month properties. For example, ValorJan = 100 and ValorFev = Nothing add up to
    ''' Nothing with plain +, but to 100 when each term goes through GetValueOrDefault.
    ''' </summary>
    Public Property StatusDez As String
    Public Property HorasDez As String
    Public Property ValorDez As Nullable(Of Decimal)
    Public Property BasePrevDez As Nullable(Of Decimal)
    Public Property BaseFGTSDez As Nullable(Of Decimal)
    Public Property ValorFGTSDez As Nullable(Of Decimal)
    Public Property PatDez As Nullable(Of Decimal)
    Public Property BaseIRRFDez As Nullable(Of Decimal)
    Public Property SalarioDez As Nullable(Of Decimal)



End Class
