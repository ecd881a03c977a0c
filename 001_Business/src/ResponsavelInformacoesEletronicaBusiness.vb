' Stores and reads rows of the ResponsavelInformacoesEletronica table through Dapper queries on
' the banco connection inherited from Connection, mapping each row to a
' ResponsavelInformacoesEletronica object by column name. VerificaResponsavelInformacoesEletronica
' and CreateTableResponsavelInformacoesEletronica let a caller check for the table and create it.
' Insert, Update and Delete write rows keyed by Codigo, which the caller must supply because the
' column has no identity. GetFirst, GetPrevious, GetNext and GetLast walk the rows in Codigo
' order, and GeraCodigo reports the current highest Codigo. Every method catches its own
' exceptions and signals failure through its return value, and two of them also show a message
' box.
Imports Dapper
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data.SqlClient

Public Class ResponsavelInformacoesEletronicaBusiness
    Inherits Connection


    ''' <summary>
    ''' Returns only the name column of the row whose CODIGO matches. It gives Nothing when no row
    ''' matches and an empty string when the query throws.
    ''' </summary>
    Public Function GetSingle(codigo As String) As String
        Try
            Dim nomeResponsavel = banco.Query(Of String)("SELECT NomeResponsavel FROM ResponsavelInformacoesEletronica where CODIGO = @codigo", New With {.codigo = codigo}).FirstOrDefault()
            Return nomeResponsavel
        Catch ex As Exception
            Return ""
        End Try
    End Function

