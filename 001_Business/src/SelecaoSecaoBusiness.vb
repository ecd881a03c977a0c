' Records and reads which sections (secao) are selected for one form (gbtela) in tbselecaosecao.
' All three methods key rows on the current Empresa, Firma, Ano, Mes and Movimento values plus the
' gbtela argument, so each form keeps its own selection per period. Insert writes one row per
' section along with the machine, user and timestamp, and Delete removes the whole set for the
' key. Errors show a message box and return Nothing or False.
Imports Dapper

Public Class SelecaoSecaoBusiness
    Inherits Connection

    Public Function List(gbtela As String) As List(Of SelecaoSecao)
        Try
            ' The secao column is aliased to Codigo so it lands on SelecaoSecao.Codigo. An empty
            ' result gives an empty list, and only a failure returns Nothing.
            Return banco.Query(Of SelecaoSecao)("select codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, secao as Codigo from tbselecaosecao where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                        New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Formulario = gbtela}).ToList()

        Catch ex As Exception
            MsgBox("Erro ao listar seleção de funcionários!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function

    Public Function Insert(secao As Secao, gbtela As String) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format.
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The SQL spans two source lines as one multiline string literal, and the embedded
            ' line break is just whitespace to the database. A Nothing secao fails on .Codigo and
            ' ends in the Catch, which returns False.
            Dim success As Integer = banco.Execute("insert into tbselecaosecao (codemp,codfirma,ano,mes,movto,formulario,secao,maquina,usuario,datahora) 
                values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @CodigoSecao, @Maquina, @Usuario, @DataHora)",
                                          New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Formulario = gbtela, .CodigoSecao = secao.Codigo,
                                                    .Maquina = Environment.MachineName, .Usuario = Usuario, .DataHora = dataHora})
            ' Execute returns the affected row count, so a single-row insert returning 1 yields
            ' True.
            Return success <> 0

        Catch ex As Exception
            MsgBox("Erro ao gravar seleção de seções!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function Delete(gbtela As String) As Boolean
        Try
            Dim success As Integer = banco.Execute("delete from tbselecaosecao where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                          New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Formulario = gbtela})
            ' This returns True even when zero rows were deleted, because success is not examined.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção de seções!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

End Class
