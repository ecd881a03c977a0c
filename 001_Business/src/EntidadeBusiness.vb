' Reads and saves AFPAI01 rows, each holding one company's payroll parameters for one year and
' month, through Dapper on the banco connection inherited from Business.Connection. Except for
' Empresa, every method keys the row by the year and month read from [Shared] at the moment of the
' call, and all but GetEntidade also take the company from there, so those values must be set
' before any call and changing them redirects later reads and writes. The three readers select
' different column lists, so which properties an Entidade carries depends on the method that
' loaded it. Errors are caught and turned into Nothing, 0 or False.
Imports Dapper
Imports Model
Public Class EntidadeBusiness
    Inherits Business.Connection

    ''' <summary>
    ''' The untyped Query returns dynamic rows, and with no WHERE the first row after ordering by
    ''' ANO and MES descending is the newest period of any company; an empty table or an error gives
    ''' Nothing, with no message.
    ''' </summary>
    Public Function Empresa()
        Try
            Dim query As String
            query = ("SELECT CODEMP, NOMEMP, DATA FROM AFPAI01 ORDER BY ANO DESC, MES DESC")

            Dim List = banco.Query(query).FirstOrDefault()
            Return List

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As Model.Entidade

        Try

            Dim query As String
            ' Only the row for the [Shared] company, year and month is read, not the newest one;
            ' of the three readers, only this list includes DataTetoFMSINSS.
            query = ("SELECT CODEMP, NOMEMP, CNPJ, SMTAB_01, SMTAB_02, SMTAB_03, SMTAB_04, ALIQTAB_01, ALIQTAB_02, ALIQTAB_03, " &
"ALIQTAB_04, DeduINSS_01, DeduINSS_02, DeduINSS_03, DeduINSS_04, FXSALFAM_01, FXSALFAM_02, SALFAM_01, SALFAM_02, " &
"SALFAM_EST1, SALFAM_EST2, REFER, REFER2, TETO_FMSS, RppsAcimaTeto, TetoFMSINSS, PERC_FMSS, FXIRRF_01, FXIRRF_02, " &
"FXIRRF_03, FXIRRF_04, FXIRRF_05, ALIQIRRF_01, ALIQIRRF_02, ALIQIRRF_03, ALIQIRRF_04, ALIQIRRF_05, DEDIRRF_01, " &
"DEDIRRF_02, DEDIRRF_03, DEDIRRF_04, DEDIRRF_05, TETOIR, MINIR, MINIMO_IR, DEDIRDEP, SALMIN, SAL_ESPOSA, Piso, HMES, " &
"TetoConstitucional, Rescisao, INITEMPSERV, ADIC_SOB, FimTempServ, HOLERITH, Recibo, Assinatura, dataassinatura, " &
"dt_nasc_carga_horaria_mensal, FaixaSalarial, PARTE6, PorcSextaParte, Anuenio, AnuenioTempAnt, LimiteAnuenio, " &
"AnuenioFaltas, DiasAuxDoencaRPPS, DiasAuxDoencaRGPS, AuxDoenca, AuxDoencaIntegral, licenca_saude, dias_trabalhados, " &
"prim15DiaNaoTrib, Topo, MARG, vrp, vrvp, vrpc, vrv, CalcFcProp, cargahorariadiferente, MsgSaldoNegativo, MsgLancFixo, " &
"DevolverINSS13, QtdQuinquenio, DataSegregacao, DataTetoFMSINSS " & "FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes")

            ' The anonymous property names must match the @Empresa, @Ano and @Mes markers, since
            ' Dapper binds parameters by name.
            Dim eve As New With {.Empresa = [Shared].Empresa, .Ano = [Shared].Ano, .Mes = [Shared].Mes}

            Dim List = banco.Query(Of Entidade)(query, eve).FirstOrDefault()
            Return List


        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    Public Function GetRelatorio() As Model.Entidade

        Try

            Dim query As String
            ' Same columns as GetLast minus DataSegregacao and DataTetoFMSINSS, so those two
            ' properties keep their defaults in an Entidade loaded here.
            query = ("SELECT CODEMP, NOMEMP, CNPJ, SMTAB_01, SMTAB_02, SMTAB_03, SMTAB_04, ALIQTAB_01, ALIQTAB_02, ALIQTAB_03, " &
"ALIQTAB_04, DeduINSS_01, DeduINSS_02, DeduINSS_03, DeduINSS_04, FXSALFAM_01, FXSALFAM_02, SALFAM_01, SALFAM_02, " &
"SALFAM_EST1, SALFAM_EST2, REFER, REFER2, TETO_FMSS, RppsAcimaTeto, TetoFMSINSS, PERC_FMSS, FXIRRF_01, FXIRRF_02, " &
"FXIRRF_03, FXIRRF_04, FXIRRF_05, ALIQIRRF_01, ALIQIRRF_02, ALIQIRRF_03, ALIQIRRF_04, ALIQIRRF_05, DEDIRRF_01, " &
"DEDIRRF_02, DEDIRRF_03, DEDIRRF_04, DEDIRRF_05, TETOIR, MINIR, MINIMO_IR, DEDIRDEP, SALMIN, SAL_ESPOSA, Piso, HMES, " &
"TetoConstitucional, Rescisao, INITEMPSERV, ADIC_SOB, FimTempServ, HOLERITH, Recibo, Assinatura, dataassinatura, " &
"dt_nasc_carga_horaria_mensal, FaixaSalarial, PARTE6, PorcSextaParte, Anuenio, AnuenioTempAnt, LimiteAnuenio, " &
"AnuenioFaltas, DiasAuxDoencaRPPS, DiasAuxDoencaRGPS, AuxDoenca, AuxDoencaIntegral, licenca_saude, dias_trabalhados, " &
"prim15DiaNaoTrib, Topo, MARG, vrp, vrvp, vrpc, vrv, CalcFcProp, cargahorariadiferente, MsgSaldoNegativo, MsgLancFixo, " &
"DevolverINSS13, QtdQuinquenio " &
"FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes")

            Dim eve As New With {.Empresa = [Shared].Empresa, .Ano = [Shared].Ano, .Mes = [Shared].Mes}

            Dim List = banco.Query(Of Entidade)(query, eve).FirstOrDefault()
            Return List


        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function


    Public Function GetEntidade(empresa As Integer) As Model.Entidade

        Try

            Dim query As String
            ' Includes DataSegregacao but not DataTetoFMSINSS, which stays at its default in an
            ' Entidade loaded here.
            query = ("SELECT CODEMP, NOMEMP, CNPJ, SMTAB_01, SMTAB_02, SMTAB_03, SMTAB_04, ALIQTAB_01, ALIQTAB_02, ALIQTAB_03, " &
"ALIQTAB_04, DeduINSS_01, DeduINSS_02, DeduINSS_03, DeduINSS_04, FXSALFAM_01, FXSALFAM_02, SALFAM_01, SALFAM_02, " &
"SALFAM_EST1, SALFAM_EST2, REFER, REFER2, TETO_FMSS, RppsAcimaTeto, TetoFMSINSS, PERC_FMSS, FXIRRF_01, FXIRRF_02, " &
"FXIRRF_03, FXIRRF_04, FXIRRF_05, ALIQIRRF_01, ALIQIRRF_02, ALIQIRRF_03, ALIQIRRF_04, ALIQIRRF_05, DEDIRRF_01, " &
"DEDIRRF_02, DEDIRRF_03, DEDIRRF_04, DEDIRRF_05, TETOIR, MINIR, MINIMO_IR, DEDIRDEP, SALMIN, SAL_ESPOSA, Piso, HMES, " &
"TetoConstitucional, Rescisao, INITEMPSERV, ADIC_SOB, FimTempServ, HOLERITH, Recibo, Assinatura, dataassinatura, " &
"dt_nasc_carga_horaria_mensal, FaixaSalarial, PARTE6, PorcSextaParte, Anuenio, AnuenioTempAnt, LimiteAnuenio, " &
"AnuenioFaltas, DiasAuxDoencaRPPS, DiasAuxDoencaRGPS, AuxDoenca, AuxDoencaIntegral, licenca_saude, dias_trabalhados, " &
"prim15DiaNaoTrib, Topo, MARG, vrp, vrvp, vrpc, vrv, CalcFcProp, cargahorariadiferente, MsgSaldoNegativo, MsgLancFixo, " &
"DevolverINSS13, QtdQuinquenio, DataSegregacao " &
"FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes")

            ' Only the company comes from the argument; year and month still come from [Shared],
            ' so a company with no row for the current period gives Nothing.
            Dim eve As New With {.Empresa = empresa, .Ano = [Shared].Ano, .Mes = [Shared].Mes}

            Dim List = banco.Query(Of Entidade)(query, eve).FirstOrDefault()
            Return List


        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function


    Public Function VerificaEntidade() As Integer
        Try

            Dim query As String
            ' A count of 0 means no row for the current period; the catch returns Nothing, which
            ' becomes 0 for the Integer return, so an error reads the same as a missing row.
            query = ("SELECT COUNT (*) FROM AFPAI01 " & "WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes")

            Dim eve As New With {.Empresa = [Shared].Empresa, .Ano = [Shared].Ano, .Mes = [Shared].Mes}

            Dim List = banco.Query(Of Integer)(query, eve).SingleOrDefault()
            Return List

        Catch ex As Exception
            MsgBox("Erro ao verificar Entidade!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function


    Public Function VerificaBaseValorItem()
        Try

            Dim query As String
            query = ("SELECT SALMIN FROM AFPAI01 " & "WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes")

            Dim eve As New With {.Empresa = [Shared].Empresa, .Ano = [Shared].Ano, .Mes = [Shared].Mes}

            ' SingleOrDefault gives 0 when no row matches and throws when more than one does,
            ' which the catch also turns into 0; the value is returned as Object because no return
            ' type is declared.
            Dim List = banco.Query(Of Decimal)(query, eve).SingleOrDefault()
            Return List

        Catch ex As Exception
            MsgBox("Erro ao verificar Entidade!", MsgBoxStyle.Information)
            Return 0
        End Try
    End Function


    Public Function Update(ByVal entidade As Model.Entidade) As Boolean
        Try
            ' DynamicParameters built from the entity exposes each of its public properties as a
            ' parameter by name, so every @name in the SET list must exist as a property on
            ' Entidade.
            Dim parametros As New DynamicParameters(entidade)
            ' The key uses separate Filtro names taken from [Shared], so the row written is the
            ' current period's row whatever company code the entity holds, and CODEMP itself is
            ' never changed.
            parametros.Add("FiltroEmpresa", [Shared].Empresa)
            parametros.Add("FiltroAno", [Shared].Ano)
            parametros.Add("FiltroMes", [Shared].Mes)

            ' TamanhoFonte and DATA are written here although none of the reads in this class
            ' select them, so their stored values are replaced by whatever the caller set on the
            ' entity.
            banco.Execute("UPDATE AFPAI01 SET NOMEMP = @NOMEMP, CNPJ = @CNPJ, " &
                 "SMTAB_01 = @SMTAB_01, SMTAB_02 = @SMTAB_02, SMTAB_03 = @SMTAB_03, SMTAB_04 = @SMTAB_04, ALIQTAB_01 = @ALIQTAB_01, " &
                 "ALIQTAB_02 = @ALIQTAB_02, ALIQTAB_03 = @ALIQTAB_03, ALIQTAB_04 = @ALIQTAB_04, DeduINSS_01 = @DeduINSS_01, " &
                 "DeduINSS_02 = @DeduINSS_02, DeduINSS_03 = @DeduINSS_03, DeduINSS_04 = @DeduINSS_04, FXSALFAM_01 = @FXSALFAM_01, " &
                 "FXSALFAM_02 = @FXSALFAM_02, SALFAM_01 = @SALFAM_01, SALFAM_02 = @SALFAM_02, " &
                 "SALFAM_EST1 = @SALFAM_EST1, SALFAM_EST2 = @SALFAM_EST2, refer = @refer, refer2 = @refer2, " &
                 "TETO_FMSS = @TETO_FMSS, RppsAcimaTeto = @RppsAcimaTeto, TetoFMSINSS = @TetoFMSINSS, PERC_FMSS = @PERC_FMSS, " &
                 "FXIRRF_01 = @FXIRRF_01, FXIRRF_02 = @FXIRRF_02, FXIRRF_03 = @FXIRRF_03, FXIRRF_04 = @FXIRRF_04, " &
                 "ALIQIRRF_01 = @ALIQIRRF_01, ALIQIRRF_02 = @ALIQIRRF_02, ALIQIRRF_03 = @ALIQIRRF_03, ALIQIRRF_04 = @ALIQIRRF_04, " &
                 "ALIQIRRF_05 = @ALIQIRRF_05, DEDIRRF_01 = @DEDIRRF_01, DEDIRRF_02 = @DEDIRRF_02, DEDIRRF_03 = @DEDIRRF_03, " &
                 "DEDIRRF_04 = @DEDIRRF_04, DEDIRRF_05 = @DEDIRRF_05, TETOIR = @TETOIR, MINIR = @MINIR, MINIMO_IR = @MINIMO_IR, DEDIRDEP = @DEDIRDEP, " &
                 "SALMIN = @SALMIN, SAL_ESPOSA = @SAL_ESPOSA, PISO = @Piso, HMES = @HMES, TetoConstitucional = @TetoConstitucional, " &
                 "Rescisao = @Rescisao, INITEMPSERV = @INITEMPSERV, ADIC_SOB = @ADIC_SOB, FimTempServ = @FimTempServ, " &
                 "HOLERITH = @HOLERITH, Recibo = @Recibo, Assinatura = @Assinatura, dataassinatura = @dataassinatura, " &
                 "dt_nasc_carga_horaria_mensal = @dt_nasc_carga_horaria_mensal, FaixaSalarial = @FaixaSalarial, " &
                 "PARTE6 = @PARTE6, PorcSextaParte = @PorcSextaParte, ANUENIO = @Anuenio, " &
                 "AnuenioTempAnt = @AnuenioTempAnt, LimiteAnuenio = @LimiteAnuenio, AnuenioFaltas = @AnuenioFaltas, " &
                 "DiasAuxDoencaRPPS = @DiasAuxDoencaRPPS, DiasAuxDoencaRGPS = @DiasAuxDoencaRGPS, AuxDoenca = @AuxDoenca, " &
                 "AuxDoencaIntegral = @AuxDoencaIntegral, licenca_saude = @licenca_saude, dias_trabalhados = @dias_trabalhados, " &
                 "prim15DiaNaoTrib = @prim15DiaNaoTrib, Topo = @Topo, MARG = @MARG, vrp = @vrp, vrvp = @vrvp, vrpc = @vrpc, " &
                 "vrv = @vrv, CalcFcProp = @CalcFcProp, " &
                 "cargahorariadiferente = @cargahorariadiferente, MsgSaldoNegativo = @MsgSaldoNegativo, " &
                 "MsgLancFixo = @MsgLancFixo, DevolverINSS13 = @DevolverINSS13, " &
                 "TamanhoFonte = @TamanhoFonte, DATA = @DATA, QtdQuinquenio = @QtdQuinquenio, " &
                 "DataSegregacao = @DataSegregacao, " &
                 " DataTetoFMSINSS= @DataTetoFMSINSS" &
                 " WHERE CODEMP = @FiltroEmpresa AND ANO = @FiltroAno AND MES = @FiltroMes", parametros)
            ' The affected-row count is not checked, so True means only that no exception
            ' occurred; a period with no matching row still yields True.
            Return True
        Catch x As Exception
            ' Any failure, such as a missing parameter or a type mismatch, is swallowed and
            ' returned as False with no message.
            Return False
        End Try
    End Function

End Class
