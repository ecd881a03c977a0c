' Turns lists of HistoricoFuncionalRPPS records into pipe-delimited text lines, one line per
' record, and returns them as an ArrayList typed as Object. The two functions read the same record
' type but write different layouts. VinculoFuncionalLinha writes a 29-field line with personal,
' admission, post, section and separation data. MovimentacaoFuncionalLinha writes a 14-field line
' from the MovFun properties plus the shared separation fields. Neither function keeps state or
' calls the other, and on an exception each shows the message as the DevExpress wait form
' description.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraSplashScreen
Imports Microsoft.Win32
Imports System.Collections.Generic
Imports Business


Partial Public Class RPPSForm
    Inherits Form

#Region "Overrides"

    ''' <summary>
    ''' Builds one line per record with its fields in a fixed order. Positions 5 and 18 always hold
    ''' the literals "1" and "2", and position 24 is always empty. Any exception discards every line
    ''' built so far and returns Nothing, so callers must check for Nothing as well as an empty
    ''' list. This includes a Nothing dt or a required date with no value.
    ''' </summary>
    Public Function VinculoFuncionalLinha(dt As List(Of Business.HistoricoFuncionalRPPS)) As Object
        Try

            Dim resposta = New ArrayList
            Dim tipoCargo As String

            ' An empty list skips the loop and returns an empty ArrayList rather than Nothing.
            If dt.Count > 0 Then
                ' colocando os dados
                For Each HistoricoFuncional As Business.HistoricoFuncionalRPPS In dt

                    ' Plain assignment, not +=, restarts the line for each record, so no text from
                    ' the previous record carries over.
                    tipoCargo = HistoricoFuncional.VinculoFuncional.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.CPFSegurado.ToString()
                    tipoCargo += "|"
                    ' DataNascimento is read through .Value, so a record without a birth date
                    ' throws here and the whole call yields Nothing. The pattern gives a two-digit
                    ' day and month, so 5 March 1980 becomes "05/03/1980". In .NET custom formats
                    ' "/" is the current culture's date separator.
                    tipoCargo += HistoricoFuncional.DataNascimento.Value.ToString("dd/MM/yyyy")
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.CodigoNaEntidade.ToString
                    tipoCargo += "|"
                    tipoCargo += "1".ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.IdTipoVinculo.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.DataIngressoServicoPublico.ToString("dd/MM/yyyy")
                    tipoCargo += "|"
                    ' VB's = treats a Nothing string as equal to "", so both Nothing and empty
                    ' values take this branch and leave the slot blank. The pipe after it is still
                    ' written, which keeps every later field at its position.
                    If (HistoricoFuncional.TipoAtoNorIngServicoPublico = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.TipoAtoNorIngServicoPublico.ToString
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.NumeroAtoNorIngServicoPublico = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.NumeroAtoNorIngServicoPublico.ToString
                    End If
                    tipoCargo += "|"
                    ' This one is tested with Is Nothing instead of = "", so a missing year also
                    ' leaves an empty slot.
                    If (HistoricoFuncional.AnoAtoNorIngServicoPublico Is Nothing) Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.AnoAtoNorIngServicoPublico.ToString
                    End If
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.CNPJEntidade.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.CodigoCargo.ToString
                    tipoCargo += "|"
                    ' Like the birth date, the post date and exercise date are read through
                    ' .Value, so a record missing either aborts the whole list.
                    tipoCargo += HistoricoFuncional.DataPosseCargo.Value.ToString("dd/MM/yyyy")
                    tipoCargo += "|"
                    If (HistoricoFuncional.TipoAtoNormativoPosseCargo = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.TipoAtoNormativoPosseCargo.ToString
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.NumeroAtoNormativoPosseCargo = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.NumeroAtoNormativoPosseCargo.ToString
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.AnoAtoNormativoPosseCargo = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.AnoAtoNormativoPosseCargo.ToString
                    End If
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.DataExercicioCargo.Value.ToString("dd/MM/yyyy")
                    tipoCargo += "|"
                    tipoCargo += "2".ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.DataMovimentacao.ToString("dd/MM/yyyy")
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.RegimePrevidenciario.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.SituacaoFuncional.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.CodigoSecao.ToString
                    tipoCargo += "|"
                    If (HistoricoFuncional.DescricaoSecao = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.DescricaoSecao.ToString
                    End If
                    tipoCargo += "|"
                    ' This slot is always blank. For example, with CodigoSecao "X", an empty
                    ' description and no DataDesligamento, the line continues "X||||": one pipe
                    ' after the code, then one for each of the three blank fields.
                    tipoCargo += "".ToString
                    tipoCargo += "|"
                    ' The separation date is optional: without a value its slot stays blank
                    ' instead of throwing, unlike the required dates above.
                    If (HistoricoFuncional.DataDesligamento.HasValue = False) Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.DataDesligamento.Value.ToString("dd/MM/yyyy")
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.TipoAtoNormatinoDesligamento = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.TipoAtoNormatinoDesligamento.ToString
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.NumeroAtoNormatinoDesligamento = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.NumeroAtoNormatinoDesligamento.ToString
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.AnoAtoNormativoDesligamento = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.AnoAtoNormativoDesligamento.ToString
                    End If
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.IdPlanoBeneficio.ToString()
                    ' Every field, the last included, is followed by a pipe, so each line holds 29
                    ' pipes and ends with one.
                    tipoCargo += "|"
                    resposta.Add(tipoCargo)
                Next
            End If

            Return resposta
        Catch ex As Exception
            ' The error text is shown only on the wait form; the caller gets Nothing and no
            ' exception.
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns an ArrayList of strings with 14 fields each, every field followed by "|". As in
    ''' VinculoFuncionalLinha, an exception while building a record discards the lines built so far
    ''' and returns Nothing. A Nothing list gives an empty result.
    ''' </summary>
    Public Function MovimentacaoFuncionalLinha(dt As List(Of Business.HistoricoFuncionalRPPS)) As Object
        ' resposta is declared outside the Try so the Return after the Catch can still reach it.
        Dim resposta = New ArrayList

        Dim tipoCargo As String
        Try

            If dt.Count > 0 Then
                ' colocando os dados
                For Each HistoricoFuncional As Business.HistoricoFuncionalRPPS In dt


                    ' Fields come from the MovFun-suffixed properties, except
                    ' MovimentacaoFuncional, DataMovimentacao and the four separation fields.
                    ' DataMovimentacao and the separation fields are the same properties
                    ' VinculoFuncionalLinha writes.
                    tipoCargo = HistoricoFuncional.MovimentacaoFuncional.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.DataMovimentacao.ToString("dd/MM/yyyy")
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.CodigoNaEntidadeMovFun.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.SituacaoFuncionalMovFun.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.CodigoSecaoMovFun.ToString
                    tipoCargo += "|"
                    tipoCargo += HistoricoFuncional.CodigoCargoMovFun.ToString
                    tipoCargo += "|"
                    ' DataPosseCargoMovFun is read through .Value, so a record without it throws
                    ' and the Catch decides the result.
                    tipoCargo += HistoricoFuncional.DataPosseCargoMovFun.Value.ToString("dd/MM/yyyy")
                    tipoCargo += "|"
                    If (HistoricoFuncional.TipoAtoNormativoPosseCargoMovFun = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.TipoAtoNormativoPosseCargoMovFun.ToString
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.NumeroAtoNormativoPosseCargoMovFun = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.NumeroAtoNormativoPosseCargoMovFun.ToString
                    End If
                    tipoCargo += "|"
                    ' As in the other function, the year is tested with Is Nothing, so a missing
                    ' year gives an empty slot.
                    If (HistoricoFuncional.AnoAtoNormativoPosseCargoMovFun Is Nothing) Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.AnoAtoNormativoPosseCargoMovFun.ToString
                    End If
                    tipoCargo += "|"
                    ' A missing separation date leaves a blank slot rather than throwing.
                    If (HistoricoFuncional.DataDesligamento.HasValue = False) Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.DataDesligamento.Value.ToString("dd/MM/yyyy")
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.TipoAtoNormatinoDesligamento = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.TipoAtoNormatinoDesligamento.ToString
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.NumeroAtoNormatinoDesligamento = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.NumeroAtoNormatinoDesligamento.ToString
                    End If
                    tipoCargo += "|"
                    If (HistoricoFuncional.AnoAtoNormativoDesligamento = "") Then
                        tipoCargo += "".ToString
                    Else
                        tipoCargo += HistoricoFuncional.AnoAtoNormativoDesligamento.ToString
                    End If
                    ' The trailing pipe here means each line holds 14 pipes and ends with one.
                    tipoCargo += "|"
                    resposta.Add(tipoCargo)

                Next
            End If

        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            ' A Nothing dt fails at dt.Count before any line is added, so this test is false and
            ' execution falls through to return the still-empty resposta. For a real list, the
            ' lines already added are dropped by returning Nothing here.
            If dt IsNot Nothing Then Return Nothing
        End Try

        Return resposta
    End Function
#End Region

End Class
