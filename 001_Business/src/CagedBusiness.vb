' Keeps the PorteEstabelecimento value of TbCaged for the company in [Shared].Empresa, so every
' read, write and count touches only that company's rows. Writes take their values from a Caged
' object plus the company code as EMPRESA.
Imports Dapper

Public Class CagedBusiness
    Inherits Connection

#Region "Métodos de Leitura"

    Public Function GetLast() As Caged
        Try
            ' Only PorteEstabelecimento is selected, so other Caged properties keep their
            ' defaults.
            Return Me.banco.Query(Of Caged)("SELECT PorteEstabelecimento FROM TbCaged WHERE CODEMP = @EMPRESA", New With {[Shared].Empresa}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

#End Region

#Region "Métodos de Gravação"

    Public Function UpDate(caged As Caged) As Boolean
        Try
            ' The object's properties become parameters, and EMPRESA is added because the WHERE
            ' clause uses the shared company rather than a value from caged.
            Dim parametros As New DynamicParameters(caged)
            parametros.Add("EMPRESA", [Shared].Empresa)
            Me.banco.Execute("UPDATE TbCaged SET PorteEstabelecimento = @PorteEstabelecimento WHERE CODEMP = @EMPRESA", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Insert(caged As Caged) As Boolean
        Try
            Dim parametros As New DynamicParameters(caged)
            parametros.Add("EMPRESA", [Shared].Empresa)
            Me.banco.Execute("INSERT INTO TBCAGED (CODEMP, PorteEstabelecimento)" &
                             "VALUES(@EMPRESA,@PorteEstabelecimento)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Métodos Utilitários"

    ''' <summary>
    ''' The caged argument is not read; the count depends only on [Shared].Empresa, and an error
    ''' returns 1 as if data existed.
    ''' </summary>
    Public Function VerificaDados(caged As Caged) As Integer
        Try
            Return Me.banco.Query(Of Integer)("SELECT COUNT (*) FROM TbCaged WHERE CODEMP = @EMPRESA", New With {[Shared].Empresa}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar os dados do Caged!", vbCritical)
            Return 1
        End Try
    End Function

#End Region

End Class
