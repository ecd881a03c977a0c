''' <summary>
''' Holds one worker record as a flat set of public auto-implemented properties, with no behaviour
''' beyond an empty constructor, so it performs no validation, conversion or defaulting of its own.
''' Properties declared as String start as Nothing, while Integer, Decimal, Boolean and Date ones
''' start at 0, False or Date.MinValue, and Nullable ones start with no value. Several facts appear
''' in more than one form, such as text beside a number or date, and no code here keeps those copies
''' in step. Every property is read/write, so callers may fill or change them in any order.
''' </summary>
Public Class FuncionarioGestorPrev
    ''' <summary>
    ''' The parameterless constructor sets nothing, so a new instance has only the type defaults;
    ''' callers that need real values must assign them afterwards, for example with an object
    ''' initializer.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Codigo is a plain Integer, so an unset record reads as 0 and cannot be told apart from a
    ''' record whose value really is 0.
    ''' </summary>
    Public Property Codigo As Integer
    Public Property Digito As String
    Public Property Cidade As String
    Public Property NomeMae As String
    Public Property NomePai As String
    Public Property SuperiorCompleto As String
    Public Property PaisNascimento As String
    Public Property Naturalidade As String
    Public Property ObsDeficiencia As String
    Public Property UF As String
    Public Property EXT_CEP As String
    ''' <summary>
    ''' DDD, Celddd and CelFone sit alongside DDDTelefone, DDDCelular and Celular further down;
    ''' assigning one set does not update the other.
    ''' </summary>
    Public Property DDD As String
    ''' <summary>
    ''' Nullable(Of Date) lets an absent date stay empty (HasValue False) instead of falling back to
    ''' Date.MinValue, which is what the non-nullable Validade and Data below show when never
    ''' assigned.
    ''' </summary>
    Public Property DataNascimento As Nullable(Of Date)
    Public Property TipoInscricao As String
    ''' <summary>
    ''' PIS, PISPASEP and NIS are three independent strings; the class never copies one into
    ''' another.
    ''' </summary>
    Public Property PIS As String
    Public Property CBO As String
    Public Property NROPROF As String
    Public Property SERIEPROF As String
    Public Property UFPROF As String
    Public Property INSTRAIS As String
    ''' <summary>
    ''' NACRAIS and ANOCHEGRAIS are non-nullable, so a record that never received them reports 0,
    ''' not "missing".
    ''' </summary>
    Public Property NACRAIS As Integer
    Public Property ANOCHEGRAIS As Integer
    Public Property ESTCIVIL As String
    Public Property Sexo As String
    Public Property COR As String
    Public Property DEFICIENTE As String
    Public Property TipoDeficiencia As String
    Public Property ALVARA As String
    Public Property RGOrgao As String
    Public Property RGDtExp As Nullable(Of Date)
    Public Property NTitulo As String
    Public Property ZTitulo As String
    Public Property STitulo As String
    Public Property CNHNumero As String
    Public Property CNHValidade As Nullable(Of Date)
    Public Property CNHCategoria As String
    Public Property Celddd As String
    Public Property CelFone As String
    ''' <summary>
    ''' Ano_Conc, Num_Conc and Classific_Conc are Integers, while AnoConcurso, NumeroConcurso and
    ''' ClassificacaoConcurso later are Strings; each pair is stored separately, and converting
    ''' between them is left to the caller.
    ''' </summary>
    Public Property Ano_Conc As Integer
    Public Property Num_Conc As Integer
    Public Property Classific_Conc As Integer
    Public Property RegOrgaoClasse As String
    Public Property OrgaoEmissorClasse As String
    Public Property DtExpedicaoClasse As Nullable(Of Date)
    Public Property DtValidadeClasse As Nullable(Of Date)
    Public Property OrgaoCNH As String
    Public Property DtExpedicaoCNH As Nullable(Of Date)
    ''' <summary>
    ''' Boolean flags like this default to False, so an unassigned flag reads the same as an
    ''' explicit False.
    ''' </summary>
    Public Property MolestiaGrave As Boolean
    Public Property Rural As Integer
    Public Property HolerithWeb As Boolean
    Public Property BloquearDVD As Boolean
    Public Property TicketAlimentacao As Boolean
    Public Property CursoConcluido As String
    Public Property DtICursoConcluido As Nullable(Of Date)
    Public Property DtFCursoConcluido As Nullable(Of Date)
    ''' <summary>
    ''' Qualificacao is Nullable(Of Integer), so unlike the plain Integer codes it can report "not
    ''' informed" separately from 0.
    ''' </summary>
    Public Property Qualificacao As Nullable(Of Integer)
    Public Property Especificar As String
    Public Property NomeSocial As String
    Public Property PortariaNomeacao As String
    Public Property UFcnh As String
    Public Property DtPrimeiraCnh As Nullable(Of Date)
    Public Property NrDNI As String
    Public Property OrgaoDNI As String
    Public Property DtExpedicaoDNI As Nullable(Of Date)
    Public Property UFDNI As String
    Public Property CotaDeficiencia As Integer
    Public Property ResidenteFiscal As Integer
    Public Property TipoLogradouro As String
    Public Property CodigoCidadeIBGE As String
    Public Property CodigoPais As String
    Public Property CodigoCidadeNaturalidade As String
    Public Property UfNaturalidade As String
    Public Property Reservista As String
    Public Property Secao As Integer
    Public Property Atividade As Integer
    Public Property TIPMOVTO As Integer
    Public Property DataAdmissao As Nullable(Of Date)
    Public Property CGFUNCAO As String
    Public Property FUNCDESCR As String
    ''' <summary>
    ''' FxsAL, FXSalFuncaoComissao, Salario and ProximoSalario hold text, while
    ''' SalarioFuncaoComissao and VALOR hold Decimal; any arithmetic on the text forms needs parsing
    ''' first, and an empty or Nothing string parses to nothing usable.
    ''' </summary>
    Public Property FxsAL As String
    Public Property FuncaoComissao As String
    Public Property DescricaoFComissao As String
    Public Property FXSalFuncaoComissao As String
    Public Property TIPSAL As String
    ''' <summary>
    ''' JORESP and CargaHoraria are Nullable(Of Decimal), while CargaHorariaMensal and
    ''' CargaHorariaSemanal are Integers; a fractional value such as 7.5 fits only in the Decimal
    ''' ones.
    ''' </summary>
    Public Property JORESP As Nullable(Of Decimal)
    Public Property INSS As String
    Public Property Patronal As String
    Public Property IRRF As String
    Public Property CALCULO As String
    Public Property CALC_AFAST As String
    Public Property DataDemissao As Nullable(Of Date)
    Public Property TIPOATS As String
    Public Property TIPOPREV As Integer
    Public Property Ocorrencia As String
    ''' <summary>
    ''' BCOPAGTO may be empty, whereas BCOFGTS below is a plain Integer that reads 0 when unset.
    ''' </summary>
    Public Property BCOPAGTO As Nullable(Of Integer)
    Public Property Agencia As String
    Public Property NROCONTA As String
    Public Property DTFGTS As Nullable(Of Date)
    Public Property Entidade As String
    Public Property Municipio As String
    Public Property BCOFGTS As Integer
    Public Property FGTSCONTA As String
    Public Property Categoria As String
    Public Property DEMFGTS As String
    Public Property GUIA_FGTS As Integer
    Public Property VinculoRAIS As Nullable(Of Integer)
    Public Property HSEMRAIS As Integer
    Public Property TURNOTRAB As Integer
    Public Property TIPOADM As Nullable(Of Integer)
    Public Property DEMRAIS As Nullable(Of Integer)
    Public Property GERA_RAIS As String
    Public Property TempoContribuicao As Integer
    Public Property TipoAdmissao As String
    Public Property MotivoDesligamento As String
    Public Property Aprendiz As String
    Public Property GeraCaged As String
    Public Property MultiploVinculoIRRF As String
    Public Property MultiploVinculoPREV As String
    Public Property GeraAudesp As String
    Public Property CargoPolitico As String
    Public Property MotivoRenuncia As String
    Public Property TipoConta As String
    Public Property DtExameMedico As Nullable(Of Date)
    Public Property ValExameMedico As Integer
    Public Property TipoAvisoPrevio As String
    Public Property DataAvisoPrevio As Nullable(Of Date)
    Public Property Departamento As Nullable(Of Integer)
    Public Property CodigoPref As String
    Public Property ProvedorPensao As Integer
    Public Property EncerraPensao As Nullable(Of Date)
    Public Property AssinaPonto As Boolean
    Public Property DataConcurso As Nullable(Of Date)
    ''' <summary>
    ''' HEntrada, HSaida, HSaidaInt and HEntradaInt use Date, which always carries both a date and a
    ''' time of day; the class does not say which part callers should read.
    ''' </summary>
    Public Property HEntrada As Nullable(Of Date)
    Public Property HSaida As Nullable(Of Date)
    Public Property HSaidaInt As Nullable(Of Date)
    Public Property HEntradaInt As Nullable(Of Date)
    Public Property LocalTrabalho As String
    Public Property RHControle As Nullable(Of Integer)
    Public Property RHResp As Nullable(Of Integer)
    Public Property Especialidade As Nullable(Of Integer)
    Public Property CodFunr As Nullable(Of Integer)
    Public Property DtIni As Nullable(Of Date)
    Public Property DtFim As Nullable(Of Date)
    Public Property Portaria As String
    Public Property Observacao As String
    ''' <summary>
    ''' Seg through Dom, DVar and Turno are unrestricted Integers; no range is enforced here, so any
    ''' value, including negatives, is stored as given.
    ''' </summary>
    Public Property Seg As Integer
    Public Property Ter As Integer
    Public Property Qua As Integer
    Public Property Qui As Integer
    Public Property Sex As Integer
    Public Property Sab As Integer
    Public Property Dom As Integer
    Public Property DVar As Integer
    Public Property Turno As Integer
    Public Property Matricula2 As Nullable(Of Integer)
    Public Property OutroCargo As Integer
    Public Property RecebendoSeguro As Integer
    Public Property RequereuSeguro As Integer
    Public Property SubmetidoHorario As Integer
    Public Property DispensadoDePonto As Integer
    Public Property Secretaria As Nullable(Of Integer)
    Public Property Aposentado As Integer
    Public Property Regime As String
    Public Property Cid As String
    Public Property IniCurso As Nullable(Of Date)
    Public Property FimCurso As Nullable(Of Date)
    Public Property CursoEstagiario As String
    Public Property Instituicao As String
    Public Property Dt_Quinquenio As Nullable(Of Date)
    Public Property Data_Comissionada As Nullable(Of Date)
    Public Property Data_Portaria As Nullable(Of Date)
    ''' <summary>
    ''' Qtd_Proc is Nullable(Of Decimal), so a quantity can be left uninformed rather than forced to
    ''' 0.
    ''' </summary>
    Public Property Qtd_Proc As Nullable(Of Decimal)
    Public Property FuncaoConfianca As Nullable(Of Integer)
    Public Property DataLotacao As Nullable(Of Date)
    Public Property Situacao As Integer
    Public Property DtNomeacao As Nullable(Of Date)
    Public Property CodMunP As String
    Public Property OrgaoCedido As String
    Public Property CargoCedido As String
    Public Property DataIniPara As Nullable(Of Date)
    Public Property DataFimPara As Nullable(Of Date)
    ''' <summary>
    ''' Fxsal_fc_calc is a two-state Boolean, while CalculaComissionada further down is Nullable(Of
    ''' Boolean) and so has three states: True, False and no value.
    ''' </summary>
    Public Property Fxsal_fc_calc As Boolean
    Public Property Dt_Progressao As Nullable(Of Date)
    Public Property MenorAprendizGravida As Nullable(Of Integer)
    Public Property TetoConstitucional As Nullable(Of Integer)
    Public Property PROCESSO As String
    Public Property CargoOrigem As String
    Public Property NaoGeraAposentado As Integer
    Public Property DtFimComissao As Nullable(Of Date)
    Public Property CategoriaEsocial As Integer
    Public Property GrupoESocial As String
    Public Property InssOutraEmpresa As Integer
    Public Property RecebeAposentadoria As Integer
    Public Property DescricaoTarefa As String
    Public Property NrProcessoSisCAA As String
    Public Property NrRegistroSisCAA As Nullable(Of Integer)
    Public Property RegraAposentadoriaSisCAA As Nullable(Of Integer)
    Public Property MotivoDesligamentoEsocial As String
    Public Property AmbienteTrabalho As Integer
    Public Property IDConvenios As Nullable(Of Integer)
    Public Property Operacao As String
    Public Property DiaDesligamentoTrabalhado As Boolean
    Public Property IdTomador As Nullable(Of Integer)
    Public Property MostrarSegunda As Boolean
    Public Property NaoGerarEsocial As Boolean
    Public Property CategProfSiope As Nullable(Of Integer)
    Public Property CODFIRMA As Integer
    Public Property CodigoFuncao As Integer
    Public Property PISPASEP As String
    Public Property Salario As String
    Public Property ProximoSalario As String
    Public Property TipoMovimento As Integer
    Public Property Tipo As Integer
    Public Property NumeroDocumento As String
    Public Property OrgaoEmissor As String
    Public Property DataInicio As Nullable(Of Date)
    Public Property DataProrrogado As Nullable(Of Date)
    Public Property DataTermino As Nullable(Of Date)
    Public Property Logradouro As String
    Public Property NumeroProcesso As String
    Public Property NumeroRegistro As String
    Public Property CNPJ As String
    Public Property CEI As String
    Public Property NumeroCTPS As String
    ''' <summary>
    ''' With Nullable(Of Boolean), checking If CalculaComissionada Then treats an empty value as
    ''' False; callers that must tell "not set" apart from False should test HasValue first.
    ''' </summary>
    Public Property CalculaComissionada As Nullable(Of Boolean)
    Public Property PensaoJudicial As Boolean
    Public Property Alterado As String
    Public Property AtividadeDescricao As String
    ''' <summary>
    ''' Because Nullable(Of T) requires T to be a value type, TipoPrevidencia here is a structure or
    ''' enum, and the wrapper lets the record carry no value at all; it is separate from the Integer
    ''' TIPOPREV above.
    ''' </summary>
    Public Property TipoPrevidencia As Nullable(Of TipoPrevidencia)
    Public Property RegimeJuridico As String
    ''' <summary>
    ''' DataFGTS and DTFGTS are two separate nullable dates, and setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Public Property DataFGTS As Nullable(Of Date)
    Public Property CargaHoraria As Nullable(Of Decimal)
    Public Property Calcular As String
    Public Property CalcularAfastado As String
    ''' <summary>
    ''' InicioComissao and FimComissao are dates, while FuncaoComissaoDataInicial and
    ''' FuncaoComissaoDataFinal below are strings; the text forms are not parsed or checked against
    ''' these.
    ''' </summary>
    Public Property InicioComissao As Nullable(Of Date)
    Public Property FimComissao As Nullable(Of Date)
    Public Property TipoSalario As String
    Public Property DataQuinquenio As Nullable(Of Date)
    Public Property DataProgressao As Nullable(Of Date)
    Public Property SalarioFuncaoComissao As Nullable(Of Decimal)
    ''' <summary>
    ''' Selecionado is a plain Boolean stored on the record itself, so it starts False on every new
    ''' instance.
    ''' </summary>
    Public Property Selecionado As Boolean
    Public Property CTPS As String
    Public Property SerieCTPS As String
    Public Property UFCTPS As String
    Public Property SecaoDescricao As String
    Public Property Funcao As Integer
    Public Property Formacao As String
    Public Property FuncaoDescricao As String
    Public Property FuncaoComissaoDescricao As String
    Public Property FuncaoComissaoDataInicial As String
    Public Property FuncaoComissaoDataFinal As String
    Public Property FaixaSalarial As String
    Public Property FAIXA As String
    Public Property VALOR As Nullable(Of Decimal)
    Public Property ProximaFaixaSalarial As String
    Public Property CargaHorariaMensal As Integer
    Public Property Conta As String
    Public Property Vinculo As Integer
    Public Property CargaHorariaSemanal As Integer
    Public Property LocalTrabalhoDescricao As String
    Public Property GrauInstrucao As String
    Public Property EstadoCivil As String
    Public Property RacaCor As String
    Public Property PortadorDeficiencia As String
    Public Property Nacionalidade As String
    ''' <summary>
    ''' AnoConcurso is text, so a value such as "2015" must be converted before it can be compared
    ''' numerically with Ano_Conc.
    ''' </summary>
    Public Property AnoConcurso As String
    Public Property NumeroConcurso As String
    Public Property DescricaoConcurso As String
    Public Property DescricaoComissao As String
    Public Property ProvimentoFuncao As String
    Public Property Vagas As String
    Public Property IdConcurso As String
    Public Property Id As String
    Public Property IdAtosNormativo As String
    Public Property ClassificacaoConcurso As String
    Public Property Lei As String
    ''' <summary>
    ''' Validade and Data are non-nullable Date, so an instance that never had them assigned reports
    ''' Date.MinValue (1 January of year 1) instead of an empty value.
    ''' </summary>
    Public Property Validade As Date
    Public Property Data As Date
    Public Property Homologado As String
    Public Property Desligamento As String
    Public Property Preliminar As Integer
    Public Property PONTOSCURSOS As String
    Public Property ADVERTENCIAS As String
    Public Property SUSPENSOES As String
    Public Property PONTOSSEMANA As String
    Public Property DISCIPLINA As String
    Public Property horasatual As String
    Public Property Conceito As String
    Public Property EstagioPensaoJudicial As String
    Public Property CIns As String
    Public Property CExc As String
    Public Property CBom As String
    Public Property CReg As String
    ''' <summary>
    ''' QtdExc, QtdBom, QtdReg and QtdIns are counts kept as strings, so summing them requires
    ''' parsing each one, and a Nothing value has to be handled separately.
    ''' </summary>
    Public Property QtdExc As String
    Public Property QtdBom As String
    Public Property QtdReg As String
    Public Property QtdIns As String
    ''' <summary>
    ''' RendimentoAutonomo is a non-nullable Decimal, so an absent amount and an amount of zero both
    ''' read as 0D.
    ''' </summary>
    Public Property RendimentoAutonomo As Decimal
    Public Property EncerraContrato As Nullable(Of Date)
    Public Property Nomeconj As String
    Public Property DtNasConj As Nullable(Of Date)
    Public Property Retencao As Integer
    Public Property DtIniAbono As Nullable(Of Date)
    Public Property PrevidenciaComplementar As Integer
    ''' <summary>
    ''' CodigoGestorPrev is a plain Integer separate from Codigo; the class does not relate the two.
    ''' </summary>
    Public Property CodigoGestorPrev As Integer
    Public Property Nome As String
    Public Property CPF As String
    Public Property RG As String
    ''' <summary>
    ''' IdOrgaoExpedidorRG and RGCodigoIBGEEstado are nullable numeric codes, while RGOrgao above is
    ''' text; both forms can be filled at once, and nothing here reconciles them.
    ''' </summary>
    Public Property IdOrgaoExpedidorRG As Nullable(Of Integer)
    Public Property RGCodigoIBGEEstado As Nullable(Of Integer)
    Public Property DataExpedicaoRG As Nullable(Of Date)
    Public Property CEP As String
    Public Property Endereco As String
    Public Property Numero As String
    Public Property Bairro As String
    Public Property Complemento As String
    ''' <summary>
    ''' CodigoIBGECidade and CodigoIBGEEstado are Nullable(Of Integer), while CodigoCidadeIBGE above
    ''' is a String; converting between them is up to the caller, and leading zeros kept in the text
    ''' form are lost as an Integer.
    ''' </summary>
    Public Property CodigoIBGECidade As Nullable(Of Integer)
    Public Property CodigoIBGEEstado As Nullable(Of Integer)
    Public Property NIS As String
    ''' <summary>
    ''' DDDTelefone and Telefone are stored apart, so building a full number means joining them, and
    ''' either part may be Nothing.
    ''' </summary>
    Public Property DDDTelefone As String
    Public Property Telefone As String
    Public Property DDDCelular As String
    Public Property Celular As String
    ''' <summary>
    ''' EMail is free text; no format check is made when it is assigned.
    ''' </summary>
    Public Property EMail As String
End Class
