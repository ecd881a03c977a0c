Imports Dapper
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Reads and writes rows of the AFPAI06 table, each identified by company, firm, year, month and
''' CODFUN, through Dapper, which maps result columns onto CargosFuncoes (or CargosVagasRefSal,
''' Funcionario) properties by name. Every statement is scoped by the Empresa, Firma, Ano and Mes
''' values in effect at call time, so those must be set before any method is called, and changing
''' them moves all calls to another period's rows. The methods fall into four groups:
''' record-by-record navigation and lookup, report lists, inserts, updates and deletes of a row, and
''' helpers that count or rewrite employee rows in AFPAI07, AFPAI09 and LOTACAOAGP that refer to a
''' function code. Read methods show a message box on any exception and return Nothing, 0, 1 or -1
''' depending on the method. Write methods show nothing and return False, so the caller must report
''' the failure.
''' </summary>
Public Class CargosFuncoesBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the row with the highest CODFUN in the current period: the query sorts descending
    ''' and FirstOrDefault keeps the first row. If the period has no rows, FirstOrDefault returns
    ''' Nothing, the same value the Catch returns, so the caller cannot tell an empty period from an
    ''' error without the message box.
    ''' </summary>
    Public Function Getlast() As CargosFuncoes
        Try
            ' The column list is the same in GetFirst, GetNext, GetPrevious and GetCargosFuncoes.
            ' A column added to CargosFuncoes has to be added to all five queries, or it stays at
            ' its default after navigation.
            Return banco.Query(Of CargosFuncoes)("SELECT CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, FXINI, FMSS, Periodicidade, CBO, PisoSalarial, Anuenio, Quinquenio, CALC14, DecimoTerceiro, EvolucaoFuncional, ProgressaoFaixaSalarial, SextaParte, SPAnos, SPPorcentagem, ADICIONAL, ats_s, codfunfirma1, IDCarreira, ANO1, ANO2, ANO3, ANO4, ANO5, ANO6, ANO7, ANO8, ANO9, ANO10, ANO11, ANO12, ANO13, ANO14, ANO15, ANO16, ANO17, ANO18, ANO19, ANO20, ANO21, ANO22, ANO23, ANO24, ANO25, ANO26, ANO27, ANO28, ANO29, ANO30, ANO31, ANO32, ANO33, ANO34, ANO35, ANO36, ANO37, ANO38, ANO39, ANO40, Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, Faixa7, Faixa8, Faixa9, Faixa10, Faixa11, Faixa12, Faixa13, Faixa14, Faixa15, Faixa16, Faixa17, Faixa18, Faixa19, Faixa20, Faixa21, Faixa22, Faixa23, Faixa24, Faixa25, Faixa26, Faixa27, Faixa28, Faixa29, Faixa30, Faixa31, Faixa32, Faixa33, Faixa34, Faixa35, Faixa36, Faixa37, Faixa38, Faixa39, Faixa40, PORC, PHAno1, PHAno2, PHAno3, PHAno4, PHAno5, PHAno6, PHAno7, PHAno8, PHAno9, PHAno10, PHAno11, PHAno12, PHAno13, PHAno14, PHAno15, PHAno16, PHAno17, PHAno18, PHAno19, PHAno20, PHAno21, PHAno22, PHAno23, PHAno24, PHAno25, PHAno26, PHAno27, PHAno28, PHAno29, PHAno30, PHAno31, PHAno32, PHAno33, PHAno34, PHAno35, PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10, PHFX11, PHFX12, PHFX13, PHFX14, PHFX15, PHFX16, PHFX17, PHFX18, PHFX19, PHFX20, PHFX21, PHFX22, PHFX23, PHFX24, PHFX25, PHFX26, PHFX27, PHFX28, PHFX29, PHFX30, PHFX31, PHFX32, PHFX33, PHFX34, PHFX35, GeraAudesp, CodigoTCE, CargoPolitico, HORAS_MEN, HORAS_SEM, Vagas, Regime, TipoCargo, Escolaridade, ExercicioAtividade, TipoCadastro, DtVigencia, Responsavel, Confianca, AcumCargo, dedicExcl, contagemEsp, observacao,Patronal FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY CODFUN DESC", New With {Empresa, Firma, Ano, Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of Getlast: ascending order plus FirstOrDefault yields the lowest CODFUN of the
    ''' period, or Nothing when the period is empty.
    ''' </summary>
    Public Function GetFirst() As CargosFuncoes
        Try
            Return banco.Query(Of CargosFuncoes)("SELECT CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, FXINI, FMSS, Periodicidade, CBO, PisoSalarial, Anuenio, Quinquenio, CALC14, DecimoTerceiro, EvolucaoFuncional, ProgressaoFaixaSalarial, SextaParte, SPAnos, SPPorcentagem, ADICIONAL, ats_s, codfunfirma1, IDCarreira, ANO1, ANO2, ANO3, ANO4, ANO5, ANO6, ANO7, ANO8, ANO9, ANO10, ANO11, ANO12, ANO13, ANO14, ANO15, ANO16, ANO17, ANO18, ANO19, ANO20, ANO21, ANO22, ANO23, ANO24, ANO25, ANO26, ANO27, ANO28, ANO29, ANO30, ANO31, ANO32, ANO33, ANO34, ANO35, ANO36, ANO37, ANO38, ANO39, ANO40, Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, Faixa7, Faixa8, Faixa9, Faixa10, Faixa11, Faixa12, Faixa13, Faixa14, Faixa15, Faixa16, Faixa17, Faixa18, Faixa19, Faixa20, Faixa21, Faixa22, Faixa23, Faixa24, Faixa25, Faixa26, Faixa27, Faixa28, Faixa29, Faixa30, Faixa31, Faixa32, Faixa33, Faixa34, Faixa35, Faixa36, Faixa37, Faixa38, Faixa39, Faixa40, PORC, PHAno1, PHAno2, PHAno3, PHAno4, PHAno5, PHAno6, PHAno7, PHAno8, PHAno9, PHAno10, PHAno11, PHAno12, PHAno13, PHAno14, PHAno15, PHAno16, PHAno17, PHAno18, PHAno19, PHAno20, PHAno21, PHAno22, PHAno23, PHAno24, PHAno25, PHAno26, PHAno27, PHAno28, PHAno29, PHAno30, PHAno31, PHAno32, PHAno33, PHAno34, PHAno35, PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10, PHFX11, PHFX12, PHFX13, PHFX14, PHFX15, PHFX16, PHFX17, PHFX18, PHFX19, PHFX20, PHFX21, PHFX22, PHFX23, PHFX24, PHFX25, PHFX26, PHFX27, PHFX28, PHFX29, PHFX30, PHFX31, PHFX32, PHFX33, PHFX34, PHFX35, GeraAudesp, CodigoTCE, CargoPolitico, HORAS_MEN, HORAS_SEM, Vagas, Regime, TipoCargo, Escolaridade, ExercicioAtividade, TipoCadastro, DtVigencia, Responsavel, Confianca, AcumCargo, dedicExcl, contagemEsp, observacao,Patronal FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY CODFUN ASC", New With {Empresa, Firma, Ano, Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Steps forward from codigo to the smallest CODFUN strictly greater than it. With codes 3, 7
    ''' and 12, GetNext(7) returns 12 and GetNext(12) returns Nothing, which marks the end of the
    ''' list. codigo does not need to exist: GetNext(8) also returns 12.
    ''' </summary>
    Public Function GetNext(ByVal codigo As Integer) As CargosFuncoes
        Try
            Return banco.Query(Of CargosFuncoes)("SELECT CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, FXINI, FMSS, Periodicidade, CBO, PisoSalarial, Anuenio, Quinquenio, CALC14, DecimoTerceiro, EvolucaoFuncional, ProgressaoFaixaSalarial, SextaParte, SPAnos, SPPorcentagem, ADICIONAL, ats_s, codfunfirma1, IDCarreira, ANO1, ANO2, ANO3, ANO4, ANO5, ANO6, ANO7, ANO8, ANO9, ANO10, ANO11, ANO12, ANO13, ANO14, ANO15, ANO16, ANO17, ANO18, ANO19, ANO20, ANO21, ANO22, ANO23, ANO24, ANO25, ANO26, ANO27, ANO28, ANO29, ANO30, ANO31, ANO32, ANO33, ANO34, ANO35, ANO36, ANO37, ANO38, ANO39, ANO40, Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, Faixa7, Faixa8, Faixa9, Faixa10, Faixa11, Faixa12, Faixa13, Faixa14, Faixa15, Faixa16, Faixa17, Faixa18, Faixa19, Faixa20, Faixa21, Faixa22, Faixa23, Faixa24, Faixa25, Faixa26, Faixa27, Faixa28, Faixa29, Faixa30, Faixa31, Faixa32, Faixa33, Faixa34, Faixa35, Faixa36, Faixa37, Faixa38, Faixa39, Faixa40, PORC, PHAno1, PHAno2, PHAno3, PHAno4, PHAno5, PHAno6, PHAno7, PHAno8, PHAno9, PHAno10, PHAno11, PHAno12, PHAno13, PHAno14, PHAno15, PHAno16, PHAno17, PHAno18, PHAno19, PHAno20, PHAno21, PHAno22, PHAno23, PHAno24, PHAno25, PHAno26, PHAno27, PHAno28, PHAno29, PHAno30, PHAno31, PHAno32, PHAno33, PHAno34, PHAno35, PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10, PHFX11, PHFX12, PHFX13, PHFX14, PHFX15, PHFX16, PHFX17, PHFX18, PHFX19, PHFX20, PHFX21, PHFX22, PHFX23, PHFX24, PHFX25, PHFX26, PHFX27, PHFX28, PHFX29, PHFX30, PHFX31, PHFX32, PHFX33, PHFX34, PHFX35, GeraAudesp, CodigoTCE, CargoPolitico, HORAS_MEN, HORAS_SEM, Vagas, Regime, TipoCargo, Escolaridade, ExercicioAtividade, TipoCadastro, DtVigencia, Responsavel, Confianca, AcumCargo, dedicExcl, contagemEsp, observacao,Patronal FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN > @Codigo ORDER BY CODFUN ASC", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Steps back to the largest CODFUN strictly below codigo, using the descending sort. With
    ''' codes 3, 7 and 12, GetPrevious(7) returns 3 and GetPrevious(3) returns Nothing.
    ''' </summary>
    Public Function GetPrevious(ByVal codigo As Integer) As CargosFuncoes
        Try
            Return banco.Query(Of CargosFuncoes)("SELECT CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, FXINI, FMSS, Periodicidade, CBO, PisoSalarial, Anuenio, Quinquenio, CALC14, DecimoTerceiro, EvolucaoFuncional, ProgressaoFaixaSalarial, SextaParte, SPAnos, SPPorcentagem, ADICIONAL, ats_s, codfunfirma1, IDCarreira, ANO1, ANO2, ANO3, ANO4, ANO5, ANO6, ANO7, ANO8, ANO9, ANO10, ANO11, ANO12, ANO13, ANO14, ANO15, ANO16, ANO17, ANO18, ANO19, ANO20, ANO21, ANO22, ANO23, ANO24, ANO25, ANO26, ANO27, ANO28, ANO29, ANO30, ANO31, ANO32, ANO33, ANO34, ANO35, ANO36, ANO37, ANO38, ANO39, ANO40, Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, Faixa7, Faixa8, Faixa9, Faixa10, Faixa11, Faixa12, Faixa13, Faixa14, Faixa15, Faixa16, Faixa17, Faixa18, Faixa19, Faixa20, Faixa21, Faixa22, Faixa23, Faixa24, Faixa25, Faixa26, Faixa27, Faixa28, Faixa29, Faixa30, Faixa31, Faixa32, Faixa33, Faixa34, Faixa35, Faixa36, Faixa37, Faixa38, Faixa39, Faixa40, PORC, PHAno1, PHAno2, PHAno3, PHAno4, PHAno5, PHAno6, PHAno7, PHAno8, PHAno9, PHAno10, PHAno11, PHAno12, PHAno13, PHAno14, PHAno15, PHAno16, PHAno17, PHAno18, PHAno19, PHAno20, PHAno21, PHAno22, PHAno23, PHAno24, PHAno25, PHAno26, PHAno27, PHAno28, PHAno29, PHAno30, PHAno31, PHAno32, PHAno33, PHAno34, PHAno35, PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10, PHFX11, PHFX12, PHFX13, PHFX14, PHFX15, PHFX16, PHFX17, PHFX18, PHFX19, PHFX20, PHFX21, PHFX22, PHFX23, PHFX24, PHFX25, PHFX26, PHFX27, PHFX28, PHFX29, PHFX30, PHFX31, PHFX32, PHFX33, PHFX34, PHFX35, GeraAudesp, CodigoTCE, CargoPolitico, HORAS_MEN, HORAS_SEM, Vagas, Regime, TipoCargo, Escolaridade, ExercicioAtividade, TipoCadastro, DtVigencia, Responsavel, Confianca, AcumCargo, dedicExcl, contagemEsp, observacao,Patronal FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN < @Codigo ORDER BY CODFUN DESC", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Loads the full row for one code in the current period, or Nothing when the code does not
    ''' exist there. FirstOrDefault means that a duplicated key would silently return one of the
    ''' rows.
    ''' </summary>
    Public Function GetCargosFuncoes(ByVal codigo As Integer) As CargosFuncoes
        Try
            Return banco.Query(Of CargosFuncoes)("SELECT CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, FXINI, FMSS, Periodicidade, CBO, PisoSalarial, Anuenio, Quinquenio, CALC14, DecimoTerceiro, EvolucaoFuncional, ProgressaoFaixaSalarial, SextaParte, SPAnos, SPPorcentagem, ADICIONAL, ats_s, codfunfirma1, IDCarreira, ANO1, ANO2, ANO3, ANO4, ANO5, ANO6, ANO7, ANO8, ANO9, ANO10, ANO11, ANO12, ANO13, ANO14, ANO15, ANO16, ANO17, ANO18, ANO19, ANO20, ANO21, ANO22, ANO23, ANO24, ANO25, ANO26, ANO27, ANO28, ANO29, ANO30, ANO31, ANO32, ANO33, ANO34, ANO35, ANO36, ANO37, ANO38, ANO39, ANO40, Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, Faixa7, Faixa8, Faixa9, Faixa10, Faixa11, Faixa12, Faixa13, Faixa14, Faixa15, Faixa16, Faixa17, Faixa18, Faixa19, Faixa20, Faixa21, Faixa22, Faixa23, Faixa24, Faixa25, Faixa26, Faixa27, Faixa28, Faixa29, Faixa30, Faixa31, Faixa32, Faixa33, Faixa34, Faixa35, Faixa36, Faixa37, Faixa38, Faixa39, Faixa40, PORC, PHAno1, PHAno2, PHAno3, PHAno4, PHAno5, PHAno6, PHAno7, PHAno8, PHAno9, PHAno10, PHAno11, PHAno12, PHAno13, PHAno14, PHAno15, PHAno16, PHAno17, PHAno18, PHAno19, PHAno20, PHAno21, PHAno22, PHAno23, PHAno24, PHAno25, PHAno26, PHAno27, PHAno28, PHAno29, PHAno30, PHAno31, PHAno32, PHAno33, PHAno34, PHAno35, PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10, PHFX11, PHFX12, PHFX13, PHFX14, PHFX15, PHFX16, PHFX17, PHFX18, PHFX19, PHFX20, PHFX21, PHFX22, PHFX23, PHFX24, PHFX25, PHFX26, PHFX27, PHFX28, PHFX29, PHFX30, PHFX31, PHFX32, PHFX33, PHFX34, PHFX35, GeraAudesp, CodigoTCE, CargoPolitico, HORAS_MEN, HORAS_SEM, Vagas, Regime, TipoCargo, Escolaridade, ExercicioAtividade, TipoCadastro, DtVigencia, Responsavel, Confianca, AcumCargo, dedicExcl, contagemEsp, observacao,Patronal FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao Listar as Cargos e Funções!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Uses Dapper's untyped Query, so the result is the whole dynamic row with a CBO member, not
    ''' the bare CBO value. The caller reads .CBO from it. SingleOrDefault gives Nothing for no
    ''' match and throws on more than one match; the throw lands in the Catch.
    ''' </summary>
    Public Function GetCBO(ByVal Funcao As String) As Object
        Try
            Return banco.Query("SELECT CBO FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN = @Funcao", New With {Empresa, Firma, Ano, Mes, Funcao}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao alimentar o CBO!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts the rows that already use codigo in the current period, so 0 means the code is free
    ''' and 1 means it is taken. COUNT always yields exactly one row, so Nothing is not expected.
    ''' The Catch returns -1, which a caller must treat as neither free nor taken.
    ''' </summary>
    Public Function GeraCodigo(ByVal codigo As Integer) As Integer?
        Try
            Return banco.Query(Of Integer?)("SELECT COUNT (*) FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns only DESCRICAO for one code. It returns Nothing when the code is absent, and also
    ''' after an error, because the Catch returns the same value.
    ''' </summary>
    Public Function GetDescricao(ByVal codigo As Integer) As String
        Try
            Return banco.Query(Of String)("SELECT DESCRICAO FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição da função!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fills only CODFUN and DESCRICAO of each CargosFuncoes; every other property keeps its
    ''' default. The result suits a picker list, not editing. The list is ordered by code and is
    ''' empty, not Nothing, when the period has no rows.
    ''' </summary>
    Public Function List() As List(Of CargosFuncoes)
        Try
            Return banco.Query(Of CargosFuncoes)("SELECT CODFUN, DESCRICAO FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY CODFUN", New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Report list for the current period. The three string arguments are appended verbatim after
    ''' the WHERE clause, so each one must be empty or a complete condition that begins with AND,
    ''' for example "AND A6.FuncaoAtiva = 1". The INNER JOIN keeps only functions whose starting
    ''' band FXINI has a matching AFPAI19 row with the same FAIXA in the same period, and A19.VALOR
    ''' is that band's value. A function with no matching band row is left out of the report.
    ''' </summary>
    Public Function ListRelatorio(ByVal geraAudesp As String, funcaoAtiva As String, provimento As String) As List(Of CargosFuncoes)
        Try
            ' The CASE turns the numeric PROVIMENTO codes 1 to 7 into text labels. Any other
            ' value, including NULL, becomes NULL. A new code needs its own WHEN branch here.
            Return banco.Query(Of CargosFuncoes)("SELECT A6.CODFUN, A6.DESCRICAO, A6.FuncaoAtiva, CASE A6.PROVIMENTO WHEN 1 THEN '1 - Comissão' WHEN 2 THEN '2 - Efetivo' WHEN 3 THEN '3 - Agente Político' WHEN 4 THEN '4 - Aposentado/Pensionista' WHEN 5 THEN '5 - Contrato com Prazo Determinado' WHEN 6 THEN '6 - Conselheiro Tutelar' WHEN 7 THEN '7 - Estagiário' END AS PROVIMENTO, A6.FXINI, A19.VALOR, A6.HORAS_MEN, A6.HORAS_SEM, A6.Vagas FROM AFPAI06 A6 INNER JOIN AFPAI19 A19 ON A19.CODEMP = A6.CODEMP AND A19.CODFIRMA = A6.CODFIRMA AND A19.ANO = A6.ANO AND A19.MES = A6.MES AND A19.FAIXA = A6.FXINI WHERE A6.CODEMP = @Empresa AND A6.CODFIRMA = @Firma AND A6.ANO = @Ano AND A6.MES = @Mes " & geraAudesp & " " & funcaoAtiva & " " & provimento, New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same join and the same appended-filter contract as ListRelatorio, but it selects only the
    ''' code, description, band value and vacancy count into CargosVagasRefSal for the vacancies
    ''' report.
    ''' </summary>
    Public Function ListRelatorioVagas(ByVal geraAudesp As String, funcaoAtiva As String, provimento As String) As List(Of CargosVagasRefSal)
        Try
            Return banco.Query(Of CargosVagasRefSal)("SELECT A6.CODFUN, A6.DESCRICAO, A19.VALOR, A6.Vagas FROM AFPAI06 A6 INNER JOIN AFPAI19 A19 ON A19.CODEMP = A6.CODEMP AND A19.CODFIRMA = A6.CODFIRMA AND A19.ANO = A6.ANO AND A19.MES = A6.MES AND A19.FAIXA = A6.FXINI WHERE A6.CODEMP = @Empresa AND A6.CODFIRMA = @Firma AND A6.ANO = @Ano AND A6.MES = @Mes " & geraAudesp & " " & funcaoAtiva & " " & provimento, New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI07 rows in the current period that hold the function in any of three columns:
    ''' CGFUNCAO, FuncaoComissao or FuncaoConfianca. Rows with ATIVID equal to 1 or TIPMOVTO equal
    ''' to 7 are excluded, and the admission must fall by the end of the period month. A row that
    ''' matches in two columns still counts once, because COUNT counts rows.
    ''' </summary>
    Public Function BuscaVagasProvidas(ByVal CodigoCargo As Integer) As Integer
        Try
            ' The date test admits any earlier year, and within the same year any month up to Mes.
            ' With Mes = 5, a May admission counts and a June one does not. A NULL DTAADMISSAO,
            ' ATIVID or TIPMOVTO makes its comparison unknown, so such a row is not counted.
            Return banco.Query(Of Integer)("SELECT COUNT (*)
                                              FROM AFPAI07 A7 
                                             WHERE A7.CODEMP           = @Empresa 
                                               AND A7.CODFIRMA         = @Firma 
                                               AND A7.ANO              = @Ano
                                               AND A7.MES              = @Mes 
                                               AND ( A7.CGFUNCAO       =" & CodigoCargo & " OR A7.FuncaoComissao = " & CodigoCargo & " OR A7.FuncaoConfianca = " & CodigoCargo & " ) 
                                               AND A7.ATIVID          <> 1 
                                               AND A7.TIPMOVTO        <> 7
                                               AND ((YEAR(A7.DTAADMISSAO) < @Ano) OR ( YEAR (A7.DTAADMISSAO) = @Ano AND MONTH (A7.DTAADMISSAO) <= @Mes ))", New With {Empresa, Firma, Ano, Mes}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao buscar vagas providas!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Inserts one new row for the current period. CODFUN comes from cargo and is not generated
    ''' here, so the caller picks a free code first, for example by checking GeraCodigo for 0. The
    ''' method returns True once Execute completes and False on any exception, such as a duplicate
    ''' key.
    ''' </summary>
    Public Function Insert(ByVal cargo As CargosFuncoes) As Boolean
        Try
            ' The timestamp uses a fixed ISO-like pattern with InvariantCulture, so the stored
            ' text does not depend on the machine's regional date settings.
            Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters built from cargo exposes each of its properties as a parameter.
            ' The three Add calls append audit values that CargosFuncoes does not carry, so every
            ' @name in the statement must be either a cargo property or one of these three.
            Dim parametros As New DynamicParameters(cargo)
            parametros.Add("Maquina", My.Computer.Name)
            parametros.Add("Usuario", Usuario)
            parametros.Add("DataHora", dataAtual)
            ' The column list and the VALUES list are matched by position, so they must stay in
            ' the same order; TipoCadastro, Confianca and DtVigencia already differ in order from
            ' the SELECT lists above. The period key columns take Empresa, Firma, Ano and Mes
            ' inline rather than from cargo.
            banco.Execute("INSERT INTO AFPAI06
                                        ( CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FUNCAOATIVA, PROVIMENTO, FXINI, FMSS, Periodicidade, CBO, PisoSalarial, ANUENIO, QUINQUENIO, CALC14, DECIMOTERCEIRO,
                                           EvolucaoFuncional, ProgressaoFaixaSalarial, SEXTAPARTE, SPANOS, SPPORCENTAGEM,
                                           ADICIONAL, ats_s, CodFunFirma1, IdCarreira,
                                           ANO1, ANO2, ANO3, ANO4, ANO5, ANO6, ANO7, ANO8, ANO9, ANO10, ANO11, ANO12, ANO13, ANO14, ANO15, ANO16, ANO17, ANO18, ANO19, ANO20, ANO21, ANO22, ANO23, ANO24, ANO25, ANO26, ANO27, ANO28, ANO29, ANO30, ANO31, ANO32, ANO33, ANO34, ANO35, ANO36, ANO37, ANO38, ANO39, ANO40, 
                                           FAIXA1, FAIXA2, FAIXA3, FAIXA4, FAIXA5, FAIXA6, FAIXA7, FAIXA8, FAIXA9, FAIXA10, FAIXA11, FAIXA12, FAIXA13, FAIXA14, FAIXA15, FAIXA16, FAIXA17, FAIXA18, FAIXA19, FAIXA20, FAIXA21, FAIXA22, FAIXA23, FAIXA24, FAIXA25, FAIXA26, FAIXA27, FAIXA28, FAIXA29, FAIXA30, FAIXA31, FAIXA32, FAIXA33, FAIXA34, FAIXA35, FAIXA36, FAIXA37, FAIXA38, FAIXA39, FAIXA40, 
                                           PORC, PHANO1, PHANO2, PHANO3, PHANO4, PHANO5, PHANO6, PHANO7, PHANO8, PHANO9, PHANO10, PHANO11, PHANO12, PHANO13, PHANO14, PHANO15, PHANO16, PHANO17, PHANO18, PHANO19, PHANO20, PHANO21, PHANO22, PHANO23, PHANO24, PHANO25, PHANO26, PHANO27, PHANO28, PHANO29, PHANO30, PHANO31, PHANO32, PHANO33, PHANO34, PHANO35, 
                                           PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10, PHFX11, PHFX12, PHFX13, PHFX14, PHFX15, PHFX16, PHFX17, PHFX18, PHFX19, PHFX20, PHFX21, PHFX22, PHFX23, PHFX24, PHFX25, PHFX26, PHFX27, PHFX28, PHFX29, PHFX30, PHFX31, PHFX32, PHFX33, PHFX34, PHFX35, GeraAudesp, CodigoTCE, CARGOPOLITICO, HORAS_MEN, HORAS_SEM, VAGAS, Regime, TipoCargo, Escolaridade, ExercicioAtividade, TipoCadastro, Confianca, DtVigencia, Responsavel, observacao, AcumCargo, DedicExcl, ContagemEsp, Maquina, Usuario, DataHora,Patronal 
                                           )
                                VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @CODFUN, @DESCRICAO, @FUNCAOATIVA, @PROVIMENTO, @FXINI, @FMSS, @Periodicidade, @CBO, @PisoSalarial, @ANUENIO, @QUINQUENIO, @CALC14, @DECIMOTERCEIRO, 
                                          @EvolucaoFuncional, @ProgressaoFaixaSalarial, @SEXTAPARTE, @SPANOS, @SPPORCENTAGEM,
                                           @ADICIONAL, @ats_s, @CodFunFirma1, @IdCarreira,
                                           @ANO1, @ANO2, @ANO3, @ANO4, @ANO5, @ANO6, @ANO7, @ANO8, @ANO9, @ANO10, @ANO11, @ANO12, @ANO13, @ANO14, @ANO15, @ANO16, @ANO17, @ANO18, @ANO19, @ANO20, @ANO21, @ANO22, @ANO23, @ANO24, @ANO25, @ANO26, @ANO27, @ANO28, @ANO29, @ANO30, @ANO31, @ANO32, @ANO33, @ANO34, @ANO35, @ANO36, @ANO37, @ANO38, @ANO39, @ANO40, 
                                           @FAIXA1, @FAIXA2, @FAIXA3, @FAIXA4, @FAIXA5, @FAIXA6, @FAIXA7, @FAIXA8, @FAIXA9, @FAIXA10, @FAIXA11, @FAIXA12, @FAIXA13, @FAIXA14, @FAIXA15, @FAIXA16, @FAIXA17, @FAIXA18, @FAIXA19, @FAIXA20, @FAIXA21, @FAIXA22, @FAIXA23, @FAIXA24, @FAIXA25, @FAIXA26, @FAIXA27, @FAIXA28, @FAIXA29, @FAIXA30, @FAIXA31, @FAIXA32, @FAIXA33, @FAIXA34, @FAIXA35, @FAIXA36, @FAIXA37, @FAIXA38, @FAIXA39, @FAIXA40, 
                                           @PORC, @PHANO1, @PHANO2, @PHANO3, @PHANO4, @PHANO5, @PHANO6, @PHANO7, @PHANO8, @PHANO9, @PHANO10, @PHANO11, @PHANO12, @PHANO13, @PHANO14, @PHANO15, @PHANO16, @PHANO17, @PHANO18, @PHANO19, @PHANO20, @PHANO21, @PHANO22, @PHANO23, @PHANO24, @PHANO25, @PHANO26, @PHANO27, @PHANO28, @PHANO29, @PHANO30, @PHANO31, @PHANO32, @PHANO33, @PHANO34, @PHANO35, 
                                           @PHFX1, @PHFX2, @PHFX3, @PHFX4, @PHFX5, @PHFX6, @PHFX7, @PHFX8, @PHFX9, @PHFX10, @PHFX11, @PHFX12, @PHFX13, @PHFX14, @PHFX15, @PHFX16, @PHFX17, @PHFX18, @PHFX19, @PHFX20, @PHFX21, @PHFX22, @PHFX23, @PHFX24, @PHFX25, @PHFX26, @PHFX27, @PHFX28, @PHFX29, @PHFX30, @PHFX31, @PHFX32, @PHFX33, @PHFX34, @PHFX35, @GeraAudesp, @CodigoTCE, @CARGOPOLITICO, @HORAS_MEN, @HORAS_SEM, @VAGAS, @Regime, @TipoCargo, @Escolaridade, @ExercicioAtividade, @TipoCadastro, @Confianca, @DtVigencia, @Responsavel, @observacao, @AcumCargo, @DedicExcl, @ContagemEsp, @Maquina, @Usuario, @DataHora,@patronal )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Overwrites every editable column of the row identified by the current period and cargo's
    ''' CODFUN, and stamps the machine, user and time. CODFUN itself cannot change here, because it
    ''' is only used to find the row. The method returns True even when no row matched, because the
    ''' affected-row count from Execute is ignored.
    ''' </summary>
    Public Function Update(ByVal cargo As CargosFuncoes) As Boolean
        Try
            Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(cargo)
            parametros.Add("Maquina", My.Computer.Name)
            parametros.Add("Usuario", Usuario)
            parametros.Add("DataHora", dataAtual)
            ' Each @name must match a cargo property or an added audit parameter. A column left
            ' out of this SET list keeps its stored value even if cargo carries a new one.
            banco.Execute("UPDATE AFPAI06 
                               SET DESCRICAO = @DESCRICAO, FUNCAOATIVA = @FUNCAOATIVA, PROVIMENTO = @PROVIMENTO, 
                                           FXINI = @FXINI, FMSS = @FMSS, Periodicidade = @Periodicidade, CBO = @CBO, PisoSalarial = @PisoSalarial, ANUENIO = @ANUENIO, QUINQUENIO = @QUINQUENIO, CALC14 = @CALC14, DECIMOTERCEIRO = @DECIMOTERCEIRO, EvolucaoFuncional = @EvolucaoFuncional, ProgressaoFaixaSalarial = @ProgressaoFaixaSalarial,
                                           SEXTAPARTE = @SEXTAPARTE, SPANOS = @SPANOS, SPPORCENTAGEM = @SPPORCENTAGEM, 
                                           ADICIONAL = @ADICIONAL, ats_s = @ats_s, CodFunFirma1 = @CodFunFirma1, IdCarreira = @IdCarreira,
                                           ANO1 = @ANO1, ANO2 = @ANO2, ANO3 = @ANO3, ANO4 = @ANO4, ANO5 = @ANO5, ANO6 = @ANO6, ANO7 = @ANO7, ANO8 = @ANO8, ANO9 = @ANO9, ANO10 = @ANO10, ANO11 = @ANO11, 
                                           ANO12 = @ANO12, ANO13 = @ANO13, ANO14 = @ANO14, ANO15 = @ANO15, ANO16 = @ANO16, ANO17 = @ANO17, ANO18 = @ANO18, ANO19 = @ANO19, ANO20 = @ANO20, ANO21 = @ANO21,
                                           ANO22 = @ANO22, ANO23 = @ANO23, ANO24 = @ANO24, ANO25 = @ANO25, ANO26 = @ANO26, ANO27 = @ANO27, ANO28 = @ANO28, ANO29 = @ANO29, ANO30 = @ANO30, ANO31 = @ANO31, 
                                           ANO32 = @ANO32, ANO33 = @ANO33, ANO34 = @ANO34, ANO35 = @ANO35, ANO36 = @ANO36, ANO37 = @ANO37, ANO38 = @ANO38, ANO39 = @ANO39, ANO40 = @ANO40, 
                                           FAIXA1 = @FAIXA1, FAIXA2 = @FAIXA2, FAIXA3 = @FAIXA3, FAIXA4 = @FAIXA4, FAIXA5 = @FAIXA5, FAIXA6 = @FAIXA6, FAIXA7 = @FAIXA7, FAIXA8 = @FAIXA8, FAIXA9 = @FAIXA9, 
                                           FAIXA10 = @FAIXA10, FAIXA11 = @FAIXA11, FAIXA12 = @FAIXA12, FAIXA13 = @FAIXA13, FAIXA14 = @FAIXA14, FAIXA15 = @FAIXA15, FAIXA16 = @FAIXA16, FAIXA17 = @FAIXA17,
                                           FAIXA18 = @FAIXA18, FAIXA19 = @FAIXA19, FAIXA20 = @FAIXA20, FAIXA21 = @FAIXA21, FAIXA22 = @FAIXA22, FAIXA23 = @FAIXA23, FAIXA24 = @FAIXA24, FAIXA25 = @FAIXA25,
                                           FAIXA26 = @FAIXA26, FAIXA27 = @FAIXA27, FAIXA28 = @FAIXA28, FAIXA29 = @FAIXA29, FAIXA30 = @FAIXA30, FAIXA31 = @FAIXA31, FAIXA32 = @FAIXA32, FAIXA33 = @FAIXA33,
                                           FAIXA34 = @FAIXA34, FAIXA35 = @FAIXA35, FAIXA36 = @FAIXA36, FAIXA37 = @FAIXA37, FAIXA38 = @FAIXA38, FAIXA39 = @FAIXA39, FAIXA40 = @FAIXA40, 
                                           PORC = @PORC, 
                                           PHANO1 = @PHANO1, PHANO2 = @PHANO2, PHANO3 = @PHANO3, PHANO4 = @PHANO4, PHANO5 = @PHANO5, PHANO6 = @PHANO6, PHANO7 = @PHANO7, PHANO8 = @PHANO8, PHANO9 = @PHANO9, PHANO10 = @PHANO10, 
                                           PHANO11 = @PHANO11, PHANO12 = @PHANO12, PHANO13 = @PHANO13, PHANO14 = @PHANO14, PHANO15 = @PHANO15, PHANO16 = @PHANO16, PHANO17 = @PHANO17, PHANO18 = @PHANO18, PHANO19 = @PHANO19, PHANO20 = @PHANO20,
                                           PHANO21 = @PHANO21, PHANO22 = @PHANO22, PHANO23 = @PHANO23, PHANO24 = @PHANO24, PHANO25 = @PHANO25, PHANO26 = @PHANO26, PHANO27 = @PHANO27, PHANO28 = @PHANO28, PHANO29 = @PHANO29, PHANO30 = @PHANO30, 
                                           PHANO31 = @PHANO31, PHANO32 = @PHANO32, PHANO33 = @PHANO33, PHANO34 = @PHANO34, PHANO35 = @PHANO35, 
                                           PHFX1 = @PHFX1, PHFX2 = @PHFX2, PHFX3 = @PHFX3, PHFX4 = @PHFX4, PHFX5 = @PHFX5, PHFX6 = @PHFX6, PHFX7 = @PHFX7, PHFX8 = @PHFX8, PHFX9 = @PHFX9, PHFX10 = @PHFX10, 
                                           PHFX11 = @PHFX11, PHFX12 = @PHFX12, PHFX13 = @PHFX13, PHFX14 = @PHFX14, PHFX15 = @PHFX15, PHFX16 = @PHFX16, PHFX17 = @PHFX17, PHFX18 = @PHFX18, PHFX19 = @PHFX19, PHFX20 = @PHFX20, 
                                           PHFX21 = @PHFX21, PHFX22 = @PHFX22, PHFX23 = @PHFX23, PHFX24 = @PHFX24, PHFX25 = @PHFX25, PHFX26 = @PHFX26, PHFX27 = @PHFX27, PHFX28 = @PHFX28, PHFX29 = @PHFX29, PHFX30 = @PHFX30, 
                                           PHFX31 = @PHFX31, PHFX32 = @PHFX32, PHFX33 = @PHFX33, PHFX34 = @PHFX34, PHFX35 = @PHFX35, GeraAudesp = @GeraAudesp, CodigoTCE = @CodigoTCE, CARGOPOLITICO = @CARGOPOLITICO, HORAS_MEN = @HORAS_MEN, HORAS_SEM = @HORAS_SEM, VAGAS = @VAGAS, Regime = @Regime,
                                           TipoCargo = @TipoCargo, Escolaridade = @Escolaridade, ExercicioAtividade = @ExercicioAtividade, TipoCadastro = @TipoCadastro, Confianca = @Confianca, DtVigencia = @DtVigencia,
                                           Responsavel = @Responsavel, observacao = @observacao, AcumCargo = @AcumCargo, DedicExcl = @DedicExcl, ContagemEsp = @ContagemEsp,
                                           Maquina = @Maquina, Usuario = @Usuario, DataHora = @DataHora, patronal = @patronal
                             WHERE CODEMP = " & Empresa & " 
                                         AND CODFIRMA = " & Firma & " 
                                         AND ANO = " & Ano & " 
                                         AND MES = " & Mes & " 
                                         AND CODFUN = @CODFUN", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills CodigoTCE only where it is NULL or empty, for every function of the current period, so
    ''' codes that are already filled are kept. The value is CODFUN padded with leading zeros to
    ''' four characters: a CODFUN of 25 has LEN 2, gets 4 - 2 = 2 zeros, and becomes '0025'.
    ''' </summary>
    Public Function UpdateCodigoTCE() As Boolean
        Try
            Dim dataAtual As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("UPDATE AFPAI06 
                               SET CodigoTCE = REPLICATE('0', 4 - LEN(CODFUN)) + RTrim(CODFUN) 
                             WHERE CODEMP = @Empresa 
                               AND CODFIRMA = @Firma 
                               AND ANO = @Ano 
                               AND MES = @Mes 
                                             AND ( CodigoTCE IS NULL OR CodigoTCE = '' )", New With {Empresa, Firma, Ano, Mes})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Marks one function of the current period as inactive by setting FuncaoAtiva to 0. Nothing in
    ''' this file sets it back to 1 except the full Update.
    ''' </summary>
    Public Function UpdateFuncaoAtiva(ByVal CodigoFuncao As Integer) As Boolean
        Try
            Dim dataAtual As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("UPDATE AFPAI06 
                               SET Funcaoativa = 0 
                             WHERE CODEMP = " & Empresa & " 
                               AND CODFIRMA = " & Firma & " 
                               AND ANO = " & Ano & " 
                               AND MES = " & Mes & " 
                               AND CODFUN = @CodigoFuncao", New With {CodigoFuncao})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes the single row for Codigo in the current period; rows with the same code in other
    ''' months or years stay. This method does not check AFPAI07 for employees still using the code.
    ''' The Verifica methods below perform those counts as separate calls.
    ''' </summary>
    Public Function Delete(ByVal Codigo As Integer) As Boolean
        Try
            banco.Execute("DELETE FROM AFPAI06 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CODFUN = " & Codigo & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI07 rows for this function across all years and months, because there is no ANO
    ''' or MES filter, so any past use of the code counts. On failure it returns 1, the same as a
    ''' found reference, so a nonzero test treats an error like an existing employee.
    ''' </summary>
    Public Function VerificaFuncionarioFuncao(ByVal codigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CGFUNCAO = @Codigo", New With {Empresa, Firma, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar funcionário !", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' Counts AFPAI07 rows for this function in the current period only, excluding rows with ativid
    ''' equal to 1. Rows with a NULL ativid are also left out, because the comparison is unknown for
    ''' them. Like the other counters, it returns 1 on failure.
    ''' </summary>
    Public Function VerificaFuncAtivCadFunc(ByVal codigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND ativid <> 1 AND CGFUNCAO = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar funcionário em atividade cadastrados nesta função!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' Counts every AFPAI07 row for this function in the current period regardless of ativid. A
    ''' nonzero result means UpdateAFPAI07Desc has rows to rewrite. It returns 1 on failure.
    ''' </summary>
    Public Function VerificaDescFunc(ByVal codigo As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CGFUNCAO = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar descricao da função!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' Lists every employee of the current period whose CGFUNCAO is this function. CHAPA is aliased
    ''' to Codigo so that Dapper fills Funcionario.Codigo, and Digito is returned with it. The pair
    ''' is what VerificaAFPAI09 and UpdateAFPAI09CBO take as input. The list is ordered by CHAPA.
    ''' </summary>
    Public Function VerificaFuncionario(ByVal CodigoFuncao As Integer, ByVal FaixaSalarial As String) As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT CHAPA AS Codigo, Digito FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CGFUNCAO = @CodigoFuncao ORDER BY CHAPA", New With {Empresa, Firma, Ano, Mes, CodigoFuncao, FaixaSalarial}).ToList
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the employees of the function in the current period whose salary band differs from
    ''' FaixaSalarial, skipping rows with ATIVID equal to 1. The explicit FXSAL IS NULL branch is
    ''' needed because NULL &lt;&gt; value is never true in SQL, so employees with no band would
    ''' otherwise be missed. The result is the set that the band update methods below would change.
    ''' </summary>
    Public Function VerificaFaixaSalarial(ByVal CodigoFuncao As Integer, ByVal FaixaSalarial As String) As List(Of Funcionario)
        Try
            Return banco.Query(Of Funcionario)("SELECT CHAPA AS Codigo FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CGFUNCAO = @CodigoFuncao AND ATIVID <> 1 AND ( FXSAL <> @FaixaSalarial OR (FXSAL IS NULL)) ORDER BY CHAPA", New With {Empresa, Firma, Ano, Mes, CodigoFuncao, FaixaSalarial}).ToList
        Catch ex As Exception
            MsgBox("Erro ao verificar Faixa Salarial!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts AFPAI09 rows for one CHAPA and DIGITO pair with no period filter, so a match in any
    ''' period counts. Ano and Mes are passed but do not appear in the SQL. It returns 1 on failure.
    ''' </summary>
    Public Function VerificaAFPAI09(ByVal codigo As Integer, Digito As Integer) As Integer
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND DIGITO = @Digito", New With {Empresa, Firma, Ano, Mes, codigo, Digito}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar descricao da função!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Writes the CBO into every AFPAI09 row for the CHAPA and DIGITO pair, in all periods, because
    ''' the WHERE clause has no year or month. It returns True even if no row matched.
    ''' </summary>
    Public Function UpdateAFPAI09CBO(ByVal CBO As String, ByVal Codigo As Integer, Digito As String) As Boolean
        Try
            banco.Execute("UPDATE AFPAI09 SET CBO = @CBO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & Codigo & " AND DIGITO = @Digito ", New With {CBO, Digito})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the function description into FUNCDESCR of every AFPAI07 row that has this CGFUNCAO
    ''' in the current period, so employee rows show the renamed text. Rows in other periods keep
    ''' the old description.
    ''' </summary>
    Public Function UpdateAFPAI07Desc(ByVal Codigo As Integer, ByVal Descricao As String) As Boolean
        Try
            banco.Execute("UPDATE AFPAI07 SET FUNCDESCR = @Descricao WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CGFUNCAO = " & Codigo & "", New With {Descricao})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets the band and salary of one employee's AFPAI07 row in the current period, selected by
    ''' CHAPA alone. CodigoFuncao does not take part in the statement.
    ''' </summary>
    Public Function UpdateAFPAI07FaixaSalarial(ByVal Codigo As Integer, ByVal CodigoFuncao As Integer, ByVal FaixaSalarial As String, ByVal Valor As String) As Boolean
        Try
            ' Turns a comma-decimal amount into dot-decimal text: "1.234,56" loses its thousands
            ' dots to become "1234,56" and then "1234.56". An amount already written with a dot
            ' decimal, such as "1234.56", would lose its point and become "123456". The result is
            ' sent as a string parameter.
            Dim valorMoeda As String = Valor.Replace(".", "").Replace(",", ".")
            banco.Execute("UPDATE AFPAI07 SET FXSAL = @FaixaSalarial, SALARIO = @Salario WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & Codigo & "", New With {FaixaSalarial, .Salario = valorMoeda})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Applies the same band and salary change to LOTACAOAGP for the employee and function. Only
    ''' rows flagged as the current function, current commission function or current trust function
    ''' are changed. There is no period filter, so every matching row is updated.
    ''' </summary>
    Public Function UpdateLOTACAOAGPFaixaSalarial(ByVal Codigo As Integer, ByVal CodigoFuncao As Integer, ByVal FaixaSalarial As String, ByVal Valor As String) As Boolean
        Try
            ' Uses the same conversion as UpdateAFPAI07FaixaSalarial, so both tables receive
            ' identical salary text for the same input; "2.500,00" becomes "2500.00".
            Dim valorMoeda As String = Valor.Replace(".", "").Replace(",", ".")
            banco.Execute("UPDATE LOTACAOAGP SET FAIXASALARIAL = @FaixaSalarial, SALARIO = @Salario WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & Codigo & " AND FUNCAO = " & CodigoFuncao & " AND ( FUNCAOATUAL = 1 OR FUNCAOCOMISSAOATUAL = 1 OR FUNCAOCONFIANCAATUAL = 1 )", New With {FaixaSalarial, .Salario = valorMoeda})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
