''' <summary>
''' Carries one record's data as a flat set of auto-implemented, publicly settable properties, with
''' no methods, constructor logic or validation of its own. Each property has its own hidden backing
''' field, so values go in and come out unchanged and nothing links one property to another. Several
''' figures appear twice under different names or types (for example DTFGTS and DataFGTS, TIPSAL and
''' TipoSalario, FXSalFuncaoComissao as text and SalarioFuncaoComissao as Decimal?), and writing one
''' never updates its twin. Unset members keep their type defaults: Nothing for strings and nullable
''' types, 0 for Integer and Decimal, and False for Boolean.
''' </summary>
Public Class Funcionario
    ''' <summary>
    ''' Codigo is a non-nullable Integer, so a new instance reads 0 here rather than Nothing, and an
    ''' unset code cannot be told apart from a stored 0.
    ''' </summary>
    Property Codigo As Integer
    Property Digito As String
    Property Nome As String
    Property Endereco As String
    Property Bairro As String
    Property Cidade As String
    Property NomeMae As String
    Property NomePai As String
    Property SuperiorCompleto As String
    Property PaisNascimento As String
    Property Naturalidade As String
    Property ObsDeficiencia As String
    Property UF As String
    Property CEP As String
    Property EXT_CEP As String
    Property DDD As String
    Property Telefone As String
    ''' <summary>
    ''' Nullable dates use Nothing for "no value"; reading .Value on an unset one throws
    ''' InvalidOperationException, so callers check HasValue or use GetValueOrDefault first.
    ''' </summary>
    Property DataNascimento As Date?
    Property TipoInscricao As String
    Property PIS As String
    Property CPF As String
    Property RG As String
    Property CBO As String
    Property NROPROF As String
    Property SERIEPROF As String
    Property UFPROF As String
    Property INSTRAIS As String
    ''' <summary>
    ''' NACRAIS and ANOCHEGRAIS are plain Integers, so a missing value and a stored 0 look the same.
    ''' </summary>
    Property NACRAIS As Integer
    Property ANOCHEGRAIS As Integer
    Property ESTCIVIL As String
    Property Sexo As String
    Property COR As String
    Property DEFICIENTE As String
    Property TipoDeficiencia As String
    Property ALVARA As String
    Property Numero As String
    Property Complemento As String
    Property RGOrgao As String
    Property RGDtExp As Date?
    Property NTitulo As String
    Property ZTitulo As String
    Property STitulo As String
    Property CNHNumero As String
    Property CNHValidade As Date?
    Property CNHCategoria As String
    Property Celddd As String
    Property CelFone As String
    Property Email As String
    Property Ano_Conc As Integer
    Property Num_Conc As Integer
    Property Classific_Conc As Integer
    Property RegOrgaoClasse As String
    Property OrgaoEmissorClasse As String
    Property DtExpedicaoClasse As Date?
    Property DtValidadeClasse As Date?
    Property OrgaoCNH As String
    Property DtExpedicaoCNH As Date?
    ''' <summary>
    ''' Boolean flags such as MolestiaGrave start False, so an instance built without setting them
    ''' reports every flag as off.
    ''' </summary>
    Property MolestiaGrave As Boolean
    Property Rural As Integer
    Property HolerithWeb As Boolean
    Property BloquearDVD As Boolean
    Property TicketAlimentacao As Boolean
    Property CursoConcluido As String
    Property DtICursoConcluido As Date?
    Property DtFCursoConcluido As Date?
    ''' <summary>
    ''' Qualificacao is Integer?, unlike most nearby Integer members, so here Nothing marks an
    ''' absent value that is distinct from 0.
    ''' </summary>
    Property Qualificacao As Integer?
    Property Especificar As String
    Property NomeSocial As String
    Property PortariaNomeacao As String
    Property UFcnh As String
    Property DtPrimeiraCnh As Date?
    Property NrDNI As String
    Property OrgaoDNI As String
    Property DtExpedicaoDNI As Date?
    Property UFDNI As String
    Property CotaDeficiencia As Integer
    Property ResidenteFiscal As Integer
    Property TipoLogradouro As String
    Property CodigoCidadeIBGE As String
    Property CodigoPais As String
    Property CodigoCidadeNaturalidade As String
    Property UfNaturalidade As String
    Property Reservista As String
    Property Secao As Integer
    Property Atividade As Integer
    Property TIPMOVTO As Integer
    Property DataAdmissao As Date?
    Property CGFUNCAO As String
    Property FUNCDESCR As String
    Property FxsAL As String
    Property FuncaoComissao As String
    Property DescricaoFComissao As String
    Property FXSalFuncaoComissao As String
    Property TIPSAL As String
    ''' <summary>
    ''' JORESP is Decimal?; VB lifts arithmetic on nullables, so JORESP * 2 stays Nothing when
    ''' JORESP is Nothing rather than becoming 0.
    ''' </summary>
    Property JORESP As Decimal?
    Property INSS As String
    Property Patronal As String
    Property IRRF As String
    ''' <summary>
    ''' CALCULO and CALC_AFAST are stored separately from Calcular and CalcularAfastado further
    ''' down; nothing copies between them, so a reader of one pair sees only what was written to
    ''' that pair.
    ''' </summary>
    Property CALCULO As String
    Property CALC_AFAST As String
    Property DataDemissao As Date?
    Property TIPOATS As String
    Property TIPOPREV As Integer
    Property Ocorrencia As String
    Property BCOPAGTO As Integer?
    Property Agencia As String
    Property NROCONTA As String
    ''' <summary>
    ''' DTFGTS and DataFGTS are both Date? with independent storage, so setting one leaves the other
    ''' Nothing.
    ''' </summary>
    Property DTFGTS As Date?
    Property Entidade As String
    Property Municipio As String
    Property BCOFGTS As Integer
    Property FGTSCONTA As String
    Property Categoria As String
    Property DEMFGTS As String
    Property GUIA_FGTS As Integer
    Property VinculoRAIS As Integer?
    Property HSEMRAIS As Integer
    Property TURNOTRAB As Integer
    Property TIPOADM As Integer?
    Property DEMRAIS As Integer?
    Property GERA_RAIS As String
    Property TempoContribuicao As Integer
    Property TipoAdmissao As String
    Property MotivoDesligamento As String
    Property Aprendiz As String
    Property GeraCaged As String
    Property MultiploVinculoIRRF As String
    Property MultiploVinculoPREV As String
    Property GeraAudesp As String
    Property CargoPolitico As String
    Property MotivoRenuncia As String
    Property TipoConta As String
    Property DtExameMedico As Date?
    Property ValExameMedico As Integer
    Property TipoAvisoPrevio As String
    Property DataAvisoPrevio As Date?
    Property Departamento As Integer?
    Property CodigoPref As String
    Property ProvedorPensao As Integer
    Property EncerraPensao As Date?
    Property AssinaPonto As Boolean
    Property DataConcurso As Date?
    ''' <summary>
    ''' HEntrada, HSaida, HSaidaInt and HEntradaInt hold whole Date? values, so comparisons include
    ''' the date part; for example, 08:00 on one day is earlier than 07:00 on the next.
    ''' </summary>
    Property HEntrada As Date?
    Property HSaida As Date?
    Property HSaidaInt As Date?
    Property HEntradaInt As Date?
    Property LocalTrabalho As String
    Property RHControle As Integer?
    Property RHResp As Integer?
    Property Especialidade As Integer?
    Property CodFunr As Integer?
    Property DtIni As Date?
    Property DtFim As Date?
    Property Portaria As String
    Property Observacao As String
    ''' <summary>
    ''' Seg through Dom, together with DVar, are plain Integers with no range check, so any value,
    ''' including a negative one, is accepted.
    ''' </summary>
    Property Seg As Integer
    Property Ter As Integer
    Property Qua As Integer
    Property Qui As Integer
    Property Sex As Integer
    Property Sab As Integer
    Property Dom As Integer
    Property DVar As Integer
    Property Turno As Integer
    Property Matricula2 As Integer?
    Property OutroCargo As Integer
    Property RecebendoSeguro As Integer
    Property RequereuSeguro As Integer
    Property SubmetidoHorario As Integer
    Property DispensadoDePonto As Integer
    Property Secretaria As Integer?
    Property Aposentado As Integer
    Property Regime As String
    Property Cid As String
    Property IniCurso As Date?
    Property FimCurso As Date?
    Property CursoEstagiario As String
    Property Instituicao As String
    ''' <summary>
    ''' Dt_Quinquenio and Dt_Progressao sit beside DataQuinquenio and DataProgressao below; the two
    ''' sets are independent fields.
    ''' </summary>
    Property Dt_Quinquenio As Date?
    Property Data_Comissionada As Date?
    Property Data_Portaria As Date?
    Property Qtd_Proc As Decimal?
    Property FuncaoConfianca As Integer?
    Property DataLotacao As Date?
    Property Situacao As Integer
    Property DtNomeacao As Date?
    Property CodMunP As String
    Property OrgaoCedido As String
    Property CargoCedido As String
    Property DataIniPara As Date?
    Property DataFimPara As Date?
    Property Fxsal_fc_calc As Boolean
    Property Dt_Progressao As Date?
    Property MenorAprendizGravida As Integer?
    Property TetoConstitucional As Integer?
    Property PROCESSO As String
    Property CargoOrigem As String
    Property NaoGeraAposentado As Integer
    Property DtFimComissao As Date?
    Property CategoriaEsocial As Integer
    Property GrupoESocial As String
    Property InssOutraEmpresa As Integer
    Property RecebeAposentadoria As Integer
    Property DescricaoTarefa As String
    Property NrProcessoSisCAA As String
    Property NrRegistroSisCAA As Integer?
    Property RegraAposentadoriaSisCAA As Integer?
    Property MotivoDesligamentoEsocial As String
    Property AmbienteTrabalho As Integer
    Property IDConvenios As Integer?
    Property Operacao As String
    Property DiaDesligamentoTrabalhado As Boolean
    Property IdTomador As Integer?
    Property MostrarSegunda As Boolean
    Property NaoGerarEsocial As Boolean
    Property CategProfSiope As Integer?
    Property CODFIRMA As Integer
    Property CodigoFuncao As Integer
    Property Celular As String
    Property PISPASEP As String
    ''' <summary>
    ''' Salario is a String, so sums or ordering need parsing first; compared as text, "900" sorts
    ''' after "1000".
    ''' </summary>
    Property Salario As String
    ' The payroll ("C" credit payroll) a record belongs to; the calculation reads it, no query fills it.
    Property TipoFolha As String = ""
    ''' <summary>
    ''' ProximoSalario, like every String here except TipoFolha, starts as Nothing rather than an
    ''' empty string; String.IsNullOrEmpty treats both the same.
    ''' </summary>
    Property ProximoSalario As String
    Property TipoMovimento As Integer
    Property Tipo As Integer
    Property NumeroDocumento As String
    Property OrgaoEmissor As String
    Property DDDCelular As String
    Property DataInicio As Date?
    Property DataProrrogado As Date?
    Property DataTermino As Date?
    Property Logradouro As String
    Property NumeroProcesso As String
    Property NumeroRegistro As String
    Property CNPJ As String
    Property CEI As String
    Property NumeroCTPS As String
    Property CalculaComissionada As Boolean?
    Property PensaoJudicial As Boolean
    Property Alterado As String
    Property AtividadeDescricao As String

    ''' <summary>
    ''' Nullable(Of T) only accepts a value type, so TipoPrevidencia is a structure or enumeration,
    ''' and Nothing here means no value has been chosen.
    ''' </summary>
    Property TipoPrevidencia As TipoPrevidencia?
    Property RegimeJuridico As String
    Property DataFGTS As Date?
    Property CargaHoraria As Decimal?

    Property Calcular As String
    Property CalcularAfastado As String
    Property InicioComissao As Date?
    Property FimComissao As Date?
    Property TipoSalario As String
    Property DataQuinquenio As Date?
    Property DataProgressao As Date?
    ''' <summary>
    ''' SalarioFuncaoComissao is Decimal?, while FXSalFuncaoComissao near the top is a String;
    ''' neither is derived from the other.
    ''' </summary>
    Property SalarioFuncaoComissao As Decimal?
    Property Selecionado As Boolean

    Property CTPS As String
    Property SerieCTPS As String
    Property UFCTPS As String
    Property SecaoDescricao As String
    Property Funcao As Integer
    Property Formacao As String
    Property FuncaoDescricao As String
    Property FuncaoComissaoDescricao As String
    ''' <summary>
    ''' FuncaoComissaoDataInicial and FuncaoComissaoDataFinal are strings, unlike the Date? members
    ''' InicioComissao and FimComissao, and their text is neither parsed nor checked here.
    ''' </summary>
    Property FuncaoComissaoDataInicial As String
    Property FuncaoComissaoDataFinal As String

    Property FaixaSalarial As String
    Property FAIXA As String
    ''' <summary>
    ''' VALOR is Decimal?, while FaixaSalarial and FAIXA are text; Nothing in VALOR is distinct from
    ''' a value of 0.
    ''' </summary>
    Property VALOR As Decimal?
    Property ProximaFaixaSalarial As String
    Property CargaHorariaMensal As Integer
    Property Conta As String
    Property Vinculo As Integer
    Property CargaHorariaSemanal As Integer

    Property LocalTrabalhoDescricao As String
    Property GrauInstrucao As String
    Property EstadoCivil As String
    Property RacaCor As String
    Property PortadorDeficiencia As String
    Property Nacionalidade As String

    ''' <summary>
    ''' AnoConcurso, NumeroConcurso and ClassificacaoConcurso are strings alongside the Integers
    ''' Ano_Conc, Num_Conc and Classific_Conc, and no conversion happens between them.
    ''' </summary>
    Property AnoConcurso As String
    Property NumeroConcurso As String
    Property DescricaoConcurso As String
    Property DescricaoComissao As String
    Property ProvimentoFuncao As String
    Property Vagas As String
    Property IdConcurso As String
    Property Id As String
    Property IdAtosNormativo As String
    Property ClassificacaoConcurso As String
    Property Lei As String
    ''' <summary>
    ''' Validade and Data are non-nullable Date, so an unset instance holds Date.MinValue; comparing
    ''' with Nothing, which VB converts to that same default, detects the unset state.
    ''' </summary>
    Property Validade As Date
    Property Data As Date
    Property Homologado As String


    Property Desligamento As String
    ''' <summary>
    ''' Preliminar is an Integer, while neighbouring scores such as PONTOSCURSOS are strings that
    ''' must be parsed before any arithmetic.
    ''' </summary>
    Property Preliminar As Integer
    Property PONTOSCURSOS As String
    Property ADVERTENCIAS As String
    Property SUSPENSOES As String
    Property PONTOSSEMANA As String
    Property DISCIPLINA As String
    Property horasatual As String
    Property Conceito As String

    Property EstagioPensaoJudicial As String
    Property CIns As String
    Property CExc As String
    Property CBom As String
    Property CReg As String
    ''' <summary>
    ''' QtdExc, QtdBom, QtdReg and QtdIns hold counts as text, so adding them concatenates unless
    ''' they are converted first: "2" + "3" gives "23".
    ''' </summary>
    Property QtdExc As String
    Property QtdBom As String
    Property QtdReg As String
    Property QtdIns As String
    ''' <summary>
    ''' RendimentoAutonomo is a plain Decimal, so when unset it reads 0 rather than Nothing, unlike
    ''' the Decimal? members above.
    ''' </summary>
    Property RendimentoAutonomo As Decimal
    Property EncerraContrato As Date?
    Property Nomeconj As String

    ''' <summary>
    ''' DtNasConj and DtIniAbono are Date? and start as Nothing, while Retencao and
    ''' PrevidenciaComplementar are Integers that start at 0.
    ''' </summary>
    Property DtNasConj As Date?
    Property Retencao As Integer
    Property DtIniAbono As Date?
    Property PrevidenciaComplementar As Integer
End Class
