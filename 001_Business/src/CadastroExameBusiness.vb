' Handles navigation, listing and record edits for the Exame table, mapping column Exame to Codigo
' and Descricao to Nome. Unlike the course data, these rows are not filtered by company or firm.
' Navigation steps by exam code. Insert stores the code it is given, and GeraCodigo (the current
' highest code) and VerificaCodigo (a count of rows with a code) return facts about existing codes
' to the caller. Insert and Update also stamp the machine, user and time on the row.
Imports Dapper
Imports Model

Public Class CadastroExameBusiness
    Inherits Connection

    '############################ Carregar o registro #################################################

#Region "Registro"

#Region "Carregar Último Registro"

    Public Function GetLast() As CadastroExame

        Try
            ' Highest exam code first. Nothing comes back both for an empty table and on error.
            Return banco.Query(Of CadastroExame)("SELECT Exame as Codigo, Descricao as Nome, Tipo, Motivo FROM Exame ORDER BY Exame DESC").FirstOrDefault

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

#End Region

#Region "Carregar Primeiro Registro"

    Public Function GetFirst() As CadastroExame

        Try
            Return banco.Query(Of CadastroExame)("SELECT Exame as Codigo, Descricao as Nome, Tipo, Motivo FROM Exame ORDER BY Exame ASC").FirstOrDefault

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

#End Region

#Region "Carregar Registro Anterior"

    Public Function GetPrevious(codigo As Integer) As CadastroExame

        Try
            ' Strictly lower code, sorted descending, so the nearest lower code is returned, or
            ' Nothing at the lowest one.
            Return banco.Query(Of CadastroExame)("SELECT  Exame as Codigo, Descricao as Nome, Tipo, Motivo FROM Exame  WHERE Exame < @codigo ORDER BY Exame DESC", New With
                       {.Codigo = codigo}).FirstOrDefault

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

#End Region

#Region "Carregar Próximo Registro"

    Public Function GetNext(codigo As Integer) As CadastroExame

        Try

            ' Strictly higher code, sorted ascending. At the highest code the result is Nothing.
            Return banco.Query(Of CadastroExame)("SELECT  Exame as Codigo, Descricao as Nome, Tipo, Motivo FROM Exame WHERE Exame > @codigo ORDER BY Exame ASC", New With
                       {.Codigo = codigo}).FirstOrDefault

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

#End Region

#End Region

    '############################# Carregar o GRID ###################################################

#Region "Carregar GRID"

#Region "Listar Registros"

    ''' <summary>
    ''' There is no ORDER BY, so the row order is up to the database.
    ''' </summary>
    Public Function List() As List(Of CadastroExame)

        Try
            Return banco.Query(Of CadastroExame)("SELECT Exame as Codigo, Descricao as Nome, Tipo, Motivo FROM Exame").ToList

        Catch ex As Exception

            Return Nothing

        End Try


    End Function

#End Region

#End Region

    '############################# Gerenciar Registros ###############################################

#Region "Gerenciar Registros"

#Region "Inserir Registro"


    Public Function Insert(registro As CadastroExame) As Boolean

        Try

            ' The parameters are built from the model's properties, plus the audit values for
            ' machine, user and time.
            Dim parametros As New DynamicParameters(registro)
            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            parametros.Add("DataHoraAtual", Now)

            ' Codigo is written as given, so the caller chooses the code. A duplicate surfaces
            ' only as an exception, which becomes False.
            banco.Execute("INSERT INTO Exame (Exame,Descricao,Tipo,Motivo,MAQUINA,USUARIO,DATAHORA) Values (@Codigo,@Nome,@Tipo,@Motivo,@MaquinaAtual, @UsuarioAtual, @DataHoraAtual) ", parametros)
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

#End Region

#Region "Alterar Registro"

    Public Function Update(registro As CadastroExame) As Boolean

        Try

            Dim parametros As New DynamicParameters(registro)
            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            parametros.Add("DataHoraAtual", Now)

            ' Codigo appears only in the WHERE clause, so an exam's code cannot be changed here.
            ' The audit columns are overwritten with the values of this edit.
            banco.Execute("Update Exame set Descricao = @Nome, Tipo = @Tipo, Motivo = @Motivo, Maquina = @MaquinaAtual, Usuario = @UsuarioAtual, Datahora = @DataHoraAtual Where Exame = @Codigo", parametros)
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

#End Region

#Region "Excluir Registro"

    ''' <summary>
    ''' With no As clause the function returns Object, a boxed Boolean.
    ''' </summary>
    Public Function Delete(registro As CadastroExame)

        Try

            banco.Execute("DELETE FROM Exame WHERE Exame = @Codigo", registro)
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

#End Region

#End Region

    '############################# Opções dos registros ################################################

#Region "Opções"

#Region "Gerar Código ao Inserir Registro"

    Public Function GeraCodigo() As Integer?

        Try

            ' MAX yields NULL on an empty table, which maps to Nothing in the nullable result.
            ' With codes 1, 2 and 7 the result is 7. On error it shows a message and returns -1.
            Return banco.Query(Of Integer?)("SELECT MAX(Exame) FROM Exame").SingleOrDefault

        Catch ex As Exception

            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1

        End Try

    End Function

#End Region

#Region "Verifica Duplicidade"

    Public Function VerificaCodigo(codigo As Integer) As Integer

        Try

            ' Returns how many rows have this code, so 0 means none does. On error it returns 1,
            ' the same value as a code that exists.
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM Exame WHERE Exame = @CODIGO", New With {.Codigo = codigo}).SingleOrDefault

        Catch ex As Exception

            MsgBox("Erro ao verificar o código!", MsgBoxStyle.Critical)
            Return 1

        End Try

    End Function

#End Region
    Public Function GetCadastroExame(codigo As Integer) As CadastroExame

        Try

            ' Looks up an exact code. On error it shows an information-style message and returns
            ' Nothing.
            Return banco.Query(Of CadastroExame)("SELECT Exame as Codigo, Descricao as Nome, Tipo, Motivo FROM Exame where Exame = @codigo", New With {.Codigo = codigo}).FirstOrDefault

        Catch ex As Exception

            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function

#End Region

End Class
