Imports Business

Partial Public Class Utils

    ''' <summary>
    ''' Final check of a run's employer values: an employee with a pension regime must have the
    ''' regime's contribution item among the items (table 11 for INSS, 14 for RPPS), and an FGTS base
    ''' needs a firm. What is missing goes to VariaveisGlobais.PrevVerificaErro and the run is
    ''' reported as not verified (False).
    ''' </summary>
    Public Shared Function PrevidenciaVerifica(ByVal funcionario As Funcionario, ByVal baseFGTS As Decimal, ByVal empresa As Empresa, ByVal TipoCalculo As String, ByVal itemList As List(Of Item)) As Boolean
        Dim erros As New List(Of String)
        If funcionario IsNot Nothing AndAlso funcionario.Codigo <> 0 Then
            Dim tabela As String = If(funcionario.TipoPrevidencia = TipoPrevidencia.RPPS, "14", "11")
            If Not itemList.Any(Function(x) x.CodigoTabela = tabela) Then erros.Add("Não há item de contribuição previdenciária (tabela " & tabela & ").")
        End If
        If baseFGTS > 0 AndAlso [Shared].Firma = 0 Then erros.Add("Base de FGTS sem firma.")
        VariaveisGlobais.PrevVerificaErro = String.Join(vbCrLf, erros)
        Return erros.Count = 0
    End Function

End Class
