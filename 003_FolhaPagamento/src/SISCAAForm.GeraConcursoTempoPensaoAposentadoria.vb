Imports System.IO
Imports Business
Imports DevExpress.XtraSplashScreen

Partial Public Class SISCAAForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds SISCAA straight from the form fields with no checks. The two codes and the folder are
    ''' taken as the raw text box text.
    ''' </summary>
    Public Function AlimentaObjeto() As SISCAA
        Dim ob As New SISCAA
        ob.ID = Id
        ' Only the year of the picker's date is kept; day and month are dropped.
        ob.Exercicio = anoTextBox.Value.Date.Year
        ob.IDResponsavelInformacoesEletronicaResponsavel = codigoResponsavelTextBox.Text
        ob.IDResponsavelInformacoesEletronicaElaborador = codigoElaboradorTextBox.Text
        ob.Caminho = caminhoTextBox.Text
        Return ob
    End Function

    Public Function GeraConcursoPublico()
        Try
            Dim destino As String = caminhoTextBox.Text
            ' CreateDirectory also makes missing parent folders. An empty or invalid path throws
            ' here, and the outer Catch ends the export with no file and shows the error message.
            If Not Directory.Exists(destino) Then
                Directory.CreateDirectory(destino)
            End If

            Dim concurso As List(Of ConcursoPublicoSISCAA) = concursoPublicoSISCAAList.Where(Function(x) x.Status = Valores.Pendente).ToList()  'APENAS ATIVO

            Dim Texto As String = ""
            ' When no record has Status 2, no file is written, and an earlier file of the same
            ' name is left untouched.
            If concurso.Count > 0 Then
                'criando o arquivo
                Dim nomeArquivo = "Concurso Público-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim path As String = destino & "\" & nomeArquivo
                ' File.Create empties a file of the same name, so a second export on the same day
                ' replaces the earlier file instead of appending to it. Closing it at once frees
                ' the handle before the append writers open it.
                Dim sw As FileStream = File.Create(path)
                sw.Close()

                ' One header line is built per record, not one per file. The file therefore holds
                ' as many header lines as detail lines, all of them before the first detail line.
                Dim primeiralinha = ConcursoPrimeiraLinha(concurso) 'PRIMEIRA LINHA
                Try
                    If File.Exists(path) Then
                        ' This StreamWriter constructor writes UTF-8, so an accented letter takes
                        ' more than one byte. The fixed widths here are counted in characters, not
                        ' bytes.
                        Using writer As StreamWriter = New StreamWriter(path, True)
                            If primeiralinha IsNot Nothing Then
                                For Each line In primeiralinha
                                    ' Comparing a String with Nothing treats Nothing as empty, so
                                    ' both null and empty entries are skipped.
                                    If line <> Nothing Then
                                        writer.WriteLine(line)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try


                ' This runs in its own Try, so detail lines are still attempted after a failing
                ' header write.
                Dim segundalinha = ConcursoSegundaLinha(concurso) 'SEGUNDA LINHA
                Try
                    If File.Exists(path) Then
                        Using writer As StreamWriter = New StreamWriter(path, True)
                            If segundalinha IsNot Nothing Then
                                For Each line In segundalinha
                                    If line <> Nothing Then
                                        writer.WriteLine(line)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Function

    Public Function ConcursoPrimeiraLinha(dt As List(Of ConcursoPublicoSISCAA))
        Dim Resultados As New ArrayList
        Try
            If dt.Count > 0 Then
                For Each row In dt
                    Dim Linha As String = ""
                    Linha = "7" 'Tipo de Registro (TP_REGISTRO)
                    Linha += "1" 'Informação de Concurso Público
                    Linha += row.Exercicio.ToString.PadLeft(4, "0") 'Preencher com Zeros a Esquerda
                    ' PadRight only fills and never cuts. A number longer than 20 stays whole and
                    ' pushes every later column to the right. The same holds for every PadLeft and
                    ' PadRight in these builders except those followed by Substring.
                    Linha += row.Numero.ToString.PadRight(20, " ").ToString 'Preencher com Brancos a Direita
                    ' The / in the format is the current culture's date separator, so the date
                    ' fills ten characters only where that separator is one character.
                    Linha += CDate(row.Homologado).ToString("dd/MM/yyyy")
                    Linha += row.Descricao.ToString.ToString.PadRight(40, " ").Substring(0, 40) 'Preencher com Brancos a Direita
                    Linha += row.Vagas.ToString.PadLeft(5, "0") 'Preencher com Zeros a Esquerda
                    Linha += row.DataInicial.Value.ToString("dd/MM/yyyy")
                    If IsNothing(row.DataProrrogado) Then
                        ' Ten blanks keep this column as wide as a dd/MM/yyyy date when there is
                        ' no extension date, so later fields stay in place.
                        Linha += " ".ToString.PadLeft(10, " ")
                    Else
                        ' A dd/MM/yyyy date already has ten characters, so PadLeft adds blanks
                        ' only when the culture's date separator is empty.
                        Linha += row.DataProrrogado.Value.ToString("dd/MM/yyyy").ToString.PadLeft(10, " ")
                    End If

                    Linha += row.Elaborador.ToString.PadRight(40, " ") 'Preencher com Brancos a Direita
                    Linha += row.Responsavel.ToString.PadRight(40, " ") 'Preencher com Brancos a Direita

                    ' With no field overflowing, this line is 2+4+20+10+40+5+10+10+40+40 = 181
                    ' characters.
                    Resultados.Add(Linha)
                Next

            End If
        Catch ex As Exception
            ' An exception ends the loop at the failing record, for example a null text field on
            ' ToString. The exception is passed on to the caller, so a partial list is not written.
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
        Return Resultados
    End Function

    Public Function ConcursoSegundaLinha(dt As List(Of ConcursoPublicoSISCAA))
        Dim Resultados As New ArrayList
        Try
            If dt.Count > 0 Then
                For Each row In dt
                    Dim Linha As String = ""
                    Linha = "7" 'Tipo de Registro (TP_REGISTRO)
                    Linha += "2" 'Informação de Concurso Público

                    Linha += row.ClassificacaoConcurso.ToString.PadLeft(5, "0") 'Preencher com Zeros a Esquerda
                    Linha += row.Nome.ToString.PadRight(60, " ").ToString  'Preencher com Brancos a Direita
                    ' Zeros are added on the left only up to 11 digits; a longer PIS stays whole
                    ' and widens the line.
                    Linha += row.PIS.ToString.PadLeft(11, "0") 'Preencher com Zeros a Esquerda
                    Linha += row.DataAdmissao.Value.ToString("dd/MM/yyyy")

                    ' With no field overflowing, this line is 2+5+60+11+10 = 88 characters.
                    Resultados.Add(Linha)
                Next
            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
        Return Resultados
    End Function

    Public Function GeraTempoDeterminado()
        Try
            Dim destino As String = caminhoTextBox.Text
            If Not Directory.Exists(destino) Then
                Directory.CreateDirectory(destino)
            End If

            Dim Tempo As List(Of TempoDeterminadoSISCAA) = tempoDeterminadoSISCAAList.Where(Function(x) x.Status = Valores.Pendente).ToList() 'APENAS ATIVO

            Dim Texto As String = ""
            If Tempo.Count > 0 Then
                'criando o arquivo
                Dim nomeArquivo = "Tempo Determinado-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim path As String = destino & "\" & nomeArquivo
                ' As above, this empties any same-named file from an earlier export on the same
                ' day.
                Dim sw As FileStream = File.Create(path)
                sw.Close()

                Dim primeiralinha = TempoDeterminadoPrimeiraLinha(Tempo) 'PRIMEIRA LINHA
                Try
                    If File.Exists(path) Then
                        Using writer As StreamWriter = New StreamWriter(path, True)
                            If primeiralinha IsNot Nothing Then
                                For Each line In primeiralinha
                                    If line <> Nothing Then
                                        writer.WriteLine(line)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try

                Dim segundalinha = TempoDeterminadoSegundaLinha(Tempo) 'SEGUNDA LINHA
                Try
                    If File.Exists(path) Then
                        Using writer As StreamWriter = New StreamWriter(path, True)
                            If segundalinha IsNot Nothing Then
                                For Each line In segundalinha
                                    If line <> Nothing Then
                                        writer.WriteLine(line)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Function

    Public Function TempoDeterminadoPrimeiraLinha(dt As List(Of TempoDeterminadoSISCAA))
        Dim Resultados As New ArrayList
        Try
            If dt.Count > 0 Then
                For Each row In dt
                    Dim Linha As String = ""
                    Linha = "6" 'Tipo de Registro (TP_REGISTRO)
                    Linha += "1" 'Informação de Processo de Seleção 

                    Linha += row.Exercicio.ToString.PadLeft(4, "0") 'Preencher com Zeros a Esquerda
                    Linha += row.Descricao.ToString.PadRight(40, " ").Substring(0, 40) 'Preencher com Brancos a Direita
                    Linha += row.Numero.ToString.PadRight(20, " ").ToString 'Preencher com Brancos a Direita
                    ' Substring after PadRight fixes this field at exactly 30 characters. A longer
                    ' law text is cut instead of shifting the columns after it.
                    Linha += row.Lei.ToString.ToString.PadRight(30, " ").Substring(0, 30) 'Preencher com Brancos a Direita
                    Linha += row.Validade.ToString.PadLeft(4, "0") 'Preencher com Zeros a Esquerda

                    Linha += row.Elaborador.ToString.PadRight(40, " ") 'Preencher com Brancos a Direita
                    Linha += row.Responsavel.ToString.PadRight(40, " ") 'Preencher com Brancos a Direita

                    ' With no field overflowing, this line is 2+4+40+20+30+4+40+40 = 180
                    ' characters.
                    Resultados.Add(Linha)
                Next

            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
        Return Resultados
    End Function

    Public Function TempoDeterminadoSegundaLinha(dt As List(Of TempoDeterminadoSISCAA))
        Dim Resultados As New ArrayList
        Try
            If dt.Count > 0 Then
                For Each row In dt
                    Dim Linha As String = ""
                    Linha = "6" 'Tipo de Registro (TP_REGISTRO)
                    Linha += "2" 'Informação de Servidores contratados por processo de seleção

                    Linha += row.Nome.ToString.PadRight(60, " ").ToString  'Preencher com Brancos a Direita
                    Linha += row.PIS.ToString.PadLeft(11, "0") 'Preencher com Zeros a Esquerda
                    Linha += row.DataAdmissao.Value.ToString("dd/MM/yyyy")
                    ' Ten blanks keep the column width when DataTermino is empty.
                    If IsNothing(row.DataTermino) Then
                        Linha += " ".ToString.PadLeft(10, " ")
                    Else
                        Linha += row.DataTermino.Value.ToString("dd/MM/yyyy")
                    End If

                    ' With no field overflowing, this line is 2+60+11+10+10 = 93 characters.
                    Resultados.Add(Linha)
                Next
            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
        Return Resultados
    End Function

    Public Function GeraPensao()
        Try
            Dim destino As String = caminhoTextBox.Text
            If Not Directory.Exists(destino) Then
                Directory.CreateDirectory(destino)
            End If

            Dim Pensao As List(Of PensaoSISCAA) = pensaoSISCAAList.Where(Function(x) x.Status = Valores.Pendente).ToList() 'APENAS ATIVO

            Dim Texto As String = ""
            If Pensao.Count > 0 Then
                'criando o arquivo
                Dim nomeArquivo = "Pensão-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim path As String = destino & "\" & nomeArquivo
                ' As above, this empties any same-named file from an earlier export on the same
                ' day.
                Dim sw As FileStream = File.Create(path)
                sw.Close()

                Dim primeiralinha = PensaoPrimeiraLinha(Pensao) 'PRIMEIRA LINHA
                Try
                    If File.Exists(path) Then
                        Using writer As StreamWriter = New StreamWriter(path, True)
                            If primeiralinha IsNot Nothing Then
                                For Each line In primeiralinha
                                    If line <> Nothing Then
                                        writer.WriteLine(line)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try


                Dim segundalinha = PensaoSegundaLinha(Pensao) 'SEGUNDA LINHA
                Try
                    If File.Exists(path) Then
                        Using writer As StreamWriter = New StreamWriter(path, True)
                            If segundalinha IsNot Nothing Then
                                For Each line In segundalinha
                                    If line <> Nothing Then
                                        writer.WriteLine(line)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Function

    Public Function PensaoPrimeiraLinha(dt As List(Of PensaoSISCAA))
        Dim Resultados As New ArrayList
        Try
            If dt.Count > 0 Then
                For Each row In dt
                    Dim Linha As String = ""
                    Linha = "3" 'Tipo de Registro (TP_REGISTRO)
                    Linha += "1" 'Informação de Relação de Pensão

                    Linha += row.Exercicio.ToString.PadLeft(4, "0") 'Preencher com Zeros a Esquerda
                    Linha += row.Elaborador.ToString.PadRight(40, " ") 'Preencher com Brancos a Direita
                    Linha += row.Responsavel.ToString.PadRight(40, " ") 'Preencher com Brancos a Direita

                    ' With no field overflowing, this line is 2+4+40+40 = 86 characters.
                    Resultados.Add(Linha)
                Next

            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
        Return Resultados
    End Function

    Public Function PensaoSegundaLinha(dt As List(Of PensaoSISCAA))
        Dim Resultados As New ArrayList
        Try
            If dt.Count > 0 Then
                For Each row In dt
                    Dim Linha As String = ""
                    Linha = "3" 'Tipo de Registro (TP_REGISTRO)
                    Linha += "2" 'Informação de Relação de Pensão

                    Linha += row.Nome.ToString.PadRight(60, " ").ToString  'Preencher com Brancos a Direita
                    Linha += row.PIS.ToString.PadLeft(11, "0") 'Preencher com Zeros a Esquerda
                    ' Ten blanks keep the column width when DataPensao is empty.
                    If IsNothing(row.DataPensao) Then
                        Linha += " ".ToString.PadLeft(10, " ")
                    Else
                        Linha += row.DataPensao.Value.ToString("dd/MM/yyyy")
                    End If
                    Linha += row.NumeroProcesso.ToString.PadRight(30, " ") 'Preencher com Brancos a Direita

                    ' With no field overflowing, this line is 2+60+11+10+30 = 113 characters.
                    Resultados.Add(Linha)
                Next
            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
        Return Resultados
    End Function

    Public Function GeraAposentadoria()
        Try
            Dim destino As String = caminhoTextBox.Text
            If Not Directory.Exists(destino) Then
                Directory.CreateDirectory(destino)
            End If

            Dim aposentadoria As List(Of AposentadoriaSISCAA) = aposentadoriaSiSCAAList.Where(Function(x) x.Status = Valores.Pendente).ToList() 'APENAS ATIVO

            Dim Texto As String = ""
            If aposentadoria.Count > 0 Then
                'criando o arquivo
                Dim nomeArquivo = "Aposentadoria-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim path As String = destino & "\" & nomeArquivo
                ' As above, this empties any same-named file from an earlier export on the same
                ' day.
                Dim sw As FileStream = File.Create(path)
                sw.Close()

                Dim primeiralinha = AposentadoriaPrimeiraLinha(aposentadoria) 'PRIMEIRA LINHA
                Try
                    If File.Exists(path) Then
                        Using writer As StreamWriter = New StreamWriter(path, True)
                            If primeiralinha IsNot Nothing Then
                                For Each line In primeiralinha
                                    If line <> Nothing Then
                                        writer.WriteLine(line)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try


                Dim segundalinha = AposentadoriaSegundaLinha(aposentadoria) 'SEGUNDA LINHA
                Try
                    If File.Exists(path) Then
                        Using writer As StreamWriter = New StreamWriter(path, True)
                            If segundalinha IsNot Nothing Then
                                For Each line In segundalinha
                                    If line <> Nothing Then
                                        writer.WriteLine(line)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Function

    Public Function AposentadoriaPrimeiraLinha(dt As List(Of AposentadoriaSISCAA))
        Dim Resultados As New ArrayList
        Try
            If dt.Count > 0 Then
                For Each row In dt
                    Dim Linha As String = ""
                    Linha = "1" 'Tipo de Registro (TP_REGISTRO)
                    Linha += "1" 'Informação de Aposentadoria

                    Linha += row.Exercicio.ToString.PadLeft(4, "0") 'Preencher com Zeros a Esquerda
                    Linha += row.Elaborador.ToString.PadRight(40, " ") 'Preencher com Brancos a Direita
                    Linha += row.Responsavel.ToString.PadRight(40, " ") 'Preencher com Brancos a Direita

                    ' With no field overflowing, this line is 2+4+40+40 = 86 characters.
                    Resultados.Add(Linha)
                Next

            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
        Return Resultados
    End Function

    Public Function AposentadoriaSegundaLinha(dt As List(Of AposentadoriaSISCAA))
        Dim Resultados As New ArrayList
        Try
            If dt.Count > 0 Then
                For Each row In dt
                    Dim Linha As String = ""
                    Linha = "1" 'Tipo de Registro (TP_REGISTRO)
                    Linha += "2" 'Informação de Aposentadoria

                    Linha += row.Nome.ToString.PadRight(60, " ").ToString  'Preencher com Brancos a Direita
                    Linha += row.PIS.ToString.PadLeft(11, "0") 'Preencher com Zeros a Esquerda
                    ' Ten blanks keep the column width when DataDemissao is empty.
                    If IsNothing(row.DataDemissao) Then
                        Linha += " ".ToString.PadLeft(10, " ")
                    Else
                        Linha += row.DataDemissao.Value.ToString("dd/MM/yyyy")
                    End If
                    ' Substring after PadRight fixes this field at exactly 60 characters, cutting
                    ' a longer rule text.
                    Linha += row.RegraAposentadoriaSisCAA.ToString.PadRight(60, " ").Substring(0, 60) 'Preencher com Brancos a Direita
                    Linha += row.NumeroProcesso.ToString.PadRight(30, " ") 'Preencher com Brancos a Direita
                    Linha += row.NumeroRegistro.ToString.PadLeft(9, "0") 'Preencher com Zeros a Esquerda

                    ' With no field overflowing, this line is 2+60+11+10+60+30+9 = 182 characters.
                    Resultados.Add(Linha)
                Next
            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
        Return Resultados
    End Function

End Class
