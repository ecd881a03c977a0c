' Exports the form's pending RPPS records to text files in the folder typed into destinoTextBox.
' GeraTodos builds one file for the typed month range and fills it block by block: it filters each
' record list to entries with Status 2, turns them into text lines through the matching *Linha
' method, and appends them in a fixed order, from órgão to time deduction. GeraServidores does the
' same for the person list alone, in a file named after [Shared].Mes, [Shared].Ano and today's
' date. Both methods answer True or False rather than throwing. The lists and the *Linha methods
' belong to the rest of the partial class, so the lists must be filled before either export runs.
Imports System.IO
Imports Business
Imports Business.Data
Partial Public Class RPPSForm
    Inherits System.Windows.Forms.Form

    ' A line's Status as RPPSForm.Gerar sets it: 2 when its checks passed and it waits to be sent.
    Private Enum EntityStatus
        Integrated_Awaiting = 2
    End Enum

    ''' <summary>
    ''' Creates or empties the export file, then appends the lines of every list that has Status 2
    ''' records. It returns False on the first exception, leaving the file with whatever the earlier
    ''' blocks already wrote. It returns True when all blocks finish, even if every list was empty
    ''' and the file holds no lines.
    ''' </summary>
    Public Function GeraTodos() As Boolean
        Try
            Dim destino As String
            Dim mesInicio As Integer
            Dim anoInicio As Integer

            destino = Me.destinoTextBox.Text

            ' CInt throws on empty or non-numeric text, so a blank month or year box sends control
            ' to the outer Catch before any file exists. Month values are not range-checked here.
            mesInicio = CInt(Me.mesInicioTextBox.Text)
            anoInicio = CInt(Me.anoInicioTextBox.Text)

            Dim mesFim As Integer
            Dim anoFim As Integer


            mesFim = CInt(Me.mesFinalTextBox.Text)
            anoFim = CInt(Me.anoFinalTextBox.Text)

            ' Builds ISO-style dates from the typed values. For example, start 3/2023 and end
            ' 2/2024 give "2023-03-01" and "2024-02-28". The end day is fixed at 28, so it exists
            ' in every month.
            Dim InicioReferencia As String = anoInicio.ToString() + "-" + Format(mesInicio, "00") + "-01"
            Dim FimReferencia As String = anoFim.ToString() + "-" + Format(mesFim, "00") + "-28"

            Dim referenciaFiltro As String = ""

            ' Month is zero-padded and written before the year. For example, 3/2023 to 2/2024
            ' gives "032023a022024.txt".
            Dim nomeArquivo As String = Format(mesInicio, "00") + anoInicio.ToString() + "a" + Format(mesFim, "00") + anoFim.ToString() + ".txt"
            ' Keeps the generated name in the form's field, so other code of the class can find
            ' the file after the export.
            Me.nomeArquivo = nomeArquivo
            Dim nomeCompletoArquivo As String = destino + "\" + nomeArquivo
            ' File.Create makes a new file or truncates an existing one of the same name, so a
            ' rerun for the same range replaces it. The stream is closed at once so the
            ' StreamWriters below can open the path. Unlike GeraServidores, this method does not
            ' create the folder, and a missing folder ends the export with False.
            Dim objArquivo As FileStream = File.Create(nomeCompletoArquivo)
            objArquivo.Close()

            'ORGAO


            Dim orgaoRPPSListToFile = (From x In orgaoRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            ' The lists are skipped when they hold no awaiting records, so a list with nothing
            ' pending adds no lines and never calls its *Linha method.
            If orgaoRPPSListToFile.Count > 0 Then

                ' The line builder runs outside the inner Try, so its exceptions reach the outer
                ' Catch. The result is the same False, but the file still holds the earlier
                ' blocks.
                Dim vOrgao = Me.OrgaoLinha(orgaoRPPSListToFile)
                ' A write error in the inner Try ends GeraTodos with False, and the later blocks
                ' are not written.
                Try

                    ' If the file has vanished since File.Create, the block is skipped silently
                    ' and the method can still return True.
                    If File.Exists(nomeCompletoArquivo) Then
                        ' Opening with append = True keeps the lines written by the earlier
                        ' blocks. Each block opens and disposes its own writer, which flushes its
                        ' lines before the next block starts.
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vOrgao IsNot Nothing Then
                                For Each item In vOrgao
                                    ' When the items are strings, VB's <> Nothing compares them as
                                    ' text, so both Nothing and empty strings are left out of the
                                    ' file.
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END ORGAO

            'ATO NORMATIVO

            Dim AtoNormativoRPPSListToFile = (From x In AtoNormativoRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            If AtoNormativoRPPSListToFile.Count > 0 Then

                Dim vAtoNormativo = Me.AtoNormativoLinha(AtoNormativoRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vAtoNormativo IsNot Nothing Then
                                For Each item In vAtoNormativo
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END ATO NORMATIVO

            'SECAO
            Dim SecoesRPPSListToFile = (From x In SecoesRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            If SecoesRPPSListToFile.Count > 0 Then

                Dim vSecao = Me.SecoesLinha(SecoesRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vSecao IsNot Nothing Then
                                For Each item In vSecao
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END SECAO

            'CARGO

            Dim CargosRPPSListToFile = (From x In CargosRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            If CargosRPPSListToFile.Count > 0 Then

                Dim vCargo = Me.CargosLinha(CargosRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vCargo IsNot Nothing Then
                                For Each item In vCargo
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END CARGO

            'PESSOA RPPS

            Dim PessoaRPPSListToFile = (From x In PessoasRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            ' Person lines come from the same ServidoresLinha call that GeraServidores uses, so
            ' both files share one line format.
            If PessoaRPPSListToFile.Count > 0 Then

                Dim vPessoa = Me.ServidoresLinha(PessoaRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vPessoa IsNot Nothing Then
                                For Each item In vPessoa
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END PESSOA RPPS

            'Vinculo funcional
            Dim HistoricoFuncionaRPPSListToFile = (From x In HistoricoFuncionaRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            ' Vínculo funcional lines come after the persons and before the dependants, so the
            ' file keeps that block order.
            If HistoricoFuncionaRPPSListToFile.Count > 0 Then

                Dim VinculoFuncionalLinhas = Me.VinculoFuncionalLinha(HistoricoFuncionaRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If VinculoFuncionalLinhas IsNot Nothing Then
                                For Each item In VinculoFuncionalLinhas
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END Vinculo funcional

            'DEPENDENTE RPPS

            Dim DependentesRPPSListToFile = (From x In DependentesRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            If DependentesRPPSListToFile.Count > 0 Then

                Dim vDependentes = Me.DependentesLinha(DependentesRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vDependentes IsNot Nothing Then
                                For Each item In vDependentes
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END DEPENDENTE RPPS

            'BENEFICIO
            Dim BeneficioRPPSListToFile = (From x In BeneficioRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            If BeneficioRPPSListToFile.Count > 0 Then

                Dim vBeneficio = Me.BeneficioLinha(BeneficioRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vBeneficio IsNot Nothing Then
                                For Each item In vBeneficio
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END BENEFICIO

            'CONTRIBUIÇÕES
            Dim ContribuicoesRPPSListToFile = (From x In ContribuicoesRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            If ContribuicoesRPPSListToFile.Count > 0 Then

                Dim vContribuicoes = Me.ContribuicoesLinha(ContribuicoesRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vContribuicoes IsNot Nothing Then
                                For Each item In vContribuicoes
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END CONTRIBUIÇÕES

            'COMPOSIÇÃO CONTRIBUIÇÕES
            Dim ComposicaoContribuicoesRPPSListToFile = (From x In ComposicaoContribuicoesRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            If ComposicaoContribuicoesRPPSListToFile.Count > 0 Then

                Dim vCompositioContribuicoes = Me.ComposicaoContribuicoesLinha(ComposicaoContribuicoesRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vCompositioContribuicoes IsNot Nothing Then
                                For Each item In vCompositioContribuicoes
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END COMPOSIÇÃO CONTRIBUIÇÕES


            'DEDUÇÃO TEMPO CONTRIB ANTERIOR
            Dim DeducaoTempoContribuicaoRPPSListToFile = (From x In DeducaoTempoContribuicaoRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()
            ' This is the last block. Only after it finishes does control reach Return True.
            If DeducaoTempoContribuicaoRPPSListToFile.Count > 0 Then

                Dim DeducaoTempoRPPS = Me.DeducaoTempoContribuicao(DeducaoTempoContribuicaoRPPSListToFile)
                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If DeducaoTempoRPPS IsNot Nothing Then
                                For Each item In DeducaoTempoRPPS
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End If
            'END DEDUÇÃO TEMPO CONTRIB ANTERIOR

            Return True
        Catch ex As Exception
            ' This Catch covers parsing, file creation and every *Linha call. Any such failure
            ' ends the export with False and no message.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the Boolean comes back as Object. The method exports only the
    ''' awaiting person records, in a file of their own.
    ''' </summary>
    Public Function GeraServidores()
        Try
            Dim destino As String
            destino = Me.destinoTextBox.Text

            ' Creates the folder, and any missing parent folders, so a fresh path works. An
            ' invalid path throws and ends with False.
            If Not (System.IO.Directory.Exists(destino)) Then
                System.IO.Directory.CreateDirectory(destino)
            End If


            Dim PessoaRPPSListToFile = (From x In PessoasRPPSList Where x.Status = EntityStatus.Integrated_Awaiting).ToList()

            Dim referenciaFiltro As String = ""
            ' When no person is awaiting, no file is created or touched, and the method returns
            ' True.
            If PessoaRPPSListToFile.Count > 0 Then

                ' MonthName uses the current culture, so the name depends on the machine's
                ' language. For example, Mes 3 and Ano 2024, run on 15 April 2024 under English,
                ' give "Servidores-March2024-15042024.txt".
                Dim nomeArquivo As String = "Servidores-" + MonthName([Shared].Mes) + [Shared].Ano.ToString() + "-" + Today.ToString("ddMMyyyy") + ".txt"
                Dim nomeCompletoArquivo As String = destino + "\" + nomeArquivo
                ' An exception from ServidoresLinha falls to the outer Catch before any file is
                ' created or emptied.
                Dim vPessoa = Me.ServidoresLinha(PessoaRPPSListToFile)
                ' The file is created only after the lines are built. A second run on the same day
                ' for the same month truncates and rewrites the earlier file.
                Dim objArquivo As FileStream = File.Create(nomeCompletoArquivo)
                objArquivo.Close()

                Try

                    If File.Exists(nomeCompletoArquivo) Then
                        ' Appending to the just-truncated file is the same as writing it from the
                        ' start. The pattern matches GeraTodos.
                        Using objWriter As StreamWriter = New StreamWriter(nomeCompletoArquivo, True)
                            If vPessoa IsNot Nothing Then
                                For Each item In vPessoa
                                    If item <> Nothing Then
                                        objWriter.WriteLine(item)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    ' Write errors end the export with False, so the caller can tell a partial file
                    ' from a complete one.
                    Return False
                End Try
            End If

            ' True means either that the file was written or that there was nothing to export, so
            ' callers cannot tell these two cases apart from the result.
            Return True
        Catch ex As Exception
            ' Any exception ends the export with False, including a failure to create the folder or the file.
            Return False
        End Try
    End Function


End Class
