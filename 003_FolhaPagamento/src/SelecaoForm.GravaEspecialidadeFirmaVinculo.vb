' Saves the Especialidade, Firma and Vinculo choices held in this form's list fields. Each method
' filters its list by the Selecionado flag. When gravarCheckBox is checked, it inserts each
' filtered item through its business class together with gbtela; otherwise it keeps the filtered
' values in a form field. A list that is Nothing skips the method, and any exception is shown in a
' message box instead of reaching the caller.
Imports Business
Imports Business.Enumeracao

Partial Public Class SelecaoForm
    Inherits System.Windows.Forms.Form

#Region "Propriedades"
#End Region

    Public Function GravaEspecialidade()

        If especialidadeList IsNot Nothing Then
            Try
                ' Unlike the other two methods, this keeps the items whose Selecionado is False,
                ' so a list with every item selected leads to no inserts and no stored values.
                Dim especialidadeSelecionadaListadd = (From x In especialidadeList Where x.Selecionado = False).ToList

                If gravarCheckBox.Checked = True Then
                    For Each item In especialidadeSelecionadaListadd
                        Dim selecao = New SelecaoEspecialidadeBusiness().Insert(item, gbtela)
                        ' DoEvents lets the form repaint between inserts; if one insert throws,
                        ' the loop stops there and earlier items have already gone to Insert.
                        Application.DoEvents()
                    Next
                Else
                    ' The repeated filter keeps every item already filtered, so this only projects
                    ' each Especialidade.
                    Me.especialidadeNaoSelecionadosList = (From x In especialidadeSelecionadaListadd
                                                           Where x.Selecionado = False
                                                           Select x.Especialidade).ToList
                    ' As with items, no unchecked specialty leaves the field as Nothing.
                    If Me.especialidadeNaoSelecionadosList.Count = 0 Then Me.especialidadeNaoSelecionadosList = Nothing
                End If
            Catch ex As Exception
                MsgBox("Erro ao gravar seleção da Especialidade!", MsgBoxStyle.Critical, "Insert")
            End Try
        End If
    End Function


    ''' <summary>
    ''' With no As clause this returns Object, and every path yields Nothing.
    ''' </summary>
    Public Function GravaFirma()

        If firmaList IsNot Nothing Then
            Try
                Dim firmaSelecionadaListadd = (From x In firmaList Where x.Selecionado = True).ToList

                If gravarCheckBox.Checked = True Then
                    For Each item In firmaSelecionadaListadd
                        Dim selecao = New SelecaoFirmaBusiness().Insert(item, gbtela)
                        Application.DoEvents()
                    Next
                Else
                    ' Unlike the Especialidade case, an empty result stays an empty list rather
                    ' than Nothing.
                    Me.firmaNaoSelecionadosList = (From x In firmaSelecionadaListadd
                                                   Where x.Selecionado = True
                                                   Select x.Codigo).ToList
                End If
            Catch ex As Exception
                ' Errors here show a message and return Nothing.
                MsgBox("Erro ao gravar seleção da Firma!", MsgBoxStyle.Critical, "Insert")
                Return Nothing
            End Try
        End If

    End Function

    Public Function GravaVinculo()

        If vinculoList IsNot Nothing Then
            Try
                Dim vinculoSelecionadosListadd = (From x In vinculoList Where x.Selecionado = True).ToList

                If gravarCheckBox.Checked = True Then
                    For Each item In vinculoSelecionadosListadd
                        Dim selecao = New SelecaoVinculoBusiness().Insert(item, gbtela)
                        Application.DoEvents()
                    Next
                Else
                    ' When the checkbox is checked, this field keeps whatever value it had before.
                    Me.vinculoSelecionadosList = (From x In vinculoSelecionadosListadd
                                                  Where x.Selecionado = True
                                                  Select x.Codigo).ToList
                End If
            Catch ex As Exception
                MsgBox("Erro ao gravar seleção do Vinculo!", MsgBoxStyle.Critical, "Insert")
            End Try
        End If
    End Function

End Class
