' Computes an employee's length of service up to the last day of the form's reference month and
' returns it as years-and-months text. TempoServico takes the admission date, shifts it forward by
' absence periods, measures years, months and days to month end, then passes these to
' TempoAnterior, which adds prior-service records and normalizes the totals. Both methods also
' fill form-level lists as they run.
Imports Business
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class ConsultaCalculoForm
    Inherits System.Windows.Forms.Form

#Region "Declaração de Variáveis"

#End Region

#Region "Declaração dos Métodos"

  Public Function TempoServico(ByVal codigo As Integer) As String
    Try
      Dim dtaAdmissao
      Dim aux
      Dim tipoTempoServicoResultado As Integer

      aux = New FuncionarioBusiness().VerificaDtaAdmissaoTempoServico(codigo, Ano, Mes)
      ' The date parts are cut by fixed text positions, which assumes dd/MM/yyyy text.
      If (IsDate(aux)) Then dtaAdmissao = aux
      Dim DiaEntrada As String = Mid(dtaAdmissao, 1, 2)
      Dim MesEntrada As String = Mid(dtaAdmissao, 4, 2)
      Dim AnoEntrada As String = Mid(dtaAdmissao, 7, 4)
      Dim contAfastamento = New AfastamentoBusiness().VerificaAfastamento(codigo)
      If (contAfastamento > 0) Then
        afastamentoList = New AfastamentoBusiness().VerificaDescricaoAfastamento(codigo)
        For Each vo As Business.Afastamento In afastamentoList
          If (IsDate(vo.Inicio) And IsDate(vo.Retorno)) Then

            Dim data1 As Date
            Dim diferencaDias As Long

            ' Day 0 gives the last day of Mes, e.g. Ano 2024, Mes 2 gives 29/02/2024; later
            ' absences are skipped and open ones are cut there.
            If vo.Inicio <= DateSerial(Ano, Mes + 1, 0) Then
              If (vo.Retorno > DateSerial(Ano, Mes + 1, 0)) Then
                data1 = DateSerial(Ano, Mes + 1, 0)
              Else
                data1 = vo.Retorno
              End If
              diferencaDias = DateDiff("d", vo.Inicio, data1)
              If (vo.TempoServico = 2) Then
                Dim dia As String = Mid(vo.Retorno, 1, 2)
                Dim mesRetorno As String = Mid(vo.Retorno, 4, 2)
                Dim anoRetorno As String = Mid(vo.Retorno, 7, 4)

                ' Type 2 restarts in the return month and year, keeping the entry day plus the
                ' absent days; type 1 moves the admission date forward by those days.
                aux = DateSerial(anoRetorno, mesRetorno, DiaEntrada + diferencaDias)
              ElseIf (vo.TempoServico = 1) Then
                aux = DateSerial(AnoEntrada, MesEntrada, DiaEntrada + diferencaDias)
              End If

              ' Each absence builds on the date left by the previous one, so list order matters.
              DiaEntrada = Mid(aux, 1, 2)
              MesEntrada = Mid(aux, 4, 2)
              AnoEntrada = Mid(aux, 7, 4)
            End If
          End If
        Next
        tipoTempoServicoResultado = 1
      End If

      DiaEntrada = Mid(aux, 1, 2)
      MesEntrada = Mid(aux, 4, 2)
      AnoEntrada = Mid(aux, 7, 4)
      If DiaEntrada = 0 And MesEntrada = 0 And AnoEntrada = 0 Then
        tempoServicoLabel.Text = "Tempo de Contribuição: "
        Return Nothing
      End If

      Dim anoTrab As Integer = DateDiff(DateInterval.Month, CDate(aux), DateSerial(Ano, Mes + 1, 0)) \ 12
      Dim mesTrab As Integer = DateDiff(DateInterval.Month, CDate(aux), DateSerial(Ano, Mes + 1, 0)) Mod 12
      Dim diaTrab As Integer = DateSerial(Ano, Mes + 1, 0).Day - aux.Day

      ' Start 31/01/2020 to 30/04/2024 gives 51 months (4 years, 3 months) and -1 days, which
      ' becomes 2 months and 30 days after adding March's 31.
      If diaTrab < 0 Then
        mesTrab -= 1
        If mesTrab < 0 Then
          mesTrab = 11
          anoTrab -= 1
        End If
        diaTrab += System.DateTime.DaysInMonth(DateSerial(Ano, Mes + 1, 0).AddMonths(-1).Year, DateSerial(Ano, Mes + 1, 0).AddMonths(-1).Month)
      End If

      Dim tempoAnteriorResultado = TempoAnterior(codigo, anoTrab, mesTrab, diaTrab)
      Dim tempoAnteriorTexto = tempoAnteriorResultado

      Return tempoAnteriorTexto
    Catch ex As Exception
      MsgBox(ex.Message)
      Return Nothing
    End Try

  End Function

  Function TempoAnterior(ByVal codigo As Integer, ByVal ANO_TRAB As Integer, ByVal MES_TRAB As Integer, ByVal DIA_TRAB As Integer)
    Try
      Dim tempoAnteriorTexto As String
      tempoAnteriorList = New TempoAnteriorBusiness().VerificaDescricaoTempoAnterior(codigo)
      For Each vo As Business.TempoAnterior In tempoAnteriorList
        ANO_TRAB += If(vo.Ano, 0)
        MES_TRAB += If(vo.Mes, 0)
        DIA_TRAB += If(vo.Dia, 0)

      Next
      ' Days roll over at 30, months at 12: 2 years, 11 months, 40 days becomes 3 years, 0 months,
      ' 10 days; the days are left out of the text.
      If (DIA_TRAB >= 30) Then
        MES_TRAB = MES_TRAB + (DIA_TRAB \ 30)
        DIA_TRAB = DIA_TRAB Mod 30
      End If
      If (MES_TRAB >= 12) Then
        ANO_TRAB = ANO_TRAB + (MES_TRAB \ 12)
        MES_TRAB = MES_TRAB Mod 12
      End If

      tempoAnteriorTexto = ANO_TRAB & " Anos, " & MES_TRAB & " Mês(es)"

      Return tempoAnteriorTexto
    Catch ex As Exception
      Throw
    End Try
  End Function

#End Region

End Class
