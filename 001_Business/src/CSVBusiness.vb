' Prepares employee rows for a CSV export for the current company, firm, year and month held in
' Shared, using the banco connection inherited from Connection. GeraCSVFuncionario reads the
' employees in one query, then fills in the dependents flag and section description for each row,
' one by one, while advancing a progress bar. BuscaCidade separately reads the city for the same
' period.
Imports Dapper

Public Class CSVBusiness
    Inherits Connection

    Public Function GeraCSVFuncionario(progressBar As DevExpress.XtraEditors.ProgressBarControl) As List(Of CSV)
        Try
            ' With SQL Server's default null concatenation, a null DDD or number gives a null
            ' Telefone or Celular. Numero is a running 1, 2, 3… in chapa order.
            Dim query As String = "SELECT DISTINCT " &
                                    "A7.CHAPA AS Codigo, " &
                                    "ROW_NUMBER () OVER (ORDER BY A7.CHAPA ASC) AS Numero, " &
                                    "A9.NOME, " &
                                    "A9.SEXO, " &
                                    "A9.DTNASC AS DataNascimento, " &
                                    "CONVERT (VARCHAR(10), A9.DDD) + '' + A9.TELEFONE AS Telefone, " &
                                    "CONVERT (VARCHAR(10), A9.celddd) + '' + A9.celfone AS Celular, " &
                                    "A7.SECAO " &
                                  "FROM AFPAI07 A7 " &
                                    "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                                  "WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes"

            Dim listCSV As List(Of CSV) = banco.Query(Of CSV)(query, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList()

            ' The bar is reset and sized to the row count, so that each row advances it by exactly
            ' one step.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = listCSV.Count

            For Each item As CSV In listCSV
                ' DoEvents lets the form repaint between the per-row queries, which can make this
                ' loop slow on large lists.
                Application.DoEvents()

                ' Each employee costs one dependents query. Any dependent at all gives "Sim"; an
                ' empty list gives "Não".
                Dim Dependente As List(Of Dependente) = New DependenteBusiness().List(item.Codigo, 0)
                If Dependente.Count > 0 Then
                    item.Dependente = "Sim"
                Else
                    item.Dependente = "Não"
                End If

                ' A null cellphone, for example from a null area code, is replaced with 0.
                If item.Celular Is Nothing Then
                    item.Celular = 0
                End If

                item.Secao = item.Secao

                ' The section description is looked up for the same year and month, with a fixed
                ' fallback text when the lookup finds none.
                Dim result = (New SecaoBusiness).GetSecaoDescricao(item.Secao, [Shared].Ano, [Shared].Mes)
                If result IsNot Nothing Then
                    item.SecaoDescricao = result
                Else
                    item.SecaoDescricao = "Seção não encontrada"
                End If
                Application.DoEvents()
                progressBar.EditValue += 1
            Next

            Return listCSV

        Catch ex As Exception
            ' The error is shown to the user and Nothing is returned, so callers must check for
            ' Nothing before using the list.
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first CIDADE for the current period. It returns Nothing when no row exists or on
    ''' any error, with no message.
    ''' </summary>
    Public Function BuscaCidade()
        Try
            Dim Query As String = "SELECT CIDADE FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes"

            Dim CSV As String = banco.Query(Of String)(Query, New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).FirstOrDefault

            Return CSV
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
