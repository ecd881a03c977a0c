' Records and reads which RHResponsavel entries are selected for one form (gbtela) in
' TbSelecaoRHResponsavel. Every method keys rows on six columns: five come from the current
' Empresa, Firma, Ano, Mes and Movimento values, and the sixth from the gbtela argument. A form
' therefore sees only its own selections for the current period. Insert adds one row per chosen
' entry, and Delete clears every row under that key, so replacing a selection means Delete
' followed by one Insert per entry. Failures show a message box and come back as Nothing or False
' instead of an exception.
Imports Dapper

Public Class SelecaoRHResponsavelBusiness
    Inherits Connection

    Public Function List(gbtela As String) As List(Of SelecaoRHResponsavel)
        Try
            ' The column aliases let Dapper fill the SelecaoRHResponsavel properties by name. No
            ' matching rows gives an empty list, while a failed query gives Nothing, so callers
            ' must handle both.
            Return banco.Query(Of SelecaoRHResponsavel)("Select Codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, RHResponsavel FROM TbSelecaoRHResponsavel where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Formulario = gbtela}).ToList()

        Catch ex As Exception
            MsgBox("Erro ao listar RHResponsavel dos funcionários!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function

    Public Function Insert(rhResponsavel As RHResponsavel, gbtela As String) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format.
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The key columns come from the current context, and only the responsible code comes
            ' from the argument. A Nothing rhResponsavel throws on .Codigo, which the Catch turns
            ' into False.
            Dim success As Integer = banco.Execute("Insert Into TbSelecaoRHResponsavel (codemp,codfirma,ano,mes,movto,formulario,RHResponsavel,maquina,usuario,datahora) values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @CodigoRHResponsavel, @Maquina, @Usuario, @DataHora)",
                    New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Formulario = gbtela, .CodigoRHResponsavel = rhResponsavel.Codigo,
                              .Maquina = Environment.MachineName, .Usuario = Usuario, .DataHora = dataHora})
            ' Execute returns the affected row count, so a one-row insert gives 1 and therefore
            ' True.
            Return success <> 0
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do RHResponsavel!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function Delete(gbtela As String) As Boolean
        Try
            Dim success As Integer = banco.Execute("Delete FROM TbSelecaoRHResponsavel where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                            New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Formulario = gbtela})
            ' This returns True whenever the statement runs, including when no row matched,
            ' because the count in success is never checked.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção do RHResponsavel!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

End Class
