' Adds an amount to each applicable item already computed for an employee and saves the new total,
' using the Business layer's CalculoBusiness, SalarioMaternidadeBusiness and AuxilioDoencaBusiness
' classes. The form field TipoCalc selects which item list (code 12, 16 or 20) is read from
' BuscaSB and which code the Calculo lookup and update use. Two further passes, gated by the
' VariaveisGlobais flags, apply the same arithmetic to maternity and sickness records. Every pass
' writes its running value into the shared Total field and stores the update outcome in result.
Imports Business

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TotalDoItem is prorated by the record's Horas before being added, and the sum is cut to two
    ''' decimals and saved. Items without a matching record are skipped.
    ''' </summary>
    Private Sub IncorporarItemSB(ByVal funcionarioAtual As Funcionario, ByVal TotalDoItem As Decimal)
        If TipoCalc = "" Then
            ' For each item from BuscaSB(12, ""), VerificaOndeTemCalculo fetches the employee's
            ' Calculo under code 12. Only a non-Nothing result is changed.
            Dim itensSB = (New CalculoBusiness().BuscaSB(12, ""))
            For Each ItemSb In itensSB
                Dim calcitemSB As Calculo = (New CalculoBusiness).VerificaOndeTemCalculo(funcionarioAtual, ItemSb.Item, 12)
                Dim vlr As String
                If Not calcitemSB Is Nothing Then
                    ' Below 30, the share is TotalDoItem / 30 * Horas, rounded to two places. For
                    ' example, TotalDoItem 600 with Horas 15 gives 300.00, and Valor 1000 then
                    ' gives a Total of 1300. At exactly 30, the whole TotalDoItem is added.
                    If calcitemSB.Horas < 30 Then
                        vlr = FormatNumber(((TotalDoItem / 30) * calcitemSB.Horas), 2) 'vlr do item SB
                        Total = CDbl(calcitemSB.Valor) + CDbl(vlr)
                    ElseIf calcitemSB.Horas = 30 Then
                        Total = calcitemSB.Valor + TotalDoItem
                    End If
                    ' Truncates rather than rounds by keeping two characters after the comma. For
                    ' example, "1234,5678" has its comma at position 5, so Mid keeps 7 characters,
                    ' giving "1234,56". A value with no comma is left as it is.
                    Dim pos As Integer = InStr(Total, ",")
                    If pos > 0 Then
                        pos = pos + 2
                        Total = Mid(Total.ToString, 1, pos)
                    End If
                    ' Saves the total for this item under code 12.
                    result = (New CalculoBusiness()).UpdateValorTotal(funcionarioAtual, ItemSb.Item, Total, 12)
                End If
            Next
        ElseIf TipoCalc = "D" Then
            ' With TipoCalc "D", items and records use code 16 and the proportion is out of 12.
            ' For example, Horas 6 adds half of TotalDoItem.
            Dim itensSB = (New CalculoBusiness().BuscaSB(16, ""))
            For Each ItemSb In itensSB
                Dim calcitemSB As Calculo = (New CalculoBusiness).VerificaOndeTemCalculo(funcionarioAtual, ItemSb.Item, 16)
                Dim vlr As String
                If Not calcitemSB Is Nothing Then
                    If calcitemSB.Horas < 12 Then
                        vlr = FormatNumber(((TotalDoItem / 12) * calcitemSB.Horas), 2) 'vlr do item SB
                        Total = CDbl(calcitemSB.Valor) + CDbl(vlr)
                    ElseIf calcitemSB.Horas = 12 Then
                        Total = calcitemSB.Valor + TotalDoItem
                    End If
                    Dim pos As Integer = InStr(Total, ",")
                    If pos > 0 Then
                        pos = pos + 2
                        Total = Mid(Total.ToString, 1, pos)
                    End If
                    result = (New CalculoBusiness()).UpdateValorTotal(funcionarioAtual, ItemSb.Item, Total, 16)
                End If
            Next
        ElseIf TipoCalc = "REC" Then
            ' With TipoCalc "REC", code 20 is used with the same 30-based proportion as code 12.
            Dim itensSB = (New CalculoBusiness().BuscaSB(20, ""))
            For Each ItemSb In itensSB
                Dim calcitemSB As Calculo = (New CalculoBusiness).VerificaOndeTemCalculo(funcionarioAtual, ItemSb.Item, 20)
                Dim vlr As String
                If Not calcitemSB Is Nothing Then
                    If calcitemSB.Horas < 30 Then
                        vlr = FormatNumber(((TotalDoItem / 30) * calcitemSB.Horas), 2) 'vlr do item SB
                        Total = CDbl(calcitemSB.Valor) + CDbl(vlr)
                    ElseIf calcitemSB.Horas = 30 Then
                        Total = calcitemSB.Valor + TotalDoItem
                    End If
                    Dim pos As Integer = InStr(Total, ",")
                    If pos > 0 Then
                        pos = pos + 2
                        Total = Mid(Total.ToString, 1, pos)
                    End If
                    result = (New CalculoBusiness()).UpdateValorTotal(funcionarioAtual, ItemSb.Item, Total, 20)
                End If
            Next
        End If

        ' Runs after the branch above for TipoCalc "" or "REC". It takes the code 12 "maternidade"
        ' items, finds them in SalarioMaternidade with existeItem, and updates them without
        ' passing a code.
        If (TipoCalc = "" Or TipoCalc = "REC") And VariaveisGlobais.LicencaMaternidade = "S" Then
            Dim itensSB = (New CalculoBusiness().BuscaSB(12, "maternidade"))
            For Each ItemSb In itensSB
                Dim calcitemSB As SalarioMaternidade = (New SalarioMaternidadeBusiness).existeItem(funcionarioAtual, ItemSb.Item)
                Dim vlr As String
                If Not calcitemSB Is Nothing Then
                    If calcitemSB.Horas < 30 Then
                        vlr = FormatNumber(((TotalDoItem / 30) * calcitemSB.Horas), 2) 'vlr do item SB
                        Total = CDbl(calcitemSB.Valor) + CDbl(vlr)
                    ElseIf calcitemSB.Horas = 30 Then
                        Total = calcitemSB.Valor + TotalDoItem
                    End If
                    Dim pos As Integer = InStr(Total, ",")
                    If pos > 0 Then
                        pos = pos + 2
                        Total = Mid(Total.ToString, 1, pos)
                    End If
                    result = (New SalarioMaternidadeBusiness()).UpdateValorTotal(funcionarioAtual, ItemSb.Item, Total)
                End If
            Next
        End If

        ' Repeats the maternity pass for "doenca" items held as AuxilioDoenca records, gated by
        ' the AuxilioDoenca flag.
        If (TipoCalc = "" Or TipoCalc = "REC") And (VariaveisGlobais.AuxilioDoenca = "S") Then
            Dim itensSB = (New CalculoBusiness().BuscaSB(12, "doenca"))
            For Each ItemSb In itensSB
                Dim calcitemSB As AuxilioDoenca = (New AuxilioDoencaBusiness).existeItem(funcionarioAtual, ItemSb.Item)
                Dim vlr As String
                If Not calcitemSB Is Nothing Then
                    If calcitemSB.Horas < 30 Then
                        vlr = FormatNumber(((TotalDoItem / 30) * calcitemSB.Horas), 2) 'vlr do item SB
                        Total = CDbl(calcitemSB.Valor) + CDbl(vlr)
                    ElseIf calcitemSB.Horas = 30 Then
                        Total = calcitemSB.Valor + TotalDoItem
                    End If
                    Dim pos As Integer = InStr(Total, ",")
                    If pos > 0 Then
                        pos = pos + 2
                        Total = Mid(Total.ToString, 1, pos)
                    End If
                    result = (New AuxilioDoencaBusiness()).UpdateValorTotal(funcionarioAtual, ItemSb.Item, Total)
                End If
            Next
        End If
    End Sub

End Class
