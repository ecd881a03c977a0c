' Reads and writes the per-employee rows of TempoServicoCovid, keyed by the [Shared] company and
' firm plus the chapa, with no year or month in the key. Inserir and Alterar build their
' parameters from a TempoCovid object and add audit values for machine, user and timestamp.
' Alterar07 copies only the Lei191 flag into AFPAI07, and BuscaAdmissao reads the admission date
' from AFPAI07 for the current period. The readers return Nothing on error and the writers return
' False.
Imports Connections
Imports Model
Imports Dapper
Imports System.Data.SqlClient
Public Class TempoCovidBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the first matching row, or Nothing both when the chapa has no record and when the
    ''' query throws.
    ''' </summary>
    Public Function BuscaDados(chapa As Integer) As TempoCovid
        Try
            Dim query As TempoCovid = banco.Query(Of TempoCovid)("Select Chapa, Lei191, DataIni, DataFim from TempoServicoCovid where codemp = @Empresa And codfirma = @Firma And chapa = @chapa", New With {[Shared].Empresa, [Shared].Firma, chapa}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Only Lei191 is read, aliased as Lei so that it fills the Lei property; every other
    ''' TempoCovid property keeps its default value.
    ''' </summary>
    Public Function VerificaFuncionario(chapa As String) As TempoCovid
        Try
            Dim query As TempoCovid = banco.Query(Of TempoCovid)("Select Lei191 AS Lei FROM TempoServicoCovid WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @chapa", New With {[Shared].Empresa, [Shared].Firma, chapa}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Inserir(dados As TempoCovid) As Boolean
        Try
            ' The timestamp is built as an ISO 8601 string with the invariant culture, so SQL
            ' Server reads it the same way whatever the regional settings of the machine.
            Dim hoje = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters built from dados supplies @Chapa, @Lei191, @DataIni and @DataFim
            ' from its properties. The context values get the Atual suffix so that they are added
            ' as separate parameters.
            Dim parametros As New DynamicParameters(dados)
            parametros.Add("EmpresaAtual", [Shared].Empresa)
            parametros.Add("FirmaAtual", [Shared].Firma)
            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            parametros.Add("DataHoraAtual", hoje)
            Dim Qry = banco.Execute("Insert into TempoServicoCovid (CODEMP, CODFIRMA, Chapa, Lei191, DataIni, DataFim, MAQUINA, USUARIO, DATAHORA) Values (@EmpresaAtual, @FirmaAtual, @Chapa, @Lei191, @DataIni, @DataFim, @MaquinaAtual, @UsuarioAtual, @DataHoraAtual)", parametros)
            ' The rows-affected count in Qry is not checked, so True only means the statement ran
            ' without an exception.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Inserir Registro", vbCritical, "TempoCovidBusiness > Inserir")
            Return False
        End Try
    End Function

    Public Function Alterar(dados As TempoCovid) As Boolean
        Try
            Dim hoje = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(dados)
            parametros.Add("EmpresaAtual", [Shared].Empresa)
            parametros.Add("FirmaAtual", [Shared].Firma)
            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            parametros.Add("DataHoraAtual", hoje)
            ' Matches on company, firm and chapa only, and returns True even when no row exists
            ' and nothing is updated.
            Dim Qry = banco.Execute("Update TempoServicoCovid Set Lei191 = @Lei191, DataIni = @DataIni, DataFim = @DataFim, MAQUINA = @MaquinaAtual, USUARIO = @UsuarioAtual, DATAHORA = @DataHoraAtual WHERE CODEMP = @EmpresaAtual AND CODFIRMA = @FirmaAtual AND Chapa = @Chapa ", parametros)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao Alterar Registro", vbCritical, "TempoCovidBusiness > Alterar")
            Return False
        End Try
    End Function

    Public Function Alterar07(dados As TempoCovid) As Boolean
        Try
            Dim parametros As New DynamicParameters(dados)
            parametros.Add("EmpresaAtual", [Shared].Empresa)
            parametros.Add("FirmaAtual", [Shared].Firma)
            ' ANO and MES are not in the filter, so every monthly AFPAI07 row of the chapa
            ' receives the new Lei191 value. A failure returns False without any message.
            Dim Qry = banco.Execute("Update AFPAI07 Set Lei191 = @Lei191 where CODEMP = @EmpresaAtual AND CODFIRMA = @FirmaAtual AND Chapa = @Chapa ", parametros)
            Return True
        Catch ex As Exception

            Return False
        End Try
    End Function

    Public Function BuscaAdmissao(chapa As Integer) As Funcionario
        Try
            ' Reads the admission date for the current [Shared] year and month into
            ' Funcionario.DataAdmissao, and returns Nothing when there is no row or the query
            ' fails.
            Dim query As Funcionario = banco.Query(Of Funcionario)("Select DTAADMISSAO As DataAdmissao from AFPAI07 Where CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Chapa = @chapa", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, chapa}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
