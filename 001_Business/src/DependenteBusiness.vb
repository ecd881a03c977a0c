Imports Dapper
Imports Model

''' <summary>
''' Data access for dependent records (table AFPAI08) and the employee records they hang from
''' (AFPAI07 joined to AFPAI09), run through Dapper on the inherited banco connection. Almost every
''' query is scoped by the inherited Empresa, Firma, Ano and Mes values, so those must be set for
''' the wanted company and period before any method is called. List methods return an empty list
''' when nothing matches but Nothing when the query throws, so callers need to tell the two apart.
''' </summary>
Public Class DependenteBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns a Funcionario, not a Dependente: the employee's data for the current period, with
    ''' columns aliased (CHAPA to CODIGO, celfone to CELULAR) so Dapper maps them by name. The
    ''' AFPAI09 join has no period condition. FirstOrDefault gives Nothing when the chapa has no
    ''' row; a query error also gives Nothing.
    ''' </summary>
    Public Function GetDependente(codigo As String) As Funcionario
        Try
            Dim funcionario_ As Funcionario = (From c In banco.Query(Of Funcionario)("SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A7.CGFUNCAO, A7.FUNCDESCR, A7.FXSAL, A7.SALARIO, A9.CPF, A9.RG, A9.PIS AS PISPASEP, A9.NOME, A7.SECAO, A9.DDD, A9.TELEFONE, A9.celddd AS DDDCELULAR, A9.celfone AS CELULAR, A9.email, A9.RGOrgao AS OrgaoEmissor, A9.CEP, A9.ENDERECO AS Logradouro, A9.Numero, A9.Complemento, A9.BAIRRO, A9.CIDADE, A9.UF, A9.DTNASC AS DataNascimento FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND a7.CHAPA = @CODIGO ", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .CODIGO = codigo})).FirstOrDefault
            Return funcionario_
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists one employee's dependents for the period held in the inherited Ano and Mes, with only
    ''' the columns needed to check them: id, name, birth date and the DEPENIR flag.
    ''' </summary>
    Public Function VerificaDependenteList(codigo As Integer) As List(Of Dependente)
        Try
            Dim dependente As List(Of Dependente) = (From c In banco.Query(Of Dependente)("SELECT A8.Id, A8.CHAPA, A8.NOMDEP AS Nome, A8.DTNASC AS DATANASCIMENTO, A8.DEPENIR AS IMPOSTORENDA FROM AFPAI08 A8 WHERE A8.CODEMP = @EMPRESA AND A8.CODFIRMA = @FIRMA AND A8.ANO = @ANO AND A8.MES = @MES AND A8.CHAPA = @codigo", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .codigo = codigo})).ToList
            Return dependente
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same query as VerificaDependenteList, but year and month come from the arguments, so another
    ''' period can be read without changing the shared period values.
    ''' </summary>
    Public Function VerificaDependenteListManutencao(codigo As Integer, ano As Integer, mes As Integer) As List(Of Dependente)
        Try
            Dim dependente As List(Of Dependente) = (From c In banco.Query(Of Dependente)("SELECT A8.Id, A8.CHAPA, A8.NOMDEP AS Nome, A8.DTNASC AS DATANASCIMENTO, A8.DEPENIR AS IMPOSTORENDA FROM AFPAI08 A8 WHERE A8.CODEMP = @EMPRESA AND A8.CODFIRMA = @FIRMA AND A8.ANO = @ANO AND A8.MES = @MES AND A8.CHAPA = @codigo", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = ano, .MES = mes, .codigo = codigo})).ToList
            Return dependente
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' One row per pair of chapa and DEPENIR value, counting dependents of employees whose AFPAI07
    ''' ATIVID is 0 in the given period. For example, chapa 10 with two dependents flagged 'S' and
    ''' one flagged 'N' yields (10, 2, 'S') and (10, 1, 'N'), so a caller wanting a per-employee
    ''' total must add the rows up.
    ''' </summary>
    Public Function VerificaQuantidadeDependenteManutencao(ano As Integer, mes As Integer) As List(Of Dependente)
        Try
            Dim dependente As List(Of Dependente) = (From c In banco.Query(Of Dependente)("SELECT A8.CHAPA, COUNT (A8.CODIGO) AS TotalDependente, A8.DEPENIR AS IMPOSTORENDA FROM AFPAI08 A8 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A8.CODEMP AND A7.CODFIRMA = A8.CODFIRMA AND A7.ANO = A8.ANO AND A7.MES = A8.MES AND A7.CHAPA = A8.CHAPA WHERE A8.CODEMP = " & Empresa & " AND A8.CODFIRMA = " & Firma & " AND A8.ANO = " & ano & " AND A8.MES = " & mes & " AND A7.ATIVID = 0 GROUP BY A8.CHAPA, A8.DEPENIR ORDER BY A8.CHAPA")).ToList
            Return dependente
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Dependents of one employee limited to those whose CODVENDES equals codigoItem. The A8 join
    ''' goes through A9's keys, so an employee with no AFPAI09 row returns no dependents.
    ''' </summary>
    Public Function ListPorItem(codigoFuncionario As Integer, codigoItem As Integer) As List(Of Dependente)
        Try
            Dim dependente As List(Of Dependente) = (From c In banco.Query(Of Dependente)("SELECT A8.CHAPA, A9.NOME AS NomeResponsavel, A8.CODIGO, A8.PARENTESCO, A8.NOMDEP AS Nome, A8.CPF, A8.DTNASC AS DATANASCIMENTO, A8.DIGITO, A8.SEXO, A8.DEPENIR AS IMPOSTORENDA, A8.DEPENSF AS SALARIOFAMILIA, A8.DEPTRABALHA AS TRABALHA, A8.DEPCIC AS USACPF, A8.DEPEST AS ESTUDANTE, A8.DEPDEFFIS AS DEFICIENTE, A8.IncapacitadoTrabalho, A8.PLANOSAUDE, A8.DT_VD AS DataValidade FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A9.CODEMP AND A8.CODFIRMA = A9.CODFIRMA AND A8.CHAPA = A9.CHAPA AND A8.ANO = @ANO AND A8.MES = @MES WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND A8.CHAPA = @FUNCIONARIO AND A8.CODVENDES = @ITEM", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .FUNCIONARIO = codigoFuncionario, .ITEM = codigoItem})).ToList
            Return dependente
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' GetFirst, GetNext, GetPrevious and GetLast page through employees one at a time. The inner
    ''' join to AFPAI08 limits them to employees with at least one dependent in the period. Because
    ''' each query yields one row per dependent, FirstOrDefault is what reduces the result to a
    ''' single employee. On failure a message box is shown and Nothing returned.
    ''' </summary>
    Public Function GetFirst() As Funcionario
        Try
            Dim funcionario_ As Funcionario = (From c In banco.Query(Of Funcionario)("SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A9.CODEMP AND A8.CODFIRMA = A9.CODFIRMA AND A8.CHAPA = A9.CHAPA AND A8.ANO = @ANO AND A8.MES = @MES WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES ORDER BY CODIGO ASC ", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes})).FirstOrDefault
            Return funcionario_
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Picks the smallest chapa above the given one. With chapas 10, 12 and 15 having dependents,
    ''' GetNext("12") gives 15, and GetNext("15") gives Nothing, which marks the end of the list.
    ''' </summary>
    Public Function GetNext(chapa As String) As Funcionario
        Try
            Dim funcionario_ As Funcionario = (From c In banco.Query(Of Funcionario)("SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A9.CODEMP AND A8.CODFIRMA = A9.CODFIRMA AND A8.CHAPA = A9.CHAPA AND A8.ANO = @ANO AND A8.MES = @MES WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND A7.CHAPA > @FUNCIONARIO ORDER BY CODIGO ASC ", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .FUNCIONARIO = chapa})).FirstOrDefault
            Return funcionario_
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Mirror of GetNext: chapa below the argument, ordered descending, so GetPrevious("12") gives
    ''' 10 and GetPrevious("10") gives Nothing.
    ''' </summary>
    Public Function GetPrevious(chapa As String) As Funcionario
        Try
            Dim funcionario_ As Funcionario = (From c In banco.Query(Of Funcionario)("SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A9.CODEMP AND A8.CODFIRMA = A9.CODFIRMA AND A8.CHAPA = A9.CHAPA AND A8.ANO = @ANO AND A8.MES = @MES WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND A7.CHAPA < @FUNCIONARIO ORDER BY CODIGO DESC ", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .FUNCIONARIO = chapa})).FirstOrDefault
            Return funcionario_
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same as GetFirst with descending order, giving the highest chapa that has dependents in the
    ''' period.
    ''' </summary>
    Public Function GetLast() As Funcionario
        Try
            Dim funcionario_ As Funcionario = (From c In banco.Query(Of Funcionario)("SELECT A7.CHAPA AS CODIGO, A7.DIGITO, A9.CPF, A9.RG, A9.PIS, A9.NOME FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A9.CODEMP AND A8.CODFIRMA = A9.CODFIRMA AND A8.CHAPA = A9.CHAPA AND A8.ANO = @ANO AND A8.MES = @MES WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES ORDER BY CODIGO DESC ", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes})).FirstOrDefault
            Return funcionario_
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Every employee of the period with a Dependente column set to 'Sim' or 'Não' by a correlated
    ''' count of their AFPAI08 rows. The A9.CPF IS NOT NULL filter drops employees without a
    ''' matching AFPAI09 row, even though the join is a LEFT JOIN.
    ''' </summary>
    Public Function ListTodosFuncionario() As List(Of Dependente)
        Try
            Dim dependente As List(Of Dependente) = (From c In banco.Query(Of Dependente)("SELECT A7.CHAPA, A9.NOME AS NomeResponsavel, ( CASE WHEN ( SELECT COUNT (*) FROM AFPAI08 A8 WHERE A7.CHAPA = A8.CHAPA AND A7.CODEMP = A8.CODEMP AND A7.CODFIRMA = A8.CODFIRMA AND A7.ANO = A8.ANO AND A7.MES = A8.MES ) = 0 THEN 'Não' ELSE 'Sim' END ) AS Dependente FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CPF IS NOT NULL ORDER BY A7.CHAPA ASC", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes})).ToList
            Return dependente
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Reuses the Dependente shape for a different purpose: CHAPA carries the dependent's CODIGO
    ''' and NomeResponsavel carries the dependent's name. Dependente is 'Sim' when SEXO is 'F' or
    ''' 'M' and empty otherwise. Rows without a CPF are excluded.
    ''' </summary>
    Public Function ListDependenteFuncionario(codigo As Integer) As List(Of Dependente)
        Try
            Dim dependente As List(Of Dependente) = (From c In banco.Query(Of Dependente)("SELECT A8.CODIGO AS CHAPA, A8.NomDep AS NomeResponsavel, CASE A8.SEXO WHEN 'F' THEN 'Sim' WHEN 'M' THEN 'Sim' ELSE '' END AS Dependente FROM AFPAI08 A8 WHERE A8.CODEMP = " & Empresa & " AND A8.CODFIRMA = " & Firma & " AND A8.ANO = " & Ano & " AND A8.MES = " & Mes & " AND A8.CHAPA = " & codigo & " AND A8.CPF IS NOT NULL ORDER BY A8.CODIGO ASC")).ToList
            Return dependente
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function List(funcionario As String, Optional codfirma As Integer? = 0) As List(Of Dependente)
        If codfirma = 0 Then codfirma = Firma
        If (funcionario = 97 Or funcionario = 75 Or funcionario = 114) Then
            Dim codfuncionario As String = ""
        End If
        ' Unlike the other list methods there is no LINQ wrapper here. CodVenDes is aliased to
        ' Item so it round-trips into the Insert and Update parameters.
        Try
            Return banco.Query(Of Dependente)("SELECT CHAPA, DIGITO, CODIGO, NOMDEP AS Nome, DTNASC AS DATANASCIMENTO, PARENTESCO, TipoDependente, SEXO, DEPENIR AS IMPOSTORENDA, DEPENSF AS SALARIOFAMILIA, DEPTRABALHA AS TRABALHA, DEPCIC AS USACPF, DEPEST AS ESTUDANTE, DEPDEFFIS AS DEFICIENTE, IncapacitadoTrabalho, PLANOSAUDE, CPF, DT_VD AS DataValidade, CodVenDes AS Item FROM AFPAI08 A8 WHERE A8.CODEMP = @EMPRESA AND A8.CODFIRMA = @FIRMA AND A8.ANO = @ANO AND A8.MES = @MES AND A8.chapa= @funcionario", New With {Empresa, .FIRMA = codfirma, .ANO = Ano, .MES = Mes, .funcionario = funcionario}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Display listing of dependents. Sql is placed straight after the period conditions and before
    ''' ORDER BY, so it must be empty or start with a clause such as " AND A8.CHAPA = 10". Idade is
    ''' whole years, days divided by 365.25 and floored: 3652 days gives 9, 3653 gives 10.
    ''' Single-letter flags are turned into labels here ('P' becomes 'Ativo Permanente'). The 'code
    ''' - description' columns become NULL when the lookup finds no row, under SQL Server's default
    ''' null concatenation.
    ''' </summary>
    Public Function ListDependente(Sql As String) As List(Of Dependente)
        Try
            Return (From c In banco.Query(Of Dependente)("SELECT A8.CHAPA , A9.NOME AS NomeResponsavel, A8.CODIGO , A8.NOMDEP AS Nome, A8.CPF, A8.DTNASC AS DATANASCIMENTO, A9.SEXO, FLOOR(DATEDIFF(DAY, A8.DTNASC,GETDATE()) / 365.25) as Idade, CASE A8.SEXO WHEN 'F' THEN 'Feminino' WHEN 'M' THEN 'Masculino' ELSE '' END AS SEXO, CASE A8.DEPENIR WHEN 'S' THEN 'Ativo' WHEN 'N' THEN 'Não Ativo' WHEN 'P' THEN 'Ativo Permanente' ELSE '' END AS IMPOSTORENDA, CASE A8.DEPENSF WHEN 'S' THEN 'Ativo' WHEN 'N' THEN 'Não Ativo' WHEN 'P' THEN 'Ativo Permanente' ELSE '' END AS SALARIOFAMILIA, CASE A8.DEPTRABALHA WHEN 'N' THEN 'Não' WHEN 'S' THEN 'Sim' ELSE '' END AS TRABALHA, CASE A8.DEPEST WHEN 'N' THEN 'Não' WHEN 'S' THEN 'Sim(Até Ensino Médio)' WHEN 'T' THEN 'Curso Técnico' WHEN 'U' THEN 'Curso Universitário' ELSE '' END AS ESTUDANTE,  CASE A8.IncapacitadoTrabalho WHEN 'N' THEN 'Não' WHEN 'S' THEN 'Sim' ELSE '' END AS IncapacitadoTrabalho, A8.PLANOSAUDE, A8.DT_VD AS DataValidade, CONVERT ( VARCHAR (10), A8.TipoDependente ) + ' - ' + T7.DESCRICAO AS TipoDependenteDescricao, CONVERT (VARCHAR(10), A8.CodVenDes) + ' - ' + A3.DESRES AS ItemDescricao FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A9.CODEMP AND A8.CODFIRMA = A9.CODFIRMA AND A8.CHAPA = A9.CHAPA AND A8.ANO = A7.ANO AND A8.MES = A7.MES LEFT JOIN [FolhaAuxiliar].[dbo].Tabela7 T7 ON T7.CODIGO = A8.TipoDependente LEFT JOIN AFPAI03 A3 ON A3.CODEMP = A8.CODEMP AND A3.CODFIRMA = A8.CODFIRMA AND A3.ANO = A8.ANO AND A3.MES = A8.MES AND A3.CODVENDES = A8.CodVenDes WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes " & Sql & " ORDER BY A8.CODIGO", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes})).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function ListFuncionario(Sql As String) As List(Of Dependente)
        Try
            Return (From c In banco.Query(Of Dependente)("SELECT A9.CHAPA, A9.CPF, A9.DTNASC AS DataNascimento, A9.NOME AS NomeResponsavel, + ' (' +CONVERT (VARCHAR(10), A9.CELDDD) + ') ' + CONVERT (VARCHAR(10), A9.CELFONE) AS TELEFONE FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON a9.codemp = a7.codemp AND A9.codfirma = a7.codfirma AND a9.chapa = a7.chapa WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes" & Sql & "", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes})).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Dependents of one employee, with age computed as in ListDependente and the type description
    ''' taken from Tabela7. The anonymous object's members take the names Empresa, Firma, Ano, Mes
    ''' and Codigo from the values passed in, which is how they match the query's parameters.
    ''' </summary>
    Public Function ListFuncionarioDependente(Codigo As String) As List(Of Dependente)
        Try
            Return (From c In banco.Query(Of Dependente)("SELECT A8.DTNASC AS DataNascimentoDependente, FLOOR( DATEDIFF(DAY, A8.DTNASC, GETDATE()) / 365.25 ) AS Idade, A8.NomDep AS Nome, T7.DESCRICAO AS TipoDependenteDescricao, A8.CPF AS CPFDependente FROM AFPAI08 A8 LEFT JOIN [FolhaAuxiliar].[dbo].Tabela7 T7 ON T7.CODIGO = A8.TipoDependente WHERE A8.CODEMP = @Empresa AND A8.CODFIRMA = @Firma AND A8.ANO = @Ano AND A8.MES = @Mes AND A8.CHAPA = @Codigo", New With {Empresa, Firma, Ano, Mes, Codigo})).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' One row per dependent, carrying the employee's fields alongside. The inner joins leave out
    ''' employees with no dependents in the period. The Sql fragment is placed before ORDER BY and
    ''' must start with a space and AND.
    ''' </summary>
    Public Function ListFuncionarioComDependente(Sql As String) As List(Of Dependente)
        Try
            Return (From c In banco.Query(Of Dependente)("SELECT A9.CHAPA, A9.CPF, A9.DTNASC AS DataNascimento, A9.SEXO, A9.NOME AS NomeResponsavel, + ' (' + CONVERT (VARCHAR(10), A9.CELDDD) + ') ' + CONVERT (VARCHAR(10), A9.CELFONE) AS TELEFONE, A8.DTNASC AS DataNascimentoDependente, FLOOR( DATEDIFF(DAY, A8.DTNASC, GETDATE()) / 365.25 ) AS Idade, A8.NomDep AS Nome, A8.CPF AS CPFDependente, T7.DESCRICAO AS TipoDependenteDescricao FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI08 A8 ON A8.CODEMP = A7.CODEMP AND A8.CODFIRMA = A7.CODFIRMA AND A8.ANO = A7.ANO AND A8.MES = A7.MES AND A8.CHAPA = A7.CHAPA LEFT JOIN [FolhaAuxiliar].[dbo].Tabela7 T7 ON T7.CODIGO = A8.TipoDependente WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes " & Sql & " ORDER BY A7.CHAPA ", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes})).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest dependent CODIGO the employee has in the period. MAX over no rows yields
    ''' a single NULL, so an employee with no dependents gets Nothing rather than an error. A failed
    ''' query shows a message and returns -1, which callers must not treat as a real code.
    ''' </summary>
    Public Function GeraCodigo(funcionario As Integer) As Integer?
        Try
            Dim codigo As Integer? = banco.Query(Of Integer?)("SELECT MAX(CODIGO) FROM AFPAI08 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND  ANO =" & Ano & " AND MES = " & Mes & " and chapa = @funcionario", New With {funcionario}).SingleOrDefault
            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", vbCritical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Company, firm, year and month come from the inherited values. All other columns are bound by
    ''' name from the Dependente properties, so the property names must match the @ names. Any
    ''' exception returns False without a message.
    ''' </summary>
    Public Function Insert(dependente As Dependente) As Boolean
        Try
            banco.Execute("INSERT INTO AFPAI08 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODIGO, NOMDEP, DTNASC, SEXO, DEPENIR, DEPENSF, DEPTRABALHA, DEPEST, DEPDEFFIS, IncapacitadoTrabalho, PLANOSAUDE, CPF, CodVenDes, DT_VD, TipoDependente, Valor ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @CHAPA, @DIGITO, @CODIGO, @Nome, @DATANASCIMENTO, @SEXO, @IMPOSTORENDA, @SALARIOFAMILIA, @TRABALHA, @ESTUDANTE, @DEFICIENTE, @IncapacitadoTrabalho, @PLANOSAUDE, @CPF, @Item, @DataValidade, @TipoDependente, @Valor )", dependente)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds the row by CHAPA and CODIGO within the current period and overwrites every listed
    ''' column. The affected row count is not checked, so a key that matches nothing still returns
    ''' True.
    ''' </summary>
    Public Function Update(dependente As Dependente) As Boolean
        Try
            banco.Execute("UPDATE AFPAI08 SET NOMDEP = @Nome, DIGITO = @Digito, DTNASC = @DATANASCIMENTO, SEXO = @SEXO, DEPENIR = @IMPOSTORENDA, DEPENSF = @SALARIOFAMILIA, DEPTRABALHA = @TRABALHA, DEPEST = @ESTUDANTE, DEPDEFFIS = @DEFICIENTE, IncapacitadoTrabalho = @IncapacitadoTrabalho, PLANOSAUDE = @PLANOSAUDE, CPF = @CPF, CodVenDes = @Item, DT_VD = @DataValidade, TipoDependente = @TipoDependente, Valor = @Valor WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @CHAPA AND CODIGO = @CODIGO", dependente)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes the single dependent identified by CHAPA and CODIGO in the current period. Only the
    ''' outcome of the call is reported, not how many rows went.
    ''' </summary>
    Public Function Delete(dependente As Dependente) As Boolean
        Try
            banco.Execute("DELETE FROM AFPAI08 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @CHAPA AND CODIGO = @CODIGO", dependente)
            Return (True)
        Catch ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Counts dependents with this CODIGO across all employees of the period, not just one. On
    ''' error it shows a message and returns 1, the same value as one match found.
    ''' </summary>
    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            Dim Dependente As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI08 WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND CODIGO = @CODIGO", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ANO = Ano, .MES = Mes, .CODIGO = codigo}).SingleOrDefault
            Return (Dependente)
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", vbCritical)
            Return (1)
        End Try
    End Function

    ''' <summary>
    ''' Employee name for a chapa that has an AFPAI07 row in the current period. It returns Nothing
    ''' if there is no such row. More than one row makes SingleOrDefault throw, which shows the
    ''' message and returns an empty string.
    ''' </summary>
    Public Function GetNome(codigo As String) As String
        Try
            Dim Nome As String = banco.Query(Of String)("SELECT Nome FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo ", New With {Empresa, Firma, Ano, Mes, .Codigo = codigo}).SingleOrDefault
            Return (Nome)
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do funcionario!", vbCritical, "GetNome")
            Return ("")
        End Try
    End Function

    ''' <summary>
    ''' Name of one dependent, identified by employee chapa and dependent code. The join to AFPAI07
    ''' requires the employee to exist in the same period.
    ''' </summary>
    Public Function GetNomeDependente(codigoFuncionario As String, codigoDependente As String) As String
        Try
            Dim Nome As String = banco.Query(Of String)("SELECT NomDep FROM AFPAI08 A8 INNER JOIN AFPAI07 A7 ON A7.CHAPA = A8.CHAPA AND A7.CODEMP = A8.CODEMP AND A7.CODFIRMA = A8.CODFIRMA AND A7.ANO = A8.ANO AND A7.MES = A8.MES WHERE A8.CODEMP = " & Empresa & " AND A8.CODFIRMA = " & Firma & " AND A8.ANO = " & Ano & " AND A8.MES = " & Mes & " AND A8.CHAPA = @CodigoFuncionario AND A8.CODIGO = @CodigoDependente", New With {.CodigoFuncionario = codigoFuncionario, .CodigoDependente = codigoDependente}).SingleOrDefault
            Return (Nome)
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do dependente!", vbCritical, "GetNome")
            Return ("")
        End Try
    End Function
    ''' <summary>
    ''' Copies every dependent of employee codigo, read from [Shared].Firma for the current period,
    ''' into firm firma under chapa novoCodigo. CODEMP, ANO, MES, CODIGO and the other listed fields
    ''' are kept. IncapacitadoTrabalho, TipoDependente and Valor are not in the column list and are
    ''' not copied. With no declared return type the result is a boxed True or False.
    ''' </summary>
    Public Function Clonar_Dependentes(firma As Integer, novoCodigo As Integer, codigo As Integer)
        Try
            banco.Execute("INSERT INTO AFPAI08 (CODEMP,CODFIRMA,ANO,MES,CHAPA,DIGITO,CODIGO,NomDep,DTNASC,PARENTESCO,SEXO,DEPENIR,DEPENSF,DEPTRABALHA, DEPCIC,DEPEST,DEPDEFFIS,PlanoSaude,CPF,CodVenDes,dt_vd)" &
                                    " Select CODEMP," & firma & " as CODFIRMA,ANO,MES," & novoCodigo & " as CHAPA,DIGITO,CODIGO,NomDep,DTNASC,PARENTESCO,SEXO,DEPENIR,DEPENSF,DEPTRABALHA, DEPCIC,DEPEST,DEPDEFFIS,PlanoSaude,CPF,CodVenDes,dt_vd from afpai08 where codemp = " & Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & Ano & " and mes = " & Mes & " and chapa = " & codigo & "")
            Return (True)
        Catch ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 when the dependent's CPF equals the CPF of the employee it belongs to, otherwise
    ''' 0. The employee lookup is not limited to a period.
    ''' </summary>
    Public Function VerificarCpfFuncionarioDependente(dependente As Dependente) As Integer
        Try
            Dim sqlQuery As String = "SELECT CPF FROM AFPAI09 where CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @chapa"

            Dim cpf As String = banco.Query(Of String)(sqlQuery, New With {Empresa, Firma, .chapa = dependente.Chapa}).SingleOrDefault
            ' VB's string = treats Nothing as an empty string. So when no employee row is found
            ' and the dependent's CPF is Nothing or empty, the result is 1.
            If cpf = dependente.CPF Then
                Return (1)
            Else
                Return (0)
            End If
        Catch ex As Exception
            ' An error gives 0, the same value as a CPF that does not match.
            Return (0)
        End Try
    End Function
End Class
