' Loads the company's payroll settings row from AFPAI01 for the company, year and month held in
' [Shared], and updates its company name. GetLast maps the table's short column names onto Empresa
' properties through AS aliases, covering salary tables, IRRF brackets, family allowance bands,
' service-time rules and sick-leave settings. Update writes back only the name, using the same
' three-part key, so every other setting read by GetLast is left as stored.
Imports Dapper
Public Class EmpresaBusiness
    Inherits Connection

    Public Function GetLast() As Empresa
        Try
            ' Columns without an alias, such as SMTAB_01 or TetoConstitucional, map by their own
            ' name, so each Empresa property must match either an alias or a column name or it
            ' keeps its default value.
            Dim empresa As Empresa = banco.Query(Of Empresa)("SELECT NOMEMP AS RAZAOSOCIAL, adic_sob AS AdicionalSobrepoe, CalcFcProp AS CalculaComissionadaProporcional, " &
                                                        "licenca_saude AS LicencaSaude, dias_trabalhados AS DiasTrabalhados, TetoConstitucional, DiasAuxDoencaRPPS, " &
                                                        "DiasAuxDoencaRGPS, MsgSaldoNegativo AS MensagemSaldoNegativo, MsgLancFixo AS MensagemLancamentoFixo, SMTAB_01, SMTAB_02, " &
                                                        "SMTAB_03, SMTAB_04, ALIQTAB_01, ALIQTAB_02, ALIQTAB_03, ALIQTAB_04, DEDUINSS_01, DEDUINSS_02, DEDUINSS_03, DEDUINSS_04, " &
                                                        "Teto_Fmss, cargahorariadiferente, AuxDoencaIntegral AS AuxilioDoencaIntegral, AuxDoenca AS AuxilioDoenca, HMES AS HorasMensais, " &
                                                        "AnuenioTempAnt AS AnuenioTempoAnterior, limiteanuenio, INITEMPSERV AS InicioTempoServico, FXSALFAM_01 AS FaixaSalarioFamilia01, " &
                                                        "FXSALFAM_02 AS FaixaSalarioFamilia02, SALFAM_01 AS SalarioFamilia01, SALFAM_02 AS SalarioFamilia02, PARTE6 AS SextaParteAnos, " &
                                                        "PORCSEXTAPARTE AS SextaPartePorcentagem, SALFAM_EST1 AS SalarioFamiliaEstatutario1, SALFAM_EST2 AS SalarioFamiliaEstatutario2, " &
                                                        "REFER AS ReferenciaSalarioFamilia, REFER2 AS ReferenciaSalarioFamilia2, AnuenioFaltas, ANUENIO, PERC_FMSS AS PorcentagemFMSS, RPPSAcimaTeto, " &
                                                        "Teto_FMSS AS TetoFMSS, MINIR AS DescontoAcima65Anos, DEDIRDEP AS DeducaoPorDependente, TETOIR AS TetoIRRF, Minimo_IR AS MinimoIRRF, " &
                                                        "FXIRRF_01 AS FaixaIRRF01, ALIQIRRF_01 AS AliquotaIRRF01, DEDIRRF_01 AS DeducaoIRRF01, FXIRRF_02 AS FaixaIRRF02, ALIQIRRF_02 AS AliquotaIRRF02, " &
                                                        "DEDIRRF_02 AS DeducaoIRRF02, FXIRRF_03 AS FaixaIRRF03, ALIQIRRF_03 AS AliquotaIRRF03, DEDIRRF_03 AS DeducaoIRRF03, " &
                                                        "FXIRRF_04 AS FaixaIRRF04, ALIQIRRF_04 AS AliquotaIRRF04, DEDIRRF_04 AS DeducaoIRRF04, FXIRRF_05 AS FaixaIRRF05, ALIQIRRF_05 AS AliquotaIRRF05, " &
                                                        "DEDIRRF_05 AS DeducaoIRRF05, TetoFMSINSS, FimTempServ as FimTempoServico, DevolverINSS13, Prim15DiaNaoTrib, DataTetoFMSINSS " &
                                                       "FROM AFPAI01 WHERE CODEMP = @EMPRESA AND ANO = @ANO AND MES = @MES ORDER BY RAZAOSOCIAL DESC ",
                                                       New With {Key .EMPRESA = [Shared].Empresa, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes}).FirstOrDefault
            ' When several rows share the key, ORDER BY RAZAOSOCIAL DESC makes FirstOrDefault pick
            ' the one whose name sorts last; with no row the result is Nothing.
            Return empresa

        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbInformation)
            ' Nothing here covers both a month with no settings row and a failed query.
            Return Nothing
        End Try

    End Function

    Public Function Update(razaoSocial As String) As Boolean

        Try
            ' Only NOMEMP changes, and only for the current company, year and month, so other
            ' months keep their own name; the call returns True even if no row matches.
            banco.Execute("UPDATE AFPAI01 SET NOMEMP = @RAZAOSOCIAL WHERE CODEMP = @EMPRESA AND ANO = @ANO AND MES = @MES",
                        New With {Key .empresa = [Shared].Empresa, Key .ano = [Shared].Ano, Key .mes = [Shared].Mes, Key .razaoSocial = razaoSocial})
            Return True

        Catch ex As Exception
            ' Errors are not shown to the user, so the caller only sees False.
            Return False

        End Try

    End Function

End Class
