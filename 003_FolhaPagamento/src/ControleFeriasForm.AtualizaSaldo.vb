' Recomputes an employee's vacation balance for one acquisition period and writes it back to
' ControleFerias. It reads the employee number and period start from the form, then loads four
' things: the summed taken and cash-converted days, the period record, the summed days from
' tb_controleferias_cc, and the qualifying leaves. The entitlement comes from absences and leave
' days. That entitlement, less taken and cashed days and plus the cc days, becomes the new Saldo,
' written in one update together with Gozo, Pecunia and can_conv. Any error shows a message box
' rather than propagating.
Imports Business
Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

    Public Function AtualizaSaldo()

        Try
            ' DataIni is a form-level field set first, because every query below filters on
            ' aquisitivoinicial formatted from it as MM/dd/yyyy.
            DataIni = CDate(inicialAquisitivoTextBox.Text)

            ' Invariant culture with Integer style accepts only a plain signed whole number; any
            ' other text throws and is reported by the Catch.
            Dim chapa As Long = Long.Parse(codigoTextBox.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture)

            Dim DataFim As String
            Dim fimf As Date
            Dim inicio As Date
            Dim fim As Date

            DataFim = Format(inicioGozoTextBox.Text, "MM/dd/yyyy")

            Dim ferLancamento As FeriasLancamento
            ferLancamento = (New FeriasLancamentoBusiness()).VerificaSaldoGozoPecunia("select sum(Gozo) ,sum(Pecunia) from TbControleFeriaslancamento where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & chapa & " and aquisitivoinicial = '" & Format(DataIni, "MM/dd/yyyy") & "'")

            Dim contFerias As ControleFerias
            contFerias = (New ControleFeriasBusiness()).VerificaContFerias("select FaltasInjustificadas, Afastado, Saldo, AquisitivoFinal from ControleFerias where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & chapa & " and aquisitivoinicial = '" & Format(DataIni, "MM/dd/yyyy") & "'")

            Dim TbControleFer As Business.TbControleFerias
            TbControleFer = (New TbControleFeriasBusiness()).VerificaSaldoDias("select sum(dias) from tb_controleferias_cc where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & chapa & " and aquisitivoinicial = '" & Format(DataIni, "MM/dd/yyyy") & "'")

            Dim faltaa As New AfastamentoBusiness
            Dim afastamentos As List(Of Business.Afastamento)

            Dim diasAfa As Integer = 0
            ' A leave counts only if it has Ferias = 2 and motive 10, 20 or 40. It must also
            ' overlap the period in one of three ways: it starts before the period and returns
            ' after it, it starts inside the period, or it returns inside the period.
            afastamentos = faltaa.VerificaAuxilioControleFerias("SELECT Inicio,Retorno FROM afpai99 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND Ferias = 2 AND (CODMOT = 10 OR CODMOT = 20 OR CODMOT = 40) AND (( inicio < '" & Format(DataIni, "MM/dd/yyyy") & "' AND retorno > '" & Format(contFerias.Aquisitivofinal, "MM/dd/yyyy") & "' ) OR ( inicio BETWEEN '" & Format(DataIni, "MM/dd/yyyy") & "' AND '" & Format(contFerias.Aquisitivofinal, "MM/dd/yyyy") & "' ) OR ( retorno BETWEEN '" & Format(DataIni, "MM/dd/yyyy") & "' AND '" & Format(contFerias.Aquisitivofinal, "MM/dd/yyyy") & "' )) ORDER BY codigo")
            'define uma variável para receber o total de dias de afastamento
            diasAfa = 0

            'define uma variável para receber a data inicial de ferias
            fim = Format(DataIni, "dd/MM/yyyy")

            'percorre a lista d afastamentos
            For Each faltas As Business.Afastamento In afastamentos

                'verifica se o afastamento ocorre durante o periodo do lancamento de ferias
                Dim blnP As Boolean? = faltas.Inicio <= contFerias.Aquisitivofinal
                ' When Retorno is Nothing, blnC is Nothing too, so the IsNothing test below is
                ' what admits an open-ended leave.
                Dim blnC As Boolean? = faltas.Retorno > fim

                If blnP AndAlso (IsNothing(faltas.Retorno) OrElse blnC) Then
                    ' Clamps the counted start to the period start, so leave days before the
                    ' period are not counted.
                    If faltas.Inicio < Format(fim, "dd/MM/yyyy") Then
                        inicio = fim
                    Else
                        inicio = faltas.Inicio
                    End If
                    Dim dtf As Boolean? = faltas.Retorno > contFerias.Aquisitivofinal
                    ' A leave that is open-ended or returns after the period end is counted only
                    ' up to Aquisitivofinal.
                    If IsNothing(faltas.Retorno) = True OrElse dtf Then
                        fimf = contFerias.Aquisitivofinal
                    Else
                        fimf = faltas.Retorno
                    End If

                    ' DateDiff counts whole days between the dates, excluding the return day. For
                    ' example, a leave from 10/03 returning 20/03 adds 10.
                    diasAfa = diasAfa + DateDiff("d", inicio, fimf)

                End If
            Next

            ''os funcionarios com tempo de afastamento no periodo, inferior a 180 dias
            ''terão 30 dias de direito a ferias
            Dim result2

            result2 = 30

            ' Each band tests FaltasInjustificadas plus Afastado minus diasAfa. For example, 3
            ' unjustified absences plus 20 Afastado minus 10 leave days gives 13, which lands in
            ' the 24-day band. The ranges do not overlap, so at most one band changes result2
            ' before the 180-day check.
            If contFerias IsNot Nothing Then

                'de 06 a 14 faltas, 24 dias de férias
                If contFerias.FaltasInjustificadas + (contFerias.Afastado - diasAfa) >= 06 And contFerias.FaltasInjustificadas + (contFerias.Afastado - diasAfa) <= 14 Then
                    result2 = 24

                End If

                'de 15 a 23 faltas, 18 dias de férias
                If contFerias.FaltasInjustificadas + (contFerias.Afastado - diasAfa) >= 15 And contFerias.FaltasInjustificadas + (contFerias.Afastado - diasAfa) <= 23 Then
                    result2 = 18

                End If

                'de 24 a 32 faltas, 12 dias de férias
                If contFerias.FaltasInjustificadas + (contFerias.Afastado - diasAfa) >= 24 And contFerias.FaltasInjustificadas + (contFerias.Afastado - diasAfa) <= 32 Then
                    result2 = 12
                End If

                'caso a empresa seja a 39, para ficar conforme a legislação
                If contFerias.FaltasInjustificadas + (contFerias.Afastado - diasAfa) > 32 And [Shared].Empresa = 39 Then
                    ' Company 39 keeps 7 days above 32 absences, while all other companies drop to
                    ' 0 below.
                    result2 = 7
                End If

                'acima de 32 faltas não tem direito a férias
                If contFerias.FaltasInjustificadas + (contFerias.Afastado - diasAfa) > 32 And [Shared].Empresa <> 39 Then
                    result2 = 0
                End If

                'acima de 180 dias de afastamento não tem direito a férias
                If diasAfa > 180 Then
                    ' This runs after the absence bands, so more than 180 leave days overrides
                    ' whatever band was chosen.
                    result2 = 0
                End If

            End If

            Dim novasaldo As Object
            ' A missing sum (Nothing) counts as 0. For example, an entitlement of 30 with 20
            ' taken, 5 cashed and 4 cc days gives 30 - 20 - 5 + 4 = 9.
            novasaldo = result2 - IIf(Not IsNothing(ferLancamento.Gozo), ferLancamento.Gozo, 0) - IIf(Not IsNothing(ferLancamento.Pecunia), ferLancamento.Pecunia, 0)
            novasaldo = novasaldo + IIf(IsNothing(TbControleFer.Dias), 0, TbControleFer.Dias)

            Dim novagozo As Object
            ' The stored Gozo is the taken sum less the cc days; with the numbers above, 20 - 4 =
            ' 16.
            novagozo = IIf(Not IsNothing(ferLancamento.Gozo), ferLancamento.Gozo, 0) - IIf(IsNothing(TbControleFer.Dias), 0, TbControleFer.Dias)

            Dim novoPecunia As Object
            novoPecunia = IIf(Not IsNothing(ferLancamento.Pecunia), ferLancamento.Pecunia, 0)
            Dim cona As Object
            ' The cc day sum is stored in the can_conv column, with 0 when absent.
            cona = IIf(Not IsNothing(TbControleFer.Dias), TbControleFer.Dias, 0)

            Dim blnSaldo As Boolean
            ' One statement writes all four values to the row matched by company, firm, employee
            ' and period start.
            blnSaldo = (New ControleFeriasBusiness()).Update("update ControleFerias set Gozo =  " & novagozo & " ,Pecunia = " & novoPecunia & ",can_conv=" & cona & ", Saldo = " & novasaldo & " WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & chapa & " AND AQUISITIVOINICIAL = '" & Format(DataIni, "MM/dd/yyyy") & "'")
            If blnSaldo = False Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Exit Function
            End If

        Catch ex As Exception
            ' Exceptions from date conversion of the text boxes, from number parsing or from the
            ' queries all end here, and no update is attempted after them.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Function

End Class
