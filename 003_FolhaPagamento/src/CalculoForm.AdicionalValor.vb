' Computes an additional pay amount for one employee from a salary band. It reads ANO_TRAB after
' TEMPO_SERVICO and may move the form field fxSal to another band based on the role's year
' thresholds. It then looks that band up and stores the band value minus Valor in VALOR_ADICIONAL.
' Because fxSal is a field, a band chosen here stays set for later calls.
Imports Business
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region "Propriedades"

#End Region

#Region "Métodos"

    Public Sub ADIC_VALOR(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, ByVal funcaoAtual As Funcao)

        '//CALCULO DE ADICIONAIS
        Dim Faixa As String = fxSal

        TEMPO_SERVICO(funcionarioAtual, itemAtual, funcionarioAtual.DataAdmissao, "")
        If ANO_TRAB > 0 And funcaoAtual.ProgressaoFaixaSalarial = True Then
            ' Characters 4-5 of the admission date are read as the month, so "15/03/2010" gives 3.
            ' When that equals Business.Shared.Mes and Empresa is not 60, one year is taken off
            ' before the band tests.
            If funcionarioAtual.DataAdmissao IsNot Nothing AndAlso (CDbl(Mid(funcionarioAtual.DataAdmissao, 4, 2)) = Business.Shared.Mes And Business.Shared.Empresa <> 60) Then ANO_TRAB -= 1
            ' Each AnoN counts only when it is set and nonzero, and it covers the range from AnoN
            ' up to but not including the next AnoN. Later tests overwrite earlier ones, so
            ' Ano1=2, Ano2=5 and ANO_TRAB=3 select Faixa1.
            If funcaoAtual.Ano1 IsNot Nothing AndAlso funcaoAtual.Ano1 Then
                If ANO_TRAB >= funcaoAtual.Ano1 AndAlso ANO_TRAB < funcaoAtual.Ano2 Then fxSal = funcaoAtual.Faixa1
            End If
            If funcaoAtual.Ano2 IsNot Nothing AndAlso funcaoAtual.Ano2 Then
                If ANO_TRAB >= funcaoAtual.Ano2 AndAlso ANO_TRAB < funcaoAtual.Ano3 Then fxSal = funcaoAtual.Faixa2
            End If
            If funcaoAtual.Ano3 IsNot Nothing AndAlso funcaoAtual.Ano3 Then
                If ANO_TRAB >= funcaoAtual.Ano3 AndAlso ANO_TRAB < funcaoAtual.Ano4 Then fxSal = funcaoAtual.Faixa3
            End If
            If funcaoAtual.Ano4 IsNot Nothing AndAlso funcaoAtual.Ano4 Then
                If ANO_TRAB >= funcaoAtual.Ano4 AndAlso ANO_TRAB < funcaoAtual.Ano5 Then fxSal = funcaoAtual.Faixa4
            End If
            If funcaoAtual.Ano5 IsNot Nothing AndAlso funcaoAtual.Ano5 Then
                If ANO_TRAB >= funcaoAtual.Ano5 AndAlso ANO_TRAB < funcaoAtual.Ano6 Then fxSal = funcaoAtual.Faixa5
            End If
            If funcaoAtual.Ano6 IsNot Nothing AndAlso funcaoAtual.Ano6 Then
                If ANO_TRAB >= funcaoAtual.Ano6 Then fxSal = funcaoAtual.Faixa6
            End If
        End If

        ' Faixa is taken from fxSal again here, so this lookup uses any band set above.
        Faixa = fxSal
        Dim faixaEncontrada = New FaixaSalarialBusiness().GetFaixaSalarial(Faixa, False)

        If faixaEncontrada IsNot Nothing Then
            ' For Empresa 105, a found band leaves VALOR_ADICIONAL unchanged.
            If Not Business.Shared.Empresa = 105 Then
                VALOR_ADICIONAL = CDbl(faixaEncontrada.Valor) - Valor
            End If
        Else
            ' If the full band code is not found, characters 2-3 are tried, so "A12" becomes "12".
            ' This retry sets the value even for Empresa 105.
            Dim novaFaixa As String = Mid(Faixa, 2, 2)
            faixaEncontrada = New FaixaSalarialBusiness().GetFaixaSalarial(novaFaixa, False)

            If faixaEncontrada IsNot Nothing Then
                VALOR_ADICIONAL = CDbl(faixaEncontrada.Valor) - Valor
            End If
        End If

    End Sub

#End Region

End Class
