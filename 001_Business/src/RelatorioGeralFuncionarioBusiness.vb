Imports Dapper

''' <summary>
''' Runs the employee reports against the payroll tables through Dapper and maps each result row
''' onto RelatorioGeralFuncionario, Dependente or a dynamic row. Company, firm, year and, where
''' used, month are never passed in: each method reads them from [Shared] at call time, so results
''' depend on what [Shared] holds when the method runs. Most methods accept raw SQL text that is
''' pasted after their fixed WHERE clause, so the caller's text decides any extra filtering or
''' ordering.
''' </summary>
Public Class RelatorioGeralFuncionarioBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the full employee record, with code columns turned into readable labels, for every
    ''' AFPAI07 row of the [Shared] company, firm and year. Rows whose AFPAI09 PensaoJudicial is
    ''' anything other than NULL or 'N' are left out. AFPAI07 is joined to month-keyed tables on ANO
    ''' and MES, so each row belongs to a month. Only ANO is filtered here, so an employee can
    ''' appear once per stored month unless a fragment limits MES. With no return type declared,
    ''' callers receive the list as Object.
    ''' </summary>
    Public Function VerificaTodosFuncionario(Optional SQLReg As String = "", Optional SQLPOl As String = "", Optional SqlContrato As String = "", Optional SqlDemissao As String = "", Optional Sql As String = "", Optional sqlAniversariante As String = "")
        ' The six optional strings are appended raw, in the order Sql, SQLReg, SQLPOl,
        ' SqlContrato, SqlDemissao, sqlAniversariante, after the text "A7.ANO = @Ano ". Each
        ' non-empty fragment must therefore start with its own connective, such as " AND A7.MES =
        ' 3". It may use the aliases A7, A9, A35, A6, A4, V, CT and A. Any parameter it names must
        ' be one the anonymous object supplies. Empty defaults add nothing, so with no fragments
        ' the base filter alone decides the rows.
        Try
            ' AFPAI09 and CATEGORIA are inner joins, so an AFPAI07 row without a matching personal
            ' record or category is dropped. Section, function, bank, vinculo and TbAtuario are
            ' left joins, so their columns come back NULL when absent. Under SQL Server's default
            ' null concatenation, a NULL part makes the whole joined label NULL. For example, a
            ' missing A35 row makes DescricaoSECAO NULL, not "12 - ". A CASE without ELSE yields
            ' NULL for unlisted codes, so ATIVID 4 gives a NULL Atividade. Dapper fills properties
            ' by column name.
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                    A7.CHAPA AS Codigo,
                    A9.NOME,
                    A9.ENDERECO,
                    A9.Numero,
                    A9.Complemento,
                    A9.BAIRRO,
                    A9.CIDADE,
                    A9.UF,
                    A9.DDD,
                    A9.TELEFONE,
                    A9.CelDDD,
                    A9.CelFone,
                    A9.CEP + ' - ' +  A9.EXT_CEP AS CEP,
                    A9.DTNASC,
                    A9.RG,
                    A9.PIS,
                    A9.CPF,
                    A9.email,
                    A9.CBO,
                    A9.NROPROF,
                    A9.SERIEPROF,
                    A9.UFPROF,
                    CONVERT(VARCHAR(10),A9.NROPROF) + ' - ' + CONVERT(VARCHAR(10),A9.SERIEPROF) + ' - '  + A9.UFPROF AS Carteira,
                    A9.INSTRAIS,
					CASE A9.INSTRAIS
					     WHEN '01' THEN '01 - Analfabeto'
					     WHEN '02' THEN '02 - Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)'
					     WHEN '03' THEN '03 - 5º ano completo do Ensino Fundamental'
					     WHEN '04' THEN '04 - Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)'
					     WHEN '05' THEN '05 - Ensino Fundamental completo'
					     WHEN '06' THEN '06 - Ensino médio incompleto'
					     WHEN '07' THEN '07 - Ensino médio completo'
					     WHEN '08' THEN '08 - Educação superior incompleta'
					     WHEN '09' THEN '09 - Educação superior completa'
					     WHEN '10' THEN '10 - Mestrado completo'
					     WHEN '11' THEN '11 - Doutorado completo'
                        WHEN '12' THEN '12 - Ensino Tecnico'
					     WHEN '13' THEN '13 - Pós-Doutorado'
                        WHEN '14' THEN '14 - Especialização'
					     ELSE ''
					END AS RAIS,
                    CASE A9.NACRAIS
					     WHEN 10 THEN 'Brasileiro'
					     WHEN 20 THEN 'Naturalizado Brasileiro' 
					     WHEN 21 THEN 'Argentino'
					     WHEN 22 THEN 'Boliviano'
					     WHEN 23 THEN 'Chileno'
					     WHEN 24 THEN 'Paraguaio'
					     WHEN 25 THEN 'Uruguaio'
					     WHEN 30 THEN 'Alemão'
					     WHEN 31 THEN 'Belga'
					     WHEN 32 THEN 'Britânico'
					     WHEN 34 THEN 'Canadense'
					     WHEN 35 THEN 'Espanhol'
					     WHEN 36 THEN 'Norte Americano (EUA)'
					     WHEN 37 THEN 'Francês'
					     WHEN 38 THEN 'Suiço'
					     WHEN 39 THEN 'Italiano'
					     WHEN 41 THEN 'Japonês'
					     WHEN 42 THEN 'Chinês'
					     WHEN 43 THEN 'Coreano'
					     WHEN 45 THEN 'Português'
					     WHEN 48 THEN 'Outros Latino Americano'
					     WHEN 49 THEN 'Outros Asiáticos'
					     WHEN 50 THEN 'Outros'
					END AS Nacionalidade,
                    A9.ANOCHEGRAIS,
                    A9.ESTCIVIL,
                   CASE A9.ESTCIVIL
					     WHEN 'S' THEN 'Solteiro(a)'
					     WHEN 'C' THEN 'Casado(a)'
					     WHEN 'M' THEN 'Companheiro(a)'
					     WHEN 'V' THEN 'Viúvo(a)'
					     WHEN 'D' THEN 'Separado(a)'
					     WHEN 'E' THEN 'Desquitado (a)'
					     WHEN 'I' THEN 'Divorciado (a)'
					END AS EstadoCivil,
                    CASE A9.SEXO
					     WHEN 'F' THEN 'Feminino'
					     WHEN 'M' THEN 'Masculino'
					END AS SEXO,
                    CASE A9.COR
					     WHEN '0' THEN 'Indígena'
					     WHEN '2' THEN 'Branca'
					     WHEN '4' THEN 'Preta'
					     WHEN '6' THEN 'Amarela'
					     WHEN '8' THEN 'Parda'
					END AS COR,
                    CASE A9.ALVARA
        	            WHEN '1' THEN 'Possui Alvará'
                	    WHEN '2' THEN 'Não possui Alvará'
                    END AS ALVARA,
                     A7.SECAO,
                    CONVERT(VARCHAR(10),A7.SECAO) + ' - ' +  A35.DESCRICAO AS DescricaoSECAO,
                    A7.ATIVID,
                    CASE A7.ATIVID
                        WHEN 0 THEN '0 - Ativo'
                        WHEN 1 THEN '1 - Desligado'
                        WHEN 2 THEN '2 - Afastado'
						WHEN 3 THEN '3 - Segurado'
                    END AS Atividade,
                    A7.TIPMOVTO,
                    CASE A7.TIPMOVTO
                        WHEN 1 THEN '1 - Emprego' 
                        WHEN 2 THEN '2 - Reemprego' 
                        WHEN 3 THEN '3 - Dispensado' 
                        WHEN 4 THEN '4 - Desligado' 
                        WHEN 5 THEN '5 - Demitido' 
                        WHEN 6 THEN '6 - Pensão por Morte' 
                        WHEN 7 THEN '7 - Aposentado' 
                        WHEN 8 THEN '8 - Transferido' 
                        WHEN 9 THEN '9 - Aposentadoria Especial'
                        WHEN 10 THEN '10 - Pensão' 
                        WHEN 11 THEN '11 - Auxílio Doença' 
                        WHEN 12 THEN '12 - Serviço Militar' 
                        WHEN 13 THEN '13 - Licença Maternidade' 
                        WHEN 14 THEN '14 - Licença s/ Remuneração' 
                        WHEN 15 THEN '15 - Afastamento Temporário' 
                        WHEN 16 THEN '16 - Acidente de Trabalho' 
                        WHEN 17 THEN '17 - Aposentadoria por Invalidez'
                        WHEN 18 THEN '18 - Aposentadoria por Tempo de Serviço'
                        WHEN 19 THEN '19 - Aposentadoria por Idade' 
                        WHEN 20 THEN '20 - Estagiário' 
                        WHEN 21 THEN '21 - Aposentadoria Compulsória' 
                        WHEN 22 THEN '22 - Reintegração' 
                   END AS TipoMovimento,
                   A7.DTAADMISSAO,
                   A7.CGFUNCAO,
                   CONVERT(VARCHAR(10),A7.CGFUNCAO) + ' - ' +  A7.FUNCDESCR AS FUNCAO,
                   A7.FuncaoComissao,
                   A7.DescricaoFComissao,
                   A7.FXSAL, A7.SALARIO,
                   A7.FxSalFuncaoComissao,
                   A7.SalarioFComissao,
                    CASE A7.TIPSAL 
                        WHEN '1' THEN '1 - Mensal' 
                        WHEN '2' THEN '2 - Quinzenal' 
                        WHEN '3' THEN '3 - Semanal' 
                        WHEN '4' THEN '4 - Diário' 
                        WHEN '5' THEN '5 - Horário' 
                        WHEN '6' THEN '6 - Tarefa' 
                        WHEN '7' THEN '7 - Variável' 
					END AS TipoSalario,
                    CASE TipoPrev
                        WHEN 1 THEN 'Federal'
                        WHEN 2 THEN 'Própria'
                    	            ELSE ''
					END AS TipoPrevDescricao,
                   A7.TIPOATS,
                   A7.JORESP,
                   CASE A7.CALC_AFAST
                        WHEN 'S' THEN 'Sim'
                        WHEN 'N' THEN 'Não'
                        WHEN '' THEN ''
                   END AS CALC_AFAST,
                   CASE A7.CALCULO
                        WHEN 'S' THEN 'Sim'
                        WHEN 'N' THEN 'Não'
                        WHEN '' THEN ''
                   END AS Calculo,
                   CASE A7.INSS
                        WHEN 0 THEN '0 - Contribui' 
                        WHEN 1 THEN '1 - Não Contribui' 
					END AS Contribuicao,
                    CASE A9.DEFICIENTE
                        WHEN '1' THEN '1 - Deficiente Físico'
                        WHEN '2' THEN '2 - Não Deficiente Físico'
                    END AS DEFICIENTE,
                   CASE A7.IRRF
                        WHEN 0 THEN 'Desconta IRRF' 
                        WHEN 1 THEN 'Não Desconta IRRF' 
	                END AS DescricaoIRRF,
                    A7.DTDEMISSAO,
                    A9.PensaoJudicial,
                    A7.BCOPAGTO,
                    A4.NOMBCO,
                    A7.AGENCIA,
                    A7.NROCONTA,
                    A7.DTFGTS,
                    A7.BCOFGTS,
                    A7.CATEGORIA,
                    CT.DESCRICAO AS DescricaoCategoria,
                    A7.GUIA_FGTS,
                    A7.FGTSCONTA,
                    A7.DEMFGTS,
                    A7.VINCRAIS,
                    V.DESCRICAO AS DescricaoVincRais,
                    A7.HSEMRAIS,
                    A7.TURNOTRAB,
                    A7.TIPOADM,
                    A7.DEMRAIS,
                    A7.GERA_RAIS,
                    CASE A7.GERA_RAIS
                        WHEN '0' THEN 'Não'
                        WHEN '1' THEN 'Sim'
                         ELSE ''
                    END AS DescricaoGeraRais,
                    A7.MESANT,
                    A7.ANOANT,
                    A9.NomeMae,
                    A9.NomePai,
                    A.NomeConj,
                    A.DtNasConj,
                    A7.OCORRENCIA,
                    A7.LocalTrabalho,
                    A7.RHControle,
                    A7.MES,
                    CASE A7.MES
                        WHEN 1 THEN 'Janeiro'
                        WHEN 2 THEN 'Fevereiro'
                        WHEN 3 THEN 'Março'
                        WHEN 4 THEN 'Abril'
                        WHEN 5 THEN 'Maio'
                        WHEN 6 THEN 'Junho'
                        WHEN 7 THEN 'Julho'
                        WHEN 8 THEN 'Agosto'
                        WHEN 9 THEN 'Setembro'
                        WHEN 10 THEN 'Outubro'
                        WHEN 11 THEN 'Novembro'
                        WHEN 12 THEN 'Dezembro'
                     END AS MesDescricao,  
                    A7.ANO,
                    A6.Provimento,
                    CASE A6.Provimento
                            WHEN 1 THEN '1 - Comissão'
                            WHEN 2 THEN '2 - Efetivo'
                            WHEN 3 THEN '3 - Agente Político'
                            WHEN 4 THEN '4 - Aposentado/Pensionista'
                            WHEN 5 THEN '5 - Contrato com Prazo Determinado'
                            WHEN 6 THEN '6 - Conselheiro Tutelar'
                            WHEN 7 THEN '7 - Estagiário'
                                ELSE ''
                            END AS ProvimentoDescricao,
                        A9.CNHNumero,
                        A9.CNHValidade,
                        A9.CNHCategoria,
                        A9.SuperiorCompleto, 
                        A7.MostrarSegunda
                    FROM AFPAI07 A7
                     INNER JOIN AFPAI09 A9
                     ON A9.CODEMP = A7.CODEMP  
                        AND A9.CODFIRMA = A7.CODFIRMA  
                        AND A9.CHAPA = A7.CHAPA  
					LEFT JOIN AFPAI35 A35
						ON A35.CODEMP = A7.CODEMP
						AND A35.CODFIRMA = A7.CODFIRMA
						AND A35.ANO = A7.ANO
						AND A35.MES = A7.MES
						AND A35.SECAO = A7.SECAO
					LEFT JOIN AFPAI06 A6
						ON A6.CODEMP = A7.CODEMP 
						AND A6.CODFIRMA = A7.CODFIRMA 
						AND A6.ANO = A7.ANO 
						AND A6.MES = A7.MES 
						AND A6.CODFUN = A7.CGFUNCAO
                    LEFT JOIN  AFPAI04 A4
                                ON A4.CODEMPRESA = A7.CODEMP
                                AND A4.CODBANCO = A7.BCOPAGTO
                    LEFT JOIN VINCULO V
                                ON V.CODIGO = A7.VINCRAIS
                    INNER JOIN CATEGORIA CT
                                ON CT.CODIGO = A7.CATEGORIA
                    LEFT JOIN TbAtuario A
                         ON A.CodEmp = A7.CODEMP
                         AND A.CodFirma = A7.CODFIRMA
                         AND A.Ano = A7.ANO
                         AND A.MES = A7.MES 
	                     AND A.Chapa = A7.CHAPA
                    WHERE (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = 'N') AND A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano " & Sql & SQLReg & SQLPOl & SqlContrato & SqlDemissao & sqlAniversariante,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano
                }).ToList()
        Catch ex As Exception
            ' Unlike most other query methods here, this one rethrows, keeping the original stack
            ' trace. A database or mapping error reaches the caller instead of turning into
            ' Nothing.
            Throw
        End Try
    End Function

	''' <summary>
	''' Returns the same columns, joins, base filter and fragment order as VerificaTodosFuncionario,
	''' with one addition: A7.dt_progressao, exposed as DataProgressao. The same fragment rules
	''' apply. Each fragment needs a leading connective and may only use the aliases and parameters
	''' already present. On failure it returns Nothing instead of throwing.
	''' </summary>
	Public Function VerificaTempoServico(Optional SQLReg As String = "", Optional SQLPOl As String = "", Optional SqlContrato As String = "", Optional SqlDemissao As String = "", Optional Sql As String = "", Optional sqlAniversariante As String = "")
		Try
			' DataProgressao is selected third, but Dapper maps by name, so its position does not
			' affect the RelatorioGeralFuncionario properties. The rest of the statement must stay
			' in step with VerificaTodosFuncionario if either one changes.
			Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                    A7.CHAPA AS Codigo,
                    A9.NOME,
					A7.dt_progressao AS DataProgressao,
                    A9.ENDERECO,
                    A9.Numero,
                    A9.Complemento,
                    A9.BAIRRO,
                    A9.CIDADE,
                    A9.UF,
                    A9.DDD,
                    A9.TELEFONE,
                    A9.CelDDD,
                    A9.CelFone,
                    A9.CEP + ' - ' +  A9.EXT_CEP AS CEP,
                    A9.DTNASC,
                    A9.RG,
                    A9.PIS,
                    A9.CPF,
                    A9.email,
                    A9.CBO,
                    A9.NROPROF,
                    A9.SERIEPROF,
                    A9.UFPROF,
                    CONVERT(VARCHAR(10),A9.NROPROF) + ' - ' + CONVERT(VARCHAR(10),A9.SERIEPROF) + ' - '  + A9.UFPROF AS Carteira,
                    A9.INSTRAIS,
					CASE A9.INSTRAIS
					     WHEN '01' THEN '01 - Analfabeto'
					     WHEN '02' THEN '02 - Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)'
					     WHEN '03' THEN '03 - 5º ano completo do Ensino Fundamental'
					     WHEN '04' THEN '04 - Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)'
					     WHEN '05' THEN '05 - Ensino Fundamental completo'
					     WHEN '06' THEN '06 - Ensino médio incompleto'
					     WHEN '07' THEN '07 - Ensino médio completo'
					     WHEN '08' THEN '08 - Educação superior incompleta'
					     WHEN '09' THEN '09 - Educação superior completa'
					     WHEN '10' THEN '10 - Mestrado completo'
					     WHEN '11' THEN '11 - Doutorado completo'
                        WHEN '12' THEN '12 - Ensino Tecnico'
					     WHEN '13' THEN '13 - Pós-Doutorado'
                        WHEN '14' THEN '14 - Especialização'
					     ELSE ''
					END AS RAIS,
                    CASE A9.NACRAIS
					     WHEN 10 THEN 'Brasileiro'
					     WHEN 20 THEN 'Naturalizado Brasileiro' 
					     WHEN 21 THEN 'Argentino'
					     WHEN 22 THEN 'Boliviano'
					     WHEN 23 THEN 'Chileno'
					     WHEN 24 THEN 'Paraguaio'
					     WHEN 25 THEN 'Uruguaio'
					     WHEN 30 THEN 'Alemão'
					     WHEN 31 THEN 'Belga'
					     WHEN 32 THEN 'Britânico'
					     WHEN 34 THEN 'Canadense'
					     WHEN 35 THEN 'Espanhol'
					     WHEN 36 THEN 'Norte Americano (EUA)'
					     WHEN 37 THEN 'Francês'
					     WHEN 38 THEN 'Suiço'
					     WHEN 39 THEN 'Italiano'
					     WHEN 41 THEN 'Japonês'
					     WHEN 42 THEN 'Chinês'
					     WHEN 43 THEN 'Coreano'
					     WHEN 45 THEN 'Português'
					     WHEN 48 THEN 'Outros Latino Americano'
					     WHEN 49 THEN 'Outros Asiáticos'
					     WHEN 50 THEN 'Outros'
					END AS Nacionalidade,
                    A9.ANOCHEGRAIS,
                    A9.ESTCIVIL,
                   CASE A9.ESTCIVIL
					     WHEN 'S' THEN 'Solteiro(a)'
					     WHEN 'C' THEN 'Casado(a)'
					     WHEN 'M' THEN 'Companheiro(a)'
					     WHEN 'V' THEN 'Viúvo(a)'
					     WHEN 'D' THEN 'Separado(a)'
					     WHEN 'E' THEN 'Desquitado (a)'
					     WHEN 'I' THEN 'Divorciado (a)'
					END AS EstadoCivil,
                    CASE A9.SEXO
					     WHEN 'F' THEN 'Feminino'
					     WHEN 'M' THEN 'Masculino'
					END AS SEXO,
                    CASE A9.COR
					     WHEN '0' THEN 'Indígena'
					     WHEN '2' THEN 'Branca'
					     WHEN '4' THEN 'Preta'
					     WHEN '6' THEN 'Amarela'
					     WHEN '8' THEN 'Parda'
					END AS COR,
                    CASE A9.ALVARA
        	            WHEN '1' THEN 'Possui Alvará'
                	    WHEN '2' THEN 'Não possui Alvará'
                    END AS ALVARA,
                     A7.SECAO,
                    CONVERT(VARCHAR(10),A7.SECAO) + ' - ' +  A35.DESCRICAO AS DescricaoSECAO,
                    A7.ATIVID,
                    CASE A7.ATIVID
                        WHEN 0 THEN '0 - Ativo'
                        WHEN 1 THEN '1 - Desligado'
                        WHEN 2 THEN '2 - Afastado'
						WHEN 3 THEN '3 - Segurado'
                    END AS Atividade,
                    A7.TIPMOVTO,
                    CASE A7.TIPMOVTO
                        WHEN 1 THEN '1 - Emprego' 
                        WHEN 2 THEN '2 - Reemprego' 
                        WHEN 3 THEN '3 - Dispensado' 
                        WHEN 4 THEN '4 - Desligado' 
                        WHEN 5 THEN '5 - Demitido' 
                        WHEN 6 THEN '6 - Pensão por Morte' 
                        WHEN 7 THEN '7 - Aposentado' 
                        WHEN 8 THEN '8 - Transferido' 
                        WHEN 9 THEN '9 - Aposentadoria Especial'
                        WHEN 10 THEN '10 - Pensão' 
                        WHEN 11 THEN '11 - Auxílio Doença' 
                        WHEN 12 THEN '12 - Serviço Militar' 
                        WHEN 13 THEN '13 - Licença Maternidade' 
                        WHEN 14 THEN '14 - Licença s/ Remuneração' 
                        WHEN 15 THEN '15 - Afastamento Temporário' 
                        WHEN 16 THEN '16 - Acidente de Trabalho' 
                        WHEN 17 THEN '17 - Aposentadoria por Invalidez'
                        WHEN 18 THEN '18 - Aposentadoria por Tempo de Serviço'
                        WHEN 19 THEN '19 - Aposentadoria por Idade' 
                        WHEN 20 THEN '20 - Estagiário' 
                        WHEN 21 THEN '21 - Aposentadoria Compulsória' 
                        WHEN 22 THEN '22 - Reintegração' 
                   END AS TipoMovimento,
                   A7.DTAADMISSAO,
                   A7.CGFUNCAO,
                   CONVERT(VARCHAR(10),A7.CGFUNCAO) + ' - ' +  A7.FUNCDESCR AS FUNCAO,
                   A7.FuncaoComissao,
                   A7.DescricaoFComissao,
                   A7.FXSAL, A7.SALARIO,
                   A7.FxSalFuncaoComissao,
                   A7.SalarioFComissao,
                    CASE A7.TIPSAL 
                        WHEN '1' THEN '1 - Mensal' 
                        WHEN '2' THEN '2 - Quinzenal' 
                        WHEN '3' THEN '3 - Semanal' 
                        WHEN '4' THEN '4 - Diário' 
                        WHEN '5' THEN '5 - Horário' 
                        WHEN '6' THEN '6 - Tarefa' 
                        WHEN '7' THEN '7 - Variável' 
					END AS TipoSalario,
                    CASE TipoPrev
                        WHEN 1 THEN 'Federal'
                        WHEN 2 THEN 'Própria'
                    	            ELSE ''
					END AS TipoPrevDescricao,
                   A7.TIPOATS,
                   A7.JORESP,
                   CASE A7.CALC_AFAST
                        WHEN 'S' THEN 'Sim'
                        WHEN 'N' THEN 'Não'
                        WHEN '' THEN ''
                   END AS CALC_AFAST,
                   CASE A7.CALCULO
                        WHEN 'S' THEN 'Sim'
                        WHEN 'N' THEN 'Não'
                        WHEN '' THEN ''
                   END AS Calculo,
                   CASE A7.INSS
                        WHEN 0 THEN '0 - Contribui' 
                        WHEN 1 THEN '1 - Não Contribui' 
					END AS Contribuicao,
                    CASE A9.DEFICIENTE
                        WHEN '1' THEN '1 - Deficiente Físico'
                        WHEN '2' THEN '2 - Não Deficiente Físico'
                    END AS DEFICIENTE,
                   CASE A7.IRRF
                        WHEN 0 THEN 'Desconta IRRF' 
                        WHEN 1 THEN 'Não Desconta IRRF' 
	                END AS DescricaoIRRF,
                    A7.DTDEMISSAO,
                    A9.PensaoJudicial,
                    A7.BCOPAGTO,
                    A4.NOMBCO,
                    A7.AGENCIA,
                    A7.NROCONTA,
                    A7.DTFGTS,
                    A7.BCOFGTS,
                    A7.CATEGORIA,
                    CT.DESCRICAO AS DescricaoCategoria,
                    A7.GUIA_FGTS,
                    A7.FGTSCONTA,
                    A7.DEMFGTS,
                    A7.VINCRAIS,
                    V.DESCRICAO AS DescricaoVincRais,
                    A7.HSEMRAIS,
                    A7.TURNOTRAB,
                    A7.TIPOADM,
                    A7.DEMRAIS,
                    A7.GERA_RAIS,
                    CASE A7.GERA_RAIS
                        WHEN '0' THEN 'Não'
                        WHEN '1' THEN 'Sim'
                         ELSE ''
                    END AS DescricaoGeraRais,
                    A7.MESANT,
                    A7.ANOANT,
                    A9.NomeMae,
                    A9.NomePai,
                    A.NomeConj,
                    A.DtNasConj,
                    A7.OCORRENCIA,
                    A7.LocalTrabalho,
                    A7.RHControle,
                    A7.MES,
                    CASE A7.MES
                        WHEN 1 THEN 'Janeiro'
                        WHEN 2 THEN 'Fevereiro'
                        WHEN 3 THEN 'Março'
                        WHEN 4 THEN 'Abril'
                        WHEN 5 THEN 'Maio'
                        WHEN 6 THEN 'Junho'
                        WHEN 7 THEN 'Julho'
                        WHEN 8 THEN 'Agosto'
                        WHEN 9 THEN 'Setembro'
                        WHEN 10 THEN 'Outubro'
                        WHEN 11 THEN 'Novembro'
                        WHEN 12 THEN 'Dezembro'
                     END AS MesDescricao,  
                    A7.ANO,
                    A6.Provimento,
                    CASE A6.Provimento
                            WHEN 1 THEN '1 - Comissão'
                            WHEN 2 THEN '2 - Efetivo'
                            WHEN 3 THEN '3 - Agente Político'
                            WHEN 4 THEN '4 - Aposentado/Pensionista'
                            WHEN 5 THEN '5 - Contrato com Prazo Determinado'
                            WHEN 6 THEN '6 - Conselheiro Tutelar'
                            WHEN 7 THEN '7 - Estagiário'
                                ELSE ''
                            END AS ProvimentoDescricao,
                        A9.CNHNumero,
                        A9.CNHValidade,
                        A9.CNHCategoria,
                        A9.SuperiorCompleto, 
                        A7.MostrarSegunda
                    FROM AFPAI07 A7
                     INNER JOIN AFPAI09 A9
                     ON A9.CODEMP = A7.CODEMP  
                        AND A9.CODFIRMA = A7.CODFIRMA  
                        AND A9.CHAPA = A7.CHAPA  
					LEFT JOIN AFPAI35 A35
						ON A35.CODEMP = A7.CODEMP
						AND A35.CODFIRMA = A7.CODFIRMA
						AND A35.ANO = A7.ANO
						AND A35.MES = A7.MES
						AND A35.SECAO = A7.SECAO
					LEFT JOIN AFPAI06 A6
						ON A6.CODEMP = A7.CODEMP 
						AND A6.CODFIRMA = A7.CODFIRMA 
						AND A6.ANO = A7.ANO 
						AND A6.MES = A7.MES 
						AND A6.CODFUN = A7.CGFUNCAO
                    LEFT JOIN  AFPAI04 A4
                                ON A4.CODEMPRESA = A7.CODEMP
                                AND A4.CODBANCO = A7.BCOPAGTO
                    LEFT JOIN VINCULO V
                                ON V.CODIGO = A7.VINCRAIS
                    INNER JOIN CATEGORIA CT
                                ON CT.CODIGO = A7.CATEGORIA
                    LEFT JOIN TbAtuario A
                         ON A.CodEmp = A7.CODEMP
                         AND A.CodFirma = A7.CODFIRMA
                         AND A.Ano = A7.ANO
                         AND A.MES = A7.MES 
	                     AND A.Chapa = A7.CHAPA
                    WHERE (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = 'N') AND A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano " & Sql & SQLReg & SQLPOl & SqlContrato & SqlDemissao & sqlAniversariante,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano
                }).ToList()
		Catch ex As Exception
			' Any exception ends as Nothing. A query that runs but matches no rows still gives an
			' empty list, so callers can tell a failure from an empty report by checking for
			' Nothing before using the result.
			Return Nothing
		End Try
	End Function

    ''' <summary>
    ''' Same select list, joins and base filter as VerificaTodosFuncionario. It is aimed at
    ''' cargo/function filtering: the birthday fragment is replaced by three caller fragments,
    ''' geraAudesp, funcaoAtiva and provimento. They are appended after Sql, SQLReg, SQLPOl,
    ''' SqlContrato and SqlDemissao, in that order. Each must begin with its own AND or OR, because
    ''' they are concatenated with no separator.
    ''' </summary>
    Public Function VerificaTodosFuncionarioCargoFuncao(Optional SQLReg As String = "", Optional SQLPOl As String = "", Optional SqlContrato As String = "", Optional SqlDemissao As String = "", Optional Sql As String = "", Optional geraAudesp As String = "", Optional funcaoAtiva As String = "", Optional provimento As String = "")
        Try
            ' A6 is a left join, so a provimento fragment testing A6.Provimento keeps only rows
            ' whose function exists in AFPAI06 for that year and month. A comparison against a
            ' NULL A6 column is never true. The ProvimentoDescricao label maps codes 1 to 7 and
            ' shows an empty string for any other code or a missing A6 row.
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                    A7.CHAPA AS Codigo,
                    A9.NOME,
                    A9.ENDERECO,
                    A9.Numero,
                    A9.Complemento,
                    A9.BAIRRO,
                    A9.CIDADE,
                    A9.UF,
                    A9.DDD,
                    A9.TELEFONE,
                    A9.CelDDD,
                    A9.CelFone,
                    A9.CEP + ' - ' +  A9.EXT_CEP AS CEP,
                    A9.DTNASC,
                    A9.RG,
                    A9.PIS,
                    A9.CPF,
                    A9.email,
                    A9.CBO,
                    A9.NROPROF,
                    A9.SERIEPROF,
                    A9.UFPROF,
                    CONVERT(VARCHAR(10),A9.NROPROF) + ' - ' + CONVERT(VARCHAR(10),A9.SERIEPROF) + ' - '  + A9.UFPROF AS Carteira,
                    A9.INSTRAIS,
					CASE A9.INSTRAIS
					     WHEN '01' THEN '01 - Analfabeto'
					     WHEN '02' THEN '02 - Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)'
					     WHEN '03' THEN '03 - 5º ano completo do Ensino Fundamental'
					     WHEN '04' THEN '04 - Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)'
					     WHEN '05' THEN '05 - Ensino Fundamental completo'
					     WHEN '06' THEN '06 - Ensino médio incompleto'
					     WHEN '07' THEN '07 - Ensino médio completo'
					     WHEN '08' THEN '08 - Educação superior incompleta'
					     WHEN '09' THEN '09 - Educação superior completa'
					     WHEN '10' THEN '10 - Mestrado completo'
					     WHEN '11' THEN '11 - Doutorado completo'
                        WHEN '12' THEN '12 - Ensino Tecnico'
					     WHEN '13' THEN '13 - Pós-Doutorado'
                        WHEN '14' THEN '14 - Especialização'
					     ELSE ''
					END AS RAIS,
                    CASE A9.NACRAIS
					     WHEN 10 THEN 'Brasileiro'
					     WHEN 20 THEN 'Naturalizado Brasileiro' 
					     WHEN 21 THEN 'Argentino'
					     WHEN 22 THEN 'Boliviano'
					     WHEN 23 THEN 'Chileno'
					     WHEN 24 THEN 'Paraguaio'
					     WHEN 25 THEN 'Uruguaio'
					     WHEN 30 THEN 'Alemão'
					     WHEN 31 THEN 'Belga'
					     WHEN 32 THEN 'Britânico'
					     WHEN 34 THEN 'Canadense'
					     WHEN 35 THEN 'Espanhol'
					     WHEN 36 THEN 'Norte Americano (EUA)'
					     WHEN 37 THEN 'Francês'
					     WHEN 38 THEN 'Suiço'
					     WHEN 39 THEN 'Italiano'
					     WHEN 41 THEN 'Japonês'
					     WHEN 42 THEN 'Chinês'
					     WHEN 43 THEN 'Coreano'
					     WHEN 45 THEN 'Português'
					     WHEN 48 THEN 'Outros Latino Americano'
					     WHEN 49 THEN 'Outros Asiáticos'
					     WHEN 50 THEN 'Outros'
					END AS Nacionalidade,
                    A9.ANOCHEGRAIS,
                    A9.ESTCIVIL,
                   CASE A9.ESTCIVIL
					     WHEN 'S' THEN 'Solteiro(a)'
					     WHEN 'C' THEN 'Casado(a)'
					     WHEN 'M' THEN 'Companheiro(a)'
					     WHEN 'V' THEN 'Viúvo(a)'
					     WHEN 'D' THEN 'Separado(a)'
					     WHEN 'E' THEN 'Desquitado (a)'
					     WHEN 'I' THEN 'Divorciado (a)'
					END AS EstadoCivil,
                    CASE A9.SEXO
					     WHEN 'F' THEN 'Feminino'
					     WHEN 'M' THEN 'Masculino'
					END AS SEXO,
                    CASE A9.COR
					     WHEN '0' THEN 'Indígena'
					     WHEN '2' THEN 'Branca'
					     WHEN '4' THEN 'Preta'
					     WHEN '6' THEN 'Amarela'
					     WHEN '8' THEN 'Parda'
					END AS COR,
                    CASE A9.ALVARA
        	            WHEN '1' THEN 'Possui Alvará'
                	    WHEN '2' THEN 'Não possui Alvará'
                    END AS ALVARA,
                     A7.SECAO,
                    CONVERT(VARCHAR(10),A7.SECAO) + ' - ' +  A35.DESCRICAO AS DescricaoSECAO,
                    A7.ATIVID,
                    CASE A7.ATIVID
                        WHEN 0 THEN '0 - Ativo'
                        WHEN 1 THEN '1 - Desligado'
                        WHEN 2 THEN '2 - Afastado'
						WHEN 3 THEN '3 - Segurado'
                    END AS Atividade,
                    A7.TIPMOVTO,
                    CASE A7.TIPMOVTO
                        WHEN 1 THEN '1 - Emprego' 
                        WHEN 2 THEN '2 - Reemprego' 
                        WHEN 3 THEN '3 - Dispensado' 
                        WHEN 4 THEN '4 - Desligado' 
                        WHEN 5 THEN '5 - Demitido' 
                        WHEN 6 THEN '6 - Pensão por Morte' 
                        WHEN 7 THEN '7 - Aposentado' 
                        WHEN 8 THEN '8 - Transferido' 
                        WHEN 9 THEN '9 - Aposentadoria Especial'
                        WHEN 10 THEN '10 - Pensão' 
                        WHEN 11 THEN '11 - Auxílio Doença' 
                        WHEN 12 THEN '12 - Serviço Militar' 
                        WHEN 13 THEN '13 - Licença Maternidade' 
                        WHEN 14 THEN '14 - Licença s/ Remuneração' 
                        WHEN 15 THEN '15 - Afastamento Temporário' 
                        WHEN 16 THEN '16 - Acidente de Trabalho' 
                        WHEN 17 THEN '17 - Aposentadoria por Invalidez'
                        WHEN 18 THEN '18 - Aposentadoria por Tempo de Serviço'
                        WHEN 19 THEN '19 - Aposentadoria por Idade' 
                        WHEN 20 THEN '20 - Estagiário' 
                        WHEN 21 THEN '21 - Aposentadoria Compulsória' 
                        WHEN 22 THEN '22 - Reintegração' 
                   END AS TipoMovimento,
                   A7.DTAADMISSAO,
                   A7.CGFUNCAO,
                   CONVERT(VARCHAR(10),A7.CGFUNCAO) + ' - ' +  A7.FUNCDESCR AS FUNCAO,
                   A7.FuncaoComissao,
                   A7.DescricaoFComissao,
                   A7.FXSAL, A7.SALARIO,
                   A7.FxSalFuncaoComissao,
                   A7.SalarioFComissao,
                    CASE A7.TIPSAL 
                        WHEN '1' THEN '1 - Mensal' 
                        WHEN '2' THEN '2 - Quinzenal' 
                        WHEN '3' THEN '3 - Semanal' 
                        WHEN '4' THEN '4 - Diário' 
                        WHEN '5' THEN '5 - Horário' 
                        WHEN '6' THEN '6 - Tarefa' 
                        WHEN '7' THEN '7 - Variável' 
					END AS TipoSalario,
                    CASE TipoPrev
                        WHEN 1 THEN 'Federal'
                        WHEN 2 THEN 'Própria'
                    	            ELSE ''
					END AS TipoPrevDescricao,
                   A7.TIPOATS,
                   A7.JORESP,
                   CASE A7.CALC_AFAST
                        WHEN 'S' THEN 'Sim'
                        WHEN 'N' THEN 'Não'
                        WHEN '' THEN ''
                   END AS CALC_AFAST,
                   CASE A7.CALCULO
                        WHEN 'S' THEN 'Sim'
                        WHEN 'N' THEN 'Não'
                        WHEN '' THEN ''
                   END AS Calculo,
                   CASE A7.INSS
                        WHEN 0 THEN '0 - Contribui' 
                        WHEN 1 THEN '1 - Não Contribui' 
					END AS Contribuicao,
                    CASE A9.DEFICIENTE
                        WHEN '1' THEN '1 - Deficiente Físico'
                        WHEN '2' THEN '2 - Não Deficiente Físico'
                    END AS DEFICIENTE,
                   CASE A7.IRRF
                        WHEN 0 THEN 'Desconta IRRF' 
                        WHEN 1 THEN 'Não Desconta IRRF' 
	                END AS DescricaoIRRF,
                    A7.DTDEMISSAO,
                    A9.PensaoJudicial,
                    A7.BCOPAGTO,
                    A4.NOMBCO,
                    A7.AGENCIA,
                    A7.NROCONTA,
                    A7.DTFGTS,
                    A7.BCOFGTS,
                    A7.CATEGORIA,
                    CT.DESCRICAO AS DescricaoCategoria,
                    A7.GUIA_FGTS,
                    A7.FGTSCONTA,
                    A7.DEMFGTS,
                    A7.VINCRAIS,
                    V.DESCRICAO AS DescricaoVincRais,
                    A7.HSEMRAIS,
                    A7.TURNOTRAB,
                    A7.TIPOADM,
                    A7.DEMRAIS,
                    A7.GERA_RAIS,
                    CASE A7.GERA_RAIS
                        WHEN '0' THEN 'Não'
                        WHEN '1' THEN 'Sim'
                         ELSE ''
                    END AS DescricaoGeraRais,
                    A7.MESANT,
                    A7.ANOANT,
                    A9.NomeMae,
                    A9.NomePai,
                    A.NomeConj,
                    A.DtNasConj,
                    A7.OCORRENCIA,
                    A7.LocalTrabalho,
                    A7.RHControle,
                    A7.MES,
                    CASE A7.MES
                        WHEN 1 THEN 'Janeiro'
                        WHEN 2 THEN 'Fevereiro'
                        WHEN 3 THEN 'Março'
                        WHEN 4 THEN 'Abril'
                        WHEN 5 THEN 'Maio'
                        WHEN 6 THEN 'Junho'
                        WHEN 7 THEN 'Julho'
                        WHEN 8 THEN 'Agosto'
                        WHEN 9 THEN 'Setembro'
                        WHEN 10 THEN 'Outubro'
                        WHEN 11 THEN 'Novembro'
                        WHEN 12 THEN 'Dezembro'
                     END AS MesDescricao,  
                    A7.ANO,
                    A6.Provimento,
                    CASE A6.Provimento
                            WHEN 1 THEN '1 - Comissão'
                            WHEN 2 THEN '2 - Efetivo'
                            WHEN 3 THEN '3 - Agente Político'
                            WHEN 4 THEN '4 - Aposentado/Pensionista'
                            WHEN 5 THEN '5 - Contrato com Prazo Determinado'
                            WHEN 6 THEN '6 - Conselheiro Tutelar'
                            WHEN 7 THEN '7 - Estagiário'
                                ELSE ''
                            END AS ProvimentoDescricao,
                        A9.CNHNumero,
                        A9.CNHValidade,
                        A9.CNHCategoria,
                        A9.SuperiorCompleto, 
                        A7.MostrarSegunda
                    FROM AFPAI07 A7
                     INNER JOIN AFPAI09 A9
                     ON A9.CODEMP = A7.CODEMP  
                        AND A9.CODFIRMA = A7.CODFIRMA  
                        AND A9.CHAPA = A7.CHAPA  
					LEFT JOIN AFPAI35 A35
						ON A35.CODEMP = A7.CODEMP
						AND A35.CODFIRMA = A7.CODFIRMA
						AND A35.ANO = A7.ANO
						AND A35.MES = A7.MES
						AND A35.SECAO = A7.SECAO
					LEFT JOIN AFPAI06 A6
						ON A6.CODEMP = A7.CODEMP 
						AND A6.CODFIRMA = A7.CODFIRMA 
						AND A6.ANO = A7.ANO 
						AND A6.MES = A7.MES 
						AND A6.CODFUN = A7.CGFUNCAO
                    LEFT JOIN  AFPAI04 A4
                                ON A4.CODEMPRESA = A7.CODEMP
                                AND A4.CODBANCO = A7.BCOPAGTO
                    LEFT JOIN VINCULO V
                                ON V.CODIGO = A7.VINCRAIS
                    INNER JOIN CATEGORIA CT
                                ON CT.CODIGO = A7.CATEGORIA
                    LEFT JOIN TbAtuario A
                         ON A.CodEmp = A7.CODEMP
                         AND A.CodFirma = A7.CODFIRMA
                         AND A.Ano = A7.ANO
                         AND A.MES = A7.MES 
	                     AND A.Chapa = A7.CHAPA
                    WHERE (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = 'N') AND A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano " & Sql & SQLReg & SQLPOl & SqlContrato & SqlDemissao & geraAudesp & funcaoAtiva & provimento,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano
                }).ToList()
        Catch ex As Exception
            ' Failures come back as Nothing, while an empty match is an empty list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists dismissal data, with chapa, name, admission and dismissal dates, reason and PIS, for
    ''' every AFPAI07 row of the [Shared] company, firm and year. AFPAI09 is a left join here, so a
    ''' row with no personal record still appears, with NOME and PIS NULL. Unlike the full report,
    ''' there is no PensaoJudicial filter. Whether only dismissed employees appear depends entirely
    ''' on the fragments passed in.
    ''' </summary>
    Public Function VerificaTodosFuncionarioDesligado(Optional SQLReg As String = "", Optional SQLPOl As String = "", Optional SqlContrato As String = "", Optional SqlDemissao As String = "", Optional Sql As String = "", Optional sqlAniversariante As String = "")
        Try
            ' The base text ends with "@Ano" and no trailing space, so the first non-empty
            ' fragment must start with a space, for example " AND A7.ATIVID = 1". The anonymous
            ' object also carries .mes, which lets a fragment refer to @Mes. MotivoDesligamento
            ' joins DEMFGTS to the FGTS description and becomes NULL when no FGTS row matches the
            ' code.
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                    A7.CHAPA AS Codigo,
                    A9.NOME,
                    A7.DTAADMISSAO,
                    A7.DTDEMISSAO,
                    A7.DEMFGTS + ' - ' +  F.DESCRICAO AS MotivoDesligamento,
                    A9.PIS
                    FROM AFPAI07 A7
                     LEFT JOIN AFPAI09 A9
                     ON A9.CODEMP = A7.CODEMP  
                        AND A9.CODFIRMA = A7.CODFIRMA  
                        AND A9.CHAPA = A7.CHAPA
                    LEFT JOIN FGTS F
                        ON F.CODIGO = A7.DEMFGTS
                    WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano" & Sql & SQLReg & SQLPOl & SqlContrato & SqlDemissao & sqlAniversariante,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano,
                .mes = [Shared].Mes
                }).ToList()
        Catch ex As Exception
            ' Returns Nothing on any error, and an empty list when nothing matches.
            Return Nothing
        End Try
    End Function

    Public Function VerificaFuncionarioSecretaria(Optional Sql As String = "")
        Try
            ' All three joins are inner. An employee is left out when the month lacks a matching
            ' AFPAI35 section or a Secretaria row for A7.Secretaria. AFPAI35 is keyed through A9's
            ' CODEMP and CODFIRMA, which the first join has already made equal to A7's.
            ' DescricaoSecretaria and DescricaoSECAO are "code - description" strings built with
            ' CONVERT to VARCHAR(10).
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                    A7.CHAPA AS Codigo,
                    A9.NOME,
                    A7.DTAADMISSAO,
                    A9.DTNASC,
                    A7.Secretaria,
                    CONVERT(VARCHAR(10),A7.Secretaria) + ' - ' +  S.Descricao AS DescricaoSecretaria,
                    A7.CGFUNCAO,
                    CONVERT(VARCHAR(10),A7.CGFUNCAO) + ' - ' +  A7.FUNCDESCR AS FUNCAO,
                    A7.FUNCDESCR,
                    A7.SECAO,
                    CONVERT(VARCHAR(10),A7.SECAO) + ' - ' +  A35.DESCRICAO AS DescricaoSECAO
                        FROM AFPAI09 A9
                         INNER JOIN AFPAI07 A7
                         ON A9.CODEMP = A7.CODEMP  
                            AND A9.CODFIRMA = A7.CODFIRMA  
                            AND A9.CHAPA = A7.CHAPA  
                         INNER JOIN AFPAI35 A35
                           ON A9.CODEMP = A35.CODEMP
                           AND A9.CODFIRMA = A35.CODFIRMA
                           AND A7.ANO = A35.ANO
                           AND A7.MES = A35.MES
                           AND A7.SECAO = A35.SECAO
                         INNER JOIN Secretaria S
                           ON S.CodEmp = A7.CODEMP
                           AND S.CodFirma = A7.CODFIRMA
                           AND S.Ano = A7.ANO
                           AND S.Mes = A7.MES
                           AND S.Secretaria = A7.Secretaria
                    WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes" & Sql,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano,
                .mes = [Shared].Mes
                }).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the prior service time recorded in TempoAnterior, with its ANO, MES, SEXTAPARTE and
    ''' QUINQUENIO, for employees whose AFPAI07 row for the [Shared] year and month has an ATIVID
    ''' other than 1. The AFPAI07 and AFPAI09 joins are written as left joins, but the WHERE tests
    ''' on a7.ANO, a7.mes and a7.ATIVID reject rows where a7 is missing. In practice each result row
    ''' needs an AFPAI07 row for that month.
    ''' </summary>
    Public Function VerificaFuncionarioTempoAnterior(Optional Sql As String = "")
        Try
            ' A TempoAnterior row is kept when at least one of ANO or MES is positive. Traced
            ' through the filters: ANO 0 with MES 6 passes, ANO NULL with MES 3 passes, and ANO 0
            ' with MES 0 is dropped. A NULL ATIVID also fails "<> 1", so that row is dropped too.
            ' The fragment is appended directly after the last parenthesis and needs a leading
            ' space.
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                     tp.CHAPA AS Codigo,
                     a9.NOME,
                     tp.ANO,
                     tp.MES,
                     tp.SEXTAPARTE,
                     tp.QUINQUENIO
                        FROM TempoAnterior tp
                         LEFT JOIN AFPAI07 a7
                            ON a7.CODEMP = tp.CODEMP 
                            AND a7.CODFIRMA = tp.CODFIRMA  
                            AND a7.CHAPA = tp.CHAPA 
                         LEFT JOIN AFPAI09 a9
                            ON a9.CODEMP = tp.CODEMP 
                            AND a9.CODFIRMA = tp.CODFIRMA  
                            AND a9.CHAPA = tp.CHAPA
                        WHERE tp.CODEMP = @Empresa AND tp.CODFIRMA = @Firma AND a7.ANO = @Ano AND a7.mes = @Mes AND a7.ATIVID <> 1
                            AND ( tp.ano IS NOT NULL OR tp.mes IS NOT NULL )
                            AND (tp.ANO > 0 OR tp.MES > 0)" & Sql,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano,
                .mes = [Shared].Mes
                }).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gathers the fields printed for the work card (CTPS): identity numbers, PIS, card number,
    ''' series and UF, CBO, function and section. It covers the [Shared] company, firm, year and
    ''' month. No PensaoJudicial filter is applied, so every AFPAI07 row of the month that has an
    ''' AFPAI09 record is returned before the fragment narrows it.
    ''' </summary>
    Public Function VerificaFuncionarioCTPS(Optional Sql As String = "")
        Try
            ' Funcao comes from the AFPAI06 function table for the same year and month, not from
            ' A7.FUNCDESCR. Because that join is a left join, an employee whose CGFUNCAO has no
            ' AFPAI06 row keeps the row with a NULL Funcao. The same applies to DescricaoSECAO
            ' when AFPAI35 has no matching section.
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                    A7.CHAPA AS Codigo,
                    A9.NOME,
                    A9.DTNASC,
                    A7.DTAADMISSAO,
                    A9.RG,
                    A9.CPF,
                    A7.CGFUNCAO,
                    A6.DESCRICAO AS Funcao,
                    A7.SECAO,
                    CONVERT(VARCHAR(10),A7.SECAO) + ' - ' +  A35.DESCRICAO AS DescricaoSECAO,
                    A9.PIS,
                    A9.NROPROF,
                    A9.SERIEPROF,
                    A9.UFPROF,
                    A9.CBO
                        FROM AFPAI07 A7
                        INNER JOIN AFPAI09 A9
              			    ON A7.CODEMP = A9.CODEMP
              			    AND A7.CODFIRMA = A9.CODFIRMA
              			    AND A7.CHAPA = A9.CHAPA
                        LEFT JOIN AFPAI06 A6
					        ON A7.CODEMP = A6.CODEMP
					        AND A7.CODFIRMA = A6.CODFIRMA
					        AND A7.ANO = A6.ANO
					        AND A7.MES = A6.MES
					        AND A7.CGFUNCAO = A6.CODFUN
                        LEFT JOIN AFPAI35 A35
					        ON A7.CODEMP = A35.CODEMP
					        AND A7.CODFIRMA = A35.CODFIRMA
					        AND A7.ANO = A35.ANO
					        AND A7.MES = A35.MES
					        AND A7.SECAO = A35.SECAO
                        WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes " & Sql,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano,
                .mes = [Shared].Mes
                }).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists employees with their activity status, function and section for the [Shared] company,
    ''' firm, year and month. Employees whose PensaoJudicial is set to something other than 'N' are
    ''' excluded. The inner join to AFPAI35 means an employee whose section has no description row
    ''' for that month does not appear at all.
    ''' </summary>
    Public Function VerificaFuncionarioAtividade(Optional Sql As String = "")
        Try
            ' The Atividade CASE has an ELSE, so it never yields NULL. Codes 0, 1 and 2 get their
            ' own labels, and every other value falls to "3 - Segurado", including 3 itself and a
            ' NULL ATIVID. This differs from the full report, where an unlisted code gives NULL.
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                     A7.CHAPA AS Codigo,
                     A9.NOME,
                     A7.DTAADMISSAO,
                     A9.DTNASC,
                     CASE A7.ATIVID
                        WHEN 0 THEN '0 - Ativo'
                        WHEN 1 THEN '1 - Desligado'
                        WHEN 2 THEN '2 - Afastado'
                        ELSE '3 - Segurado'
                     END AS Atividade,
                     CONVERT(VARCHAR(10),A7.CGFUNCAO) + ' - ' +  A7.FUNCDESCR AS FUNCAO,
                     A7.SECAO,
                     CONVERT(VARCHAR(10),A7.SECAO) + ' - ' +  A35.DESCRICAO AS DescricaoSECAO
                         FROM AFPAI09 A9
                         INNER JOIN AFPAI07 A7
                             ON A9.CODEMP = A7.CODEMP 
                             AND A9.CODFIRMA = A7.CODFIRMA 
                             AND A9.CHAPA = A7.CHAPA 
                        INNER JOIN AFPAI35 A35
                           ON A7.CODEMP = A35.CODEMP
                           AND A7.CODFIRMA = A35.CODFIRMA
                           AND A7.ANO = A35.ANO
                           AND A7.MES = A35.MES
                           AND A7.SECAO = A35.SECAO
                        WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = 'N') " & Sql,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano,
                .mes = [Shared].Mes
                }).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists education level (INSTRAIS with its RAIS label), SuperiorCompleto and MostrarSegunda,
    ''' alongside activity, function and section. It covers the [Shared] company, firm, year and
    ''' month, with the same PensaoJudicial exclusion and inner section join as
    ''' VerificaFuncionarioAtividade.
    ''' </summary>
    Public Function VerificaFuncionarioFormacao(Optional Sql As String = "")
        Try
            ' INSTRAIS is compared as two-character text, so '01' through '14' match and a value
            ' such as '1' or an untrimmed code gets the ELSE empty string. The raw INSTRAIS is
            ' returned too, so callers can filter on it in the fragment, for example " AND
            ' A9.INSTRAIS >= '09'".
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                   A7.CHAPA AS Codigo,
                   A9.NOME,
                   A7.DTAADMISSAO,
                   A9.DTNASC,
                    CASE A7.ATIVID
                        WHEN 0 THEN '0 - Ativo'
                        WHEN 1 THEN '1 - Desligado'
                        WHEN 2 THEN '2 - Afastado'
                        ELSE '3 - Segurado'
                     END AS Atividade,
                    A7.CGFUNCAO,
                    CONVERT(VARCHAR(10),A7.CGFUNCAO) + ' - ' +  A7.FUNCDESCR AS FUNCAO,
                     A7.SECAO,
                     CONVERT(VARCHAR(10),A7.SECAO) + ' - ' +  A35.DESCRICAO AS DescricaoSECAO,
                     A9.INSTRAIS,
                     CASE A9.INSTRAIS
                          WHEN '01' THEN '01 - Analfabeto'
                          WHEN '02' THEN '02 - Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)'
                          WHEN '03' THEN '03 - 5º ano completo do Ensino Fundamental'
                          WHEN '04' THEN '04 - Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)'
                          WHEN '05' THEN '05 - Ensino Fundamental completo'
                          WHEN '06' THEN '06 - Ensino médio incompleto'
                          WHEN '07' THEN '07 - Ensino médio completo'
                          WHEN '08' THEN '08 - Educação superior incompleta'
                          WHEN '09' THEN '09 - Educação superior completa'
                          WHEN '10' THEN '10 - Mestrado completo'
                          WHEN '11' THEN '11 - Doutorado completo'
                          WHEN '12' THEN '12 - Ensino Tecnico'
                          WHEN '13' THEN '13 - Pós-Doutorado'
                          WHEN '14' THEN '14 - Especialização'
                          ELSE ''
                     END AS RAIS,
                    A9.SuperiorCompleto,
                    A7.MostrarSegunda
                        FROM AFPAI09 A9
                     INNER JOIN AFPAI07 A7
                      ON A9.CODEMP = A7.CODEMP
                      AND A9.CODFIRMA = A7.CODFIRMA
                      AND A9.CHAPA = A7.CHAPA
                     INNER JOIN AFPAI35 A35
                      ON A7.CODEMP = A35.CODEMP
                      AND A7.CODFIRMA = A35.CODFIRMA
                      AND A7.ANO = A35.ANO
                      AND A7.MES = A35.MES
                      AND A7.SECAO = A35.SECAO
                    WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = 'N') " & Sql,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano,
                .mes = [Shared].Mes
                }).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists employees with both their effective function (CGFUNCAO and FUNCDESCR) and their
    ''' commissioned function, plus labelled FormaProvimento and ExercicioAtividade. It covers the
    ''' [Shared] company, firm, year and month. The fragment is appended right after the closing
    ''' parenthesis of the commission test, so it needs a leading space.
    ''' </summary>
    Public Function VerificaFuncionariosEfetivoComissao(Optional Sql As String = "")
        Try
            ' The inner join to AFPAI06 on CGFUNCAO drops employees whose effective function is
            ' not registered for that year and month, although no AFPAI06 column is selected.
            ' A7.SECAO is returned as a bare code with no section description. ExercicioAtividade
            ' codes outside 1 to 6 and FormaProvimento codes outside 1 to 4 come back NULL.
            Return banco.Query(Of RelatorioGeralFuncionario)("SELECT
                     A9.CHAPA AS Codigo,
                     A9.NOME,
                     A7.CGFUNCAO,
                     A7.FUNCDESCR,
                     A7.FuncaoComissao,
                     A7.DescricaoFComissao,
                     A7.SECAO,
                     CASE A7.FormaProvimento
                        WHEN 1 THEN '01 - Concurso Público'
                        WHEN 2 THEN '02 - Tempo Determinado'
                        WHEN 3 THEN '03 - Livre Provimento'
                        WHEN 4 THEN '04 - Eleição/Indicação'
                     END AS FormaProvimento,
                     CASE A7.ExercicioAtividade
                        WHEN 1 THEN '01 - Efetivo'
                        WHEN 2 THEN '02 - Efetivo em Comissão'
                        WHEN 3 THEN '03 - Temporário'
                        WHEN 4 THEN '04 - Aposentado'
                        WHEN 5 THEN '05 - Exclusivamente em Comissão'
                        WHEN 6 THEN '06-Estável'
                     END AS ExercicioAtividade
                         FROM AFPAI07 A7
                         INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP 
                             AND A9.CODFIRMA = A7.CODFIRMA 
                             AND A9.CHAPA = A7.CHAPA 
                         INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP 
                            AND A6.CODFIRMA = A7.CODFIRMA 
                            AND A6.ANO = A7.ANO 
                            AND A6.MES = A7.MES 
                            AND A6.CODFUN = A7.CGFUNCAO
                        WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND (A7.FuncaoComissao <> NULL OR A7.FuncaoComissao <> 0)" & Sql,
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano,
                .mes = [Shared].Mes
                }).ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the list in two stages. First it finds every employee with a LotacaoAGP movement in
    ''' the [Shared] year whose ExercicioAtividade is 2 or 5, the codes labelled Efetivo em Comissão
    ''' and Exclusivamente em Comissão. Then it runs one query per employee to fill in function and
    ''' provision data from the latest such movement. The result keeps the first query's ordering by
    ''' name. Errors are rethrown.
    ''' </summary>
    Public Function VerificaFuncionariosEfetivoComissaoLotacaoHistorico_(Optional Sql As String = "") As List(Of RelatorioGeralFuncionario)
        Try
            ' A movement's date is DtLotacao when TPREGISTRO is 1 and DtHistorico otherwise. The
            ' window is half-open: for @Ano = N it runs from the first of January of N inclusive
            ' to the first of January of N + 1 exclusive. A movement at any time on the last day
            ' of N is therefore counted, and nothing from N + 1 is. DISTINCT gives one entry per
            ' employee however many movements qualify, with only Codigo and NOME filled.
            Dim sqlTemp As String = "
    SELECT DISTINCT
        A9.CHAPA AS Codigo,
        A9.NOME
    FROM LotacaoAGP LH
    INNER JOIN AFPAI09 A9
        ON A9.CODEMP = LH.CODEMP
        AND A9.CODFIRMA = LH.CODFIRMA
        AND A9.CHAPA = LH.CHAPA
    WHERE LH.CODEMP = @Empresa
      AND LH.CODFIRMA = @Firma
      AND LH.ExercicioAtividade IN (2, 5)
      AND (
            CASE WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao ELSE LH.DtHistorico END
          ) >= DATEFROMPARTS(@Ano, 1, 1)
      AND (
            CASE WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao ELSE LH.DtHistorico END
          ) < DATEFROMPARTS(@Ano + 1, 1, 1)
    ORDER BY A9.NOME;"

            ' The first query binds only empresa, firma and ano, which is all the window and
            ' employee filter need. ToList materializes the employees before the loop, so each
            ' later per-employee query runs on the same connection after the first reader has been
            ' consumed.
            Dim funcionarios As List(Of RelatorioGeralFuncionario) = banco.Query(Of RelatorioGeralFuncionario)(
            sqlTemp,
            New With {
                .empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano
            }).ToList()

            ' Each employee costs one more round trip, so the time grows with the number of
            ' employees found. The loop changes the existing objects in place, so the list
            ' returned later carries the enriched values without being rebuilt.
            For Each func As RelatorioGeralFuncionario In funcionarios
                ' The query picks, among this employee's qualifying movements in the year, the
                ' latest one that also has an AFPAI07 row for the movement's own year and month.
                ' That row must have a non-zero FuncaoComissao, and both CGFUNCAO and
                ' FuncaoComissao must exist in AFPAI06 for that month. For example, with
                ' commission movements in months 3 and 9 and no AFPAI07 row for month 9, the
                ' month-3 data is used.
                Dim sqlUltimaComissao As String = "
        SELECT TOP 1
            A9.CHAPA AS Codigo,
            A9.NOME,
            A6Efetiva.CODFUN AS CGFUNCAO,
            A6Efetiva.DESCRICAO AS FUNCDESCR,
            A6Comissao.CODFUN AS FuncaoComissao,
            A6Comissao.DESCRICAO AS DescricaoFComissao,
            CASE A7.FormaProvimento
                WHEN 1 THEN '01 - Concurso Público'
                WHEN 2 THEN '02 - Tempo Determinado'
                WHEN 3 THEN '03 - Livre Provimento'
                WHEN 4 THEN '04 - Eleição/Indicação'
                ELSE ''
            END AS FormaProvimento,
            CASE A7.ExercicioAtividade
                WHEN 1 THEN '01 - Efetivo'
                WHEN 2 THEN '02 - Efetivo em Comissão'
                WHEN 3 THEN '03 - Temporário'
                WHEN 4 THEN '04 - Aposentado'
                WHEN 5 THEN '05 - Exclusivamente em Comissão'
                WHEN 6 THEN '06 - Estável'
                ELSE ''
            END AS ExercicioAtividade
        FROM LotacaoAGP LH
        INNER JOIN AFPAI09 A9
            ON A9.CODEMP = LH.CODEMP
            AND A9.CODFIRMA = LH.CODFIRMA
            AND A9.CHAPA = LH.CHAPA
        INNER JOIN AFPAI07 A7
            ON A7.CODEMP = LH.CODEMP
            AND A7.CODFIRMA = LH.CODFIRMA
            AND A7.CHAPA = LH.CHAPA
            AND A7.ANO = YEAR(
                CASE
                    WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao
                    ELSE LH.DtHistorico
                END
            )
            AND A7.MES = MONTH(
                CASE
                    WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao
                    ELSE LH.DtHistorico
                END
            )
        INNER JOIN AFPAI06 A6Efetiva
            ON A6Efetiva.CODEMP = A7.CODEMP
            AND A6Efetiva.CODFIRMA = A7.CODFIRMA
            AND A6Efetiva.ANO = A7.ANO
            AND A6Efetiva.MES = A7.MES
            AND A6Efetiva.CODFUN = A7.CGFUNCAO
        INNER JOIN AFPAI06 A6Comissao
            ON A6Comissao.CODEMP = A7.CODEMP
            AND A6Comissao.CODFIRMA = A7.CODFIRMA
            AND A6Comissao.ANO = A7.ANO
            AND A6Comissao.MES = A7.MES
            AND A6Comissao.CODFUN = A7.FuncaoComissao
        WHERE LH.CODEMP = @Empresa
          AND LH.CODFIRMA = @Firma
          AND LH.CHAPA = @Codigo
          AND LH.ExercicioAtividade IN (2, 5)
          AND A7.FuncaoComissao IS NOT NULL
          AND A7.FuncaoComissao <> 0
          AND (
                CASE
                    WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao
                    ELSE LH.DtHistorico
                END
              ) >= DATEFROMPARTS(@Ano, 1, 1)
          AND (
                CASE
                    WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao
                    ELSE LH.DtHistorico
                END
              ) < DATEFROMPARTS(@Ano + 1, 1, 1)
        ORDER BY
            CASE
                WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao
                ELSE LH.DtHistorico
            END DESC;"

                ' QueryFirstOrDefault returns Nothing when no movement passes all the joins, and
                ' the object mapped from the first row otherwise. The TOP 1 and descending date
                ' order make that row the latest qualifying movement. Codigo comes from the
                ' employee found in the first query.
                Dim funcComissao As RelatorioGeralFuncionario =
                banco.QueryFirstOrDefault(Of RelatorioGeralFuncionario)(
                    sqlUltimaComissao,
                    New With {
                        .Empresa = [Shared].Empresa,
                        .Firma = [Shared].Firma,
                        .Codigo = func.Codigo,
                        .Ano = [Shared].Ano
                    })

                ' When a commission row was found, six function and provision properties are
                ' copied onto the listed employee. Codigo and NOME are kept from the first query.
                ' When none was found, the employee stays in the list with those six properties
                ' left as the first query mapped them, typically empty.
                If Not funcComissao Is Nothing Then
                    func.CGFUNCAO = funcComissao.CGFUNCAO
                    func.FUNCDESCR = funcComissao.FUNCDESCR
                    func.FuncaoComissao = funcComissao.FuncaoComissao
                    func.DescricaoFComissao = funcComissao.DescricaoFComissao
                    func.FormaProvimento = funcComissao.FormaProvimento
                    func.ExercicioAtividade = funcComissao.ExercicioAtividade
                End If

                Dim sqlHistorico As String = "
        SELECT
            Chapa,
            Funcao,
            CASE TPREGISTRO
                WHEN 1 THEN '1 - Lotação'
                ELSE '2 - Histórico'
            END AS TipoRegistro,
            CONVERT(VARCHAR(10), DtExercicio, 103) AS DataExercicio,
            CONVERT(VARCHAR(10), DtLotacao, 103) AS DataLotacao,
            CONVERT(VARCHAR(10), DtHistorico, 103) AS DataHistorico,
            CONVERT(VARCHAR(10),
                CASE
                    WHEN TPREGISTRO = 1 THEN DtLotacao
                    ELSE DtHistorico
                END,
                103
            ) AS DataMovimentacao,
            CASE ExercicioAtividade
                WHEN 1 THEN '01 - Efetivo'
                WHEN 2 THEN '02 - Efetivo em Comissão'
                WHEN 3 THEN '03 - Temporário'
                WHEN 4 THEN '04 - Aposentado'
                WHEN 5 THEN '05 - Exclusivamente em Comissão'
                WHEN 6 THEN '06 - Estável'
                WHEN 7 THEN '07 - Eletivo/Indicado'
                ELSE ''
            END AS ExercicioAtividade,
            CASE Situacao
                WHEN 1 THEN '01 - Ativo'
                WHEN 2 THEN '02 - Aposentado'
                WHEN 3 THEN '03 - Cedido de'
                WHEN 4 THEN '04 - Cedido para'
                WHEN 5 THEN '05 - Demitido'
                WHEN 6 THEN '06 - Encerramento de Lotação'
                WHEN 7 THEN '07 - Exonerado'
                WHEN 8 THEN '08 - Falecido'
                WHEN 9 THEN '09 - Fim de cessão'
                WHEN 10 THEN '10 - Licença sem vencimento'
                WHEN 11 THEN '11 - Licença saúde superior a 15 dias'
                WHEN 12 THEN '12 - Reformado'
                WHEN 13 THEN '13 - Transferido para Reserva'
                ELSE ''
            END AS Situacao
        FROM LotacaoAGP
        WHERE CODEMP = @Empresa
          AND CODFIRMA = @Firma
          AND CHAPA = @Codigo
          AND (
                CASE
                    WHEN TPREGISTRO = 1 THEN DtLotacao
                    ELSE DtHistorico
                END
              ) >= DATEFROMPARTS(@Ano, 1, 1)
          AND (
                CASE
                    WHEN TPREGISTRO = 1 THEN DtLotacao
                    ELSE DtHistorico
                END
              ) < DATEFROMPARTS(@Ano + 1, 1, 1)
        ORDER BY
            CASE
                WHEN TPREGISTRO = 1 THEN DtLotacao
                ELSE DtHistorico
            END;"

            Next

            ' The list is returned in the first query's name order. It contains every employee
            ' with a commission-type movement in the year, whether or not the enrichment step
            ' found data.
            Return funcionarios

        Catch ex As Exception
            ' Errors from either stage reach the caller with their original stack trace. No
            ' partial list is returned.
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Returns, in one statement, every LotacaoAGP movement of the [Shared] year for employees who
    ''' had at least one movement with ExercicioAtividade 2 or 5 in that year. Each movement row
    ''' also carries the effective and commissioned functions and the FormaProvimento. These come
    ''' from AFPAI07 in the month of that employee's latest commission movement. Rows are ordered by
    ''' name and then movement date. The result holds one row per movement, not per employee.
    ''' </summary>
    Public Function VerificaFuncionariosEfetivoComissaoLotacaoHistorico(Optional Sql As String = "") As List(Of RelatorioGeralFuncionario)
        Try
            ' MovimentosAno computes DataMovimento, which is DtLotacao when TPREGISTRO is 1 and
            ' DtHistorico otherwise, and keeps only movements inside the half-open year window.
            ' FuncionariosComissao reduces these to distinct employees with a code 2 or 5
            ' movement. UltimaComissao numbers each employee's code 2 or 5 movements newest first,
            ' and NumeroLinha = 1 marks the latest. If two movements share the latest date,
            ' ROW_NUMBER picks one of them with no fixed rule.
            Dim sqlTeste As String = "WITH MovimentosAno AS (
    SELECT LH.*, 
           CASE 
               WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao 
               ELSE LH.DtHistorico 
           END AS DataMovimento
    FROM LotacaoAGP LH
    WHERE LH.CODEMP = @Empresa
      AND LH.CODFIRMA = @Firma
      AND (CASE WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao ELSE LH.DtHistorico END) >= DATEFROMPARTS(@Ano, 1, 1)
      AND (CASE WHEN LH.TPREGISTRO = 1 THEN LH.DtLotacao ELSE LH.DtHistorico END) < DATEFROMPARTS(@Ano + 1, 1, 1)
),

FuncionariosComissao AS (
    SELECT DISTINCT CODEMP, CODFIRMA, CHAPA
    FROM MovimentosAno
    WHERE ExercicioAtividade IN (2, 5)
),

UltimaComissao AS (
    SELECT MA.CODEMP, MA.CODFIRMA, MA.CHAPA, MA.Funcao, MA.DataMovimento,
           ROW_NUMBER() OVER (PARTITION BY MA.CODEMP, MA.CODFIRMA, MA.CHAPA ORDER BY MA.DataMovimento DESC) AS NumeroLinha
    FROM MovimentosAno MA
    WHERE MA.ExercicioAtividade IN (2, 5)
)

SELECT 
    A9.CHAPA AS Codigo,
    A9.NOME,
    A6Efetiva.CODFUN AS CGFUNCAO,
    A6Efetiva.DESCRICAO AS FUNCDESCR,
    A6Comissao.CODFUN AS FuncaoComissao,
    A6Comissao.DESCRICAO AS DescricaoFComissao,
    CASE A7.FormaProvimento
        WHEN 1 THEN '01 - Concurso Público'
        WHEN 2 THEN '02 - Tempo Determinado'
        WHEN 3 THEN '03 - Livre Provimento'
        WHEN 4 THEN '04 - Eleição/Indicação'
        ELSE ''
    END AS FormaProvimento,

    MA.Funcao AS FuncaoHistorico,
    CASE MA.TPREGISTRO 
        WHEN 1 THEN '1 - Lotação' 
        ELSE '2 - Histórico' 
    END AS TipoRegistro,
    CONVERT(VARCHAR(10), MA.DtExercicio, 103) AS DataExercicio,
    CONVERT(VARCHAR(10), MA.DtLotacao, 103) AS DataLotacao,
    CONVERT(VARCHAR(10), MA.DtHistorico, 103) AS DataHistorico,
    CONVERT(VARCHAR(10), MA.DataMovimento, 103) AS DataMovimentacao,
    
    CASE MA.ExercicioAtividade
        WHEN 1 THEN '01 - Efetivo'
        WHEN 2 THEN '02 - Efetivo em Comissão'
        WHEN 3 THEN '03 - Temporário'
        WHEN 4 THEN '04 - Aposentado'
        WHEN 5 THEN '05 - Exclusivamente em Comissão'
        WHEN 6 THEN '06 - Estável'
        WHEN 7 THEN '07 - Eletivo/Indicado'
        ELSE ''
    END AS ExercicioAtividade,

    CASE MA.Situacao
        WHEN 1 THEN '01 - Ativo'
        WHEN 2 THEN '02 - Aposentado'
        WHEN 3 THEN '03 - Cedido de'
        WHEN 4 THEN '04 - Cedido para'
        WHEN 5 THEN '05 - Demitido'
        WHEN 6 THEN '06 - Encerramento de Lotação'
        WHEN 7 THEN '07 - Exonerado'
        WHEN 8 THEN '08 - Falecido'
        WHEN 9 THEN '09 - Fim de cessão'
        WHEN 10 THEN '10 - Licença sem vencimento'
        WHEN 11 THEN '11 - Licença saúde superior a 15 dias'
        WHEN 12 THEN '12 - Reformado'
        WHEN 13 THEN '13 - Transferido para Reserva'
        ELSE ''
    END AS Situacao

FROM MovimentosAno MA
INNER JOIN FuncionariosComissao FC
    ON FC.CODEMP = MA.CODEMP AND FC.CODFIRMA = MA.CODFIRMA AND FC.CHAPA = MA.CHAPA
INNER JOIN UltimaComissao UC
    ON UC.CODEMP = MA.CODEMP AND UC.CODFIRMA = MA.CODFIRMA AND UC.CHAPA = MA.CHAPA AND UC.NumeroLinha = 1
INNER JOIN AFPAI09 A9
    ON A9.CODEMP = MA.CODEMP AND A9.CODFIRMA = MA.CODFIRMA AND A9.CHAPA = MA.CHAPA
LEFT JOIN AFPAI07 A7
    ON A7.CODEMP = UC.CODEMP 
    AND A7.CODFIRMA = UC.CODFIRMA 
    AND A7.CHAPA = UC.CHAPA
    AND A7.ANO = YEAR(UC.DataMovimento)
    AND A7.MES = MONTH(UC.DataMovimento)
LEFT JOIN AFPAI06 A6Efetiva
    ON A6Efetiva.CODEMP = A7.CODEMP 
    AND A6Efetiva.CODFIRMA = A7.CODFIRMA 
    AND A6Efetiva.ANO = A7.ANO 
    AND A6Efetiva.MES = A7.MES 
    AND A6Efetiva.CODFUN = A7.CGFUNCAO
LEFT JOIN AFPAI06 A6Comissao
    ON A6Comissao.CODEMP = A7.CODEMP 
    AND A6Comissao.CODFIRMA = A7.CODFIRMA 
    AND A6Comissao.ANO = A7.ANO 
    AND A6Comissao.MES = A7.MES 
    AND A6Comissao.CODFUN = A7.FuncaoComissao

ORDER BY A9.NOME, MA.DataMovimento;"

            ' Example: an employee has movements in months 1 (code 1), 3 (code 2) and 9 (code 5).
            ' FuncionariosComissao includes the employee, and UltimaComissao picks month 9. The
            ' output has three rows ordered by date, each with that movement's own type, dates and
            ' Situacao. All three share the functions read from AFPAI07 for month 9. If that
            ' AFPAI07 row is missing, the left joins leave those function columns NULL. Dates use
            ' style 103, dd/mm/yyyy.
            Return banco.Query(Of RelatorioGeralFuncionario)(sqlTeste, New With {
    .empresa = [Shared].Empresa,
    .firma = [Shared].Firma,
    .ano = [Shared].Ano
}).ToList()

        Catch ex As Exception
            ' Any failure is rethrown unchanged. This method never returns Nothing.
            Throw
        End Try
    End Function


    Public Function List(Codigo As String) As List(Of Dependente)
        Try

            ' Tabela7 is read through a three-part name in the FolhaAuxiliar database, so that
            ' database must be reachable from the same connection. The join is inner, so a
            ' dependent whose TipoDependente has no Tabela7 row is left out. The concatenated type
            ' text has two spaces before the dash, for example "3  - description".
            Return banco.Query(Of Dependente)("SELECT
                 A8.CHAPA,
                 A8.CODIGO,
                 A8.NOMDEP AS Nome,
                 A8.SEXO,
                 A8.DTNASC AS DATANASCIMENTO,
                 CONVERT(VARCHAR(10),A8.TipoDependente) + '  - ' + T7.Descricao AS TipoDependenteDescricao,
                 A8.DEPENIR,
                 CASE A8.DEPENIR
				            WHEN 'S' THEN 'Ativo'
				            WHEN 'N' THEN 'Não Ativo'
                            WHEN 'P' THEN 'Ativo Permanente'
				 END AS IMPOSTORENDA,
                 A8.DEPENSF,
                 CASE A8.DEPENSF
				            WHEN 'S' THEN 'Ativo'
                            WHEN 'N' THEN 'Não Ativo'
                            WHEN 'P' THEN 'Ativo Permanente'
				 END AS SALARIOFAMILIA
                 FROM AFPAI08 A8
                   INNER JOIN [FolhaAuxiliar].[dbo].Tabela7 T7
                     ON T7.CODIGO = A8.TipoDependente
                        WHERE A8.CODEMP = @Empresa AND A8.CODFIRMA = @Firma AND A8.ANO = @Ano AND A8.MES = @Mes AND A8.CHAPA = @Codigo",
                New With {.empresa = [Shared].Empresa,
                .firma = [Shared].Firma,
                .ano = [Shared].Ano,
                .mes = [Shared].Mes,
                .codigo = Codigo
                }).ToList()

        Catch ex As Exception
            ' Failure is signalled as Nothing, never as an empty list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up the admission record of one employee (chapa codigo) for the [Shared] company and
    ''' firm, with its normative act and its contest. No year or month filter is applied. The
    ''' non-generic Query returns dynamic rows, so callers read columns such as TipoDescricao or
    ''' NumeroCurso by name through late binding, not through a typed class.
    ''' </summary>
    Public Function VerificaTrabAdmAtoNorConcurso(codigo As String)
        Try
            ' Both joins are inner, so nothing is returned when the admission lacks either an
            ' AtosNormativo or a Concurso link. FirstOrDefault then gives Nothing, just as the
            ' catch does on error. When several admission rows exist for the chapa, only the first
            ' row the server returns is used, since the statement has no ORDER BY. Act types 1 to
            ' 22 are labelled, and any other type gives an empty string.
            Return banco.Query("SELECT
                  T.ClassificacaoConcurso,
                  A.Tipo,
                  CASE A.Tipo
				   WHEN 1 THEN '1 - Constituição Estadual'
				   WHEN 2 THEN '2 - Constituição Federal'
				   WHEN 3 THEN '3 - Decreto'
				   WHEN 4 THEN '4 - Emenda Constitucional'
				   WHEN 5 THEN '5 - Instruções'
                   WHEN 6 THEN '6 - Lei'
                   WHEN 7 THEN '7 - Lei Complementar'
                   WHEN 8 THEN '8 - Portaria'
                   WHEN 9 THEN '9 - Regime Interno'
                   WHEN 10 THEN '10 - Decreto Lei'
                   WHEN 11 THEN '11 - Atos da Mesa'
                   WHEN 12 THEN '12 - Lei Orgânica'
                   WHEN 13 THEN '13 - Estatuto'
                   WHEN 14 THEN '14 - Emenda Constitucional'
                   WHEN 15 THEN '15 - Resolução'
                   WHEN 16 THEN '16 - Medida Provisória'
                   WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)'
                   WHEN 18 THEN '18 - Convenção'
                   WHEN 19 THEN '19 - Ordem de Serviço'
                   WHEN 20 THEN '20 - Convênio'
                   WHEN 21 THEN '21 - Parecer'
                   WHEN 22 THEN '22 - Ata de Assembleia'
                  ELSE ''
                  END AS TipoDescricao,
                  A.Numero,
                  A.Ano,
                  A.DataVigencia,
                  C.TIPO AS TipoCurso,
                  C.NUMERO AS NumeroCurso,
                  C.ANO AS AnoCurso
                      FROM TrabalhadorAdmissao T 
                    INNER JOIN AtosNormativo A
                        ON A.ID = T.IdAtosNormativo
                    INNER JOIN Concurso C
                        ON C.ID = T.IdConcurso
                        WHERE T.CODEMP = @Empresa AND T.CODFIRMA = @Firma AND T.CHAPA = @Codigo", New With {.empresa = [Shared].Empresa,
                                                                                                           .firma = [Shared].Firma,
                                                                                                           .codigo = codigo
                                                                                                           }).FirstOrDefault()
        Catch ex As Exception
            ' An error and a missing record both produce Nothing, so callers cannot tell the two
            ' apart from the result.
            Return Nothing
        End Try
    End Function


End Class
