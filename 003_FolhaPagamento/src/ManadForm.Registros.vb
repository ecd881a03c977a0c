' Builds the pipe-delimited lines of a payroll export file, one builder per record type (0000–0990
' block, K001–K990 block, 9001–9999 block), each returning an ArrayList of lines for the caller to
' write. Builders read shared form state such as empresa, trabalhadorList, itensList,
' responsavelInformacoes, Ind_Mov and the period strings, and add to per-block counters as they
' emit. The closing records derive their totals from those counters, and tipo9900/tipo9999 work
' from parallel count lists the caller assembles, so every block must be built before its trailer.
' On an exception inside its Try a builder shows the message on the DevExpress wait form and
' returns Nothing rather than a partial list.
Imports FolhaPagamento.CGeral
Imports FolhaPagamento.Fechamento
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Security.Permissions
Imports System.ServiceProcess
Imports System.Management
Imports System.IO.StringWriter
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports DevExpress.XtraBars

Partial Public Class ManadForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the record code of the builder currently running; each builder overwrites it before
    ''' starting its line, so it carries no meaning between calls.
    ''' </summary>
    Dim REG As String


    ' Each record builder adds to the counters (countB0 ... count9900, declared in ManadForm.vb) as it
    ' emits lines, and the 0990, K990, 9990 and 9900 totals are read from them, so the builders must
    ' run in file order.

    Function tipoK990() ' TIPO 990
        Dim s As New ArrayList
        REG = "K990"

        ' Totals every K-block line emitted so far plus one for this K990 line itself; for example
        ' 1 K001 + 3 K050 + 1 K100 + 5 K150 + 5 K200 + 2 K250 + 40 K300 = 57, written as 58.
        Dim total As Integer = countK50 + countK100 + countK150 + countK200 + countK250 + countK300 + countK001 + 1

        Try

            Dim txt As String = REG
            txt += "|"
            txt &= total
            s.Add(txt)
            ' Counted only after the total is computed, so the +1 above is what includes this
            ' line.
            countK990 += 1

            Return s
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sums every entry of qtd_reg, so the caller must pass the per-type line counts already
    ''' complete; items are Object and are added through late-bound conversion, and because the loop
    ''' sits before the Try a non-numeric item raises to the caller instead of reaching the wait
    ''' form.
    ''' </summary>
    Function tipo9999(ByVal qtd_reg As ArrayList) As Object ' TIPO 9999
        Dim w As New ArrayList
        REG = "9999"
        Dim total As Integer = 0
        For Each item In qtd_reg
            total += item
            ' Lets the form process pending messages during long loops so the wait screen keeps
            ' repainting.
            Application.DoEvents()
        Next

        Try

            Dim txt As String = REG
            txt += "|"
            txt &= total
            w.Add(txt)
            Return w
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    Function tipo9990() As Object ' TIPO 9990
        Dim r As New ArrayList
        REG = "9990"

        Try

            Dim txt As String = REG
            txt += "|"
            ' Writes two more than the 9-block lines counted so far (9001 and each 9900); for
            ' example countB9 = 11 writes 13.
            txt += (countB9 + 2).ToString
            r.Add(txt)
            ' Incremented after the value is formatted, so the written number does not pick it up
            ' through the counter.
            countB9 += 1

            Return r

        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' tip_reg and qtd_reg are parallel lists: item i of each gives one record code and its line
    ''' count, so qtd_reg needs at least as many items as tip_reg or Item(i) throws and the method
    ''' returns Nothing; for example ("0000","K300") with (1, 40) yields "9900|0000|1" and
    ''' "9900|K300|40".
    ''' </summary>
    Function tipo9900(ByVal tip_reg As ArrayList, qtd_reg As ArrayList) As Object
        Dim t As New ArrayList
        REG = "9900"
        Try
            For i = 0 To tip_reg.Count - 1
                Dim txt As String = REG

                txt += "|"
                txt &= tip_reg.Item(i)
                txt += "|"
                txt &= qtd_reg.Item(i)
                t.Add(txt)
                ' Each 9900 line counts toward both the 9-block total used by tipo9990 and
                ' count9900.
                countB9 += 1
                count9900 += 1
                Application.DoEvents()
            Next

            Return t
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Opens the 9 block with the movement indicator, counted in countB9 like the other 9-block
    ''' lines.
    ''' </summary>
    Function tipo9001() As Object
        Dim s As New ArrayList
        REG = "9001"
        Try

            Dim txt As String = REG
            txt += "|"
            txt &= Ind_Mov
            s.Add(txt)
            countB9 += 1
            Return s
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Emits one line for a single item value of one worker in the calculation period; the three
    ''' indicators are written exactly as the caller passes them.
    ''' </summary>
    Function tipoK300(ByVal tipocalc As Business.Manad, funcAtual As Business.Funcionario, itemAtual As Business.Item, IND_RUBR As String, IND_BASE_IRRF As Integer, IND_BASE_PS As Integer) As Object ' TIPO K300
        Dim s As New ArrayList
        REG = "K300"

        Try

            Dim txt As String = REG
            txt += "|"
            txt += empresa.CNPJ
            txt += "|"
            txt += tipodecalculo
            txt += "|"
            txt += empresa.CodigoLotacao
            txt += "|"
            txt &= funcAtual.Codigo
            txt += "|"
            ' Period is month then year with the month padded to two digits: month 3 becomes "03"
            ' followed by the year, month 11 stays "11".
            txt &= IIf(tipocalc.Mes < 10, "0" & tipocalc.Mes, tipocalc.Mes) & tipocalc.Ano
            txt += "|"
            txt &= itemAtual.Codigo
            txt += "|"
            ' Appending a Decimal with &= converts it using the current culture's number format,
            ' so the separator depends on the machine's regional settings.
            txt &= itemAtual.Valor
            txt += "|"
            txt += IND_RUBR
            txt += "|"
            txt &= IND_BASE_IRRF
            txt += "|"
            txt &= IND_BASE_PS
            s.Add(txt)
            countK300 += 1
            Return s
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Emits one summary line for one worker in the period, combining company and worker fields
    ''' with the IRRF, social-security base and dependent counts supplied by the caller.
    ''' </summary>
    Function tipoK250(ByVal tipocalc As Business.Manad, funcAtual As Business.Funcionario, IRRF As Decimal, BasePrev As Decimal, Qtd_dependente As Integer, DependenteSalFami As Integer) As Object ' TIPO K250
        Dim s As New ArrayList
        REG = "K250"

        Try

            Dim txt As String = REG
            txt += "|"
            txt += empresa.CNPJ
            txt += "|"
            txt += tipodecalculo
            txt += "|"
            txt += empresa.CodigoLotacao
            txt += "|"
            txt &= funcAtual.Codigo
            txt += "|"
            txt &= IIf(tipocalc.Mes < 10, "0" & tipocalc.Mes, tipocalc.Mes) & tipocalc.Ano
            txt += "|"
            ' A missing payment date is written as a single space, the placeholder used for empty
            ' fields throughout; otherwise the date is written day, month, year with day and month
            ' zero-padded.
            If tipocalc.Pagamento Is Nothing Then
                txt += " "
            Else
                txt += Format(CDate(tipocalc.Pagamento).Day, "00") & Format(CDate(tipocalc.Pagamento).Month, "00") & CDate(tipocalc.Pagamento).Year
            End If
            txt += "|"
            txt += funcAtual.CBO
            txt += "|"
            ' An empty or single-space Ocorrencia is written as "00" so the field is never blank.
            If funcAtual.Ocorrencia = "" Or funcAtual.Ocorrencia = " " Then
                txt += "00"
            Else
                txt += funcAtual.Ocorrencia
            End If
            txt += "|"
            txt += funcAtual.FUNCDESCR
            txt += "|"
            txt += Qtd_dependente.ToString
            txt += "|"
            txt += DependenteSalFami.ToString
            txt += "|"
            ' Both decimals are appended with culture-dependent formatting, as in K300.
            txt &= IRRF
            txt += "|"
            txt &= BasePrev
            s.Add(txt)
            countK250 += 1
            Return s
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Builds the single opening record with company identity, the period bounds and fixed
    ''' indicator values.
    ''' </summary>
    Function tipo0000() As Object
        Dim s As New ArrayList
        REG = "0000"

        Try

            Dim txt As String = REG
            txt += "|"
            txt += empresa.Nome
            txt += "|"
            txt += empresa.CNPJ
            txt += "|"
            txt += " " 'nome comercial
            txt += "|"
            ' A CEI code of "0" is treated as absent and written as a space.
            If empresa.CODEMPCEI = "0" Then  ' CEI
                txt += " "
            Else
                txt += empresa.CODEMPCEI
            End If
            txt += "|"
            txt += " " ' nire
            txt += "|"
            txt += empresa.UF
            txt += "|"
            txt += empresa.INSCEST
            txt += "|"
            txt += empresa.CodigoIBGECidade
            txt += "|"
            txt += " " 'suframa
            txt += "|"
            txt += " " 'email
            txt += "|"
            txt += "2" ' indicador de estabelecimento responsavel pela escrituraçao fiscal
            txt += "|"
            ' DataInicial and DataFinal are appended as they are, so they must already be
            ' formatted strings.
            txt += DataInicial
            txt += "|"
            txt += DataFinal
            txt += "|"
            txt += "003" 'CodigoVersao
            txt += "|"
            txt += CodigoFinalidade.ToString
            txt += "|"
            txt += "1" 'Indicador do perfil

            s.Add(txt)
            ' Counted in countB0, which tipo0990 later uses for the block total.
            countB0 += 1

            Return s

        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Writes the movement indicator for the 0 block and counts it toward countB0.
    ''' </summary>
    Function tipo0001() As Object ' TIPO 0001
        Dim s As New ArrayList
        REG = "0001"
        Try

            Dim txt As String = REG
            txt += "|"
            txt &= Ind_Mov
            s.Add(txt)
            countB0 += 1
            Return s
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Emits one line per responsible person; with an empty list it returns an empty ArrayList, not
    ''' Nothing, so no 0050 lines are written.
    ''' </summary>
    Function tipo0050() As Object ' TIPO 0050
        Dim s As New ArrayList
        REG = "0050"
        Try
            If responsavelInformacoes.Count > 0 Then
                For Each row As Business.ResponsavelInformacoesEletronica In responsavelInformacoes
                    Dim txt As String = REG
                    txt += "|"
                    txt += row.NomeResponsavel
                    txt += "|"
                    txt += " "
                    txt += "|"
                    txt += row.CPF
                    txt += "|"
                    txt += row.NumeroDocumento
                    txt += "|"
                    If row.DataInicio Is Nothing Then
                        txt += " "
                    Else
                        ' Builds the start date as day, month, year with IIf padding single
                        ' digits; IIf evaluates both branches, which is harmless here since both
                        ' only format the same date.
                        txt &= IIf(Day(CDate(row.DataInicio)) < 10, "0" & Day(CDate(row.DataInicio)), Day(CDate(row.DataInicio))) & IIf(Month(CDate(row.DataInicio)) < 10, "0" & Month(CDate(row.DataInicio)), Month(CDate(row.DataInicio))) & Year(CDate(row.DataInicio))
                    End If
                    txt += "|"
                    If row.DataTermino Is Nothing Then
                        txt += " "
                    Else
                        txt &= IIf(Day(CDate(row.DataTermino)) < 10, "0" & Day(CDate(row.DataTermino)), Day(CDate(row.DataTermino))) & IIf(Month(CDate(row.DataTermino)) < 10, "0" & Month(CDate(row.DataTermino)), Month(CDate(row.DataTermino))) & Year(CDate(row.DataTermino))
                    End If

                    txt += "|"

                    txt += row.Logradouro
                    txt += "|"
                    txt += row.Numero
                    txt += "|"
                    txt += row.Complemento
                    txt += "|"
                    txt += row.Bairro
                    txt += "|"
                    txt += row.CEP
                    txt += "|"
                    txt += row.UF
                    txt += "|"
                    txt += " "
                    txt += "|"
                    txt += " " ' usei para evitar erro quanto ao tamanho.
                    txt += "|"
                    ' The placeholder is used only when both DDD and Telefone are Nothing; if just
                    ' one is missing, the missing part concatenates as empty, giving for example
                    ' "()" followed by the number.
                    If row.DDD Is Nothing And row.Telefone Is Nothing Then
                        txt += " "
                    Else
                        txt += "(" & row.DDD & ")" & row.Telefone
                    End If
                    txt += "|"
                    txt += " "
                    txt += "|"
                    txt += row.Email

                    s.Add(txt)
                    ' Each 0050 line counts both toward the 0-block total and toward countB50.
                    countB0 += 1
                    countB50 += 1
                    Application.DoEvents()
                Next
            End If


            Return s

        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Builds one line from Emp_Tec, Dt_ini_Serv_inf and FoneEmp in shared state, with every other
    ''' field left as a space.
    ''' </summary>
    Function tipo0100() As Object ' tipo 0100
        Dim s As New ArrayList
        REG = "0100"
        Try
            Dim txt As String = REG
            txt += "|"
            txt += Emp_Tec
            txt += "|"
            txt += " "
            txt += "|"
            txt += Dt_ini_Serv_inf
            txt += "|"
            txt += " "
            txt += "|"
            txt += " "
            txt += "|"
            txt += " "
            txt += "|"
            txt += FoneEmp
            txt += "|"
            txt += " "
            txt += "|"
            txt += " "
            s.Add(txt)
            countB0 += 1
            Return s

        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function


    Function tipo0990() As Object
        Dim s As New ArrayList
        REG = "0990"

        Try
            Dim txt As String = REG
            txt += "|"
            ' Writes countB0 plus one for this line itself, and countB0 is not incremented here;
            ' for example 0000, 0001, two 0050 lines and 0100 give countB0 = 5, written as 6.
            txt &= (countB0 + 1)
            s.Add(txt)

            Return s
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function



    ''' <summary>
    ''' Writes the movement indicator for the K block and counts it in countK001, which feeds the
    ''' K990 total.
    ''' </summary>
    Function tipoK001() As Object
        Dim s As New ArrayList
        REG = "K001"
        Try

            Dim txt As String = REG
            txt += "|"
            txt &= Ind_Mov
            s.Add(txt)
            countK001 += 1
            Return s
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Emits one line per worker in trabalhadorList; an empty list yields an empty ArrayList.
    ''' </summary>
    Function tipoK050() As Object
        Dim s As New ArrayList
        REG = "K050"
        Try

            If trabalhadorList.Count > 0 Then
                For Each Row As Business.Funcionario In trabalhadorList
                    Dim txt As String = REG
                    txt += "|"
                    txt += empresa.CNPJ
                    txt += "|"
                    ' For category "13" the first date comes from Row.Data instead of
                    ' DataAdmissao, and the admission and dismissal fields further on are left
                    ' blank.
                    If Row.Categoria = "13" Then ' 13= estagiário
                        txt += Format(CDate(Row.Data).Day, "00") & Format(CDate(Row.Data).Month, "00") & CDate(Row.Data).Year
                    Else
                        txt += Format(CDate(Row.DataAdmissao).Day, "00") & Format(CDate(Row.DataAdmissao).Month, "00") & CDate(Row.DataAdmissao).Year
                    End If
                    txt += "|"
                    txt &= Row.Codigo
                    txt += "|"
                    txt += Row.CPF
                    txt += "|"
                    txt += Row.PIS
                    txt += "|"
                    ' The category is parsed to Int16 only to decide padding, so "5" becomes "05";
                    ' a non-numeric category throws and the whole block returns Nothing.
                    txt &= IIf(Convert.ToInt16(Row.Categoria) < 10, "0" & Row.Categoria, Row.Categoria)
                    txt += "|"
                    txt += Row.Nome
                    txt += "|"
                    If Row.DataNascimento Is Nothing Then
                        txt += " "
                    Else
                        txt += Format(CDate(Row.DataNascimento).Day, "00") & Format(CDate(Row.DataNascimento).Month, "00") & CDate(Row.DataNascimento).Year
                    End If
                    txt += "|"
                    If Not Row.Categoria = "13" Then ' 13= estagiário
                        txt += Format(CDate(Row.DataAdmissao).Day, "00") & Format(CDate(Row.DataAdmissao).Month, "00") & CDate(Row.DataAdmissao).Year
                    Else
                        txt += " "
                    End If
                    txt += "|"
                    If Not Row.Categoria = "13" Then ' 13= estagiário
                        ' The dismissal date is written only when one is present, otherwise a
                        ' space.
                        If Row.DataDemissao Is Nothing = False Then
                            txt += Format(CDate(Row.DataDemissao).Day, "00") & Format(CDate(Row.DataDemissao).Month, "00") & CDate(Row.DataDemissao).Year
                        Else
                            txt += " "
                        End If
                    Else
                        txt += " "
                    End If

                    txt += "|"
                    txt += " "
                    txt += "|"
                    txt += " "
                    txt += "|"
                    txt += " "
                    txt += "|"
                    txt += " "

                    s.Add(txt)
                    countK50 += 1
                    Application.DoEvents()
                Next
            End If


            Return s

        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Emits a single line describing the company's lotação from empresa fields, counted in
    ''' countK100.
    ''' </summary>
    Function tipoK100(Secao As List(Of Integer), DescricaoSecao As List(Of String)) As Object
        Dim s As New ArrayList
        REG = "K100"

        Try
            Dim txt As String = REG
            txt += "|"
            txt += "01012009" ''Combinado não reatroativa
            txt += "|"
            txt += empresa.CodigoLotacao
            txt += "|"
            txt += empresa.CNPJ
            txt += "|"
            txt += empresa.DescricaoLotacao
            txt += "|"
            txt += " " '' C.N.A.E

            s.Add(txt)
            countK100 += 1
            Return s
        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function



    ''' <summary>
    ''' Emits one line per item in itensList, counted in countK150.
    ''' </summary>
    Function tipoK150() As Object
        Dim s As New ArrayList
        REG = "K150"
        Try
            If itensList.Count > 0 Then
                For Each Row As Business.Item In itensList
                    Dim txt As String = REG
                    txt += "|"
                    txt += empresa.CNPJ
                    txt += "|"
                    ' DataItem is appended as it is, so it must already be a formatted string.
                    txt += Row.DataItem
                    txt += "|"
                    txt &= Row.Codigo
                    txt += "|"
                    txt += Row.CodigoDescricao
                    s.Add(txt)
                    countK150 += 1
                    Application.DoEvents()
                Next
            End If


            Return s

        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Walks the same itensList as tipoK150, but writes the date before the CNPJ and adds the
    ''' lotação code.
    ''' </summary>
    Function tipoK200() As Object

        Dim s As New ArrayList
        REG = "K200"
        Try
            If itensList.Count > 0 Then

                For Each Row As Business.Item In itensList
                    Dim txt As String = REG
                    txt += "|"
                    txt += Row.DataItem
                    txt += "|"
                    txt += empresa.CNPJ
                    txt += "|"
                    txt &= Row.Codigo
                    txt += "|"
                    txt += empresa.CodigoLotacao
                    txt += "|"
                    txt += " "
                    txt += "|"
                    ' The last field joins Geral and ContaFinanceira with "/".
                    txt += Row.Geral & "/" & Row.ContaFinanceira
                    s.Add(txt)
                    countK200 += 1
                    Application.DoEvents()
                Next
            End If

            Return s

        Catch ex As System.Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function

End Class
