Imports Dapper
Imports MySql.Data.MySqlClient
''' <summary>
''' Lists the distinct employee, year and month combinations matching a condition built by the
''' caller, with name, CPF and pension type.
''' </summary>
Public Class RegimePrevidenciarioBusiness
  Inherits Connection

  'VERIFICAR SE EXISTE FUNCIONÁRIO CADASTRADO
  Public Function VerificaFuncionario(Sql As String)
    Try
      ' Sql is appended verbatim after WHERE, so it must be a complete condition written against
      ' the aliases V, A9 and A7. Only employees with a VALORES row can appear, because the query
      ' starts from VALORES with inner joins. TIPOPREV 1 reads 'INSS', 2 reads 'RPPS', and any
      ' other value leaves DescricaoPrevidencia NULL.
      Dim objList = banco.Query(Of RegimePrevidenciario)("SELECT DISTINCT A7.CHAPA AS Codigo" +
                                                         ", A7.ANO" +
                                                         ", A7.MES" +
                                                         ", A9.NOME" +
                                                         ", A7.TIPOPREV" +
                                                         ", CASE A7.TIPOPREV WHEN 1 THEN 'INSS' WHEN 2 THEN 'RPPS' END AS DescricaoPrevidencia" +
                                                         ", A9.CPF" +
                                                         " FROM VALORES V" +
                                                         " INNER JOIN AFPAI09 A9 ON A9.CODEMP = V.CODEMP" +
                                                         " AND A9.CODFIRMA = V.CODFIRMA" +
                                                         " AND A9.CHAPA = V.CHAPA" +
                                                         " INNER JOIN AFPAI07 A7 ON A7.CODEMP = V.CODEMP" +
                                                         " AND A7.CODFIRMA = V.CODFIRMA" +
                                                         " AND A7.ANO = V.ANO" +
                                                         " AND A7.MES = V.MES" +
                                                         " AND A7.CHAPA = V.CHAPA" +
                                                         " WHERE " & Sql & "", buffered:=True).ToList

      Return objList

    Catch ex As Exception
      ' Errors are rethrown with their original stack for the caller to handle, with no message
      ' box.
      Throw
    End Try
  End Function
  'FIM DO VerificaFuncionario


End Class
