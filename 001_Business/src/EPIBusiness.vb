' Data access for the CADEPI table of protective equipment and its UsoEPI links to a chapa, run
' through Dapper on the banco connection inherited from Connection. It covers lookups, navigation
' by codigo (first, last, next and previous), and insert, update and delete; each call runs its
' own query and no state is kept between calls. Exceptions are caught, some with a MsgBox, and
' turned into Nothing, 0 or False, so callers must test for those values rather than expect an
' exception.
Imports Dapper
Imports Model
Public Class EPIBusiness
    Inherits Connection


    Public Function List() As List(Of EPI)
        ' Only Codigo and Descricao are selected, so the other EPI properties keep their default
        ' values; on failure the result is Nothing, not an empty list.
        Try
            Dim query As String
            query = ("SELECT Codigo, Descricao FROM CADEPI")

            Dim Lista = banco.Query(Of EPI)(query).ToList()

            Return Lista
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    Public Function GetNome(codigo As String)
        Try

            Dim query As String
            query = ("SELECT Descricao FROM CADEPI WHERE Codigo = @Codigo")

            Dim eve As New With {.Codigo = codigo}

            ' FirstOrDefault yields Nothing when no row has the code, the same value returned
            ' after an error, so a caller cannot tell the two apart.
            Dim List = banco.Query(Of String)(query, eve).FirstOrDefault()
            Return List


        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try


    End Function
    Public Function GetNomeMovimento(Codigo As String, Chapa As String)
        Try

            Dim query As String
            ' The inner join returns the description only when the EPI is linked to that chapa in
            ' UsoEPI; if it is linked several times, the first of the identical rows is taken.
            query = ("Select CADEPI.Descricao from CADEPI inner join UsoEPI on CADEPI.Codigo = UsoEPI.CodigoEPI  WHERE CADEPI.codigo = @codigo and UsoEPI.Chapa = @chapa")

            Dim eve As New With {.Codigo = Codigo, .chapa = Chapa}

            Dim List = banco.Query(Of String)(query, eve).FirstOrDefault()
            Return List


        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try


    End Function

    Public Function GetLast() As Model.EPI
        Try
            Dim query As String
            ' Highest codigo is the last record for navigation; unlike GetFirst, an error here
            ' returns Nothing without a message.
            query = "SELECT top 1 * FROM CADEPI ORDER BY codigo desc"

            Dim List = banco.Query(Of EPI)(query).FirstOrDefault()

            Return List
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As Model.EPI
        Try
            Dim query As String
            query = "SELECT top 1 * FROM CADEPI ORDER BY codigo asc"

            Dim List = banco.Query(Of EPI)(query).FirstOrDefault()

            Return List
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing


        End Try
    End Function

    Public Function GetNext(ByVal ID As Integer) As Model.EPI
        Try

            Dim query As String
            ' Strictly greater than ID, so the current record is skipped; with codes 3, 5 and 9,
            ' GetNext(5) gives 9 and GetNext(9) gives Nothing, marking the end.
            query = "SELECT top 1 * FROM CADEPI WHERE codigo > @codigo ORDER BY codigo asc"

            Dim eve As New With {.codigo = ID}

            Dim List = banco.Query(Of EPI)(query, eve).FirstOrDefault()

            Return List
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro !", MsgBoxStyle.Critical)
            Return Nothing


        End Try
    End Function

    Public Function GetPrevious(ByVal ID As Integer) As Model.EPI
        Try
            Dim query As String
            ' Mirror of GetNext: with codes 3, 5 and 9, GetPrevious(5) gives 3 and GetPrevious(3)
            ' gives Nothing.
            query = "SELECT top 1 * FROM CADEPI WHERE codigo < @codigo ORDER BY codigo desc"

            Dim eve As New With {.codigo = ID}

            Dim List = banco.Query(Of EPI)(query, eve).FirstOrDefault()

            Return List
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function MaxCodigo() As Integer
        Try
            Dim query As String
            ' MAX returns NULL on an empty table; whether Dapper maps that to 0 or throws, the
            ' method ends at 0, the same value as on any error.
            query = "SELECT MAX(codigo) as codigo FROM CADEPI "

            Dim List = banco.Query(Of Integer)(query).FirstOrDefault()

            Return List
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function GetEpi(ID As Integer) As Model.EPI
        Try
            Dim query As String
            query = "SELECT * FROM CADEPI WHERE Codigo = @ID"

            Dim eve As New With {.ID = ID}

            Dim List = banco.Query(Of EPI)(query, eve).FirstOrDefault()

            Return List
        Catch ex As Exception
            Return Nothing


        End Try
    End Function

    ''' <summary>
    ''' Codigo comes from the caller and is not generated, so a code already in use makes the INSERT
    ''' fail; that error is swallowed and seen only as False.
    ''' </summary>
    Public Function Insert(ByVal epi As Model.EPI) As Boolean
        Try
            Dim query As String
            query = "INSERT INTO CADEPI(Codigo, Descricao, Certificado, ValidadeCertificado, ValidadeUtilizacao, SaldoInicial) VALUES (@Codigo, @Descricao, @Certificado, @ValidadeCertificado, @ValidadeUtilizacao, @SaldoInicial)"
            Dim eve As New With {.Codigo = epi.Codigo, .Descricao = epi.Descricao, .Certificado = epi.Certificado, .ValidadeCertificado = epi.ValidadeCertificado, .ValidadeUtilizacao = epi.ValidadeUtilizacao, .SaldoInicial = epi.SaldoInicial}

            Dim Affected = banco.Execute(query, eve)
            Return Affected <> 0
        Catch ex As Exception

            Return False
        End Try
    End Function

    Public Function Update(ByVal epi As Model.EPI) As Boolean

        Try
            ' The row is found by Codigo, which is never changed here; a code with no row gives 0
            ' affected rows and so False.
            Dim query As String = "UPDATE CADEPI SET Descricao = @Descricao, Certificado = @Certificado, ValidadeCertificado = @ValidadeCertificado, ValidadeUtilizacao = @ValidadeUtilizacao, SaldoInicial = @SaldoInicial WHERE Codigo = @Codigo"

            Dim eve As New With {.Codigo = epi.Codigo, .Descricao = epi.Descricao, .Certificado = epi.Certificado, .ValidadeCertificado = epi.ValidadeCertificado, .ValidadeUtilizacao = epi.ValidadeUtilizacao, .SaldoInicial = epi.SaldoInicial}

            Dim Affected = banco.Execute(query, eve)
            Return Affected <> 0
        Catch ex As Exception

            Return False
        End Try
    End Function

    Public Function Delete(ByVal epi As Model.EPI) As Boolean
        Try
            ' Only epi.Codigo is read; the other properties of the passed object are ignored.
            Dim query As String = "Delete from Cadepi where codigo = @codigo"
            Dim eve As New With {.codigo = epi.Codigo}

            Dim Affected = banco.Execute(query, eve)
            Return Affected <> 0
        Catch ex As Exception

            Return False

        End Try
    End Function
    Public Function ListEquipamento(ByVal Chapa As String) As List(Of EPI)
        Try
            Dim query As String
            Dim Eve As New With {.Chapa = Chapa}


            ' The join gives one row per UsoEPI link, so an EPI linked to the chapa more than once
            ' appears that many times in the list.
            query = "Select CADEPI.Codigo, CADEPI.Descricao  from CADEPI inner join UsoEPI on CADEPI.Codigo = UsoEPI.CodigoEPI  WHERE UsoEPI.Chapa = @chapa"


            Dim List = banco.Query(Of EPI)(query, Eve).ToList()

            Return List
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function BuscaQuantidadeDias(ByVal Codigo As Integer) As Integer
        Dim query As String
        Dim Eve As New With {.Codigo = Codigo}
        Try


            query = "SELECT ValidadeUtilizacao FROM CADEPI WHERE Codigo = @Codigo"

            ' SingleOrDefault gives 0 when no row matches and throws when more than one does; in
            ' the catch, Nothing converts to 0 for the Integer return, so every failure also ends
            ' at 0.
            Dim List = banco.Query(Of Integer)(query, Eve).SingleOrDefault

            Return List
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
End Class
