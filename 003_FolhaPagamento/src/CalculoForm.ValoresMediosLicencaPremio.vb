' Computes the averages that an employee's licença prêmio pay rests on for the current competence
' month, and stores one average per qualifying variable in the media table. ValoresMediosLP first
' clears the employee's stored averages. It then takes each V, H or P movement item and finds the
' licença entry paid in [Shared].Mes/[Shared].Ano. From that entry it derives a year/month
' acquisition period. Values, hours or a reference amount falling inside that period are taken
' from the monthly calculation history and spread over 60 months; the result is inserted and added
' to ValorMediaLicencaPremio, which ends as the sum for the items processed.
Imports Business

Partial Class CalculoForm
    Inherits System.Windows.Forms.Form

    'incluido em 28/08/2012
    'caso contrário nao faz movmemnto
    ':S FAZ MOVIMENTO
    ':N NAO FAZ MOVIMENTO
    'enviar msg ao usuario INTEGER = 0
    Sub ValoresMediosLP(ByVal funcionarioAtual As Funcionario)
        ' Reset so the total holds only this run's averages; every branch below adds its item's
        ' value to it.
        ValorMediaLicencaPremio = 0
        Dim valorAux As Decimal
        valorAux = 0
        Dim valorReferencia As Decimal
        valorReferencia = 0
        Dim valorTotal As Decimal
        valorTotal = 0

        'incluido em 28/08/2012 para excluir todos registros da Media da TB_MEDIALP independentemente de mes e ano pois pode haver variaveis com mesma codigo que nao fazem parte
        'as variaveis com codigos padrao para LP
        result = New TbMedialpBusiness().Delete(funcionarioAtual.Codigo)

        ' Set to "S" before any item is processed, so it stays "S" even when the loop returns
        ' early.
        CalculouMediaLP = "S"

        ' Only V, H and P items get an average; items with any other flag are left out.
        Dim itemList2 = (From x In itemList
                        Where x.VariavelLicencaPremio = "V" Or x.VariavelLicencaPremio = "H" Or x.VariavelLicencaPremio = "P").ToList()

        For Each item In itemList2
            Dim Pecunial As Integer
            Dim DataInicioAquisitivo As String
            Dim DataFimAquisitivo As String
            Dim DataFimCorreta As Date
            Dim DataFim As Date
            Dim DataFimComAno As String
            Dim DataFimComAno2 As Date
            Dim CalculoMensal As List(Of Business.Calculo)

            ' The licença list is fetched again for every item; the first entry whose
            ' DataPagamento falls in the competence month and year is used.
            Dim MaxLP As LicencaPremioLancamento = (New LicencaPremioLancamentoBusiness().List(funcionarioAtual.Codigo)).Where(Function(x) Month(x.DataPagamento) = [Shared].Mes And Year(x.DataPagamento) = [Shared].Ano).FirstOrDefault()

            ' This is a Return, not a skip: later items get no average, while averages already
            ' inserted for earlier items stay in the table and in ValorMediaLicencaPremio.
            If (MaxLP Is Nothing) Then
                InconsistenciaCalculo += 1
                calculoTextBox.Text += vbCrLf + "Há lançamento de licença prêmio na digitação de movimento e não foram encontrados lançamentos no controle de licença prêmio com data de pagamento para competência atual. A licença do funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & " não serão calculadas corretamente." + vbCrLf
                Return
            End If

            Dim MesInicio As Integer = Month(MaxLP.AquisitivoInicial)
            Dim anoInicio As Integer = Year(MaxLP.AquisitivoInicial)
            Dim MesFim As Integer = Month(MaxLP.AquisitivoFinal)
            Dim AnoFim As Integer = Year(MaxLP.AquisitivoFinal)

            Pecunial = MaxLP.Pecunia
            ' Builds yyyyMM text, e.g. year 2015 and month 3 give "201503".
            DataInicioAquisitivo = anoInicio & Format(MesInicio, "00")
            DataFimAquisitivo = AnoFim & Format(MesFim, "00")

            DataFimCorreta = MaxLP.AquisitivoFinal
            ' Adding one month, taking the 1st of that month and stepping back one day gives the
            ' last day of AquisitivoFinal's month, e.g. 15/03/2020 gives 15/04/2020, then
            ' "01/04/2020", then 31/03/2020.
            DataFim = DateAdd("M", 1, DataFimCorreta)
            DataFimComAno = "01" & "/" & Format(Month(DataFim), "00") & "/" & Year(DataFim)
            ' The "dd/MM/yyyy" text is converted to Date implicitly, so it relies on the current
            ' culture reading the day first.
            DataFimComAno2 = DateAdd("D", -1, DataFimComAno)

            CalculoMensal = (New CalculoBusiness).GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
            ' The end month is kept only when AquisitivoFinal is the last day of its month;
            ' otherwise it steps back one month. Example: 15/03/2020 ends the period in 02/2020,
            ' and 10/01/2021 wraps to 12/2020.
            If DataFimComAno2 = DataFimCorreta Then
            Else
                If MesFim = 1 Then
                    MesFim = 12
                    AnoFim = AnoFim - 1
                Else
                    MesFim = MesFim - 1
                End If
            End If

            If item.VariavelLicencaPremio = "V" Then
                valorTotal = 0
                If CalculoMensal.Count > 0 Then
                    ' AndAlso binds tighter than OrElse, so this is an inclusive year/month range.
                    ' Example: 03/2015 to 02/2020 keeps exactly 60 months. Only code 40 values are
                    ' summed here.
                    valorTotal = (From c In CalculoMensal
                            Where (c.Ano > anoInicio OrElse c.Ano = anoInicio AndAlso c.Mes >= MesInicio) AndAlso (c.Ano < AnoFim OrElse c.Ano = AnoFim AndAlso c.Mes <= MesFim) AndAlso c.Codigo = 40).Sum(Function(c) c.Valor) 'SOMA DIFERENCA BASE INSS - V
                End If

                Dim codAux As String
                ' Takes the Movimento of the first registration whose Tipo contains "04"; codAux
                ' is Nothing if none matches.
                codAux = (New MovimentoCadastroBusiness().List().Where(Function(x) x.Tipo.Contains("04")).Select(Function(x) x.Movimento)).FirstOrDefault()

                valorTotal += (From c In CalculoMensal
                        Where (c.Ano > anoInicio OrElse c.Ano = anoInicio AndAlso c.Mes >= MesInicio) AndAlso (c.Ano < AnoFim OrElse c.Ano = AnoFim AndAlso c.Mes <= MesFim) AndAlso c.Codigo = codAux).Sum(Function(c) c.Valor) 'SOMA DIFERENCA INSS - V

                ' Nothing is inserted for a V item whose in-period total is zero or negative.
                If valorTotal > 0 Then

                    contar = (From c In CalculoMensal
                            Where (c.Ano > anoInicio OrElse c.Ano = anoInicio AndAlso c.Mes >= MesInicio) AndAlso (c.Ano < AnoFim OrElse c.Ano = AnoFim AndAlso c.Mes <= MesFim)).Count(Function(c) c.Mes <> 0)
                    ' The divisor is fixed at 60 whatever number of months was found, e.g. a total
                    ' of 12000 gives 200.
                    valorAux = valorTotal / 60
                    ValorMediaLicencaPremio += valorAux

                    result = New TbMedialpBusiness().Insert(funcionarioAtual, item, valorAux) 'MEDIA DE PROVENTOS - NACIONAL

                End If

            ElseIf item.VariavelLicencaPremio = "H" Or item.VariavelLicencaPremio = "1" Then
                Dim totalHoras As Decimal? = 0
                Dim totalHorasAuxilio As Decimal? = 0

                If item.VariavelLicencaPremio = "1" Then

                    Dim mesAquisitivoAuxiliar As Date
                    mesAquisitivoAuxiliar = DateSerial([Shared].Ano, [Shared].Mes - 11, 0)
                    mesAquisitivoAuxiliar = Year(mesAquisitivoAuxiliar) & Format(Month(mesAquisitivoAuxiliar), "0#")

                    totalHoras = (From c In CalculoMensal
                                 Where c.Ano & c.Mes >= mesAquisitivoAuxiliar).Sum(Function(c) c.Horas)

                    totalHorasAuxilio = (From a In New AuxilioDoencaBusiness().GetAnual(funcionarioAtual.Codigo, item.Codigo)
                                        Where a.Ano & a.Mes >= mesAquisitivoAuxiliar).Sum(Function(a) a.Horas)

                ElseIf item.VariavelLicencaPremio = "H" Then

                    ' A missing or zero ValorReferencia both lead to the hours-based path below.
                    If item.ValorReferencia Is Nothing OrElse item.ValorReferencia = 0 Then
                        valorReferencia = 0
                    Else : valorReferencia = item.ValorReferencia
                    End If
                    If valorReferencia > 0 Then

                        DataInicioAquisitivo = anoInicio & Format(MesInicio, "00")
                        DataFimAquisitivo = AnoFim & Format(MesFim, "00")

                        DataFimCorreta = MaxLP.AquisitivoFinal
                        DataFim = DateAdd("M", 1, DataFimCorreta)
                        DataFimComAno = "01" & "/" & Format(Month(DataFim), "00") & "/" & Year(DataFim)
                        DataFimComAno2 = DateAdd("D", -1, DataFimComAno)
                        ' Restarts from the raw AquisitivoFinal month, so the one-month step-back
                        ' already applied above is not applied twice.
                        MesFim = Month(MaxLP.AquisitivoFinal)
                        AnoFim = Year(MaxLP.AquisitivoFinal)

                        If DataFimComAno2 = DataFimCorreta Then
                        Else
                            If MesFim = 1 Then
                                MesFim = 12
                                AnoFim = AnoFim - 1
                            Else
                                MesFim = MesFim - 1
                            End If
                        End If

                        ' Counts in-period rows with a nonzero Mes, not distinct months, so two
                        ' rows in one month count twice.
                        contar = (From c In CalculoMensal
                                Where (c.Ano > anoInicio OrElse c.Ano = anoInicio AndAlso c.Mes >= MesInicio) AndAlso (c.Ano < AnoFim OrElse c.Ano = AnoFim AndAlso c.Mes <= MesFim)).Count(Function(c) c.Mes <> 0)
                        ' Example: 48 rows and a reference of 600 give 48 * (600 / 60) = 480.
                        valorAux = (contar * (valorReferencia / 60))
                        ValorMediaLicencaPremio += valorAux
                        ' Jumps into the If block below to reuse the insert, skipping the hours
                        ' calculation and its totalHoras test.
                        GoTo GravaMedia
                    End If

                    ' Recomputed from the raw AquisitivoFinal for the same reason as in the
                    ' reference path, since the outer adjustment already moved MesFim.
                    DataFimCorreta = MaxLP.AquisitivoFinal
                    DataFim = DateAdd("M", 1, DataFimCorreta)
                    DataFimComAno = "01" & "/" & Format(Month(DataFim), "00") & "/" & Year(DataFim)
                    DataFimComAno2 = DateAdd("D", -1, DataFimComAno)
                    MesFim = Month(MaxLP.AquisitivoFinal)
                    AnoFim = Year(MaxLP.AquisitivoFinal)

                    If DataFimComAno2 = DataFimCorreta Then
                    Else
                        If MesFim = 1 Then
                            MesFim = 12
                            AnoFim = AnoFim - 1
                        Else
                            MesFim = MesFim - 1
                        End If
                    End If

                    DataInicioAquisitivo = anoInicio & Format(MesInicio, "00")
                    DataFimAquisitivo = AnoFim & Format(MesFim, "00")
                    Pecunial = MaxLP.Pecunia

                    ' Hours from the monthly calculation history inside the acquisition period.
                    totalHoras = (From c In CalculoMensal
                                 Where (c.Ano > anoInicio OrElse c.Ano = anoInicio AndAlso c.Mes >= MesInicio) AndAlso (c.Ano < AnoFim OrElse c.Ano = AnoFim AndAlso c.Mes <= MesFim)).Sum(Function(c) c.Horas)

                    ' Hours from the annual auxílio-doença records in the same period are added to
                    ' the history hours below.
                    totalHorasAuxilio = (From a In New AuxilioDoencaBusiness().GetAnual(funcionarioAtual.Codigo, item.Codigo)
                                         Where (a.Ano > anoInicio OrElse a.Ano = anoInicio AndAlso a.Mes >= MesInicio) AndAlso (a.Ano < AnoFim OrElse a.Ano = AnoFim AndAlso a.Mes <= MesFim)).Sum(Function(a) a.Horas)

                End If
                If totalHoras > 0 Or totalHorasAuxilio > 0 Then
                    ' When totalHorasAuxilio is Nothing the average hours are zero, even if
                    ' totalHoras is positive.
                    Dim horasMedias As Decimal = If(totalHorasAuxilio.HasValue, (totalHoras + totalHorasAuxilio) / 60, 0)
                    BASE_DE_CALCULO(funcionarioAtual, item)
                    Dim valorHora As Decimal? = 0
                    ' The hour value is Base divided by HRAS, read after BASE_DE_CALCULO runs. It
                    ' stays 0 when HRAS is 0. Example: 3000 / 200 = 15, and 1200 hours / 60 = 20,
                    ' so the average is 300.
                    If HRAS <> 0 Then valorHora = Base / HRAS
                    valorAux = valorHora * horasMedias
                    ValorMediaLicencaPremio += valorAux
                    'Grava médias
