Imports Dapper
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Public Class ExclusaoCalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' Clears the stored results in AFPAI16 and VALORES_13 for the shared company, firm, year,
    ''' month and movement. Each table is counted first and deleted only when its count is above
    ''' zero. Bloqueado is appended straight after the movto value with no separator, so a caller
    ''' must pass an empty string or text that starts with a space and a further SQL condition. It
    ''' narrows the deletes but not the counts.
    ''' </summary>
    Public Function ExclusaoDeleta13(ByVal Bloqueado As String)
        Try
            ' COUNT(*) always yields one row, so SingleOrDefault gives that number. This figure is
            ' also what the method returns.
            Dim ResultadoContadorAFPAI16 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI16 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento).SingleOrDefault()
            If ResultadoContadorAFPAI16 > 0 Then
                ' Bloqueado is not part of the count above, so rows it excludes are counted but
                ' stay in the table.
                banco.Execute("delete from AFPAI16 where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & Bloqueado)
            End If

            ' VALORES_13 is checked and cleared on its own, whatever AFPAI16 held. Its count only
            ' decides whether the delete runs and is not returned.
            Dim ResultadoContadorValores13 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES_13 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento).SingleOrDefault()
            If ResultadoContadorValores13 > 0 Then
                banco.Execute("delete from VALORES_13 where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & Bloqueado)
            End If
            ' Example: 3 matching AFPAI16 rows and 5 VALORES_13 rows means both deletes run and 3
            ' is returned. With no AFPAI16 rows but 5 VALORES_13 rows, the VALORES_13 rows are
            ' still removed and 0 is returned.
            Return ResultadoContadorAFPAI16
        Catch ex As Exception
            ' Any failure, including one after a delete has already run, shows this box and
            ' returns -1. No transaction is opened in this method, so deletes that already
            ' finished stay in effect.
            MsgBox("Erro ao deletar Decimo Terceiro !", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Same two-table clear as ExclusaoDeleta13, but limited to the one CHAPA value given by Codigo
    ''' and with no Bloqueado condition. Here the count and the delete select exactly the same rows.
    ''' </summary>
    Public Function ExclusaoDeleta13Codigo(ByVal Codigo As Integer)
        Try
            Dim ResultadoContadorAFPAI16 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI16 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "").SingleOrDefault()
            If ResultadoContadorAFPAI16 > 0 Then
                banco.Execute("delete from AFPAI16 where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "")
            End If

            Dim ResultadoContadorValores13 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES_13 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "").SingleOrDefault()
            If ResultadoContadorValores13 > 0 Then
                banco.Execute("delete from VALORES_13 where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "")
            End If
            ' Returns the AFPAI16 count for that CHAPA, or 0 when it had none.
            Return ResultadoContadorAFPAI16
        Catch ex As Exception
            MsgBox("Erro ao deletar Decimo Terceiro !", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            ' On failure this function, which has no declared return type, hands back the Boolean
            ' False rather than a count.
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Clears the stored results of a monthly calculation for the shared period and movement. Sql
    ''' is appended after a space to every count and delete, so it must be empty or a complete
    ''' trailing condition starting with AND. Bloqueado is appended only to the AFPAI12 and VALORES
    ''' deletes. Dissidio = 1 adds a delete in aftai10.
    ''' </summary>
    Public Function ExclusaoDeletaMensal(ByVal Sql As String, ByVal Bloqueado As String, ByVal Dissidio As Integer)
        Try
            ' This count decides both whether the AFPAI12 group of deletes below runs and what
            ' value is returned.
            Dim ResultadoContadorAFPAI12 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " " & Sql).SingleOrDefault()
            If ResultadoContadorAFPAI12 > 0 Then
                ' Bloqueado sits between the movto value and the space before Sql, so it needs its
                ' own leading space.
                banco.Execute("delete FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & Bloqueado & " " & Sql)
                ' The TbAuxilioDoenca and TbSalarioMaternidade deletes run only for movement 99,
                ' and only when AFPAI12 had matching rows. For any other movement those tables are
                ' left alone.
                If [Shared].Movimento = 99 Then
                    banco.Execute("delete from TbAuxilioDoenca where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " " & Sql & "")
                    banco.Execute("delete from TbSalarioMaternidade where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " " & Sql & "")
                End If

                ' TbMediaFerias and TbMediaLP are cleared for every movement, but still only
                ' inside this branch. They are kept when AFPAI12 had no matching rows.
                banco.Execute("delete from TbMediaFerias where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " " & Sql & "")
                banco.Execute("delete from TbMediaLP where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " " & Sql & "")
            End If

            ' Rows marked Rescisao = 'Sim' are excluded here and left for ExclusaoDeletaRecisao.
            ' Under SQL comparison rules, rows with a null Rescisao also fail the <> test, so they
            ' are neither counted nor deleted.
            Dim ResultadoContadorValores As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " and Rescisao <> 'Sim' " & Sql & "").SingleOrDefault()
            If ResultadoContadorValores > 0 Then
                ' Sql and Bloqueado are joined with nothing between them, so Bloqueado must begin
                ' with a space unless Sql ends with one.
                banco.Execute("delete from VALORES where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " and Rescisao <> 'Sim' " & Sql & "" & Bloqueado & "")
            End If

            ' SALDONEGATIVO is cleared without a prior count. It matches the movement on its
            ' Movimento column rather than movto.
            banco.Execute("delete FROM SALDONEGATIVO where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND Movimento = " & [Shared].Movimento & " " & Sql & "")


            ' With Dissidio = 1, the aftai10 rows whose codvendes is 200, 201, 690 or 691 are
            ' removed for the period. This filter has no movement condition, so it reaches those
            ' rows in every movement of that month.
            If Dissidio = 1 Then
                banco.Execute("delete from aftai10 where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano=  " & [Shared].Ano & " and mes = " & [Shared].Mes & " and (codvendes = 200 or codvendes = 690 or codvendes = 201 or codvendes = 691) " & Sql & "")
            End If
            ' Returns the AFPAI12 count taken before deletion, or False on error.
            Return ResultadoContadorAFPAI12
        Catch ex As Exception
            MsgBox("Erro ao deletar !", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Per-CHAPA form of ExclusaoDeletaMensal. It clears AFPAI12, non-Rescisao VALORES and
    ''' SALDONEGATIVO for the single CHAPA in Codigo. With Dissidio = 1 it also clears that CHAPA's
    ''' aftai10 rows with codvendes 200, 201, 690 or 691. Unlike the bulk method, it never touches
    ''' TbAuxilioDoenca, TbSalarioMaternidade, TbMediaFerias or TbMediaLP, and it has no Bloqueado
    ''' condition.
    ''' </summary>
    Public Function ExclusaoDeletaMensalCodigo(ByVal Codigo As Integer, ByVal Dissidio As Integer)
        Try
            Dim ResultadoContadorAFPAI12 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "").SingleOrDefault()
            If ResultadoContadorAFPAI12 > 0 Then
                banco.Execute("delete FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "")
            End If

            ' As in the bulk method, only rows where Rescisao is not 'Sim' are counted and
            ' deleted.
            Dim ResultadoContadorValores As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " and Rescisao <> 'Sim' AND CHAPA = " & Codigo & "").SingleOrDefault()
            If ResultadoContadorValores > 0 Then
                banco.Execute("delete from VALORES where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " and Rescisao <> 'Sim' AND CHAPA = " & Codigo & "")
            End If

            ' Runs whether or not the counts above found anything.
            banco.Execute("delete FROM SALDONEGATIVO where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND Movimento = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "")


            If Dissidio = 1 Then
                banco.Execute("delete from aftai10 where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and (codvendes = 200 or codvendes = 690 or codvendes = 201 or codvendes = 691) AND CHAPA = " & Codigo & "")
            End If
            ' The AFPAI12 count is returned even when it is 0 and the VALORES or SALDONEGATIVO
            ' deletes removed rows.
            Return ResultadoContadorAFPAI12
        Catch ex As Exception
            MsgBox("Erro ao deletar Codigo !", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears the results of a Rescisao calculation for the shared period and movement: first
    ''' AFPAI20, then VALORES rows marked Rescisao = 'Sim', then tbrescisao. Bloqueado narrows the
    ''' first two deletes and Sql only the tbrescisao delete. Both are appended without a leading
    ''' separator, so each must be empty or start with a space.
    ''' </summary>
    Public Function ExclusaoDeletaRecisao(ByVal Sql As String, ByVal Bloqueado As String, ByVal IDTipoCalculo As Integer)
        Try
            ' The count omits Bloqueado, so the returned number can include rows that the delete
            ' below keeps.
            Dim ResultadoContadorAFPAI20 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI20 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento).SingleOrDefault()
            If ResultadoContadorAFPAI20 > 0 Then
                banco.Execute("delete FROM AFPAI20 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & Bloqueado & "")
            End If
            ' This variable holds the VALORES count and is then reused for tbrescisao. Only the
            ' AFPAI20 count leaves the method.
            Dim ResultadoContadorValores As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " and Rescisao = 'Sim'").SingleOrDefault()
            If ResultadoContadorValores > 0 Then
                banco.Execute("delete from VALORES where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " and Rescisao = 'Sim' " & Bloqueado & "")
            End If
            '//TbRescisao
            ResultadoContadorValores = banco.Query(Of Integer)("SELECT COUNT(*) FROM tbrescisao WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes).SingleOrDefault()
            ' tbrescisao has no movement filter, so the check and the delete cover every movement
            ' in the month. The count ignores Sql, so a nonzero count does not mean the
            ' Sql-limited delete removes anything.
            If ResultadoContadorValores > 0 Then
                banco.Execute("delete from tbrescisao where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & Sql)
            End If
            ' Returns the AFPAI20 count, or False on error.
            Return ResultadoContadorAFPAI20
        Catch ex As Exception
            MsgBox("Erro ao deletar Recisão!", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return False
        End Try
    End Function



    ''' <summary>
    ''' Deletes the base tables for the shared period where IdMovimento equals IDTipoCalculo, not
    ''' the shared Movimento used elsewhere in this class. No counts are taken. The method returns
    ''' True once all three statements finish, and False if any throws, leaving earlier deletes in
    ''' place.
    ''' </summary>
    Public Function ExclusaoDeletaBases(ByVal IDTipoCalculo As Integer)
        Try
            banco.Execute("Delete From BasesItem where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and IdMovimento = " & IDTipoCalculo)
            banco.Execute("Delete From BasesItemIR where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and IdMovimento = " & IDTipoCalculo)
            banco.Execute("Delete From Bases where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and IdMovimento = " & IDTipoCalculo)
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar Bases!", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Per-CHAPA form of ExclusaoDeletaRecisao, with no Bloqueado or Sql. Here tbrescisao is also
    ''' limited to the CHAPA, though still not to the movement.
    ''' </summary>
    Public Function ExclusaoDeletaRecisaoCodigo(ByVal Codigo As Integer, ByVal IDTipoCalculo As Integer)
        Try
            Dim ResultadoContadorAFPAI20 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI20 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "").SingleOrDefault()
            If ResultadoContadorAFPAI20 > 0 Then
                banco.Execute("delete FROM AFPAI20 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " AND CHAPA = " & Codigo & "")
            End If
            ' Counts only VALORES rows marked Rescisao = 'Sim' for this CHAPA, which are the rows
            ' the monthly deletes skip.
            Dim ResultadoContadorValores As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " and Rescisao = 'Sim'AND CHAPA = " & Codigo & "").SingleOrDefault()
            If ResultadoContadorValores > 0 Then
                banco.Execute("delete from VALORES where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND MOVTO = " & [Shared].Movimento & " and Rescisao = 'Sim' AND CHAPA = " & Codigo & "")
            End If
            '//TbRescisao
            ResultadoContadorValores = banco.Query(Of Integer)("SELECT COUNT(*) FROM tbrescisao WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = " & Codigo & "").SingleOrDefault()
            If ResultadoContadorValores > 0 Then
                banco.Execute("delete from tbrescisao where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " and ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = " & Codigo & "")
            End If
            ' Returns the AFPAI20 count for that CHAPA.
            Return ResultadoContadorAFPAI20
        Catch ex As Exception
            MsgBox("Erro ao deletar Recisão!", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Per-CHAPA form of ExclusaoDeletaBases. It clears the same three tables with the same
    ''' IdMovimento match, limited to CHAPA = Codigo, and returns True or False.
    ''' </summary>
    Public Function ExclusaoDeletaBasesCodigo(ByVal Codigo As Integer, ByVal IDTipoCalculo As Integer)
        Try
            banco.Execute("Delete From BasesItem where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and IdMovimento = " & IDTipoCalculo & " AND CHAPA = " & Codigo & "")
            banco.Execute("Delete From BasesItemIR where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and IdMovimento = " & IDTipoCalculo & " AND CHAPA = " & Codigo & "")
            banco.Execute("Delete From Bases where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and IdMovimento = " & IDTipoCalculo & " AND CHAPA = " & Codigo & "")
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar Bases!", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Recounts the distinct CHAPA values still present in the result table chosen by TipoCalc: "D"
    ''' for AFPAI16, "M" for AFPAI12 with the Sql filter appended, "REC" for AFPAI20. It then writes
    ''' that figure to the Movimento row for the period, movement and IDTipoCalculo. Because it
    ''' reads the tables as they stand, calling it after the Exclusao deletes records what is left.
    ''' </summary>
    Public Function AtualizaTrabalhadores(ByVal TipoCalc As String, ByVal Sql As String, ByVal IDTipoCalculo As Integer) As Integer
        Try
            ' Stays 0 when TipoCalc matches none of the three codes, which leads to the delete
            ' branch below.
            Dim Quantidade As Integer
            If TipoCalc = "D" Then
                ' Dapper returns one Integer per distinct chapa and Count counts them in memory.
                ' For example, rows for chapas 10, 10 and 12 give 2.
                Quantidade = banco.Query(Of Integer)("SELECT distinct chapa FROM AFPAI16 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento).Count
            End If
            If TipoCalc = "M" Then
                Quantidade = banco.Query(Of Integer)("SELECT distinct chapa FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " " & Sql).Count
            End If
            If TipoCalc = "REC" Then
                Quantidade = banco.Query(Of Integer)("SELECT distinct chapa FROM AFPAI20 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento).Count
            End If

            ' A positive count updates Trabalhadores. With 0 the whole Movimento row is deleted,
            ' so removing every worker's results also removes the movement record.
            If Quantidade > 0 Then
                banco.Execute("update Movimento set Trabalhadores = " & Quantidade & " where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " and IdTipoCalculo = " & IDTipoCalculo & "")
            Else
                banco.Execute("Delete from Movimento where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " and IdTipoCalculo = " & IDTipoCalculo & "")
            End If

            ' Returns the count written, 0 after the Movimento row was deleted, or -1 on error.
            Return Quantidade
        Catch ex As Exception
            MsgBox("Erro ao atualizar Trabalhadores!", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Performs the same TipoCalc-based distinct CHAPA count as AtualizaTrabalhadores but writes
    ''' nothing, so it only reads the number. It returns 0 for an unknown TipoCalc and -1 on error.
    ''' </summary>
    Public Function AtualizaTrabalhadoresCombo(ByVal TipoCalc As String, ByVal Sql As String, ByVal IDTipoCalculo As Integer) As Integer
        Try
            Dim Quantidade As Integer
            If TipoCalc = "D" Then
                Quantidade = banco.Query(Of Integer)("SELECT distinct chapa FROM AFPAI16 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento).Count
            End If
            If TipoCalc = "M" Then
                Quantidade = banco.Query(Of Integer)("SELECT distinct chapa FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento & " " & Sql).Count
            End If
            If TipoCalc = "REC" Then
                Quantidade = banco.Query(Of Integer)("SELECT distinct chapa FROM AFPAI20 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " and movto = " & [Shared].Movimento).Count
            End If

            Return Quantidade
        Catch ex As Exception
            MsgBox("Erro ao atualizar Trabalhadores!", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Lists the form-control entries for a user group and form where any of leitura, inclusao,
    ''' exclusao or alteracao equals 'q', ordered by control.
    ''' </summary>
    Public Function VerificaUsuario(ByVal usergrupo As Integer, ByVal Frm As String)
        Try
            ' The form name is passed as the parameter @FormName and lower-cased on both sides, so
            ' the match ignores case. The group number is concatenated into the SQL. Because
            ' select * is mapped to String, Dapper takes the first column of each row.
            Dim USU As List(Of String) = banco.Query(Of String)("select * from usuarioformcontrol where grupo = " & usergrupo & " and lower(formname) = @FormName and (leitura = 'q' or inclusao = 'q' or exclusao = 'q' or alteracao = 'q') order by control", New With {.FormName = LCase(Frm)}).ToList()
            ' Returned as an untyped result holding a List(Of String). It is empty when no row
            ' matches, and Nothing comes back instead on error.
            Return USU
        Catch ex As Exception
            MsgBox("Erro ao verificar Usuario Form Control!", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return Nothing
        End Try
    End Function

    Public Function VerificaUsuarioBloqueado(ByVal usergrupo As Integer, ByVal Frm As String)
        Try

        Catch ex As Exception
            MsgBox("Erro ao verificar Usuario Form Control!", MsgBoxStyle.Critical, "ExclusaoCalculoForm")
            Return Nothing
        End Try
    End Function
End Class
