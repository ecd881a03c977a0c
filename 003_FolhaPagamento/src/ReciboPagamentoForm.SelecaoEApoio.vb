Imports Business
Imports DevExpress.XtraEditors
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports Business.Data
Imports Microsoft.WindowsAPICodePack.Shell
Imports EO.WebBrowser


Partial Public Class ReciboPagamentoForm
    Inherits Form


    Dim secoesNaoSelecionadosList, funcionariosNaoSelecionadosList, fucaoNaoSelecionadosList As Object

    ''' <summary>
    ''' If ContarTodos is Nothing, the query throws and the exception goes on to the caller.
    ''' </summary>
    Public Sub SelecaoSecoes()
        Try
            Dim selecao As New List(Of Integer)

            ' Saved selections are keyed by the form's Name, so renaming the form loses them.
            selecao = (From x In (New SelecaoSecaoBusiness).List(Me.Name) Select x.Codigo).ToList

            ' With saved sections 3 and 7, receipts from sections 3, 5 and 7 narrow to those from
            ' 3 and 7.
            If selecao.Count > 0 Then

                ContarTodos = (From x In ContarTodos
                               Where (selecao.Contains(x.SECAO) = True)).ToList

            Else

                ' Without a saved selection, this list applies only once it has been assigned.
                If Not secoesNaoSelecionadosList Is Nothing Then

                    ContarTodos = (From x In ContarTodos
                                   Where ((x.SECAO <> 0) _
                                      And (secoesNaoSelecionadosList.Contains(x.SECAO) = True))).ToList

                End If

            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Public Sub SelecaoFuncionarios()
        Try

            Dim selecao As New List(Of Integer)
            selecao = (From x In (New SelecaoFuncionarioBusiness).List(Me.Name) Select x.Codigo).ToList

            If selecao.Count > 0 Then

                ContarTodos = (From x In ContarTodos
                               Where (selecao.Contains(x.Codigo) = True)).ToList

            Else

                If Not funcionariosNaoSelecionadosList Is Nothing Then

                    ContarTodos = (From x In ContarTodos
                                   Where ((x.Codigo <> Nothing) _
                                      And (funcionariosNaoSelecionadosList.Contains(x.Codigo) = True))).ToList

                End If

            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub SelecaoFuncoes()
        Try

            Dim selecao As New List(Of Integer)
            selecao = (From x In (New SelecaoFuncaoBusiness).List(Me.Name) Select x.Codigo).ToList

            If selecao.Count > 0 Then

                ContarTodos = (From x In ContarTodos
                               Where (selecao.Contains(x.CGFUNCAO) = True)).ToList

            Else

                If Not fucaoNaoSelecionadosList Is Nothing Then

                    ContarTodos = (From x In ContarTodos
                                   Where ((x.CGFUNCAO <> 0) _
                                      And (fucaoNaoSelecionadosList.Contains(x.CGFUNCAO) = True))).ToList

                End If

            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

#Region "Apoio"

    ''' <summary>
    ''' The 13th-salary bank receipt: GERA_TP3 reads the 13th tables while TipoCalc is "D".
    ''' </summary>
    Function GERA_TP3_13()
        Return GERA_TP3()
    End Function

    ''' <summary>
    ''' The employee's payslip message of the competência (AFPAI11), or "" when there is none.
    ''' </summary>
    Public Function BuscaMensagem(ByVal codigo As Integer) As String
        Dim holerith = New HolerithBusiness().GetFuncionario(codigo)
        If holerith Is Nothing OrElse holerith.Mensagem Is Nothing Then Return ""
        Return holerith.Mensagem
    End Function

    ''' <summary>
    ''' The matrix receipts keep only the employees of the selection saved for this screen, or
    ''' those the selection dialog handed back; Nothing prints everyone.
    ''' </summary>
    Public Sub SelecaoFuncionariosMatricial()
        Try
            Dim selecao = New SelecaoFuncionarioBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            If selecao.Count > 0 Then
                funcionariosSelecionados = selecao
            ElseIf funcionariosNaoSelecionadosList IsNot Nothing Then
                funcionariosSelecionados = CType(funcionariosNaoSelecionadosList, IEnumerable).Cast(Of Object).Select(Function(x) CInt(x)).ToList()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Before printing: a calculation type must be chosen and calculated in the competência;
    ''' otherwise WkErro is set and the user is told why.
    ''' </summary>
    Private Sub Verifica()
        If tipoCalculoComboBox.SelectedIndex = -1 Then
            MsgBox("Selecione o Tipo de Cálculo!", MsgBoxStyle.Information)
            tipoCalculoComboBox.Focus()
            WkErro = True
            Exit Sub
        End If
        Dim calculado = New ReciboPagamentoBusiness().VerificaTipoCalculoAlimentado(Mid(tipoCalculoComboBox.Text, 1, 2), Ano, Mes)
        If calculado Is Nothing OrElse calculado.Count = 0 Then
            MsgBox("Não existe cálculo para o tipo selecionado na competência " & Mes & "/" & Ano & "!", MsgBoxStyle.Information)
            WkErro = True
        End If
    End Sub

    ''' <summary>
    ''' Lists the calculation types calculated in the competência as "10 - Descrição (Id)", as
    ''' RelatorioFolhaPagamentoForm does.
    ''' </summary>
    Private Sub AlimentaTipocalculo(ByVal Ano As Integer, Mes As Integer)
        Try
            Dim dt As New DataTable
            dt.Columns.Add("id", GetType(String))
            dt.Columns.Add("descricao", GetType(String))
            Dim lista As Object = New ReciboPagamentoBusiness().VerificaTipoCalculo(Ano, Mes)
            For Each linha In lista
                Dim texto As String = linha.IdTipoCalculo & " - " & linha.Descricao & " (" & linha.Id & ")"
                dt.Rows.Add(Mid(texto, 1, 2), texto)
            Next
            tipoCalculoComboBox.DisplayMember = "descricao"
            tipoCalculoComboBox.ValueMember = "id"
            tipoCalculoComboBox.DataSource = dt.DefaultView
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The chosen calculation type: 10-13 and 40 are monthly ("M"), 20-22 the 13th salary ("D"),
    ''' 30-31 terminations ("REC").
    ''' </summary>
    Public Sub TipoCalculo()
        If tipoCalculoComboBox.SelectedIndex = -1 Then Exit Sub
        IDTipoCalculo = Val(Mid(tipoCalculoComboBox.Text, 1, 2))
        Select Case IDTipoCalculo
            Case 10, 11, 12, 13, 40
                TipoCalc = "M"
            Case 20, 21, 22
                TipoCalc = "D"
            Case 30, 31
                TipoCalc = "REC"
        End Select
    End Sub

#End Region

End Class
