' Reads and maintains the CadGestores rows of one period, keyed by the inherited Empresa, Firma,
' Ano and Mes values, using the inherited banco connection through Dapper. Codes 1 and 2 are
' reserved for the two rows written with fixed values by InsertPrefeito and InsertVicePrefeito,
' and ListCadGestores returns only those. List returns the rest (code 3 and up), and GetRelatorio
' returns every row. Read failures show a message box and return Nothing. Write failures return
' False instead of throwing.
Imports System.Data.OleDb
Imports Dapper
Imports MySql.Data.MySqlClient
Public Class CadastroGestoresBusiness
    Inherits Connection
    Public Function ListCadGestores() As List(Of CadastroGestores)
        Try
            ' Codigo < 3 selects only the fixed rows with codes 1 and 2 written by InsertPrefeito
            ' and InsertVicePrefeito.
            Return banco.Query(Of CadastroGestores)("SELECT Codigo, Cargo, Nome, Documento FROM CadGestores WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Codigo < 3 ORDER BY Codigo", New With {Empresa, Firma, Ano, Mes}, Nothing, True).ToList
        Catch ex As Exception
            MsgBox("Erro ao listar Cadastro de Gestores!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of CadastroGestores)
        Try
            ' The CASE turns Cargo into a display label, such as 2 becoming '2 - Contador(a)'. A
            ' Cargo outside 1 to 3 leaves DescricaoCargo NULL.
            Return banco.Query(Of CadastroGestores)("SELECT Codigo, Nome, Cargo, CASE Cargo WHEN 1 THEN '1 - Secretário(a)' WHEN 2 THEN '2 - Contador(a)' WHEN 3 THEN '3 - Diretor(a)' END AS DescricaoCargo, Documento" &
                                                    " FROM CadGestores WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Codigo >= 3 ORDER BY Codigo", New With {Empresa, Firma, Ano, Mes}, Nothing, True).ToList
        Catch ex As Exception
            MsgBox("Erro ao listar Cadastro de Gestores!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function GetRelatorio() As List(Of CadastroGestores)
        Try
            ' Same projection as List but without the Codigo filter, so the fixed rows 1 and 2 are
            ' included.
            Return banco.Query(Of CadastroGestores)("SELECT Codigo, Nome, Cargo, CASE Cargo WHEN 1 THEN '1 - Secretário(a)' WHEN 2 THEN '2 - Contador(a)' WHEN 3 THEN '3 - Diretor(a)' END AS DescricaoCargo, Documento" &
                                                    " FROM CadGestores WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY Codigo", New With {Empresa, Firma, Ano, Mes}, Nothing, True).ToList
        Catch ex As Exception
            MsgBox("Erro ao listar Cadastro de Gestores!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function VerificaCadastroGestores() As Integer
        Try
            ' Returns -1 on error so a failure can be told apart from an empty period (0).
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM CadGestores WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {Empresa, Firma, Ano, Mes}, Nothing, True).SingleOrDefault
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function VerificaGestores(codigo As Integer) As Integer
        Try
            ' Counts rows with one code in the current period. It gives 0 or 1 when codes are
            ' unique, and -1 on error.
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM CadGestores WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND Codigo = @Codigo", New With {Empresa, Firma, Ano, Mes, codigo}, Nothing, True).SingleOrDefault
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function Delete() As Boolean
        Try
            ' Removes every gestor of the current period, including the fixed rows 1 and 2. The
            ' period values are inlined as text.
            banco.Execute("DELETE FROM CadGestores WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function DeleteGestores(gestores As CadastroGestores) As Boolean
        Try
            ' A row is removed only when both its cargo and its code match the given object.
            banco.Execute("DELETE FROM CadGestores WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CARGO = " & gestores.Cargo & " AND CODIGO = " & gestores.Codigo & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Insert(gestores As CadastroGestores) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' The period comes from the inherited fields. CODIGO, CARGO, NOME and DOCUMENTO are
            ' read by Dapper from the matching properties of gestores, so the caller must set
            ' Codigo beforehand.
            banco.Execute("INSERT INTO CadGestores ( CODEMP, CODFIRMA, ANO, MES, CODIGO, CARGO, NOME, DOCUMENTO ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", @CODIGO, @CARGO, @NOME, @DOCUMENTO )", gestores)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(gestores As CadastroGestores) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' The row is located by code plus CargoAnterior, its cargo before editing. If nothing
            ' matches, no row changes and True is still returned, because the affected-row count
            ' is not checked.
            banco.Execute("UPDATE CadGestores SET CARGO = @CARGO, NOME = @NOME, DOCUMENTO = @DOCUMENTO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND Codigo = @Codigo AND CARGO = @CargoAnterior", gestores)
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Function InsertPrefeito(nome As String, documento As String) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' Writes the fixed row with code 1 and cargo 1.
            banco.Execute("INSERT INTO CadGestores ( CODEMP, CODFIRMA, ANO, MES, CODIGO, CARGO, NOME, DOCUMENTO ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", 1, 1, @NOME, @DOCUMENTO )", New With {.nome = nome, .documento = documento})
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Function InsertVicePrefeito(nome As String, documento As String) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' Writes the fixed row with code 2. Its cargo is also 1, the same as the code-1 row.
            banco.Execute("INSERT INTO CadGestores ( CODEMP, CODFIRMA, ANO, MES, CODIGO, CARGO, NOME, DOCUMENTO ) VALUES ( " & Empresa & ", " & Firma & ", " & Ano & ", " & Mes & ", 2,1, @NOME, @DOCUMENTO )", New With {.nome = nome, .documento = documento})
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Function GeraCodigo() As Integer?
        Try
            ' MAX over an empty period yields NULL, which arrives as Nothing. Rows coded 1, 2 and
            ' 5 give 5. The catch returns -1.
            Return banco.Query(Of Integer?)("SELECT MAX(CODIGO) FROM CadGestores WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {Empresa, Firma, Ano, Mes}, Nothing, True).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function
End Class
