' Keeps the register of health professionals for the current Empresa and Firma, with table setup,
' record-by-record navigation, listing and writes. The table is created without a CPF column and
' AlteraTableProfissional adds it, so that step must run before any query here that reads or
' writes CPF. Navigation moves by ID order over active rows, skipping gaps and soft-deleted
' records, and deletion only sets DELETADO to 1. Errors become Nothing, False, "" or -1, with a
' message box in the navigation and code methods.
Imports Dapper

Public Class ProfissionalSaudeBusiness
    Inherits Connection

#Region "CRUD PROFISSIONAL SAÚDE"

#Region "MÉTODOS TABELA PROFISSIONAL SAÚDE"

    ''' <summary>
    ''' Unlike the table check for suspensions, zero rows gives False too, so False means either the
    ''' table is missing or this company and firm have no professionals; creating the table in the
    ''' second case fails because it already exists.
    ''' </summary>
    Public Function VerificaTabelaProfissional() As Boolean
        Try
            Dim resultado As Integer
            resultado = Dapper.SqlMapper.Query(Of Integer)(banco, "SELECT COUNT(*) FROM PROFISSIONALSAUDE WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "").FirstOrDefault
            If resultado = 0 Then
                Return False
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The key is CODEMP, CODFIRMA and the identity ID; DELETADO is nullable, and NULL marks an
    ''' active record.
    ''' </summary>
    Public Function CreateTableProfissional() As Boolean
        Try
            banco.Execute("CREATE TABLE PROFISSIONALSAUDE ( CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, ID INT NOT NULL IDENTITY (1, 1), TIPO INT NOT NULL, NOME VARCHAR (100) NOT NULL, NUMEROINSCRICAO VARCHAR (14) NOT NULL, ORGAOCLASSE INT NOT NULL, UF VARCHAR (2) NOT NULL, NIS VARCHAR (11), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (CODEMP, CODFIRMA, ID))")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds CPF, which every select and write here uses; running it a second time fails because the
    ''' column exists, so it returns False then.
    ''' </summary>
    Public Function AlteraTableProfissional() As Boolean
        Try
            banco.Execute("ALTER TABLE PROFISSIONALSAUDE ADD CPF nvarchar (11)")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "LISTAGEM PROFISSIONAL"

    ''' <summary>
    ''' Descending ID order plus FirstOrDefault picks the highest active ID, or Nothing when none is
    ''' active.
    ''' </summary>
    Public Function GetLast() As ProfissionalSaude
        Try
            Dim consulta As ProfissionalSaude = Dapper.SqlMapper.Query(Of ProfissionalSaude)(banco, "SELECT ID, TIPO, NOME, CPF, NIS, ORGAOCLASSE, UF, NUMEROINSCRICAO FROM PROFISSIONALSAUDE WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DELETADO IS NULL ORDER BY ID DESC",
            New With {.EMPRESA = Empresa, .FIRMA = Firma}).FirstOrDefault
            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao carregar o último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Ascending order picks the lowest active ID, the start point for GetNext.
    ''' </summary>
    Public Function GetFirst() As ProfissionalSaude
        Try
            Dim consulta As ProfissionalSaude = Dapper.SqlMapper.Query(Of ProfissionalSaude)(banco, "SELECT ID, TIPO, NOME, CPF, NIS, ORGAOCLASSE, UF, NUMEROINSCRICAO FROM PROFISSIONALSAUDE WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DELETADO IS NULL ORDER BY ID",
                                                                New With {.EMPRESA = Empresa, .FIRMA = Firma}).FirstOrDefault
            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the smallest active ID above codigo; with active IDs 3, 5 and 9, codigo 5 gives 9 and
    ''' codigo 9 gives Nothing, which marks the end.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As ProfissionalSaude
        Try
            Dim consulta As ProfissionalSaude = Dapper.SqlMapper.Query(Of ProfissionalSaude)(banco, "SELECT ID, TIPO, NOME, CPF, NIS, ORGAOCLASSE, UF, NUMEROINSCRICAO FROM PROFISSIONALSAUDE WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DELETADO IS NULL AND ID > @CODIGO ORDER BY ID ASC",
                                                                New With {.EMPRESA = Empresa, .FIRMA = Firma, .CODIGO = codigo}).FirstOrDefault
            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirrors GetNext downward: with active IDs 3, 5 and 9, codigo 5 gives 3 and codigo 3 gives
    ''' Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As ProfissionalSaude
        Try
            Dim consulta As ProfissionalSaude = Dapper.SqlMapper.Query(Of ProfissionalSaude)(banco, "SELECT ID, TIPO, NOME, CPF, NIS, ORGAOCLASSE, UF, NUMEROINSCRICAO FROM PROFISSIONALSAUDE WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DELETADO IS NULL AND ID < @CODIGO ORDER BY ID DESC",
                                                                New With {.EMPRESA = Empresa, .FIRMA = Firma, .CODIGO = codigo}).FirstOrDefault
            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gives the highest ID including deleted rows, Nothing when the company and firm have no rows,
    ''' and -1 after a message box on error.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Dim codigo As Integer? = Dapper.SqlMapper.Query(Of Integer?)(banco, "SELECT MAX(ID) FROM PROFISSIONALSAUDE WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "").SingleOrDefault
            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

#End Region

#Region "CRUD PROFISSIONAL"

    ''' <summary>
    ''' ID is left to the identity column, so it is not read from the object; CPF must exist as a
    ''' column first.
    ''' </summary>
    Public Function Insert(profissional As ProfissionalSaude) As Boolean
        Try
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("INSERT INTO PROFISSIONALSAUDE ( CODEMP, CODFIRMA, TIPO, NOME, CPF, NIS, ORGAOCLASSE, UF, NUMEROINSCRICAO, Usuario, Maquina, DataHora ) VALUES ( " & Empresa & ", " & Firma & " ,@TIPO, @NOME, @CPF, @NIS, @ORGAOCLASSE, @UF, @NUMEROINSCRICAO, @USUARIO, @MAQUINA, @DATAHORA )",
            New With {profissional.TIPO, profissional.NOME, profissional.CPF, profissional.NIS, profissional.ORGAOCLASSE, profissional.UF, profissional.NUMEROINSCRICAO, .USUARIO = Usuario, .MAQUINA = System.Environment.MachineName, .DATAHORA = datahora})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Matches by ID within the company and firm with no DELETADO filter, and returns True even
    ''' when no row matched.
    ''' </summary>
    Public Function Update(profissional As ProfissionalSaude) As Boolean
        Try
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("UPDATE PROFISSIONALSAUDE SET TIPO = @TIPO, NOME = @NOME, CPF = @CPF, NIS = @NIS, ORGAOCLASSE = @ORGAOCLASSE, UF = @UF, NUMEROINSCRICAO = @NUMEROINSCRICAO, Usuario = @USUARIO, Maquina = @MAQUINA, Datahora = @DATAHORA WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID",
            New With {profissional.TIPO, profissional.NOME, profissional.CPF, profissional.NIS, profissional.ORGAOCLASSE, profissional.UF, profissional.NUMEROINSCRICAO, .USUARIO = Usuario, .MAQUINA = System.Environment.MachineName, .DATAHORA = datahora, profissional.ID})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Soft delete; the record then drops out of every filtered query here but is still counted by
    ''' GeraCodigo and found by GetNome.
    ''' </summary>
    Public Function Delete(profissional As ProfissionalSaude) As Boolean
        Try
            banco.Execute("UPDATE PROFISSIONALSAUDE SET DELETADO = 1 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID", profissional)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#End Region

#Region "LISTAR PROFISSIONAIS"

    ''' <summary>
    ''' Returns every active professional in no set order; no rows gives an empty list, an error
    ''' gives Nothing.
    ''' </summary>
    Public Function List() As List(Of ProfissionalSaude)
        Try
            Dim consulta As List(Of ProfissionalSaude) = Dapper.SqlMapper.Query(Of ProfissionalSaude)(banco, "SELECT ID, TIPO, NOME, CPF, NIS, ORGAOCLASSE, UF, NUMEROINSCRICAO FROM PROFISSIONALSAUDE WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DELETADO IS NULL",
            New With {.EMPRESA = Empresa, .FIRMA = Firma}).ToList

            Return consulta
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing both for an unknown ID and for a soft-deleted one.
    ''' </summary>
    Public Function GetProfissional(codigo As Integer) As ProfissionalSaude
        Try
            Dim consulta As ProfissionalSaude = Dapper.SqlMapper.Query(Of ProfissionalSaude)(banco, "SELECT ID, TIPO, NOME, CPF, NIS, ORGAOCLASSE, UF, NUMEROINSCRICAO FROM PROFISSIONALSAUDE WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND DELETADO IS NULL AND ID = @CODIGO ORDER BY ID",
            New With {.EMPRESA = Empresa, .FIRMA = Firma, .CODIGO = codigo}).FirstOrDefault

            Return consulta
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


#End Region

    ''' <summary>
    ''' Filters only on ID, not company, firm or DELETADO, so it can return the name of a deleted
    ''' record or another company's record with that ID. No match gives Nothing, an error gives "".
    ''' </summary>
    Public Function GetSingle(codigo As String) As String
        Try
            Dim NomeProfissional As String = Dapper.SqlMapper.Query(Of String)(banco, "SELECT NOME FROM PROFISSIONALSAUDE where ID = @codigo",
            New With {.codigo = codigo}).FirstOrDefault
            Return NomeProfissional
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same query and results as GetSingle; codigo goes as text and the server converts it to
    ''' compare with the int ID, so non-numeric text raises an error that ends as "".
    ''' </summary>
    Public Function GetNome(codigo As String) As String
        Try
            Dim Nome As String = Dapper.SqlMapper.Query(Of String)(banco, "SELECT NOME FROM PROFISSIONALSAUDE where ID = @codigo",
            New With {.codigo = codigo}).FirstOrDefault

            Return Nome
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class
