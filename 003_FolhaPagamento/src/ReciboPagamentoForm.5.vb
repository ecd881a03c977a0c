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
    ''' If ContarTodos is Nothing, the query throws, the exception is swallowed and the list stays
    ''' Nothing.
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

        End Try
    End Sub

End Class
