' Reads and writes SESMT records, most of them limited to the company, firm, year and month held
' in [Shared], which the period-filtered queries bind as @Empresa, @Firma, @Ano and @Mes.
' GetFirst, GetPrevious, GetNext and GetLast step through a period's records in code order.
' Insert, Update and Delete change one record and return a Boolean. GetFuncionario pulls employee
' data from the payroll tables, and GeraCodigo reads the current highest code. Most read failures
' show a message box and return Nothing, while write failures return False without a message.
Imports Dapper

''' <summary>
''' Keeps no state of its own and uses the banco connection inherited from Connection, so each call
''' reads [Shared] when it runs.
''' </summary>
Public Class SESMTBusiness
    Inherits Connection
    'SELECAO DO ÚLTIMO REGISTRO
    Public Function GetLast() As SESMT
        Try
            ' Descending order makes FirstOrDefault the highest code in the current period: with
            ' codes 4, 8 and 15 it returns 15, and with no rows it returns Nothing.
            Dim sql As String = "SELECT * FROM SESMT WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes ORDER BY codigo DESC"
            Return banco.Query(Of SESMT)(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    Public Function GetSESMTList(codigo As String) As SESMT
        Try
            Dim sql As String = "SELECT * FROM SESMT WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codigo = @codigo "
            Return banco.Query(Of SESMT)(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetFuncionario(codigo As String) As Funcionario
        Try
            ' Joins the personal data in AFPAI09 to the job row in AFPAI07 on company, firm and
            ' CHAPA, and filters year and month on AFPAI07 only, so an employee with no AFPAI07
            ' row for the current period yields Nothing. The AS aliases, such as CHAPA AS CODIGO,
            ' let Dapper map columns onto Funcionario properties by name.
            Dim sql As String = "SELECT A9.CHAPA AS CODIGO, A9.CPF, A9.RG, A9.PIS, A9.NOME, A9.dtnasc AS DataNascimento, A9.BAIRRO, A9.celddd, A9.celfone, A9.DDD, A9.TELEFONE, A9.Complemento, A9.CEP, A9.CIDADE, A9.email, A9.ENDERECO, A9.RegOrgaoClasse, A9.EXT_CEP, A9.OrgaoEmissorClasse AS OrgaoEmissor, A9.SEXO, A9.Naturalidade, A9.UF, A9.Numero, A9.NROPROF AS NumeroCTPS, A7.CGFUNCAO, A7.FUNCDESCR " & _
                                "FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA " & _
                                "WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND a7.CHAPA = @CODIGO"
            Return banco.Query(Of Funcionario)(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar funcionário!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    'GERA O CODIGO
    Public Function GeraCodigo() As Integer?
        Try
            ' MAX runs over the whole table with no company or period filter and gives the current
            ' highest code, not the next one: codes 3 and 7 give 7. An empty table gives NULL,
            ' which comes back as Nothing, and an error gives -1.
            Return banco.Query(Of Integer?)("SELECT MAX (Codigo) FROM SESMT").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function
    'FUNÇÃO DE INCLUSÃO
    Public Function Insert(registros As SESMT) As Boolean
        Try
            ' The parameters come from the record's properties, plus three audit values.
            Dim parametros As New DynamicParameters(registros)
            parametros.Add("MaquinaRegistro", Environment.MachineName)
            parametros.Add("UsuarioRegistro", [Shared].Usuario)
            parametros.Add("DataHoraRegistro", Now)
            ' Company, firm, year and month are written into the statement text from [Shared] as
            ' quoted literals, not taken from the record, so the row is stored under the current
            ' period. Every other column comes from a named parameter.
            banco.Execute("INSERT INTO SESMT (codemp, codfirma, ano, mes, chapa, codigo, nome, funcao_mt, RegOrgaoClasse, OrgaoEmissorClasse, " & _
                                                "Especialidade_MT, Ativo, VigenciaIni, VigenciaFim, RG, CPF, NroProf, TipoInscricao, PIS, Nascimento, " & _
                                                "Naturalidade, Sexo, Endereco, Numero, Complemento, Bairro, Cidade, Uf, CEP, ExtCep, " & _
                                                "DDD, Telefone, CelDDD, Celular, email, maquina, usuario, datahora) " & _
                            "Values ('" & [Shared].Empresa & "', '" & [Shared].Firma & "', '" & [Shared].Ano & "', '" & [Shared].Mes & "', @Chapa, @Codigo, @Nome, @Funcao_mt, @RegOrgaoClasse, @OrgaoEmissorClasse, @Especialidade_MT, @Ativo, @VigenciaIni, @VigenciaFim, @RG, @CPF, @NroProf, @TipoInscricao, @PIS, @Nascimento, " & _
                                    "@Naturalidade, @Sexo, @Endereco, @Numero, @Complemento, @Bairro, @Cidade, @Uf, @CEP, @ExtCep, " & _
                                    "@DDD, @Telefone, @CelDDD, @Celular, @Email, @MaquinaRegistro, @UsuarioRegistro, @DataHoraRegistro) ", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    'FUNÇÃO DE ALTERAÇÃO 
    Public Function Update(registros As SESMT) As Boolean
        Try
            Dim parametros As New DynamicParameters(registros)
            parametros.Add("MaquinaRegistro", Environment.MachineName)
            parametros.Add("UsuarioRegistro", [Shared].Usuario)
            parametros.Add("DataHoraRegistro", Now)
            ' Changes only the specialty, active flag, validity dates and audit columns, so name,
            ' documents and address stay as they were inserted. The row is chosen by Codigo alone,
            ' with no company or period condition.
            banco.Execute("UPDATE SESMT " &
                "SET Especialidade_MT = @Especialidade_MT, " &
                "Ativo = @Ativo, " &
                "VigenciaIni = @VigenciaIni, " &
                "VigenciaFim = @VigenciaFim, " &
                "maquina = @MaquinaRegistro, " &
                "usuario = @UsuarioRegistro, " &
                "datahora = @DataHoraRegistro" &
                " WHERE Codigo = @Codigo", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    'SELEÇÃO DO REGISTRO ANTERIOR
    Public Function GetPrevious(registro As Integer) As SESMT
        Try
            ' A strict less-than with descending order makes FirstOrDefault the nearest lower
            ' code. With codes 2, 5 and 9 and registro 5 it returns code 2, and from 2 it returns
            ' Nothing, which marks the start.
            Dim sql As String = "SELECT * FROM SESMT WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codigo < @Codigo ORDER BY codigo DESC"
            Return banco.Query(Of SESMT)(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .Codigo = registro}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    'SELEÇÃO DO PRÓXIMO REGISTRO
    Public Function GetNext(registro As Integer) As SESMT
        Try
            ' Works like GetPrevious in the other direction. From 5 among 2, 5 and 9 it returns 9,
            ' and from 9 it returns Nothing.
            Dim sql As String = "SELECT * FROM SESMT WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND codigo > @Codigo ORDER BY codigo ASC"
            Return banco.Query(Of SESMT)(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .Codigo = registro}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    'SELECAO DO PRIMEIRO REGISTRO
    Public Function GetFirst() As SESMT
        Try
            Dim sql As String = "SELECT * FROM SESMT WHERE codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes ORDER BY codigo ASC"
            Return banco.Query(Of SESMT)(sql, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    'FUNÇÃO DE SELEÇÃO
    Public Function List() As List(Of SESMT)
        Try
            ' Returns every row with no company or period filter. On error it returns Nothing with
            ' no message, so check for Nothing before iterating.
            Return banco.Query(Of SESMT)("SELECT * from SESMT").ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    'FUNÇÃO DE EXCLUSÃO
    Public Function Delete(registro As SESMT)
        Try
            ' Dapper takes @Codigo from the record's Codigo property, and the match ignores
            ' company and period.
            banco.Execute("DELETE FROM SESMT WHERE codigo = @Codigo", registro)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ' MODELO PARA CÓDIGOS INTEIROS
    Function GetSESMT(codigo As Integer) As SESMT
        Try
            ' Selects only Codigo and Nome, so the returned SESMT's other properties keep their
            ' defaults. The lookup covers all companies and periods.
            Dim sql As String = "SELECT Codigo, Nome FROM SESMT where codigo = @Codigo"
            Return banco.Query(Of SESMT)(sql, New With {.Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ou Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

End Class