#Region "Import BO"
    ''' <summary>
    ''' Loads the full record for one CODIGO. A missing row yields Nothing without any message,
    ''' because FirstOrDefault does not throw on an empty result. The message box asking to register
    ''' the responsible party appears only when the query itself fails.
    ''' </summary>
    Public Function GetResponsavelInformacao(codigo As String) As ResponsavelInformacoesEletronica
        Try
            Dim resp = banco.Query(Of ResponsavelInformacoesEletronica)("SELECT CODIGO,NomeResponsavel,DataNascimento,Tipo,NumeroDocumento,CPF,RG,OrgaoEmissor,Email,DDDCelular,Celular,DDD,Telefone,DataInicio,DataTermino,CEP,Logradouro,Numero,Complemento,Bairro,Cidade,UF FROM ResponsavelInformacoesEletronica where CODIGO = @codigo", New With {.codigo = codigo}).FirstOrDefault()
            Return resp
        Catch ex As Exception
            MsgBox("Favor cadastrar o responsavel na Tela Cadastro do Responsável Informações Eletrônicas!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the row with the highest Codigo, or Nothing when the table is empty or the query
    ''' fails.
    ''' </summary>
    Public Function GetLast() As ResponsavelInformacoesEletronica
        Try
            Dim resp = banco.Query(Of ResponsavelInformacoesEletronica)("SELECT Codigo,NomeResponsavel,DataNascimento,Tipo,NumeroDocumento,CPF,RG,OrgaoEmissor,Email,DDDCelular,Celular,DDD,Telefone,DataInicio,DataTermino,CEP,Logradouro,Numero,Complemento,Bairro,Cidade,UF FROM ResponsavelInformacoesEletronica ORDER BY CODIGO DESC").FirstOrDefault()
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Tests for the table by running a count and discarding the value. The result is True whenever
    ''' the query runs, even on an empty table, and False when it throws, as it does when the table
    ''' is absent.
    ''' </summary>
    Public Function VerificaResponsavelInformacoesEletronica() As Boolean
        Try
            Dim resp = banco.Query(Of Integer)("SELECT COUNT(*) FROM ResponsavelInformacoesEletronica").FirstOrDefault()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates the table with Codigo as a plain NOT NULL INT, so codes come from the caller rather
    ''' than the database. Returns False on any failure, including when the table already exists.
    ''' </summary>
    Public Function CreateTableResponsavelInformacoesEletronica() As Boolean
        Try
            banco.Execute("CREATE TABLE ResponsavelInformacoesEletronica ( 
	                            Codigo INT NOT NULL,NomeResponsavel VARCHAR (255) NULL,
								DataNascimento DATE NULL,
								Tipo INT NULL,
								NumeroDocumento VARCHAR (15) NULL,
								CPF VARCHAR (11) NULL,
								RG VARCHAR (15) NULL,
								OrgaoEmissor VARCHAR (3) NULL,
								Email VARCHAR (100) NULL,
								DDDCelular INT NULL,
								Celular INT NULL,
								DDD INT NULL,
								Telefone INT NULL,
								DataInicio datetime NULL,
								DataTermino datetime NULL,
								CEP VARCHAR (8) NULL,
								Logradouro VARCHAR (200) NULL,
								Numero nvarchar (10) NULL,
								Complemento VARCHAR (200) NULL,
								Bairro VARCHAR (100) NULL,
								Cidade nvarchar (50) NULL,
								UF nvarchar (2) NULL,
                            ) ")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Insert(ByVal responsavelInformacoesEletronica As ResponsavelInformacoesEletronica) As Boolean
        Try
            banco.Execute("INSERT INTO ResponsavelInformacoesEletronica (Codigo,NomeResponsavel, DataNascimento, Tipo, NumeroDocumento, CPF, RG, OrgaoEmissor, Email, DDDCelular, Celular, DDD, Telefone, DataInicio, DataTermino, CEP, Logradouro, Numero, Complemento, Bairro, Cidade, UF ) VALUES (@Codigo,@NomeResponsavel, @DataNascimento, @Tipo, @NumeroDocumento, @CPF, @RG, @OrgaoEmissor, @Email, @DDDCelular, @Celular, @DDD, @Telefone, @DataInicio, @DataTermino, @CEP, @Logradouro, @Numero, @Complemento, @Bairro, @Cidade, @UF)", responsavelInformacoesEletronica)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Matches the row by Codigo and writes Codigo back to itself, so the key never changes; every
    ''' other column is overwritten with the object's current values. Returns True even when no row
    ''' matched, since the affected-row count is not checked.
    ''' </summary>
    Public Function Update(ByVal responsavelInformacoesEletronica As ResponsavelInformacoesEletronica) As Boolean
        Try
            banco.Execute("UPDATE ResponsavelInformacoesEletronica SET 
                            codigo = @Codigo,
                            NomeResponsavel = @NomeResponsavel,
                            DataNascimento = @DataNascimento,
                            Tipo = @Tipo,
                            NumeroDocumento = @NumeroDocumento, 
                            CPF = @CPF,
                            RG =@RG,
                            OrgaoEmissor = @OrgaoEmissor,
                            Email = @Email,
                            DDDCelular = @DDDCelular,
                            Celular =  @Celular,
                            DDD = @DDD,
                            Telefone =  @Telefone,
                            DataInicio = @DataInicio,
                            DataTermino = @DataTermino,
                            CEP = @CEP,
                            Logradouro = @Logradouro,
                            Numero = @Numero,
                            Complemento = @Complemento,
                            Bairro = @Bairro,
                            Cidade = @Cidade,
                            UF = @UF 
                            where Codigo = @Codigo", responsavelInformacoesEletronica)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns every row in no set order. An empty table gives an empty list, while a failed query
    ''' gives Nothing, so callers must handle both.
    ''' </summary>
    Public Function List() As List(Of ResponsavelInformacoesEletronica)
        Try
            Dim resp = banco.Query(Of ResponsavelInformacoesEletronica)("SELECT Codigo,NomeResponsavel,DataNascimento,Tipo,NumeroDocumento,CPF,RG,OrgaoEmissor,Email,DDDCelular,Celular,DDD,Telefone,DataInicio,DataTermino,CEP,Logradouro,Numero,Complemento,Bairro,Cidade,UF FROM ResponsavelInformacoesEletronica").ToList
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Only the Codigo property of the argument is used, and the row is removed outright. Returns
    ''' True also when no row had that code.
    ''' </summary>
    Public Function Delete(ByVal informacoesEletronica As ResponsavelInformacoesEletronica) As Boolean
        Try
            banco.Execute("DELETE FROM ResponsavelInformacoesEletronica WHERE Codigo = @Codigo", informacoesEletronica)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lowest Codigo, or Nothing when the table is empty; this is the starting point for stepping
    ''' with GetNext.
    ''' </summary>
    Public Function GetFirst() As ResponsavelInformacoesEletronica
        Try
            Dim resp = banco.Query(Of ResponsavelInformacoesEletronica)("SELECT Codigo,NomeResponsavel,DataNascimento,Tipo,NumeroDocumento,CPF,RG,OrgaoEmissor,Email,DDDCelular,Celular,DDD,Telefone,DataInicio,DataTermino,CEP,Logradouro,Numero,Complemento,Bairro,Cidade,UF FROM ResponsavelInformacoesEletronica ORDER BY Codigo ASC").FirstOrDefault()
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the nearest row strictly below the given code. With codes 1, 3 and 7, GetPrevious(3)
    ''' returns code 1, and GetPrevious(1) returns Nothing, which marks the start of the sequence.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As ResponsavelInformacoesEletronica
        Try
            Dim resp = banco.Query(Of ResponsavelInformacoesEletronica)("SELECT Codigo,NomeResponsavel,DataNascimento,Tipo,NumeroDocumento,CPF,RG,OrgaoEmissor,Email,DDDCelular,Celular,DDD,Telefone,DataInicio,DataTermino,CEP,Logradouro,Numero,Complemento,Bairro,Cidade,UF FROM ResponsavelInformacoesEletronica where Codigo < @codigo ORDER BY Codigo DESC", New With {.codigo = codigo}).FirstOrDefault()
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Mirror of GetPrevious: with codes 1, 3 and 7, GetNext(3) returns code 7, and GetNext(7)
    ''' returns Nothing at the end.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As ResponsavelInformacoesEletronica
        Try
            Dim resp = banco.Query(Of ResponsavelInformacoesEletronica)("SELECT Codigo,NomeResponsavel,DataNascimento,Tipo,NumeroDocumento,CPF,RG,OrgaoEmissor,Email,DDDCelular,Celular,DDD,Telefone,DataInicio,DataTermino,CEP,Logradouro,Numero,Complemento,Bairro,Cidade,UF FROM ResponsavelInformacoesEletronica where Codigo > @codigo ORDER BY Codigo ASC", New With {.codigo = codigo}).FirstOrDefault()
            Return resp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the current maximum Codigo, not a new code. MAX over an empty table yields NULL,
    ''' which arrives as Nothing in the nullable result, and -1 signals a failed query after a
    ''' message box.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Dim iReturn As Integer?
        Try
            ' SingleOrDefault fits here because an aggregate without GROUP BY always returns
            ' exactly one row.
            iReturn = banco.Query(Of Integer?)("SELECT MAX (Codigo) FROM ResponsavelInformacoesEletronica").SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            iReturn = -1
        End Try
        Return iReturn
    End Function


#End Region



End Class
