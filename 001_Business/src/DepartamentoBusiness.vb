' Reads and writes rows of the DEPARTAMENTO table for one company, firm, year and month, using
' Dapper queries over the banco connection. The scope values Empresa, Firma, Ano and Mes are not
' declared here; every query filters by them, so each result belongs to the current period.
' GetFirst, GetLast, GetPrevious and GetNext give record-by-record navigation ordered by
' department number, then section. GeraCodigo and VerificaCodigo support choosing and checking a
' department number before Insert. Read failures show a message box and return Nothing or -1,
' while Insert, Update and Delete report failure only through a False result.
Imports Dapper
Imports System.Linq
Imports Connections

Public Class DepartamentoBusiness
    Inherits Connection

    ''' <summary>
    ''' The INNER JOIN with AFPAI35 fills SecaoDescricao from the section's own description, so a
    ''' department whose section has no AFPAI35 row in the same period is not found and Nothing is
    ''' returned.
    ''' </summary>
    Public Function GetDepartamento(codigo As Integer) As Departamento
        Try
            Dim departamento = (From q In banco.Query(Of Departamento)("SELECT D.Departamento, D.Descricao, D.Secao, A35.DESCRICAO AS SecaoDescricao FROM DEPARTAMENTO D INNER JOIN AFPAI35 A35 ON A35.CODEMP = D.CODEMP AND A35.CODFIRMA = D.CODFIRMA AND A35.ANO = D.ANO AND A35.MES = D.MES AND A35.SECAO = D.SECAO WHERE D.CODEMP = @Empresa AND D.CODFIRMA = @Firma AND D.ANO = @ANO AND D.MES = @MES AND D.DEPARTAMENTO = @CODIGO ORDER BY D.SECAO", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .CODIGO = codigo})).FirstOrDefault

            Return departamento
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' SingleOrDefault returns Nothing when no row matches, but throws if more than one row
    ''' matches; that exception is caught, so the caller sees a message box and Nothing.
    ''' </summary>
    Public Function GetDescricao(secao As String, departamento As String) As String
        Try
            Dim descricao = (From q In banco.Query(Of String)("SELECT DESCRICAO FROM Departamento WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND secao = @secao AND Departamento = @Departamento", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .secao = secao, .departamento = departamento})).SingleOrDefault

            Return descricao
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do Departamento!", MsgBoxStyle.Critical, "GetDescricao")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sorting descending by department and then by section picks the highest department number
    ''' and, among its rows, the highest section.
    ''' </summary>
    Public Function GetLast() As Departamento
        Try
            Dim departamento = (From q In banco.Query(Of Departamento)("SELECT Secao,Departamento,Descricao FROM DEPARTAMENTO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @ANO AND MES = @MES ORDER BY DEPARTAMENTO DESC, SECAO DESC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes})).FirstOrDefault

            Return departamento
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As Departamento
        Try
            Dim departamento = (From q In banco.Query(Of Departamento)("SELECT Secao,Departamento,Descricao FROM DEPARTAMENTO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @ANO AND MES = @MES ORDER BY DEPARTAMENTO ASC, SECAO ASC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes})).FirstOrDefault

            Return departamento
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Only the department number is compared, so other sections sharing the given number are
    ''' skipped. For example, with department 3 in sections 1 and 2 and department 5,
    ''' GetPrevious("5") returns department 3, section 2.
    ''' </summary>
    Public Function GetPrevious(codigo As String) As Departamento
        Try
            Dim departamento = (From q In banco.Query(Of Departamento)("SELECT Secao,Departamento,Descricao FROM DEPARTAMENTO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @ANO AND MES = @MES AND DEPARTAMENTO < @CODIGO ORDER BY DEPARTAMENTO DESC, SECAO DESC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .CODIGO = codigo})).FirstOrDefault

            Return departamento
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetPrevious: the lowest department number above codigo, lowest section first. With
    ''' the same data, GetNext("3") returns department 5.
    ''' </summary>
    Public Function GetNext(codigo As String) As Departamento
        Try
            Dim departamento = (From q In banco.Query(Of Departamento)("SELECT Secao,Departamento,Descricao FROM DEPARTAMENTO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @ANO AND MES = @MES AND DEPARTAMENTO > @CODIGO ORDER BY DEPARTAMENTO ASC, SECAO ASC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .CODIGO = codigo})).FirstOrDefault

            Return departamento
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the current highest department number, not a new one. MAX over no rows yields NULL,
    ''' so an empty period gives Nothing, while a query failure gives -1.
    ''' </summary>
    Public Function GeraCodigo() As Nullable(Of Integer)

        Try
            Dim departamento = (From q In banco.Query(Of Nullable(Of Integer))("SELECT MAX(DEPARTAMENTO) FROM DEPARTAMENTO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes})).SingleOrDefault

            Return departamento

        Catch ex As Exception
            MsgBox("Erro ao gerar Código", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Returns how many rows in the period already use this department number, so 0 means the
    ''' number is free. A failure returns -1 without a message, so callers must treat a negative
    ''' value separately from a count.
    ''' </summary>
    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            Dim departamento = (From q In banco.Query(Of Integer)("SELECT COUNT(*) FROM DEPARTAMENTO WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND DEPARTAMENTO = @CODIGO", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .CODIGO = codigo})).SingleOrDefault

            Return departamento
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function Insert(departamento As Departamento) As Boolean
        Try
            ' The period values are concatenated into the SQL text, while DEPARTAMENTO, DESCRICAO
            ' and SECAO are bound from the matching properties of the departamento object.
            banco.Execute("INSERT INTO DEPARTAMENTO (CODEMP, CODFIRMA, ANO, MES, DEPARTAMENTO ,DESCRICAO, SECAO) VALUES (" & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @DEPARTAMENTO, @DESCRICAO, @SECAO)", departamento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(departamento As Departamento) As Boolean
        Try
            ' Rows are matched by department number alone within the period, so every row with
            ' that number gets the new description and section.
            banco.Execute("UPDATE DEPARTAMENTO SET DESCRICAO = @DESCRICAO, SECAO = @SECAO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND DEPARTAMENTO = @DEPARTAMENTO", departamento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(departamento As Departamento) As Boolean
        Try
            ' No section is in the WHERE clause, so all rows with this department number in the
            ' period are removed.
            banco.Execute("DELETE FROM DEPARTAMENTO WHERE CODEMP = " & Empresa & " AND " & " CODFIRMA = " & Firma & " AND " & " ANO = " & Ano & " AND " & " MES = " & Mes & " AND DEPARTAMENTO = @DEPARTAMENTO", departamento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function List() As List(Of Departamento)
        Try
            ' Uses the same AFPAI35 join as GetDepartamento, so departments without a matching
            ' section description are left out. The result is ordered by section, highest first.
            Dim departamentos = (From q In banco.Query(Of Departamento)("SELECT D.Departamento, D.Descricao, D.Secao, A35.DESCRICAO AS SecaoDescricao FROM DEPARTAMENTO D INNER JOIN AFPAI35 A35 ON A35.CODEMP = D.CODEMP AND A35.CODFIRMA = D.CODFIRMA AND A35.ANO = D.ANO AND A35.MES = D.MES AND A35.SECAO = D.SECAO WHERE D.CODEMP = @Empresa AND D.CODFIRMA = @Firma AND D.ANO = @ANO AND D.MES = @MES ORDER BY D.SECAO DESC", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes})).ToList

            Return departamentos
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Ano and Mes parameters shadow the class values inside this method, so the lookup uses
    ''' the period passed in rather than the current one. With no As clause, the result is typed
    ''' Object.
    ''' </summary>
    Public Function GetDescricao(secao As Integer, departamento As Integer, Ano As Integer, Mes As Integer)
        Try
            Dim descricao = (From q In banco.Query(Of String)("SELECT Descricao FROM Departamento WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND SECAO = @Secao AND Departamento = @Departamento", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .secao = secao, .departamento = departamento})).FirstOrDefault

            Return descricao
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class
