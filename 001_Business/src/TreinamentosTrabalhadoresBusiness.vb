' Keeps the list of workers enrolled in each training in TreinamentosTrabalhadores, through the
' inherited banco connection. Each row pairs an IDTreinamentos with a Trabalhador number that List
' matches to AFPAI09.CHAPA. Rows have no company or firm columns. Reads and counts consider only
' rows whose DELETADO is null, and removal just sets that flag. Inserts record the user, machine
' and time in the audit columns.
Imports Dapper
Imports MySql.Data
Imports System.Windows.Forms
Imports Microsoft
Public Class TreinamentosTrabalhadoresBusiness
    Inherits Connection

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Compares the total count with Nothing, which is 0 for Integer. So True needs the table to
    ''' exist and hold at least one row, while an empty or missing table returns False.
    ''' </summary>
    Public Function VerificaTabelaTreinamentosTrabalhadores() As Boolean
        Try
            Dim del = banco.Query(Of Integer)("SELECT COUNT(*) FROM TreinamentosTrabalhadores").FirstOrDefault

            Return Not del = Nothing
        Catch ex As Exception

            Return False
        End Try


    End Function
    ''' <summary>
    ''' Any failure, such as the table already existing, yields False.
    ''' </summary>
    Public Function CreateTableTreinamentosTrabalhadores() As Boolean

        Try
            banco.Execute("CREATE TABLE TreinamentosTrabalhadores ( ID INT NOT NULL IDENTITY (1, 1), IDTreinamentos bigint, Trabalhador bigint, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")

            Return True

        Catch ex As Exception
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Returns the active workers of one training; a failure returns Nothing rather than an empty
    ''' list.
    ''' </summary>
    Public Function List(IDTreinamentos As String) As List(Of TreinamentosTrabalhadores)

        Try
            ' Only rows whose Trabalhador matches a CHAPA in AFPAI09 survive the inner join.
            ' DescricaoTrabalhador is the CHAPA converted to text, ' - ' and the worker's NOME.
            Dim obj = banco.Query(Of TreinamentosTrabalhadores)("SELECT T.ID, T.IDTreinamentos, T.Trabalhador, CONVERT (VARCHAR(10), A9.CHAPA) + ' - ' + A9.NOME AS DescricaoTrabalhador FROM TreinamentosTrabalhadores T INNER JOIN AFPAI09 A9 ON A9.CHAPA = T.TRABALHADOR WHERE IDTreinamentos = @IDTreinamentos AND T.DELETADO IS NULL", New With {.IDTreinamentos = IDTreinamentos}).ToList

            Return obj
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Highest ID in the table including deleted rows, Nothing when it is empty, and -1 after a
    ''' message box on failure.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Dim valor = banco.Query(Of Integer?)("SELECT MAX(ID) FROM TreinamentosTrabalhadores").SingleOrDefault

            Return valor

        Catch ex As Exception

            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' The result is an Object: the number of active workers in the training, or False if the query
    ''' fails.
    ''' </summary>
    Public Function VerificaTrabalhadoresIDTreinamentos(codigo As String)
        Try
            Dim del = banco.Query(Of Integer)("SELECT COUNT(IDTreinamentos) FROM TreinamentosTrabalhadores WHERE IDTreinamentos = @Codigo AND DELETADO IS NULL", New With {.Codigo = codigo}).FirstOrDefault

            Return del
        Catch ex As Exception

            Return False
        End Try

    End Function
    ''' <summary>
    ''' Counts active rows for this worker in this training, so a value above zero means the worker
    ''' is already enrolled. A failure returns False, not a number.
    ''' </summary>
    Public Function VerificaRegistro(codigo As String, IDTreinamentos As String)
        Try
            Dim del = banco.Query(Of Integer)("SELECT COUNT(*) FROM TreinamentosTrabalhadores WHERE Trabalhador = @Codigo AND IDTreinamentos = @IDTreinamentos AND DELETADO IS NULL", New With {.codigo = codigo, .IDTreinamentos = IDTreinamentos}).FirstOrDefault

            Return del
        Catch ex As Exception

            Return False
        End Try

    End Function
    Public Function Insert(trabalhadores As TreinamentosTrabalhadores) As Boolean
        Try
            Dim dataAtualizacao As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(trabalhadores)
            parametros.Add("UsuarioLog", [Shared].Usuario)
            parametros.Add("MaquinaLog", Environment.MachineName)
            parametros.Add("DataHoraLog", dataAtualizacao)
            ' The audit columns take the [Shared] user, the machine name and the invariant
            ' timestamp. DELETADO is not set, so the row stays visible to List and the counts.
            banco.Execute("INSERT INTO TreinamentosTrabalhadores ( IDTreinamentos, Trabalhador, USUARIO, MAQUINA, DATAHORA ) VALUES ( @IDTreinamentos, @Trabalhador, @UsuarioLog, @MaquinaLog, @DataHoraLog )", parametros)

            Return True
        Catch ex As Exception

            Return False
        End Try

    End Function
    ''' <summary>
    ''' Soft delete by row ID: the row is kept with DELETADO = 1, which removes it from List and
    ''' from both counting methods.
    ''' </summary>
    Public Function DeleteUpdate(trabalhadores As TreinamentosTrabalhadores) As Boolean
        Try
            banco.Execute("UPDATE TreinamentosTrabalhadores SET DELETADO = 1 WHERE ID = @ID", trabalhadores)

            Return True
        Catch ex As Exception

            Return False
        End Try
    End Function
End Class
