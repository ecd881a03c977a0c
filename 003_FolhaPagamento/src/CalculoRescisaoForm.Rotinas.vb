Imports Business

Partial Public Class CalculoRescisaoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the screen's termination choices for the employee (MarcacaoCalculoRescisorio: the
    ''' checked parcels C1-C12, the bases B1-B6, the term layout and the options O1-O4), which the
    ''' calculation then reads through CalculoForm.CalculoRescisaoForm.
    ''' </summary>
    Sub GravaMarcacao()
        Dim marcado = Function(c As CheckBox) If(c.Checked, 1, 0)
        Dim valor = Function(t As TextBox) As Decimal?
                        If IsNumeric(t.Text) Then Return CDec(t.Text)
                        Return Nothing
                    End Function
        With marcacao
            .Codigo = CInt(codigoTextBox.Text)
            .C1 = marcado(dataDesligamentoTrabCheckBox)
            .SalarioProporcional = marcado(salarioProporcionalCheckBox)
            .FeriasProporcionais = marcado(feriasProporcionaisCheckBox)
            .SobreFeriasProp = marcado(sobreFeriasPropCheckBox)
            .FeriasVencidas = marcado(feriasVencidasCheckBox)
            .SobreFeriasVencidas = marcado(sobreFeriasVencidasCheckBox)
            .LicencaPremio = marcado(licencaPremioCheckBox)
            .Ferias13sobreAvisoPrevio = marcado(ferias13sobreAvisoPrevioCheckBox)
            .AvisoPrevioIndeEmpre = marcado(avisoPrevioIndeEmpreCheckBox)
            .FeriasVencidasDobro = marcado(feriasVencidasDobroCheckBox)
            .SobreFeriasVencidasDobro = marcado(sobreFeriasVencidasDobroCheckBox)
            .SalarioAvisoPrevioIndenizado = marcado(salarioAvisoPrevioIndenizadoCheckBox)
            .BaseCalculoFinsResc = valor(baseCalculoFinsRescTextBox)
            .BaseCalculoFeriasProp = If(valor(baseCalculoFeriasPropTextBox), 0)
            .BaseCalculo13 = valor(baseCalculo13TextBox)
            .B4 = valor(basePrev13TextBox)
            .BaseCalculada = valor(baseCalculadaTextBox)
            .RemMesAntAfast = valor(remMesAntAfastTextBox)
            .BaseCalculoLicPre = valor(baseCalculoLicPreTextBox)
            .TermoDeRescisao = If(anexoRadioButton.Checked, 1, If(anexoIRadioButton.Checked, 2, If(anexoIPortariaRadioButton.Checked, 3, 0)))
            .DataAvisoPrevio = marcado(dataAvisoPrevioCheckBox)
            .ManterCalculoMes = marcado(manterCalculoMesCheckBox)
            .Media13 = marcado(media13CheckBox)
            .RescisaoProfessorEventual = marcado(rescisaoProfessorEventualCheckBox)
        End With
        If New MarcacaoCalculoRescisorioBusiness().GetMarcacao(marcacao.Codigo) Is Nothing Then
            Call New MarcacaoCalculoRescisorioBusiness().Insert(marcacao)
        Else
            Call New MarcacaoCalculoRescisorioBusiness().Update(marcacao)
        End If
    End Sub

End Class
