Imports Dapper
''' <summary>
''' Reads and writes LocalExercicio rows keyed by CodigoINEP; unlike LiquidosBusiness, it handles
''' each failure itself, mostly with a message box and a fallback return value.
''' </summary>
Public Class LocalExercicioBusiness
    Inherits Connection
    Public Function GetSingleLocalExercicio(codigo As String) As String
        Try
            ' FirstOrDefault returns Nothing when no row has this CodigoINEP, while the Catch
            ' returns "", so callers see Nothing for a missing code and an empty string for a
            ' failure.
            Dim descricao = banco.Query(Of String)("SELECT Descricao FROM LocalExercicio where CodigoINEP = @codigo", New With {.codigo = codigo}).FirstOrDefault
            Return descricao
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição!", MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
    Public Function GetLocalExercicio(codigo As String) As LocalExercicio
        Try
            Dim localExercicio = banco.Query(Of LocalExercicio)("Select CodigoINEP,Descricao from LocalExercicio where CodigoINEP = @codigo",
                                                New With {.codigo = codigo}).FirstOrDefault()
            Return localExercicio
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function LocalExercicioList() As List(Of LocalExercicio)
        Try

            Dim list As List(Of LocalExercicio) = banco.Query(Of LocalExercicio)(
                                                    "Select CodigoINEP, Descricao " &
                                                     " from LocalExercicio " &
                                                    "order by CodigoINEP").ToList
            Return list
        Catch ex As Exception
            MsgBox("Erro ao listar!", MsgBoxStyle.Critical)
            ' On failure the caller gets Nothing, not an empty list.
            Return Nothing
        End Try
    End Function

    Public Function VerificaCodigoINEP(codigo As Integer) As Integer
        Try
            ' count(*) always returns one row, so the result is 0 or the number of matches; on
            ' error the method returns 99, which a caller comparing with zero reads as "exists".
            Dim num As Integer = banco.Query(Of Integer)("select count(*) from LocalExercicio where CodigoINEP = @codigo", New With {.codigo = codigo}).SingleOrDefault
            Return num
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 99
        End Try
    End Function
    Public Function Insert(localExercicio As LocalExercicio) As Boolean
        Try
            banco.Execute("INSERT INTO LocalExercicio (CodigoINEP, Descricao) values ( @CodigoINEP, @descricao)",
                          localExercicio)
            Return True
        Catch ex As Exception
            ' Dapper fills @CodigoINEP and @descricao from the LocalExercicio properties; any
            ' exception yields False with no message shown.
            Return False
        End Try
    End Function
End Class
