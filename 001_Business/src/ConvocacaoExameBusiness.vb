' Provides record navigation, CRUD and reporting over the Convocacao_Exame table, keyed by codigo.
' Unlike the other business classes, these queries do not filter by company or period. GetFirst,
' GetLast, GetNext and GetPrevious let a form step through records in codigo order. Insert stores
' whatever codigo the caller supplies, and GetMaxCodigo reports the current highest one.
' VerificaRegistro checks for a repeated call-up before saving. Every method swallows its
' exceptions and returns Nothing, False or 0 instead; only the navigation methods after GetLast
' show a message.
Imports System.Data.SqlClient
Imports Dapper
Public Class ConvocacaoExameBusiness
    Inherits Connection

    ''' <summary>
    ''' Reads every row in descending codigo order and keeps the first, so the result is the record
    ''' with the highest codigo, or Nothing if the table is empty.
    ''' </summary>
    Public Function GetLast() As ConvocacaoExame

        Try
            Dim query As String = "select * from Convocacao_Exame order by codigo desc"

            Dim result As ConvocacaoExame = banco.Query(Of ConvocacaoExame)(query).FirstOrDefault()
            Return result

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function GetFirst() As ConvocacaoExame

        Try
            Dim query As String = "select * from Convocacao_Exame order by codigo asc"
            Dim result As ConvocacaoExame = banco.Query(Of ConvocacaoExame)(query, New With {.CODEMP = [Shared].Empresa, .CodFirma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).FirstOrDefault()
            Return result

        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", vbCritical)
            Return Nothing
        End Try

    End Function

    Public Function GetNext(ByVal codigo As Integer) As ConvocacaoExame

        Try
            ' Returns the smallest codigo above the given one. For example, with codes 3, 5 and 9,
            ' starting from 5 gives 9, and starting from 9 gives Nothing.
            Dim query As String = "select top 1 * from Convocacao_Exame where codigo > @codigo order by codigo asc"
            Dim result As ConvocacaoExame = banco.Query(Of ConvocacaoExame)(query, New With {codigo}).FirstOrDefault()
            Return result

        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro !", vbCritical)
            Return Nothing
        End Try

    End Function

    Public Function GetPrevious(ByVal codigo As Integer) As ConvocacaoExame

        Try
            ' Mirror of GetNext: returns the largest codigo below the given one, or Nothing at the
            ' start.
            Dim query As String = "select top 1 * from Convocacao_Exame where codigo < @codigo order by codigo desc"
            Dim result As ConvocacaoExame = banco.Query(Of ConvocacaoExame)(query, New With {codigo}).FirstOrDefault()
            Return result

        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", vbCritical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Deletes by codigo alone. It returns True even when no row matched, because the affected-row
    ''' count is not checked.
    ''' </summary>
    Public Function Delete(ByVal obj As ConvocacaoExame) As Boolean

        Try
            Dim query As String = "delete from Convocacao_Exame where codigo = @codigo"
            banco.Execute(query, New With {obj.Codigo})

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function List() As List(Of ConvocacaoExame)

        Try
            Dim query As String = "select * from Convocacao_Exame"
            Dim result As List(Of ConvocacaoExame) = banco.Query(Of ConvocacaoExame)(query).ToList()

            Return result
        Catch ex As Exception
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' The codigo is not generated here. A codigo that is already stored makes the insert fail, and
    ''' the failure surfaces only as False.
    ''' </summary>
    Public Function Insert(ByVal obj As ConvocacaoExame) As Boolean

        Try
            Dim query As String = "INSERT INTO Convocacao_Exame " &
                                  "(codigo, chapa, exame, [data], hora) " &
                                  "VALUES (@codigo, @chapa, @exame, @data, @hora)"

            banco.Execute(query, New With {
                obj.Codigo,
                obj.Chapa,
                obj.Exame,
                obj.Data,
                obj.Hora
                          })

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The row is located by codigo, and all four other columns are overwritten with the object's
    ''' values.
    ''' </summary>
    Public Function Update(ByVal obj As ConvocacaoExame) As Boolean

        Try
            Dim query As String = "UPDATE Convocacao_Exame set chapa = @chapa, exame = @exame, [data]  = @data, hora = @hora where CODIGO = @codigo"

            banco.Execute(query, New With {
                obj.Codigo,
                obj.Chapa,
                obj.Exame,
                obj.Data,
                obj.Hora
                          })

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Takes codigo as a String, unlike GetNext and GetPrevious, which take an Integer.
    ''' </summary>
    Public Function GetSingle(ByVal codigo As String) As ConvocacaoExame

        Try
            Dim query As String = "select * from Convocacao_Exame where codigo = @codigo"
            Dim result As ConvocacaoExame = banco.Query(Of ConvocacaoExame)(query, New With {codigo}).FirstOrDefault
            Return result

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function GetContar() As Integer
        Try
            Dim query As String = "select count(*) from CONVOCACAO_Exame"
            Dim result As Integer = banco.Query(Of Integer)(query).FirstOrDefault

            Return result
        Catch ex As Exception
            ' Returning Nothing from an Integer function yields 0, so a failed count cannot be
            ' told apart from an empty table.
            Return Nothing
        End Try
    End Function

    Public Function GetMaxCodigo() As Integer
        Try
            Dim query As String = "select max(codigo) from CONVOCACAO_Exame"
            Dim result As Integer = banco.Query(Of Integer)(query).FirstOrDefault

            Return result
        Catch ex As Exception
            ' As in GetContar, a failure comes back as 0.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts other rows (another codigo) with the same chapa, exame and data so the caller can
    ''' detect a repeated call-up before saving. Returns 0 on failure as well.
    ''' </summary>
    Public Function VerificaRegistro(ByVal obj As ConvocacaoExame) As Integer

        Try
            ' The codigo <> @codigo test excludes the record being edited, so re-saving it does
            ' not count as a repeat. For example, saving codigo 7 while codigo 4 has the same
            ' chapa, exame and data gives 1.
            Dim query As String = "SELECT COUNT(*) FROM convocacao_exame WHERE Chapa = @chapa AND exame = @exame AND [DATA] = @data AND codigo <> @codigo "
            Dim conta As Integer = banco.Query(Of Integer)(query, New With {obj.Chapa, obj.Exame, obj.Data, obj.Codigo}).FirstOrDefault
            Return conta

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function ListRelatorio() As List(Of ConvocacaoExame)
        Try
            ' The LEFT JOINs keep call-ups whose employee or exam is missing, with null names.
            ' AFPAI09 is matched on CHAPA alone, so each AFPAI09 row with that chapa yields its
            ' own output row.
            Dim query As String = "SELECT Convocacao_Exame.*, AFPAI09.nome as NomeFuncionario, Exame.DESCRICAO as DescricaoExame FROM Convocacao_Exame " &
                                  "LEFT JOIN AFPAI09 on Convocacao_Exame.CHAPA = AFPAI09.CHAPA " &
                                  "LEFT JOIN Exame on Convocacao_Exame.EXAME = Exame.EXAME"

            Dim result As List(Of ConvocacaoExame) = banco.Query(Of ConvocacaoExame)(query).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
