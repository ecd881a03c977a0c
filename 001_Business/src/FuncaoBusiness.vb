' Reads function records from AFPAI06 through Dapper on the banco connection, mostly filtered by
' the inherited Empresa, Firma, Ano and Mes values. Some methods replace Ano, Mes or Firma with
' the caller's arguments. Results come back as descriptions, Funcao objects, lists or Dapper
' dynamic rows. Lotação lookups join LOTACAOAGP to AFPAI06 so each row carries its function
' description for the period. Each method catches its own failures and usually shows a message box
' before returning Nothing or "".
Imports Dapper

Public Class FuncaoBusiness
    Inherits Connection

    Public Function GetSingle(ByVal codigo As String) As String
        Try
            ' SingleOrDefault throws when several rows match, and the catch shows a message and
            ' returns ""; no match returns Nothing, not "".
            Return banco.Query(Of String)("SELECT DESCRICAO FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND  ANO = @ANO AND MES = @MES AND CODFUN = @FUNCAO", New With {Empresa, Firma, Ano, Mes, .Funcao = codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição da função!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same lookup and duplicate handling as GetSingle, but the period comes from the ano and mes
    ''' arguments instead of the inherited Ano and Mes.
    ''' </summary>
    Public Function GetSingleRecibo(ByVal codigo As String, ByVal ano As Integer, ByVal mes As Integer) As String
        Try
            Return banco.Query(Of String)("SELECT DESCRICAO FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND  ANO = @ANO AND MES = @MES AND CODFUN = @FUNCAO", New With {Empresa, Firma, ano, mes, .Funcao = codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição da função!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Only rows with FUNCAOATIVA = 1 match, so an inactive function returns Nothing just like an
    ''' unknown code; FirstOrDefault takes the first of several rows instead of failing. Only
    ''' DESCRICAO and TipoCadastro are filled in the result.
    ''' </summary>
    Public Function GetSingleFuncaoAtiva(ByVal funcao As String) As Funcao
        Try
            Return banco.Query(Of Funcao)("SELECT DESCRICAO, TipoCadastro FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND  ANO = @ANO AND MES = @MES AND CODFUN = @FUNCAO AND FUNCAOATIVA = 1", New With {Empresa, Firma, Ano, Mes, funcao}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar a função!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetBuscaCBO(ByVal codigo As String) As String
        Try
            ' Same empty and duplicate behaviour as GetSingle: several matching rows show a
            ' message and give "", and no match gives Nothing.
            Return banco.Query(Of String)("SELECT CBO FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND  ANO = @ANO AND MES = @MES AND CODFUN = @FUNCAO", New With {Empresa, Firma, Ano, Mes, .Funcao = codigo}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar o CBO da função!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns a dynamic row holding the numeric PROVIMENTO, its text as DescricaoProvimento and
    ''' the description as DescricaoCargo, or Nothing on no match or failure. For example PROVIMENTO
    ''' 2 gives 'Efetivo', while a code outside 1 to 7 gives a NULL label. The Ano and Mes arguments
    ''' shadow the inherited values.
    ''' </summary>
    Public Function VerificaProvimento(ByVal FuncaoComissao As String, ByVal Ano As Integer, ByVal Mes As Integer) As Object
        Try
            Return banco.Query("SELECT PROVIMENTO, CASE PROVIMENTO WHEN 1 THEN 'Comissão' WHEN 2 THEN 'Efetivo' WHEN 3 THEN 'Agente Político' WHEN 4 THEN 'Inativo Pensionista' WHEN 5 THEN 'Contrato com Prazo Determinado' WHEN 6 THEN 'Mandato Eletivo' WHEN 7 THEN 'Outros' END AS DescricaoProvimento, DESCRICAO AS DescricaoCargo FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN = @Funcao", New With {Empresa, Firma, Ano, Mes, .Funcao = FuncaoComissao}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Provimento!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The aliases (fxIni, horas_men, calc14, ats_s, spanos, spporcentagem) rename columns to the
    ''' Funcao property names Dapper maps by. If an alias no longer matches a property, Dapper
    ''' ignores that column and the property keeps its default. Only Faixa1 to Faixa6 and Ano1 to
    ''' Ano6 are read.
    ''' </summary>
    Public Function [Get](ByVal codigo As Integer) As Funcao
        Try
            Return banco.Query(Of Funcao)("SELECT CODFUN as codigo ,DESCRICAO, Regime, fxIni as FaixaInicial, horas_men as HorasMensais, DecimoTerceiro, calc14 as Calcular14, SEXTAPARTE, QUINQUENIO, ANUENIO, Provimento, cargopolitico, ProgressaoFaixaSalarial, ADICIONAL, PisoSalarial, ats_s as AdicionalSobrepoe, Professor, spanos as SextaParteAnos, spporcentagem as SextaPartePorcentagem, EvolucaoFuncional,
            Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, 
            Ano1, Ano2, Ano3, Ano4, Ano5, Ano6, Patronal FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND  ANO = @ANO AND MES = @MES AND CODFUN = @FUNCAO", New With {Empresa, Firma, Ano, Mes, .Funcao = codigo}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar a função!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of Funcao)
        Try
            ' When Empresa is 21 the query also reads Faixa11 to Faixa16 and Ano11 to Ano16. For
            ' any other Empresa those properties keep their defaults. Both branches order by
            ' CODFUN.
            If Empresa = 21 Then
                Return banco.Query(Of Funcao)("SELECT CODFUN as Codigo ,DESCRICAO, Regime, fxIni as FaixaInicial, horas_men as HorasMensais, DecimoTerceiro, calc14 as Calcular14, SEXTAPARTE, QUINQUENIO, ANUENIO, PROVIMENTO, cargopolitico, ProgressaoFaixaSalarial, ADICIONAL, PisoSalarial, ats_s as AdicionalSobrepoe, Professor, spanos as SextaParteAnos, spporcentagem as SextaPartePorcentagem, EvolucaoFuncional, 
                Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, Faixa11, Faixa12, Faixa13, Faixa14, Faixa15, Faixa16,
                Ano1, Ano2, Ano3, Ano4, Ano5, Ano6, Ano11, Ano12, Ano13, Ano14, Ano15, Ano16,
                PHANO1, PHANO2, PHANO3, PHANO4, PHANO5, PHANO6, PHANO7, PHANO8, PHANO9, PHANO10,
                PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10
                FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODFUN", New With {Empresa, Firma, Ano, Mes}).ToList()
            Else
                Return banco.Query(Of Funcao)("SELECT CODFUN as Codigo ,DESCRICAO, Regime, fxIni as FaixaInicial, horas_men as HorasMensais, DecimoTerceiro, calc14 as Calcular14, SEXTAPARTE, QUINQUENIO, ANUENIO, PROVIMENTO, cargopolitico, ProgressaoFaixaSalarial, ADICIONAL, PisoSalarial, ats_s as AdicionalSobrepoe, Professor, spanos as SextaParteAnos, spporcentagem as SextaPartePorcentagem, EvolucaoFuncional, 
                Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, 
                Ano1, Ano2, Ano3, Ano4, Ano5, Ano6,
                PHANO1, PHANO2, PHANO3, PHANO4, PHANO5, PHANO6, PHANO7, PHANO8, PHANO9, PHANO10,
                PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10
                FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODFUN", New With {Empresa, Firma, Ano, Mes}).ToList()
            End If
        Catch ex As Exception
            ' A failure shows a message and returns Nothing, while no matching rows give an empty
            ' list.
            MsgBox("Erro ao listar as funções!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same columns and Empresa 21 split as List, but PROVIMENTO comes back as a label such as '2 -
    ''' Efetivo' instead of the number, and codes outside 1 to 7 give NULL. The labels for codes 4,
    ''' 6 and 7 differ from those in VerificaProvimento.
    ''' </summary>
    Public Function ListSecao() As List(Of Funcao)
        Try
            If Empresa = 21 Then
                Return banco.Query(Of Funcao)("SELECT CODFUN as Codigo ,DESCRICAO, Regime, fxIni as FaixaInicial, horas_men as HorasMensais, DecimoTerceiro, calc14 as Calcular14, SEXTAPARTE, QUINQUENIO, ANUENIO, CASE PROVIMENTO WHEN 1 THEN '1 - Comissão' WHEN 2 THEN '2 - Efetivo' WHEN 3 THEN '3 - Agente Político' WHEN 4 THEN '4 - Aposentado/Pensionista' WHEN 5 THEN '5 - Contrato com Prazo Determinado' WHEN 6 THEN '6 - Conselheiro Tutelar' WHEN 7 THEN '7 - Estagiário' END AS PROVIMENTO, cargopolitico, ProgressaoFaixaSalarial, ADICIONAL, PisoSalarial, ats_s as AdicionalSobrepoe, Professor, spanos as SextaParteAnos, spporcentagem as SextaPartePorcentagem, EvolucaoFuncional, 
                Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, Faixa11, Faixa12, Faixa13, Faixa14, Faixa15, Faixa16,
                Ano1, Ano2, Ano3, Ano4, Ano5, Ano6, Ano11, Ano12, Ano13, Ano14, Ano15, Ano16,
                PHANO1, PHANO2, PHANO3, PHANO4, PHANO5, PHANO6, PHANO7, PHANO8, PHANO9, PHANO10,
                PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10
                FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODFUN", New With {Empresa, Firma, Ano, Mes}).ToList()
            Else
                Return banco.Query(Of Funcao)("SELECT CODFUN as Codigo ,DESCRICAO, Regime, fxIni as FaixaInicial, horas_men as HorasMensais, DecimoTerceiro, calc14 as Calcular14, SEXTAPARTE, QUINQUENIO, ANUENIO, CASE PROVIMENTO WHEN 1 THEN '1 - Comissão' WHEN 2 THEN '2 - Efetivo' WHEN 3 THEN '3 - Agente Político' WHEN 4 THEN '4 - Aposentado/Pensionista' WHEN 5 THEN '5 - Contrato com Prazo Determinado' WHEN 6 THEN '6 - Conselheiro Tutelar' WHEN 7 THEN '7 - Estagiário' END AS PROVIMENTO, cargopolitico, ProgressaoFaixaSalarial, ADICIONAL, PisoSalarial, ats_s as AdicionalSobrepoe, Professor, spanos as SextaParteAnos, spporcentagem as SextaPartePorcentagem, EvolucaoFuncional, 
                Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, 
                Ano1, Ano2, Ano3, Ano4, Ano5, Ano6,
                PHANO1, PHANO2, PHANO3, PHANO4, PHANO5, PHANO6, PHANO7, PHANO8, PHANO9, PHANO10,
                PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10
                FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODFUN", New With {Empresa, Firma, Ano, Mes}).ToList()
            End If
        Catch ex As Exception
            MsgBox("Erro ao listar as funções!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the caller's ano and mes and has no Empresa 21 branch, so Faixa11 to Faixa16 and Ano11
    ''' to Ano16 are never loaded here.
    ''' </summary>
    Public Function ListRecibo(ByVal ano As Integer, ByVal mes As Integer) As List(Of Funcao)
        Try
            Return banco.Query(Of Funcao)("SELECT CODFUN as Codigo ,DESCRICAO, Regime, fxIni as FaixaInicial, horas_men as HorasMensais, DecimoTerceiro, calc14 as Calcular14, SEXTAPARTE, QUINQUENIO, ANUENIO, PROVIMENTO, cargopolitico, ProgressaoFaixaSalarial, ADICIONAL, PisoSalarial, ats_s as AdicionalSobrepoe, Professor, spanos as SextaParteAnos, spporcentagem as SextaPartePorcentagem, EvolucaoFuncional, 
            Faixa1, Faixa2, Faixa3, Faixa4, Faixa5, Faixa6, 
            Ano1, Ano2, Ano3, Ano4, Ano5, Ano6,
            PHANO1, PHANO2, PHANO3, PHANO4, PHANO5, PHANO6, PHANO7, PHANO8, PHANO9, PHANO10,
            PHFX1, PHFX2, PHFX3, PHFX4, PHFX5, PHFX6, PHFX7, PHFX8, PHFX9, PHFX10
            FROM AFPAI06 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ORDER BY CODFUN", New With {Empresa, Firma, ano, mes}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao listar as funções!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The string "KeyDown" lists every active function of the period ordered by description, and
    ''' codigo is ignored. Any other gbEvent value lists the lotações whose CHAPA equals codigo.
    ''' </summary>
    Public Function ListLotacao(ByVal codigo As Integer, ByVal gbEvent As String) As List(Of Funcao)
        Try
            If gbEvent = "KeyDown" Then
                Return banco.Query(Of Funcao)("SELECT CODFUN AS CODIGO, DESCRICAO FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND FUNCAOATIVA = 1 ORDER BY DESCRICAO", New With {Empresa, Firma, Ano, Mes}).ToList()
            Else
                ' The inner join matches CODEMP, CODFIRMA and function code, and only TPREGISTRO =
                ' 1 rows are kept. A lotação whose function has no AFPAI06 row for the inherited
                ' Ano and Mes drops out.
                Return banco.Query(Of Funcao)("SELECT L.FUNCAO AS CODIGO, A6.DESCRICAO, L.DTEXERCICIO, L.DTLOTACAO FROM LOTACAOAGP L INNER JOIN AFPAI06 A6 ON a6.CODEMP = L.CODEMP AND A6.CODFIRMA = L.CODFIRMA AND A6.CODFUN = L.FUNCAO WHERE L.CODEMP = @Empresa AND L.CODFIRMA = @Firma AND A6.ANO = @Ano AND A6.MES = @Mes AND L.CHAPA = @Codigo AND L.TPREGISTRO = 1", New With {Empresa, Firma, Ano, Mes, codigo}).ToList()
            End If
        Catch ex As Exception
            MsgBox("Erro ao listar as lotações!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same join as ListLotacao but matches the faixa argument against L.FUNCAO instead of
    ''' CHAPA, so it returns the first lotação of any CHAPA with that function, or Nothing.
    ''' </summary>
    Public Function GetLotacao(ByVal faixa As String) As Funcao
        Try
            Return banco.Query(Of Funcao)("SELECT L.FUNCAO AS CODIGO, A6.DESCRICAO, L.DTEXERCICIO, L.DTLOTACAO FROM LOTACAOAGP L INNER JOIN AFPAI06 A6 ON a6.CODEMP = L.CODEMP AND A6.CODFIRMA = L.CODFIRMA AND A6.CODFUN = L.FUNCAO WHERE L.CODEMP = @Empresa AND L.CODFIRMA = @Firma AND A6.ANO = @Ano AND A6.MES = @Mes AND L.FUNCAO = @Codigo AND L.TPREGISTRO = 1", New With {Empresa, Firma, Ano, Mes, .Codigo = faixa}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar Lotação!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' COUNT(VAGAS) counts matching rows whose VAGAS is not NULL: for example, two rows, one with
    ''' NULL, give 1. The exercicio argument replaces Ano. COUNT always returns one row, so no match
    ''' gives 0, not Nothing.
    ''' </summary>
    Public Function VerificaVagasFuncao(ByVal Funcao As String, ByVal exercicio As String) As Object
        Try
            Return banco.Query(Of Integer)("SELECT COUNT (VAGAS) FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN = @Funcao", New With {Empresa, Firma, .Ano = exercicio, Mes, Funcao}).SingleOrDefault()
        Catch ex As Exception

            MsgBox("Erro ao verificar as vagas da função!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every column of the matching rows as dynamic rows for AnoRef and MesRef; an unknown
    ''' code gives an empty list, and a failure returns Nothing with no message.
    ''' </summary>
    Public Function EstagioProbatorioVerificaFuncao(ByVal AnoRef As String, ByVal MesRef As String, ByVal funcao As String) As Object
        Try
            Return banco.Query("Select * from AFPAI06 where codemp = @Empresa  and codfirma = @Firma and ano = @Ano and mes = @Mes and codfun = @Funcao", New With {Empresa, Firma, .Ano = AnoRef, .Mes = MesRef, funcao}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The firma argument shadows the inherited Firma, while Empresa, Ano and Mes stay inherited.
    ''' Returns the first row's Descricao, Provimento and HORAS_MEN, or Nothing on no match or a
    ''' silent failure.
    ''' </summary>
    Public Function VerificaProvimento(ByVal firma As Integer, ByVal funcao As String) As Object
        Try
            Return banco.Query("Select Descricao,Provimento, HORAS_MEN from AFPAI06 where codemp = @Empresa  and codfirma = @Firma and ano = @Ano and mes = @Mes and codfun = @Funcao", New With {Empresa, firma, Ano, Mes, funcao}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the caller's SQL text as given, with no parameters or period filter, and returns the
    ''' first row or Nothing when there are none.
    ''' </summary>
    Public Function VerificaLotacaoHistorico(ByVal sql As String) As Object
        Try
            Return banco.Query(sql).FirstOrDefault
        Catch ex As Exception
            ' A failure returns the Integer 0 instead of Nothing, so callers can get a row,
            ' Nothing or 0.
            Return 0
        End Try
    End Function

End Class
