' Reads and writes union records in CadSindicato for the company in [Shared].Empresa. Lookup by
' code and insert also use [Shared].Firma. GetFirst, GetPrevious, GetNext and GetLast step through
' a company's records in code order. Insert, Update and Delete return a Boolean. GeraCodigo
' returns the highest code, and VerificarCodigo and VerificarCNPJ return match counts. Most read
' failures show a message box and return Nothing, while write failures return False without a
' message.
Imports Dapper

Public Class SindicatoBusiness
    Inherits Connection

    Function GetSindicato(codigo As Integer) As Sindicato
        Try
            Dim sSql As String = "SELECT Codigo,Nome,Fantasia,CodigoEntidade,CNPJ,TipoContribuicao," & _
                                "TelSindicato,Endereco,Numero,Complemento,Bairro,Cep,Cidade,UF,Email,DadosSindicato,NomeResponsavel," & _
                                "RG,CPF,TelResponsavel,Celular,EmailResponsavel,DadosResponsavel " & _
                                "FROM CadSindicato WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND CODIGO = @CODIGO"
            Return banco.Query(Of Sindicato)(sSql, New With {[Shared].Empresa, [Shared].Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unlike GetSindicato, filters by company only, so the records of all the company's firms are
    ''' navigated together. Descending order gives the highest code, and an error returns Nothing
    ''' with no message.
    ''' </summary>
    Function GetLast() As Sindicato
        Try
            Dim sSql As String = "SELECT Codigo,Nome,Fantasia,CodigoEntidade,CNPJ,TipoContribuicao," & _
                                "TelSindicato,Endereco,Numero,Complemento,Bairro,Cep,Cidade,UF,Email,DadosSindicato,NomeResponsavel," & _
                                "RG,CPF,TelResponsavel,Celular,EmailResponsavel,DadosResponsavel " & _
                                "FROM CadSindicato WHERE CODEMP = @EMPRESA  ORDER BY CODIGO DESC"
            Return banco.Query(Of Sindicato)(sSql, New With {[Shared].Empresa}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Ascending order gives the lowest code of the company, the point from which GetNext steps
    ''' forward.
    ''' </summary>
    Function GetFirst() As Sindicato
        Try
            Dim sSql As String = "SELECT Codigo,Nome,Fantasia,CodigoEntidade,CNPJ,TipoContribuicao," & _
                                "TelSindicato,Endereco,Numero,Complemento,Bairro,Cep,Cidade,UF,Email,DadosSindicato,NomeResponsavel," & _
                                "RG,CPF,TelResponsavel,Celular,EmailResponsavel,DadosResponsavel " & _
                                "FROM CadSindicato WHERE CODEMP = @EMPRESA ORDER BY CODIGO ASC"
            Return banco.Query(Of Sindicato)(sSql, New With {[Shared].Empresa}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Function GetPrevious(codigo As String) As Sindicato
        Try

            ' convert(integer, @codigo) makes the comparison numeric. With codes 9, 10 and 11 and
            ' codigo "10" the previous record is 9, whereas a text comparison would rank "9" above
            ' "10". Text that is not a whole number makes the conversion fail and ends in the
            ' Catch block.
            Dim sSql As String = "SELECT Codigo,Nome,Fantasia,CodigoEntidade,CNPJ,TipoContribuicao," & _
                                "TelSindicato,Endereco,Numero,Complemento,Bairro,Cep,Cidade,UF,Email,DadosSindicato,NomeResponsavel," & _
                                "RG,CPF,TelResponsavel,Celular,EmailResponsavel,DadosResponsavel " & _
                                "FROM CadSindicato WHERE CODEMP = @EMPRESA AND CODIGO < convert(integer, @codigo) ORDER BY CODIGO DESC"
            Return banco.Query(Of Sindicato)(sSql, New With {[Shared].Empresa, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    Function GetNext(codigo As String) As Sindicato
        Try
            ' Works like GetPrevious in the other direction. From "10" among 9, 10 and 11 it
            ' returns 11, and from the highest code it returns Nothing.
            Dim sSql As String = "SELECT Codigo,Nome,Fantasia,CodigoEntidade,CNPJ,TipoContribuicao," & _
                                "TelSindicato,Endereco,Numero,Complemento,Bairro,Cep,Cidade,UF,Email,DadosSindicato,NomeResponsavel," & _
                                "RG,CPF,TelResponsavel,Celular,EmailResponsavel,DadosResponsavel " & _
                                "FROM CadSindicato WHERE CODEMP = @EMPRESA AND CODIGO > convert(integer, @codigo) ORDER BY CODIGO ASC"

            Return banco.Query(Of Sindicato)(sSql, New With {[Shared].Empresa, .codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns only the name for a code in the current company, with no firm condition. When no row
    ''' matches, FirstOrDefault gives Nothing.
    ''' </summary>
    Function GetNome(codigo As String)
        Try
            Return banco.Query(Of String)("SELECT Nome FROM CadSindicato WHERE CODEMP = @Empresa AND Codigo = @codigo", New With {[Shared].Empresa, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Número de Processo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of Sindicato)
        Try
            ' Descending code order puts the highest code first in the list.
            Return banco.Query(Of Sindicato)("SELECT Codigo,Nome,Fantasia,CodigoEntidade,CNPJ,TipoContribuicao," & _
                                            "TelSindicato,Endereco,Numero,Complemento,Bairro,Cep,Cidade,UF,Email,DadosSindicato,NomeResponsavel," & _
                                            "RG,CPF,TelResponsavel,Celular,EmailResponsavel,DadosResponsavel " & _
                                            "FROM CadSindicato WHERE CODEMP = @EMPRESA ORDER BY CODIGO DESC", New With {[Shared].Empresa}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Carregar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Empresa and Firma are joined into the statement text unquoted, so they must be numeric to
    ''' form valid literals. All other columns bind from the record's properties by name.
    ''' </summary>
    Function Insert(sindicato As Sindicato) As Boolean
        Try
            ' CODEMP and CODFIRMA come from [Shared]. Codigo must already be set on the record by the caller.
            ' Failure returns False without a message.
            banco.Execute("INSERT INTO CadSindicato " & _
                            "(CODEMP,CODFIRMA,Codigo,Nome,Fantasia,CodigoEntidade,CNPJ,TipoContribuicao," & _
                                            "TelSindicato,Endereco,Numero,Complemento,Bairro,Cep,Cidade,UF,Email,DadosSindicato,NomeResponsavel," & _
                                            "RG,CPF,TelResponsavel,Celular,EmailResponsavel,DadosResponsavel)" & _
                            "values(" & [Shared].Empresa & "," & [Shared].Firma & ",@Codigo,@Nome,@Fantasia,@CodigoEntidade,@CNPJ,@TipoContribuicao," & _
                                            "@TelSindicato,@Endereco,@Numero,@Complemento,@Bairro,@Cep,@Cidade,@UF,@Email,@DadosSindicato,@NomeResponsavel," & _
                                            "@RG,@CPF,@TelResponsavel,@Celular,@EmailResponsavel,@DadosResponsavel )", sindicato)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Function Update(sindicato As Sindicato) As Boolean
        Try
            ' Rewrites every descriptive column from the record, so an empty property replaces the
            ' stored value. Codigo, CODEMP and CODFIRMA are left unchanged. The row is matched by
            ' company, written into the text, and by code.
            banco.Execute("Update CadSindicato SET Nome = @Nome" & _
                            ",Fantasia = @Fantasia" & _
                            ",CodigoEntidade = @CodigoEntidade" & _
                            ",CNPJ = @CNPJ" & _
                            ",TipoContribuicao = @TipoContribuicao" & _
                            ",TelSindicato = @TelSindicato" & _
                            ",Endereco = @Endereco" & _
                            ",Numero = @Numero" & _
                            ",Complemento = @Complemento" & _
                            ",Bairro = @Bairro" & _
                            ",Cep = @CEP" & _
                            ",Cidade = @Cidade" & _
                            ",UF = @UF" & _
                            ",Email = @Email" & _
                            ",DadosSindicato = @DadosSindicato" & _
                            ",NomeResponsavel = @NomeResponsavel" & _
                            ",RG = @RG" & _
                            ",CPF = @CPF" & _
                            ",TelResponsavel = @TelResponsavel" & _
                            ",Celular = @Celular" & _
                            ",EmailResponsavel = @EmailResponsavel" & _
                            ",DadosResponsavel = @DadosResponsavel" & _
                            " WHERE  CODEMP = " & [Shared].Empresa & " AND Codigo = @Codigo", sindicato)
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Function Delete(sindicato As Sindicato) As Boolean
        Try
            ' Deletes by company and the record's Codigo. The affected-row count is not checked,
            ' so a code that matches nothing still returns True.
            banco.Execute("DELETE FROM CADSINDICATO " & _
                            "WHERE CODEMP = " & [Shared].Empresa & " AND Codigo = @Codigo", sindicato)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GeraCodigo() As Integer?
        Try
            ' Takes the highest code within the current company only: codes 1, 4 and 6 give 6. A
            ' company with no rows gives Nothing, and an error gives -1.
            Return banco.Query(Of Integer?)("SELECT MAX (CODIGO) FROM CADSINDICATO WHERE CODEMP = " & [Shared].Empresa & "").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao gerar código", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Public Function VerificarCodigo(codigo As Integer) As Integer
        Try
            ' Counts rows with this code across all companies, so 0 means the code is unused
            ' anywhere. On error it returns 1, which makes a failed check look like a code already
            ' in use.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM CADSINDICATO where CODIGO = @CODIGO", New With {.codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    Function VerificarCNPJ(cnpj As String)
        Try
            ' Matches the CNPJ text exactly as passed, across all companies, so the same number
            ' stored with different punctuation is not counted. An error returns 1, as in
            ' VerificarCodigo.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM CADSINDICATO where cnpj = @cnpj", New With {cnpj}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar CNPJ!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

End Class
