Imports System.Reflection

''' <summary>
''' Answers the message boxes an action shows (Yes, which is also OK) and returns their texts, so
''' a test can drive a screen whose checks and confirmations use MsgBox.
''' </summary>
Public Module Dialogos
    Public Function Capturar(acao As Action, Optional resposta As DialogResult = DialogResult.Yes) As List(Of String)
        Dim textos As New List(Of String)
        Dim relogio As New Timer With {.Interval = 30}
        AddHandler relogio.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                    If f.GetType().Name.Contains("MessageBox") AndAlso f.Visible Then
                        Dim campo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        textos.Add(If(campo Is Nothing, f.Text, CStr(campo.GetValue(f))))
                        f.DialogResult = resposta
                    End If
                Next
            End Sub
        relogio.Start()
        Try
            acao()
        Finally
            relogio.Stop()
            relogio.Dispose()
        End Try
        Return textos
    End Function
End Module

''' <summary>
''' A screen driven as a user drives it: the context the launcher's buttons set, its controls and
''' members by name, clicks whose message boxes are answered, and the dialogs those clicks open.
''' </summary>
Public Module Telas
    Public Sub Contexto(empresa As Integer, ano As Integer, mes As Integer, Optional firma As Integer = 1)
        Dim u As New FolhaPagamento.Utils
        u.AlimentaShared(empresa, firma, ano, mes, "BW", False, 99)
    End Sub

    Public Function C(Of T As Control)(f As Form, nome As String) As T
        Return CType(f.Controls.Find(nome, True)(0), T)
    End Function

    ''' <summary>A member of the screen by name, public or not (the designer keeps some controls Private).</summary>
    Public Function X(f As Object, nome As String) As Object
        Const b = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim p = f.GetType().GetProperty(nome, b)
        If p IsNot Nothing Then Return p.GetValue(f)
        Return f.GetType().GetField(nome, b).GetValue(f)
    End Function

    Public Function Clicar(botao As Object) As List(Of String)
        Return Capturar(Sub() botao.PerformClick())
    End Function

    ''' <summary>Clicks the control named botao or, where there is none, the item of that name in the tool strip barra.</summary>
    Public Function Clicar(f As Form, botao As String, Optional barra As String = "botoesToolStrip") As List(Of String)
        Dim achados = f.Controls.Find(botao, True)
        If achados.Length > 0 Then Return Clicar(achados(0))
        Return Clicar(C(Of ToolStrip)(f, barra).Items(botao))
    End Function

    ''' <summary>Clicks the grid row at linha, as a user's click does.</summary>
    Public Sub ClicarLinha(grade As DevExpress.XtraGrid.GridControl, vista As DevExpress.XtraGrid.Views.Grid.GridView, linha As Integer)
        vista.FocusedRowHandle = linha
        Dim tabela = grade.Controls.OfType(Of DataGridView).First()
        tabela.GetType().GetMethod("OnCellMouseUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tabela,
            {New DataGridViewCellMouseEventArgs(0, linha, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
    End Sub

    ''' <summary>Runs acao on the dialog of type T once the opener's action shows it and it is enabled (done loading), then closes it.</summary>
    Public Sub NoDialogo(Of T As Form)(abrir As Action, acao As Action(Of T))
        Dim relogio As New Timer With {.Interval = 50}
        AddHandler relogio.Tick, Sub()
                                     Dim d = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(j) j.Visible AndAlso j.Enabled)
                                     If d Is Nothing Then Return
                                     relogio.Stop()
                                     Try
                                         acao(d)
                                     Finally
                                         d.Close()
                                     End Try
                                 End Sub
        relogio.Start()
        Try
            abrir()
        Finally
            relogio.Dispose()
        End Try
    End Sub

    ''' <summary>Answers the dialogs the action opens: a file or folder dialog with OK (its AcceptButton), the Seleção with Salvar (what it ticks by default).</summary>
    Public Function Aceitando(f As Form, acao As Action) As List(Of String)
        Dim relogio As New Timer With {.Interval = 50}
        AddHandler relogio.Tick, Sub()
                                     For Each janela In Application.OpenForms.Cast(Of Form)().ToList()
                                         If janela Is f OrElse Not janela.Visible OrElse Not janela.Modal OrElse janela.GetType().Name.Contains("MessageBox") Then Continue For
                                         If TypeOf janela Is FolhaPagamento.SelecaoForm Then
                                             If CType(janela, FolhaPagamento.SelecaoForm).funcionarioList IsNot Nothing Then X(janela, "salvarButton").PerformClick()
                                         ElseIf janela.AcceptButton IsNot Nothing Then
                                             janela.AcceptButton.PerformClick()
                                         End If
                                     Next
                                 End Sub
        relogio.Start()
        Try
            Return Capturar(acao)
        Finally
            relogio.Stop()
            relogio.Dispose()
        End Try
    End Function
End Module
