Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Business
Imports System.Management

Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Works out ItemLanc, the item number of the entry being edited for period start ai and
    ''' vacation start GI. VerificaSaldoC, AtualizaSaldoC and VerificaSaldoN leave that item out of
    ''' their Gozo and Pecunia sums with "item &lt;&gt; ItemLanc", so this must run first for the
    ''' same period. Any exception is swallowed and leaves ItemLanc unchanged. The function returns
    ''' no value; its result is the field.
    ''' </summary>
    Public Function SelecionaItemC(ai As String, GI As String)
        Try
            ' An entry already on file for this period and vacation start keeps its own Item.
            ' Quotes in ai and GI are doubled; company, firm and codigo go in as bare numbers.
            Dim valida = (New FeriasLancamentoBusiness).FeriasLancamentoList("SELECT * FROM TbControleFeriasLancamento WHERE CODEMP = " & [Shared].Empresa & " And CODFIRMA = " & [Shared].Firma & " And chapa = " & codigo & " And AQUISITIVOINICIAL = '" & Replace(ai, "'", "''") & "' and GozoInicial = '" & Replace(GI, "'", "''") & "'")

            If valida.Count = 0 Then
                ' Only a new entry gets here. The period's largest Item is read so the new one can
                ' follow it.
                Dim validaN As List(Of FeriasLancamento) = (New FeriasLancamentoBusiness).FeriasLancamentoList("SELECT max(Item) FROM TbControleFeriasLancamento WHERE CODEMP = " & [Shared].Empresa & " And CODFIRMA = " & [Shared].Firma & " And chapa = " & codigo & " And AQUISITIVOINICIAL = '" & Replace(ai, "'", "''") & "'")
                ' An aggregate with no matching rows still yields one row whose value is empty,
                ' which the Else turns into 1. Example: items 1 and 2 on file give ItemLanc = 3;
                ' none on file gives 1.
                If Not IsNothing(validaN(0).Item) Then
                    ItemLanc = validaN(0).Item + 1
                Else
                    ItemLanc = 1
                End If
            Else
                ItemLanc = valida(0).Item
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Computes SaldoC, the days still free in period dti (text in MM/dd/yyyy). Other entries and
    ''' the collective gozo and pecunia typed on the form are taken off the allowance, and the
    ''' collective gozo is then added back. Any exception ends the method silently and leaves SaldoC
    ''' as it was. Without a ControleFerias row for the period, no absence bracket or sick-pay days
    ''' apply, so the full 30 days are used.
    ''' </summary>
    Public Function VerificaSaldoC(ByVal dti As String, ByVal dtf As String, Chapa As Long)
        Try

            ' DataIni is a form field shared with AtualizaSaldoC and VerificaSaldoN. Each call
            ' overwrites it.
            DataIni = Date.ParseExact(dti, "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)

            ' Sums gozo and pecunia over the period's other entries. ItemLanc is left out so the
            ' entry being edited is not counted together with the values typed on the form.
            Dim FeriasLanc As FeriasLancamento = (New FeriasLancamentoBusiness).VerificaSaldoGozoPecunia("select sum(Gozo) ,sum(Pecunia) from TbControleFeriaslancamento where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & Chapa & " and aquisitivoinicial = '" & dti & "' and item <> " & ItemLanc & "")
            ' Reads the period's stored unjustified absences and leave days (kept up by
            ' ATUALIZA_FALTAS) and its end date, which bounds the sick-pay search below.
            Dim ObjControleFerias As ControleFerias = (New ControleFeriasBusiness).VerificaContFerias("select FaltasInjustificadas, Afastado, Saldo, AquisitivoFinal from ControleFerias where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & Chapa & " and aquisitivoinicial = '" & dti & "'")
            ' Picks sick-pay leaves (motives 10, 20, 40 with Ferias = 2) that span the whole
            ' period, start inside it or return inside it. With no ControleFerias row there is no
            ' end date, so an empty list is used.
            Dim ListaAfastamentoControleFerias As List(Of Afastamento) = If(ObjControleFerias Is Nothing, New List(Of Afastamento), (New AfastamentoBusiness).VerificaAuxilioControleFerias("SELECT * FROM afpai99 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND Ferias = 2 AND ( CODMOT = 10 OR CODMOT = 20 OR CODMOT = 40 ) AND (( inicio < '" & dti & "' AND retorno > '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' ) OR ( inicio BETWEEN '" & dti & "' AND '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' ) OR ( retorno BETWEEN '" & dti & "' AND '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' )) ORDER BY codigo"))

            Dim SomaDias As Integer = 0
            ' The start date goes through a dd/MM/yyyy string and back to Date. It is therefore
            ' read back under the current culture's date order.
            Dim DataFixaDeInicio As Date = Format(DataIni, "dd/MM/yyyy")
            Dim DI
            Dim DF
            For Each Afastamento In ListaAfastamentoControleFerias

                ' Counts only leaves that start by the period end and are either still open or
                ' return after the period start.
                If Afastamento.Inicio <= ObjControleFerias.Aquisitivofinal And (IsNothing(Afastamento.Retorno) Or Afastamento.Retorno > DataFixaDeInicio) Then
                    ' A leave that began before the period is clipped to the period start.
                    If Afastamento.Inicio < Format(DataFixaDeInicio, "dd/MM/yyyy") Then
                        DI = DataFixaDeInicio
                    Else
                        DI = Afastamento.Inicio
                    End If

                    ' An open leave, or one returning after the period, is clipped to the period
                    ' end.
                    If Afastamento.Retorno > ObjControleFerias.Aquisitivofinal Or IsNothing(Afastamento.Retorno) Then
                        DF = ObjControleFerias.Aquisitivofinal
                    Else
                        DF = Afastamento.Retorno
                    End If

                    ' DateDiff("d") counts the days between the clipped dates without adding one.
                    ' A leave from the 1st to the 10th adds 9.
                    SomaDias = SomaDias + DateDiff("d", DI, DF)

                End If
            Next


            'CALCULA  A QUANTIDADE DE DIAS QUE ELE TEM DE FERIAS, SUBTRAINDO AS FALTAS INJUSTIFICADAS
            Dim DiasDeProEporAfastamento = 30
            ' The sick-pay days are taken off the stored leave days before the brackets apply. The
            ' brackets use unjustified absences plus the remaining leave days: up to 5 keeps 30, 6
            ' to 14 gives 24, 15 to 23 gives 18, and 24 to 32 gives 12. Example: 4 absences and 10
            ' leave days with none from sick pay total 14, giving 24.
            If Not IsNothing(ObjControleFerias) Then
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 6 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 14 Then
                    DiasDeProEporAfastamento = 24
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 15 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 23 Then
                    DiasDeProEporAfastamento = 18
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 24 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 32 Then
                    DiasDeProEporAfastamento = 12
                End If
                ' Above 32, company 39 keeps 7 days and every other company gets 0.
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) > 32 And [Shared].Empresa = 39 Then
                    DiasDeProEporAfastamento = 7
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) > 32 And [Shared].Empresa <> 39 Then
                    DiasDeProEporAfastamento = 0
                End If
                ' This check runs last, so more than 180 sick-pay days zero the allowance whatever
                ' the absence bracket.
                If SomaDias > 180 Then
                    DiasDeProEporAfastamento = 0
                End If
            End If

            ' Balance is the allowance minus the other entries' gozo and pecunia and the
            ' collective values typed. Example: 30 − (10 + 0 + 10 + 0) = 10.
            Dim ObjSaldo = DiasDeProEporAfastamento - (IIf(Not IsNothing(FeriasLanc.Gozo), FeriasLanc.Gozo, 0) + IIf(Not IsNothing(FeriasLanc.Pecunia), FeriasLanc.Pecunia, 0) + CInt(gozoColetivoTextBox.Text) + CInt(pecuniaColetivoTextBox.Text))
            ' Adding the gozo text to a number converts it numerically under late binding rather
            ' than concatenating it. In the example above, SaldoC = 10 + 10 = 20.
            SaldoC = ObjSaldo + gozoColetivoTextBox.Text

        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Runs the same calculation as VerificaSaldoC for period AqIni and writes the result to the
    ''' ControleFerias row. Gozo and Pecunia become the other entries' totals plus the collective
    ''' values typed. Saldo becomes the remaining days, without the gozo added back.
    ''' </summary>
    Public Function AtualizaSaldoC(Chapa As Integer, DIG As Integer, Optional AqIni As String = "")
        Try
            DataIni = Date.ParseExact(AqIni, "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)

            Dim FeriasLanc As FeriasLancamento = (New FeriasLancamentoBusiness).VerificaSaldoGozoPecunia("select sum(Gozo) ,sum(Pecunia) from TbControleFeriaslancamento where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & Chapa & " and aquisitivoinicial = '" & AqIni & "' and item <> " & ItemLanc & "")
            Dim ObjControleFerias As ControleFerias = (New ControleFeriasBusiness).VerificaContFerias("select FaltasInjustificadas, Afastado, Saldo, AquisitivoFinal from ControleFerias where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & Chapa & " and aquisitivoinicial = '" & AqIni & "'")

            ' Unlike VerificaSaldoC, a missing period row stops here with a message and no 30-day
            ' fallback.
            If IsNothing(ObjControleFerias) Then
                MsgBox("Não foi encontrado período para chapa " & codigo & ".")
                Exit Function
            End If
            Dim ListaAfastamentoControleFerias As List(Of Afastamento) = (New AfastamentoBusiness).VerificaAuxilioControleFerias("SELECT * FROM afpai99 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND Ferias = 2 AND (CODMOT = 10 OR CODMOT = 20 OR CODMOT = 40) AND (( inicio < '" & AqIni & "' AND retorno > '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' ) OR ( inicio BETWEEN '" & AqIni & "' AND '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' ) OR ( retorno BETWEEN '" & AqIni & "' AND '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' )) ORDER BY codigo")

            Dim SomaDias As Integer = 0
            Dim DataFixaDeInicio As Date = Format(DataIni, "dd/MM/yyyy")
            Dim DI
            Dim DF
            For Each Afastamento In ListaAfastamentoControleFerias

                If Afastamento.Inicio <= ObjControleFerias.Aquisitivofinal And (IsNothing(Afastamento.Retorno) Or Afastamento.Retorno > DataFixaDeInicio) Then
                    If Afastamento.Inicio < Format(DataFixaDeInicio, "dd/MM/yyyy") Then
                        DI = DataFixaDeInicio
                    Else
                        DI = Afastamento.Inicio
                    End If

                    If Afastamento.Retorno > ObjControleFerias.Aquisitivofinal Or IsNothing(Afastamento.Retorno) Then
                        DF = ObjControleFerias.Aquisitivofinal
                    Else
                        DF = Afastamento.Retorno
                    End If

                    SomaDias = SomaDias + DateDiff("d", DI, DF)

                End If
            Next


            'CALCULA  A QUANTIDADE DE DIAS QUE ELE TEM DE FERIAS, SUBTRAINDO AS FALTAS INJUSTIFICADAS
            Dim DiasDeProEporAfastamento = 30
            If Not IsNothing(ObjControleFerias) Then
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 6 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 14 Then
                    DiasDeProEporAfastamento = 24
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 15 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 23 Then
                    DiasDeProEporAfastamento = 18
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 24 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 32 Then
                    DiasDeProEporAfastamento = 12
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) > 32 And [Shared].Empresa = 39 Then
                    DiasDeProEporAfastamento = 7
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) > 32 And [Shared].Empresa <> 39 Then
                    DiasDeProEporAfastamento = 0
                End If
                If SomaDias > 180 Then
                    DiasDeProEporAfastamento = 0
                End If
            End If

            ' Same balance as VerificaSaldoC's ObjSaldo. This value is stored as Saldo as it
            ' stands.
            Dim ObjSaldo = DiasDeProEporAfastamento - (IIf(Not IsNothing(FeriasLanc.Gozo), FeriasLanc.Gozo, 0) + IIf(Not IsNothing(FeriasLanc.Pecunia), FeriasLanc.Pecunia, 0) + CInt(gozoColetivoTextBox.Text) + CInt(pecuniaColetivoTextBox.Text))

            ' The text boxes are added numerically under late binding. Example: 10 stored gozo
            ' plus "10" typed gives 20.
            Dim gozo = IIf(Not IsNothing(FeriasLanc.Gozo), FeriasLanc.Gozo, 0) + gozoColetivoTextBox.Text
            Dim pecunia = IIf(Not IsNothing(FeriasLanc.Pecunia), FeriasLanc.Pecunia, 0) + pecuniaColetivoTextBox.Text

            ' The update is keyed by company, firm, employee and period start, so it touches only
            ' this acquisition period.
            Dim Att As Boolean = (New ControleFeriasBusiness).Update("update ControleFerias Set Gozo =  " & gozo & " , Pecunia = " & pecunia & ", Saldo = " & ObjSaldo & " WHERE CODEMP = " & [Shared].Empresa & " And CODFIRMA = " & [Shared].Firma & " And CHAPA = " & Chapa & " And AQUISITIVOINICIAL = '" & AqIni & "'")
            Exit Function

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Performs the same calculation as VerificaSaldoC and leaves its result in SaldoN instead of
    ''' SaldoC. Exceptions are again swallowed, leaving SaldoN unchanged.
    ''' </summary>
    Public Function VerificaSaldoN(ByVal dti As String, ByVal dtf As String, Chapa As Long)
        Try

            DataIni = Date.ParseExact(dti, "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)

            Dim FeriasLanc As FeriasLancamento = (New FeriasLancamentoBusiness).VerificaSaldoGozoPecunia("select sum(Gozo) ,sum(Pecunia) from TbControleFeriaslancamento where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & Chapa & " and aquisitivoinicial = '" & dti & "' and item <> " & ItemLanc & "")
            Dim ObjControleFerias As ControleFerias = (New ControleFeriasBusiness).VerificaContFerias("select FaltasInjustificadas, Afastado, Saldo, AquisitivoFinal from ControleFerias where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & Chapa & " and aquisitivoinicial = '" & dti & "'")

            Dim ListaAfastamentoControleFerias As List(Of Afastamento) = If(ObjControleFerias Is Nothing, New List(Of Afastamento), (New AfastamentoBusiness).VerificaAuxilioControleFerias("SELECT * FROM afpai99 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND Ferias = 2 AND ( CODMOT = 10 OR CODMOT = 20 OR CODMOT = 40 ) AND (( inicio < '" & dti & "' AND retorno > '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' ) OR ( inicio BETWEEN '" & dti & "' AND '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' ) OR ( retorno BETWEEN '" & dti & "' AND '" & Format(ObjControleFerias.Aquisitivofinal, "MM/dd/yyyy") & "' )) ORDER BY codigo"))

            Dim SomaDias As Integer = 0
            Dim DataFixaDeInicio As Date = Format(DataIni, "dd/MM/yyyy")
            Dim DI
            Dim DF
            ' Afastamento is declared as Object, so member access inside the loop is resolved at
            ' run time.
            Dim Afastamento
            For Each Afastamento In ListaAfastamentoControleFerias

                If Afastamento.Inicio <= ObjControleFerias.Aquisitivofinal And (IsNothing(Afastamento.Retorno) Or Afastamento.Retorno > DataFixaDeInicio) Then
                    If CDate(Afastamento.Inicio) < Format(DataFixaDeInicio, "dd/MM/yyyy") Then
                        DI = DataFixaDeInicio
                    Else
                        DI = Afastamento.Inicio
                    End If

                    If IsNothing(Afastamento.Retorno) Or Afastamento.Retorno > ObjControleFerias.Aquisitivofinal Then
                        DF = ObjControleFerias.Aquisitivofinal
                    Else
                        DF = Afastamento.Retorno
                    End If

                    ' As in VerificaSaldoC, the clipped span is counted without the final day.
                    SomaDias = SomaDias + DateDiff("d", DI, DF)

                End If
            Next

            'CALCULA  A QUANTIDADE DE DIAS QUE ELE TEM DE FERIAS, SUBTRAINDO AS FALTAS INJUSTIFICADAS
            Dim DiasDeProEporAfastamento = 30
            If Not IsNothing(ObjControleFerias) Then
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 6 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 14 Then
                    DiasDeProEporAfastamento = 24
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 15 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 23 Then
                    DiasDeProEporAfastamento = 18
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) >= 24 And (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) <= 32 Then
                    DiasDeProEporAfastamento = 12
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) > 32 And [Shared].Empresa = 39 Then
                    DiasDeProEporAfastamento = 7
                End If
                If (ObjControleFerias.FaltasInjustificadas + (ObjControleFerias.Afastado - SomaDias)) > 32 And [Shared].Empresa <> 39 Then
                    DiasDeProEporAfastamento = 0
                End If
                If SomaDias > 180 Then
                    DiasDeProEporAfastamento = 0
                End If
            End If

            Dim ObjSaldo = DiasDeProEporAfastamento - (IIf(Not IsNothing(FeriasLanc.Gozo), FeriasLanc.Gozo, 0) + IIf(Not IsNothing(FeriasLanc.Pecunia), FeriasLanc.Pecunia, 0) + CInt(gozoColetivoTextBox.Text) + CInt(pecuniaColetivoTextBox.Text))
            ' The typed gozo is added back numerically, as for SaldoC.
            SaldoN = ObjSaldo + gozoColetivoTextBox.Text

        Catch ex As Exception
        End Try

    End Function

End Class
