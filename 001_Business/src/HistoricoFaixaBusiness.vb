' Reads and writes rows of the HistoricoFaixa table through Dapper over the banco connection
' inherited from Connection. Per-employee reads and inserts are scoped by the Empresa and Firma
' values held in [Shared]. Reads return DataFim already rendered as dd/mm/yyyy text, and Insert
' and Update parse that same text back with style 103, so text that was read can be written again
' in the same form. Inserts stamp each row with the machine name, the [Shared] user and the
' current time. Read failures show a message box and return Nothing, while write failures return
' False without any message.
Imports Business.Helper
Imports Business.Helper.Querys
Imports Dapper

Public Class HistoricoFaixaBusiness
    Inherits Connection

    ''' <summary>
    ''' Looks across every company and firm, since no Empresa or Firma filter is applied. On a query
    ''' error, the full exception text is shown before Nothing is returned.
    ''' </summary>
    Public Function GetLast() As HistoricoFaixa
        Try

            Dim _returnSql As HistoricoFaixa
            ' Sorting descending and taking FirstOrDefault yields the row with the highest
            ' Id, or Nothing when the table is empty. The aliases let Dapper fill the
            ' Codigo and DataFim properties by name.
            _returnSql = banco.Query(Of HistoricoFaixa)("Select Id, Chapa as Codigo, FaixaSalarial, Valor, DataIni, CONVERT(varchar, DataFim, 103) AS DataFim, Historico from HistoricoFaixa order by Id desc").FirstOrDefault
            Return _returnSql

        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!" & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ' TABELA HISTÓRICO FAIXA FUNCIONÁRIO
    Public Function GetHistoricoFaixa(codigo As Integer) As List(Of HistoricoFaixa)
        Try

            Dim _returnSql As List(Of HistoricoFaixa)
            ' Returns every row for one Chapa within the current Empresa and Firma, lowest Id
            ' first. Chapa is not selected here, so unlike GetLast the Codigo property keeps its
            ' default. An empty result gives an empty list, so Nothing only signals an error.
            _returnSql = banco.Query(Of HistoricoFaixa)("Select Id, FaixaSalarial, Valor, Dataini, CONVERT(varchar, DataFim, 103) AS DataFim, Historico " & _
                                                                                                                "From HistoricoFaixa " & _
                                                                                                                "Where CodEmp = @Empresa " & _
                                                                                                                " and CodFirma = @Firma " & _
                                                                                                                " and Chapa = @codigo " & _
                                                                                                                "order by Id", _
                                                                                        New With {
                                                                                            [Shared].Empresa,
                                                                                            [Shared].Firma,
                                                                                            codigo
                                                                                         }).ToList
            Return _returnSql

        Catch ex As Exception
            MsgBox("Erro ao Listar Historico da Faixa!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds a row that records only the history text for historico.Codigo, so FaixaSalarial, Valor,
    ''' DataIni and DataFim are not written. Empresa and Firma are concatenated in as numbers, and
    ''' Dapper fills the @ parameters from the matching properties of historico.
    ''' </summary>
    Public Function InsertEstagio(historico As HistoricoFaixa) As Boolean
        Try

            ' Year-first with a 24-hour clock, as ISO 8601 text that the server reads the same under
            ' any date format.
            Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Doubling each apostrophe keeps the user name inside its SQL literal, so a'b is
            ' written as 'a''b'.
            banco.Execute("INSERT INTO HistoricoFaixa " & _
                          "(CodEmp, CodFirma, Chapa, Maquina, Usuario, DataHora, Historico) VALUES ( " & _
                          [Shared].Empresa & ", " & _
                          [Shared].Firma & ", " & _
                          "@Codigo" & ", " & _
                          "'" & Environment.MachineName & "', " & _
                          "'" & Replace([Shared].Usuario, "'", "''") & "', " & _
                          "'" & dataAtual & "', " & _
                          "@Historico )", historico)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Insert(historico As HistoricoFaixa) As Boolean
        Try

            Dim dataAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Writes the full record. NULLIF turns an empty DataFim into NULL before CONVERT runs,
            ' so a blank end date stores NULL instead of failing the conversion. Any other DataFim
            ' text must be dd/mm/yyyy (style 103), the same form the reads produce.
            banco.Execute("INSERT INTO HistoricoFaixa " & _
                          "(CodEmp, CodFirma, Chapa, Maquina, Usuario, DataHora, Historico, FaixaSalarial, Valor, DataIni, DataFim) VALUES ( " & _
                          [Shared].Empresa & ", " & _
                          [Shared].Firma & ", " & _
                          "@Codigo" & ", " & _
                          "'" & Environment.MachineName & "', " & _
                          "'" & Replace([Shared].Usuario, "'", "''") & "', " & _
                          "'" & dataAtual & "', " & _
                          "@Historico, " & _
                          "@FaixaSalarial, " & _
                          "@Valor, " & _
                          "@DataIni, " & _
                          "CONVERT(datetime, NULLIF(@DataFim, ''), 103) )", historico)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(historico As HistoricoFaixa) As Boolean
        Try
            ' Rewrites the editable fields of the row whose Id matches historico's Id, leaving
            ' CodEmp, CodFirma, Chapa and the Maquina/Usuario/DataHora stamp as they were. DataFim
            ' follows the same empty-to-NULL rule as Insert. True is returned even when no row
            ' matched, since the affected-row count from Execute is ignored.
            banco.Execute("Update HistoricoFaixa Set Historico = @Historico, FaixaSalarial = @FaixaSalarial, Valor = @Valor, DataIni = @DataIni, DataFim = CONVERT(datetime, NULLIF(@DataFim, ''), 103) Where Id = @ID", historico)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(id As Integer) As Boolean
        Try
            ' The Integer id is placed inside quotes, and SQL Server converts that text to int
            ' when comparing it with Id, so id 7 deletes the row with Id 7. As with Update, True
            ' comes back even if nothing was deleted.
            banco.Execute("Delete From HistoricoFaixa Where Id = '" & id & "'")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'FIM TABELA HISTÓRICO FAIXA FUNCIONÁRIO  
    Public Function CriaTabelaHistoricoFaixaSalarial()
        Try

            ' Creates the table with Id as an identity column starting at 1 and stepping by 1,
            ' then makes Id the primary key in a second statement. Every error, including the
            ' table already existing, is swallowed. The function declares no return type and has
            ' no Return, so it always yields Nothing.
            banco.Execute("CREATE TABLE HistoricoFaixa " & _
                          "(Id INT IDENTITY (1,1)," & _
                          "CodEmp Int NOT NULL," & _
                          "CodFirma Int NOT NULL," & _
                          "Chapa BigInt NOT NULL," & _
                          "Maquina NVarchar(50)," & _
                          "Usuario NVarchar(50)," & _
                          "DataHora DateTime," & _
                          "Historico NVarchar(500))")

            banco.Execute("ALTER TABLE HistoricoFaixa " & _
                                               "ADD PRIMARY KEY (ID)")


        Catch ex As Exception
        End Try
    End Function

    Public Function VerificaHistoricoFaixa() As Integer
        Try
            Dim _returnSql As Integer
            ' Count(*) always returns exactly one row, so SingleOrDefault yields the row count,
            ' which is 0 for an empty table. On an error, Nothing is returned and converts to 0
            ' for an Integer result, so a failure cannot be told apart from an empty table by the
            ' value alone.
            _returnSql = banco.Query(Of Integer)("Select Count(*) From HistoricoFaixa").SingleOrDefault

            Return _returnSql
        Catch ex As Exception
            MsgBox("Erro ao verificar se geração do Adiantamento Salarial!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class
