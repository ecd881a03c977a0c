' Clears stored payroll calculation results for one company, firm, year, month and movement, from
' a given employee code upward, so a calculation can be run again from that employee. The
' calculation type picks the tables: "D" clears AFPAI16 and VALORES_13, an empty type clears
' AFPAI12, the leave and average tables and VALORES, and every call then clears the negative
' balance and base tables. Each statement is built by concatenating the class's Empresa, Firma,
' Ano, Mes and Movimento values and the arguments into SQL run through banco.
Imports Dapper

Partial Public Class CalculoBusiness : Inherits Connection

    ''' <summary>
    ''' The function is declared without a return type, so callers receive True or False as Object.
    ''' No transaction is opened here, so if a later delete throws, the deletes that already ran are
    ''' not undone by this method.
    ''' </summary>
    Public Function DeletaAPartir(ByVal TipoCalculo As String, ByVal CAlterado As String, ByVal codigoFuncionario As Integer, ByVal IdMovimento As Int32)
        Try
            If TipoCalculo <> "" Then
                CAlterado = TipoCalculo
            Else
                CAlterado = "Mensal"
            End If

            ' Only "D" and the empty string have their own branches. Any other type skips both and
            ' reaches only the closing deletes.
            If TipoCalculo = "D" Then
                ' A row is deleted when its CHAPA is at least codigoFuncionario and, if the joined
                ' AFPAI07 row has a PROVEDORPENSAO, that provider is also at least
                ' codigoFuncionario. With a code of 100, a row for CHAPA 150 whose provider is 80
                ' is kept, while provider 120 or no provider deletes it.
                banco.Execute("DELETE A16 FROM AFPAI16 A16 LEFT JOIN AFPAI07 A07 ON A16.CODEMP = A07.CODEMP AND A16.CODFIRMA = A07.CODFIRMA AND A16.ANO = A07.ANO AND A16.MES = A07.MES AND A16.CHAPA = A07.CHAPA WHERE A16.CODEMP = " & Empresa & " AND A16.CODFIRMA = " & Firma & " AND A16.ANO = " & Ano & " AND A16.MES = " & Mes & " AND (( A16.CHAPA >= " & codigoFuncionario & " AND A07.PROVEDORPENSAO IS NULL ) OR ( A16.CHAPA >= " & codigoFuncionario & " AND A07.PROVEDORPENSAO IS NOT NULL AND A07.PROVEDORPENSAO >= " & codigoFuncionario & " )) AND A16.MOVTO = " & Movimento)
                banco.Execute("delete from VALORES_13 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CHAPA >= " & codigoFuncionario & " AND MOVTO = " & Movimento)
            ElseIf TipoCalculo = "" Then
                banco.Execute("DELETE A12 FROM AFPAI12 A12 LEFT JOIN AFPAI07 A07 ON A12.CODEMP = A07.CODEMP AND A12.CODFIRMA = A07.CODFIRMA AND A12.ANO = A07.ANO AND A12.MES = A07.MES AND A12.CHAPA = A07.CHAPA WHERE A12.CODEMP = " & Empresa & " AND A12.CODFIRMA = " & Firma & " AND A12.ANO = " & Ano & " AND A12.MES = " & Mes & " AND (( A12.CHAPA >= " & codigoFuncionario & " AND A07.PROVEDORPENSAO IS NULL ) OR ( A12.CHAPA >= " & codigoFuncionario & " AND A07.PROVEDORPENSAO IS NOT NULL AND A07.PROVEDORPENSAO >= " & codigoFuncionario & " )) AND A12.MOVTO = " & Movimento)
                banco.Execute("delete from TbAuxilioDoenca where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and movto = " & Movimento & " and CHAPA >= " & codigoFuncionario)
                banco.Execute("delete from TbSalarioMaternidade where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and movto = " & Movimento & " and CHAPA >= " & codigoFuncionario)
                banco.Execute("delete from TbSalarioProMaternidade where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and movto = " & Movimento & " and CHAPA >= " & codigoFuncionario)
                banco.Execute("delete from TbMediaFerias where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and movto = " & Movimento & " and CHAPA >= " & codigoFuncionario)
                banco.Execute("delete from TbMediaLP where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and movto = " & Movimento & " and CHAPA >= " & codigoFuncionario)
                ' Rows whose Rescisao is 'Sim' are kept, so this delete leaves them in place.
                banco.Execute("delete from VALORES where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and CHAPA >= " & codigoFuncionario & " AND MOVTO = " & Movimento & " and Rescisao <> 'Sim'")

                banco.Execute("delete from TbSalarioMaternidade where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & "  and movto = " & Movimento & " and CHAPA >= " & codigoFuncionario)
                banco.Execute("delete from TbSalarioProMaternidade where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & "  and movto = " & Movimento & " and CHAPA >= " & codigoFuncionario)
                banco.Execute("delete from TbAuxilioDoenca where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " and movto = " & Movimento & " and CHAPA >= " & codigoFuncionario)
            End If

            banco.Execute("delete FROM SALDONEGATIVO where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " AND Movimento = " & Movimento & " and chapa >= " & codigoFuncionario)
            ' The base tables filter on the IdMovimento argument instead of the Movimento value
            ' that the other deletes use, so the caller must pass the id that belongs to the same
            ' movement.
            banco.Execute("delete FROM BasesItem where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " AND IdMovimento = " & IdMovimento & " and chapa >= " & codigoFuncionario)
            banco.Execute("delete FROM BasesItemIR where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " AND IdMovimento = " & IdMovimento & " and chapa >= " & codigoFuncionario)
            banco.Execute("delete FROM Bases where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & " AND IdMovimento = " & IdMovimento & " and chapa >= " & codigoFuncionario)
            Return True
        Catch ex As Exception
            ' Any failed statement ends the remaining deletes, shows this message box and makes
            ' the function return False.
            MsgBox("Erro ao deletar calculo!", MsgBoxStyle.Critical, "DeletaAPartir")
            Return False
        End Try
    End Function

End Class
