' Reads stored payroll calculation rows for the 13th-salary and termination routines and returns
' them as lists of Calculo, using Dapper over the banco connection inherited from Connection. The
' 13th-salary methods read AFPAI16, BuscaMensal12 reads AFPAI12, and the termination methods read
' AFPAI20. Every query filters on the class-level Empresa and Firma, and several also read Ano,
' Mes and Movimento from the class, so those values must be set before any call. Column aliases
' such as chapa as Funcionario and valvendes as Valor let Dapper fill the Calculo properties by
' name. Every method catches any exception, shows a critical message box naming the employee, and
' returns Nothing, so callers must tell Nothing apart from an empty list.
Imports Business.Shared
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports Dapper
Partial Public Class CalculoBusiness
    Inherits Connection
#Region "Property"

#End Region

#Region "Methods"

#End Region
#Region "13º"
#Region "13º Manutenção"
    ''' <summary>
    ''' Returns one employee's 13th-salary rows for one period. The Ano and Mes parameters shadow
    ''' the class members of the same names, so the query uses the values passed in, while Empresa,
    ''' Firma and Movimento still come from the class.
    ''' </summary>
    Public Function GetCalculoManutencao13(Codigo As Integer, Ano As Integer, Mes As Integer) As List(Of Calculo)
        Try

            Dim lista As New List(Of Calculo)
            ' Dapper binds each member of the anonymous object to the @ placeholder of the same
            ' name, so the values reach SQL Server as parameters and are never spliced into the
            ' query text.
            lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento, CodTab AS CodigoTabela from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Codigo", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = Movimento, Key .Codigo = Codigo}).ToList()
            Return lista

        Catch ex As Exception
            ' Codigo is a plain Integer here, so the message always shows the employee number.
            MsgBox("Erro ao carregar calculo do funcionário: " & Codigo & "!", MsgBoxStyle.Critical, "GetCalculoManutencao13")
            Return Nothing
        End Try
    End Function
#End Region
#Region "13º Mensal"
    ''' <summary>
    ''' Only company, firm, employee and year are filtered, so this reads every month and every
    ''' movement of the class's Ano for one employee. A failure shows a message and returns
    ''' Nothing, like the other methods here.
    ''' </summary>
    Public Function BuscaAdiantamento13(codigo As Integer) As List(Of Calculo)
        Try


            ' Dapper maps each aliased column onto the Calculo property of that name. The month
            ' column is not selected, so rows from different months carry no month value from this
            ' query.
            Dim listaPA13 As List(Of Calculo) = banco.Query(Of Calculo)("SELECT chapa as Funcionario, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento, CodTab AS CodigoTabela FROM AFPAI16 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND ANO = @Ano", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Codigo = codigo, Key .Ano = Ano}).ToList()
            Return listaPA13
        Catch ex As Exception
            MsgBox("Erro ao buscar adiantamentos na rotina de 13º do funcionário: " & codigo & "!", MsgBoxStyle.Critical, "BuscaAdiantamento13")

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads one item's rows for one employee from AFPAI12 for the class's Ano and Movimento. No
    ''' month is filtered, so an item stored in several months yields one row per stored month; ANO
    ''' and MES are selected so callers can tell those rows apart.
    ''' </summary>
    Public Function BuscaMensal12(codigo As Integer, item As Integer) As List(Of Calculo)
        Try
            Dim listAF12 As List(Of Calculo) = banco.Query(Of Calculo)("SELECT CHAPA AS Funcionario, ANO, MES, CODVENDES AS Item, HVENDES AS Horas, VALVENDES AS Valor, CodTab AS CodigoTabela, MOVTO AS Movimento FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND ANO = @Ano AND MOVTO = @Movimento AND codvendes = @Item", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Codigo = codigo, Key .Ano = Ano, Key .Movimento = Movimento, Key .Item = item}).ToList()
            Return listAF12
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo mensal do funcionário: " & codigo & "!", MsgBoxStyle.Critical, "BuscaMensal12")
            Return Nothing
        End Try
    End Function
#End Region

#Region "13º Anual"
    ''' <summary>
    ''' Reads 13th-salary rows for the class's Ano across every month and movement, narrowing to an
    ''' employee and then to an item when they are given. Mes is selected so rows of different
    ''' months stay distinct.
    ''' </summary>
    Public Function GetCalculo13Anual(Optional funcionario As Integer? = Nothing, Optional item As Integer? = Nothing) As List(Of Calculo)
        Try
            Dim lista As New List(Of Calculo)
            ' VB's And evaluates both sides. With neither filter the whole firm is read, and with
            ' an employee but no item that employee is read. Any call with an item reaches the
            ' last branch, so an item passed without an employee runs that query with a null
            ' @Funcionario, which under SQL's usual null comparison matches no row.
            If Not funcionario.HasValue And Not item.HasValue Then
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, movto as Movimento from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano}).ToList()
            ElseIf Not item.HasValue Then
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, movto as Movimento from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and chapa = @Funcionario", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Funcionario = funcionario}).ToList()
            Else
                lista = banco.Query(Of Calculo)("SELECT CHAPA AS Funcionario, CODVENDES AS Item, HVENDES AS Horas, VALVENDES AS Valor, MES, MOVTO AS Movimento FROM AFPAI16 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND CHAPA = @Funcionario AND CODVENDES = @Item", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Funcionario = funcionario, Key .Item = item}).ToList()
            End If
            Return lista
        Catch ex As Exception
            ' When no employee was passed, the Nothing value concatenates as an empty string, so
            ' the message shows no number.
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoMensal")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads AFPAI16 rows for an earlier period. anoAnterior and mesAnterior replace the class's
    ''' Ano and Mes, while Movimento still comes from the class. Neither Mes nor CodTab is selected.
    ''' </summary>
    Public Function GetCalculo13Anterior(anoAnterior As Integer, mesAnterior As Integer, Optional funcionario As Integer? = Nothing, Optional item As Integer? = Nothing) As List(Of Calculo)
        Try

            Dim lista As New List(Of Calculo)
            ' Only funcionario is tested first, so an item passed without an employee is ignored
            ' and the whole firm's rows for that period come back. Item narrows the result only
            ' when an employee is also given, unlike GetCalculo13Anual.
            If Not funcionario.HasValue Then
                lista = banco.Query(Of Calculo)("SELECT chapa AS Funcionario, codvendes AS Item, hvendes AS Horas, valvendes AS Valor, movto AS Movimento from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = anoAnterior, key .Mes = mesAnterior, Key .Movimento = Movimento}).ToList()
            ElseIf Not item.HasValue Then
                lista = banco.Query(Of Calculo)("SELECT chapa AS Funcionario, codvendes AS Item, hvendes AS Horas, valvendes AS Valor, movto AS Movimento from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = anoAnterior, key .Mes = mesAnterior, Key .Movimento = Movimento, Key .Funcionario = funcionario}).ToList()

            Else
                lista = banco.Query(Of Calculo)("SELECT chapa AS Funcionario, codvendes AS Item, hvendes AS Horas, valvendes AS Valor, movto AS Movimento FROM AFPAI16 WHERE Codemp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND movto = @Movimento AND chapa = @Funcionario AND codvendes = @Item ", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = anoAnterior, key .Mes = mesAnterior, Key .Movimento = Movimento, Key .Funcionario = funcionario, Key .Item = item}).ToList()
            End If

            Return lista
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculo13Anterior")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads termination rows from AFPAI20 for the class's Ano, Mes and Movimento, with the same
    ''' optional narrowing as GetCalculo13Anterior. It also selects mantemcalculo, left unaliased,
    ''' which Dapper can only place in a Calculo property of the same name, ignoring case. It
    ''' selects fxirrf under the alias FaixaIRRF.
    ''' </summary>
    Public Function GetCalculoRescisorio(Optional funcionario As Integer? = Nothing, Optional item As Integer? = Nothing) As List(Of Calculo)
        Try
            Dim lista As New List(Of Calculo)
            If Not funcionario.HasValue Then
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, mantemcalculo, fxirrf as FaixaIRRF, movto as Movimento, CodTab AS CodigoTabela from AFPAI20 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = Movimento}).ToList()
            ElseIf Not item.HasValue Then
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, mantemcalculo, fxirrf as FaixaIRRF, movto as Movimento, CodTab AS CodigoTabela from AFPAI20 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = Movimento, Key .Funcionario = funcionario}).ToList()
            Else
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, mantemcalculo, fxirrf as FaixaIRRF, movto as Movimento, CodTab AS CodigoTabela from AFPAI20 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = Movimento, Key .Funcionario = funcionario, Key .Item = item}).ToList()

            End If
            Return lista
        Catch ex As Exception
            ' As in the other optional-employee methods, a call without an employee shows the
            ' message with an empty number.
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoRescisao")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Termination counterpart of GetCalculoManutencao13. The Ano and Mes parameters shadow the
    ''' class members, so one employee's AFPAI20 rows are read for the period passed in, combined
    ''' with the class's Movimento.
    ''' </summary>
    Public Function GetCalculoManutencaoRescisorio(Codigo As Integer, Ano As Integer, Mes As Integer) As List(Of Calculo)
        Try
            Dim lista As New List(Of Calculo)
            lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, mantemcalculo, fxirrf as FaixaIRRF, movto as Movimento, CodTab AS CodigoTabela from AFPAI20 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Codigo", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = Movimento, Key .Codigo = Codigo}).ToList()
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & Codigo & "!", MsgBoxStyle.Critical, "GetCalculoManutencaoRescisorio")
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Reads AFPAI20 rows for an earlier period given by anoAnterior and mesAnterior, branching
    ''' like GetCalculo13Anterior. Unlike GetCalculoRescisorio it selects neither mantemcalculo,
    ''' fxirrf nor CodTab, so those Calculo properties keep whatever value the type gives them on
    ''' creation.
    ''' </summary>
    Public Function GetCalculoRescisorioAnterior(anoAnterior As Integer, mesAnterior As Integer, Optional funcionario As Integer? = Nothing, Optional item As Integer? = Nothing) As List(Of Calculo)
        Try

            Dim lista As New List(Of Calculo)
            If Not funcionario.HasValue Then
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from AFPAI20 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = anoAnterior, key .Mes = mesAnterior, Key .Movimento = Movimento}).ToList()

            ElseIf Not item.HasValue Then
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from AFPAI20 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = anoAnterior, key .Mes = mesAnterior, Key .Movimento = Movimento, Key .Funcionario = funcionario}).ToList()

            Else
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, valvendes as Valor, hvendes as Horas, movto as Movimento from AFPAI20 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and codvendes = @Item", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = anoAnterior, key .Mes = mesAnterior, Key .Movimento = Movimento, Key .Funcionario = funcionario, Key .Item = item}).ToList()

            End If
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao carregar calculo do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "GetCalculoRescisorioAnterior")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the 13th-salary rows of every month of the class's Ano except the class's Mes, under
    ''' any movement. With Mes 12, rows stored under months 1 to 11 come back. Without an employee
    ''' the whole firm is read.
    ''' </summary>
    Public Function GetAdiantamentos13(Optional funcionario As Integer? = Nothing) As List(Of Calculo)
        Try
            Dim lista As New List(Of Calculo)
            If Not funcionario.HasValue Then
                ' The inequality on mes is the only month filter, so rows of the current month
                ' never appear here, whatever their movement.
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, movto as Movimento from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes <> @Mes", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes}).ToList()
            Else
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, movto as Movimento from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes <> @Mes and chapa = @Funcionario", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Funcionario = funcionario}).ToList()
            End If
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar adiantamentos na rotina de 13º do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "BuscaAdiantamento13")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works from the other side of GetAdiantamentos13: it keeps the class's Mes but excludes the
    ''' class's Movimento. It returns the rows stored in the current month under any other movement
    ''' code. With Movimento 2, for example, rows of movements 1 or 3 in that month come back, and
    ''' those of movement 2 never do.
    ''' </summary>
    Public Function GetAdiantamentos13Complementar(Optional funcionario As Integer? = Nothing) As List(Of Calculo)
        Try
            Dim lista As New List(Of Calculo)
            If Not funcionario.HasValue Then
                ' Movto <> @Movimento leaves out only that one code. The year and month still
                ' match the class exactly.
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, movto as Movimento from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and Movto <> @Movimento", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = Movimento}).ToList()
            Else
                lista = banco.Query(Of Calculo)("select chapa as Funcionario, codvendes as Item, hvendes as Horas, valvendes as Valor, Mes, movto as Movimento from AFPAI16 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario and Movto <> @Movimento", New With {Key .Empresa = Empresa, Key .Firma = Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Funcionario = funcionario, Key .Movimento = Movimento}).ToList()
            End If
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao buscar adiantamentos na rotina de 13º do funcionário: " & funcionario & "!", MsgBoxStyle.Critical, "BuscaAdiantamento13")
            Return Nothing
        End Try
    End Function

#End Region

#End Region
End Class
