' Manages the health-plan rows of TbDirfPlanoSaude for the current company and firm, with Dapper
' queries over the banco connection. Unlike the department data, these rows are not split by year
' and month. ID is the key used for lookup, navigation and update. VerificaCNPJ lets a caller
' check whether a CNPJ and item pair already exists before Insert. List is the only method that
' uses Ano and Mes, through its join to AFPAI03.
Imports Dapper
Imports System.Linq
Imports Connections

Public Class DirfPlanoSaudeBusiness
    Inherits Connection

    Public Function GetDirfPlanoSaude(ID As String) As DirfPlanoSaude
        Try
            Dim dirfPlanoSaude = (From q In banco.Query(Of DirfPlanoSaude)("SELECT ID, CNPJ, RegistroANS, NomeEmpresa, Item FROM TbDirfPlanoSaude WHERE CodEmp = @EMPRESA AND CodFirma = @FIRMA AND ID = @ID", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ID = ID})).FirstOrDefault

            Return dirfPlanoSaude
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As DirfPlanoSaude
        Try
            Dim dirfPlanoSaude = (From q In banco.Query(Of DirfPlanoSaude)("SELECT ID, CNPJ, RegistroANS, NomeEmpresa, Item FROM TbDirfPlanoSaude WHERE CodEmp = @EMPRESA AND CodFirma = @FIRMA ORDER BY ID DESC ", New With {.EMPRESA = Empresa, .FIRMA = Firma})).FirstOrDefault

            Return dirfPlanoSaude
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As DirfPlanoSaude
        Try
            Dim dirfPlanoSaude = (From q In banco.Query(Of DirfPlanoSaude)("SELECT ID, CNPJ, RegistroANS, NomeEmpresa, Item FROM TbDirfPlanoSaude WHERE CodEmp = @EMPRESA AND CodFirma = @FIRMA ORDER BY ID ASC", New With {.EMPRESA = Empresa, .FIRMA = Firma})).FirstOrDefault

            Return dirfPlanoSaude
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the row with the highest ID below the given one, or Nothing when the given ID is
    ''' already the lowest.
    ''' </summary>
    Public Function GetPrevious(ID As String) As DirfPlanoSaude
        Try
            Dim dirfPlanoSaude = (From q In banco.Query(Of DirfPlanoSaude)("SELECT ID, CNPJ, RegistroANS, NomeEmpresa, Item FROM TbDirfPlanoSaude WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ID < @ID ORDER BY ID  DESC", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ID = ID})).FirstOrDefault

            Return dirfPlanoSaude
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the row with the lowest ID above the given one, or Nothing at the end of the
    ''' sequence.
    ''' </summary>
    Public Function GetNext(ID As String) As DirfPlanoSaude
        Try
            Dim dirfPlanoSaude = (From q In banco.Query(Of DirfPlanoSaude)("SELECT ID, CNPJ, RegistroANS, NomeEmpresa, Item FROM TbDirfPlanoSaude WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ID > @ID ORDER BY ID ASC", New With {.EMPRESA = Empresa, .FIRMA = Firma, .ID = ID})).FirstOrDefault

            Return dirfPlanoSaude
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts the existing rows with the same CNPJ and Item for this company and firm, so any value
    ''' above 0 means the pair is already recorded. A failure returns -1 silently.
    ''' </summary>
    Public Function VerificaCNPJ(cnpj As String, item As String) As Integer
        Try
            Dim dirfPlanoSaude = (From q In banco.Query(Of Integer)("SELECT COUNT(*) FROM TbDirfPlanoSaude WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CNPJ = @cnpj AND Item = @item", New With {.cnpj = cnpj, .item = item})).SingleOrDefault

            Return dirfPlanoSaude
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function Insert(dirfPlanoSaude As DirfPlanoSaude) As Boolean
        Try
            ' ID is not in the column list. CNPJ, RegistroANS, NomeEmpresa and Item are bound from
            ' the object's properties.
            banco.Execute("INSERT INTO TbDirfPlanoSaude (CODEMP, CODFIRMA, CNPJ, RegistroANS, NomeEmpresa, Item) VALUES ( " & Empresa & ", " & Firma & ",@CNPJ, @RegistroANS, @NomeEmpresa, @Item )", dirfPlanoSaude)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(dirfPlanoSaude As DirfPlanoSaude) As Boolean
        Try
            ' CNPJ is not in the SET list, so an update keeps the stored CNPJ and changes only the
            ' other fields of the row with this ID.
            banco.Execute("Update TbDirfPlanoSaude SET RegistroANS = @RegistroANS, NomeEmpresa = @NomeEmpresa, Item = @Item WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID", dirfPlanoSaude)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(dirfPlanoSaude As DirfPlanoSaude) As Boolean
        Try
            ' Both the CNPJ and the ID must match, so an object whose CNPJ differs from the stored
            ' one deletes nothing and still returns True.
            banco.Execute("Delete from TbDirfPlanoSaude where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CNPJ = @CNPJ AND ID = @ID", dirfPlanoSaude)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function List() As List(Of DirfPlanoSaude)
        Try
            ' CodigoDescricao joins the item code and its description, so code 12 with description
            ' X gives "12 - X". Because the WHERE clause tests A3.ANO and A3.MES, rows with no
            ' AFPAI03 match for the current period drop out despite the LEFT JOIN.
            Dim dirfPlanoSaude = (From q In banco.Query(Of DirfPlanoSaude)("SELECT T.ID, T.CNPJ, T.RegistroANS, T.NomeEmpresa, T.Item, CONVERT (VARCHAR(10), A3.CodVendes) + ' - ' + A3.DesDet AS CodigoDescricao FROM TbDirfPlanoSaude T LEFT JOIN AFPAI03 A3 ON A3.CODEMP = T.CodEmp AND A3.CODFIRMA = T.CodFirma AND A3.CODVENDES = T.ITEM WHERE T.CodEmp = @Empresa AND T.CodFirma = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes ORDER BY A3.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes})).ToList

            Return dirfPlanoSaude
        Catch ex As Exception
            MsgBox("Erro ao carregar Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

End Class
