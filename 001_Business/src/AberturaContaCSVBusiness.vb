''' <summary>
''' Reads for the bank-account-opening file (AberturaContaCSVForm). BuscaCidade comes from CSVBusiness.
''' Fields with no column in the employee tables (Situacao, TipoDocumento, CapacidadeCivil,
''' CodigoOcupacao, NivelCargo) stay empty, so the screen lists them as missing.
''' </summary>
Public Class AberturaContaCSVBusiness
    Inherits CSVBusiness

    ''' <summary>
    ''' Active employees (ATIVID 0) of the current company, firm and period.
    ''' </summary>
    Public Function BuscaDados() As List(Of AberturaContaCSV)
        Try
            Return banco.Query(Of AberturaContaCSV)("SELECT A7.CHAPA AS Chapa, A7.SECAO AS Secao, A9.NOME AS Nome, A9.CPF, A9.Naturalidade, A9.DTNASC AS DataNascimento, A9.NACRAIS AS Nacionalidade, A9.SEXO AS Sexo, A9.RG AS NumeroDocumento, A9.RGOrgao AS OrgaoEmissor, A9.RGDtExp AS DataEmissao, " &
                                                    "CASE A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'M' THEN 6 WHEN 'V' THEN 3 WHEN 'D' THEN 5 WHEN 'E' THEN 4 WHEN 'I' THEN 5 END AS EstadoCivil, A9.INSTRAIS AS GrauInstrucao, A9.CEP, A9.ENDERECO AS Logradouro, A9.BAIRRO AS Bairro, A9.Numero, A9.Complemento, A9.CIDADE AS Cidade, A9.UF, " &
                                                    "A9.celddd AS DDD, A9.celfone AS Celular, A9.email AS Email, A7.DTAADMISSAO AS InicioEmprego, A7.CategoriaEsocial AS NaturezaOcupacao " &
                                                    "FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                                                    "WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.ATIVID = 0 ORDER BY A7.CHAPA", New With {Empresa, Firma, Ano, Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao carregar os funcionários!", MsgBoxStyle.Critical, "BuscaDados")
            Return New List(Of AberturaContaCSV)
        End Try
    End Function

    ''' <summary>
    ''' Earnings (items below 500) of the employee's monthly calculation (MOVTO 99) in the current
    ''' period; Nothing when there is none.
    ''' </summary>
    Public Function BuscaRendimentos(chapa As Integer) As Decimal?
        Try
            Return banco.Query(Of Decimal?)("SELECT SUM(VALVENDES) FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = 99 AND CODVENDES < 500 AND CHAPA = @Chapa", New With {Empresa, Firma, Ano, Mes, chapa}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
