Imports Dapper

''' <summary>
''' Reads and updates nine qualification columns of AFPAI07 for one CHAPA within the shared
''' Empresa/Firma context. It also finds the latest movement year and the section's TipoFundeb
''' flags.
''' </summary>
Public Class SiopeDadosBusiness
    Inherits Business.Connection

    Public Function BuscaDados(codigo As Integer) As SiopeDados
        Try
            ' FirstOrDefault yields Nothing when the CHAPA has no row for the current Ano/Mes. A
            ' database error shows the raw exception text and also returns Nothing.
            Return banco.Query(Of SiopeDados)("SELECT NivelMedioSuperior, Pedagogia, CursoTecnico, NotorioSaber, ComplementacaoPedagogica, OutrosLDB, ServicoPsicologia, ServicoSocial, Outros FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GravarDados(valores As SiopeDados, codigo As Integer, anotodo As Boolean, Optional ano As Integer = 0) As Boolean
        Try
            ' Building DynamicParameters from valores exposes its properties as
            ' @NivelMedioSuperior and the other value parameters. The filter values use a Filtro
            ' prefix so they cannot collide with those property names.
            Dim parametros As New DynamicParameters(valores)
            parametros.Add("FiltroEmpresa", [Shared].Empresa)
            parametros.Add("FiltroFirma", [Shared].Firma)
            parametros.Add("FiltroChapa", codigo)
            ' With anotodo the update covers every month of each year from Shared.Ano through ano,
            ' inclusive. For example, 2022 to 2024 changes all rows of 2022, 2023 and 2024. If ano
            ' keeps its default of 0 while Shared.Ano is positive, the range is empty and no row
            ' changes.
            If anotodo = True Then
                parametros.Add("FiltroAnoInicial", [Shared].Ano)
                parametros.Add("FiltroAnoFinal", ano)
                banco.Execute("UPDATE AFPAI07 SET NivelMedioSuperior = @NivelMedioSuperior, Pedagogia = @Pedagogia, CursoTecnico = @CursoTecnico, NotorioSaber = @NotorioSaber, ComplementacaoPedagogica = @ComplementacaoPedagogica, OutrosLDB = @OutrosLDB, ServicoPsicologia = @ServicoPsicologia, ServicoSocial = @ServicoSocial, Outros = @Outros WHERE CODEMP = @FiltroEmpresa AND CODFIRMA = @FiltroFirma AND  ( ANO >= @FiltroAnoInicial AND ANO <= @FiltroAnoFinal )  AND CHAPA = @FiltroChapa", parametros)
            Else
                ' Without anotodo only the single row for the current Ano and Mes is updated.
                parametros.Add("FiltroAno", [Shared].Ano)
                parametros.Add("FiltroMes", [Shared].Mes)
                banco.Execute("UPDATE AFPAI07 SET NivelMedioSuperior = @NivelMedioSuperior, Pedagogia = @Pedagogia, CursoTecnico = @CursoTecnico, NotorioSaber = @NotorioSaber, ComplementacaoPedagogica = @ComplementacaoPedagogica, OutrosLDB = @OutrosLDB, ServicoPsicologia = @ServicoPsicologia, ServicoSocial = @ServicoSocial, Outros = @Outros WHERE CODEMP = @FiltroEmpresa AND CODFIRMA = @FiltroFirma AND ANO = @FiltroAno AND MES = @FiltroMes AND CHAPA = @FiltroChapa", parametros)
            End If

            ' True means no exception occurred, not that any row matched.
            Return True
        Catch ex As Exception
            MsgBox("Erro Ao Gravar Registro!", MsgBoxStyle.Critical, "SiopeDadosBusiness - GravarDados")
        End Try

        ' This line is reached only after the Catch has shown its message.
        Return False
    End Function

    Public Function BuscaAnoMovimento() As Integer
        Try
            ' Max over no rows returns NULL, which maps to an empty Integer?. GetValueOrDefault
            ' then turns that into 0. The Catch's Nothing is also 0 for Integer.
            Return banco.Query(Of Integer?)("SELECT Max(Ano) FROM Movimento where CodEmp = @Empresa and CodFirma = @Firma", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).FirstOrDefault().GetValueOrDefault()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Dapper maps the two selected AFPAI35 columns onto these properties by name.
    ''' </summary>
    Public Class TipoFundeb
        Public Property GeraSiope As Boolean
        Public Property PagoComSiope As Integer
    End Class

    Public Function BuscaTipo(chapa As Integer) As TipoFundeb
        Try
            ' The join matches the employee's AFPAI07 row to the AFPAI35 row for the same period
            ' and SECAO. The result is the section's flags, or Nothing when nothing matches.
            ' Errors are swallowed without a message, so a failure looks the same as no match.
            Return banco.Query(Of TipoFundeb)("SELECT A35.GeraSiope, A35.PagoComSiope FROM AFPAI35 A35 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A35.CODEMP AND A7.CODFIRMA = A35.CODFIRMA AND A7.ANO = A35.ANO AND A7.MES = A35.MES AND A7.SECAO = A35.SECAO AND A7.CHAPA = @Chapa WHERE A35.CODEMP = @Empresa AND A35.CODFIRMA = @Firma AND A35.ANO = @Ano AND A35.MES = @Mes", New With {.Chapa = chapa, .Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