GravaMedia:
                    ' Reached both by falling through from the hours path and by the GoTo from the
                    ' reference path.
                    result = New TbMedialpBusiness().Insert(funcionarioAtual, item, valorAux)
                End If
            ElseIf item.VariavelLicencaPremio = "P" Then
                'PECÚNIA
                DataFimCorreta = MaxLP.AquisitivoFinal
                ' Recomputes the period end from the raw AquisitivoFinal, as in the H branch.
                DataFim = DateAdd("M", 1, DataFimCorreta)
                DataFimComAno = "01" & "/" & Format(Month(DataFim), "00") & "/" & Year(DataFim)
                DataFimComAno2 = DateAdd("D", -1, DataFimComAno)
                MesFim = Month(MaxLP.AquisitivoFinal)
                AnoFim = Year(MaxLP.AquisitivoFinal)

                If DataFimComAno2 = DataFimCorreta Then
                Else
                    If MesFim = 1 Then
                        MesFim = 12
                        AnoFim = AnoFim - 1
                    Else
                        MesFim = MesFim - 1
                    End If
                End If

                ' Fetched again with both flags True and sorted newest first, so FirstOrDefault
                ' below picks the latest month's Valor.
                CalculoMensal = (New CalculoBusiness).GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, True, True, 0, 0, 0, Nothing, Nothing).OrderByDescending(Function(x) x.Ano).ThenByDescending(Function(x) x.Mes).ToList()
                If CalculoMensal.Count > 0 Then

                    valorReferencia = CalculoMensal.FirstOrDefault().Valor

                Else
                    ' With no history, the reference is zero, so the average inserted below is
                    ' zero.
                    valorReferencia = 0

                End If

                ' Counts in-period rows of this refetched list, not of the list used by the other
                ' branches.
                contar = (From c In CalculoMensal
                         Where (c.Ano > anoInicio OrElse c.Ano = anoInicio AndAlso c.Mes >= MesInicio) AndAlso
                                (c.Ano < AnoFim OrElse c.Ano = AnoFim AndAlso c.Mes <= MesFim)).Count(Function(c) c.Mes <> 0)

                ' A full 60 rows pays the whole reference; otherwise it is prorated, e.g. 36 rows
                ' of a 3000 reference give 1800.
                If contar = 60 Then
                    valorAux = valorReferencia
                Else
                    valorAux = contar * (valorReferencia / 60)
                End If
                ValorMediaLicencaPremio += valorAux
                ' Inserted even when zero, unlike the V and H branches.
                result = New TbMedialpBusiness().Insert(funcionarioAtual, item, valorAux)
            End If

        Next
    End Sub

End Class
