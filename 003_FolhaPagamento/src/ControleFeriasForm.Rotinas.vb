Imports Business

Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes, for each of the employee's acquisition periods, the leave days that count against
    ''' the vacation (AFPAI99 with Ferias = 2: sick-pay leaves, motives 10, 20 and 40, apart) and,
    ''' when faltas is True, the unjustified absences (FALTAS of type 2) in the period; AtualizaSaldo
    ''' then reads them from ControleFerias.
    ''' </summary>
    Sub ATUALIZA_FALTAS(ByVal codigo As Integer, ByVal faltas As Boolean)
        Dim negocio As New ControleFeriasBusiness
        Dim periodos = negocio.GetControleFerias(codigo)
        If periodos Is Nothing Then Exit Sub
        Dim ausencias = If(faltas, New FaltasBusiness().VerificaFaltas(codigo), Nothing)
        Dim afastamentos = If(New AfastamentoBusiness().VerificaAfastamentoControleFerias(codigo), New List(Of Afastamento))
        For Each periodo In periodos.Where(Function(p) p.AquisitivoInicial IsNot Nothing)
            Dim inicio As Date = periodo.AquisitivoInicial.Value
            Dim fim As Date = If(periodo.Aquisitivofinal, inicio.AddYears(1).AddDays(-1))
            If ausencias IsNot Nothing Then
                Dim quantidade As Integer = ausencias.Where(Function(x) x.INICIO IsNot Nothing AndAlso x.INICIO.Value >= inicio AndAlso x.INICIO.Value <= fim).Sum(Function(x) If(x.dias, 1))
                negocio.UpdateFaltasInjustificadas(quantidade, codigo, inicio)
            End If
            Dim afastado, auxilio As Integer
            For Each afastamento In afastamentos
                Dim de As Date = If(afastamento.Inicio > inicio, afastamento.Inicio, inicio)
                Dim ate As Date = If(afastamento.Retorno Is Nothing OrElse afastamento.Retorno.Value > fim, fim, afastamento.Retorno.Value)
                If ate < de Then Continue For
                If afastamento.CodigoMotivo = "10" Or afastamento.CodigoMotivo = "20" Or afastamento.CodigoMotivo = "40" Then
                    auxilio += (ate - de).Days + 1
                Else
                    afastado += (ate - de).Days + 1
                End If
            Next
            negocio.UpdateAfastado(afastado, auxilio, codigo, inicio)
        Next
    End Sub

End Class
