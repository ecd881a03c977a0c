Imports Dapper

''' <summary>
''' Keeps a per-form list of selected Vinculo codes in TbSelecaoVinculo. Every query is scoped by
''' the shared Empresa, Firma, Ano, Mes and Movimento context plus the form key gbtela, so one
''' form's selection never touches another's. It uses the banco connection from the base class.
''' </summary>
Public Class SelecaoVinculoBusiness
    Inherits Business.Connection

    Public Function List(ByVal gbtela As String) As List(Of SelecaoVinculo)
        Try
            ' Vinculo is aliased to Codigo so Dapper can fill SelecaoVinculo.Codigo by name. On a
            ' database error the user sees a message and the function returns Nothing rather than
            ' an empty list, so callers must check for Nothing.
            Return banco.Query(Of SelecaoVinculo)("Select Vinculo AS Codigo FROM TbSelecaoVinculo where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao listar Vinculo!", vbCritical, "List")
            Return Nothing
        End Try
    End Function

    Public Function Insert(vinculo As Vinculo, ByVal gbtela As String) As Boolean
        Try
            ' The format uses the invariant culture so the stored text has the same shape,
            ' yyyy-MM-ddTHH:mm:ss, whatever the machine's regional settings.
            Dim DtHr As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim result As Integer = banco.Execute("INSERT INTO TbSelecaoVinculo ( codemp, codfirma, ano, mes, movto, formulario, vinculo, maquina, usuario, datahora ) VALUES ( @Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @Codigo, @Maquina, @Usuario, @DataHora )", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela, .codigo = vinculo.Codigo, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario, .DataHora = DtHr})
            ' Execute returns the affected row count, so a single inserted row gives True.
            Return (result <> 0)
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do Vinculo!", vbCritical, "Insert")
            Return False
        End Try
    End Function

    Public Function Delete(ByVal gbtela As String) As Boolean
        Try
            ' This clears the whole selection for this form in the current context. The row count
            ' is ignored, so True comes back even when nothing matched.
            Dim result As Integer = banco.Execute("Delete FROM TbSelecaoVinculo where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção do Vinculo!", vbCritical, "Delete")
            Return False
        End Try

    End Function


End Class
