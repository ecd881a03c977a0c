Imports Xunit

''' <summary>
''' The program's start: each launcher button sets the session context and opens its screen.
''' </summary>
<Collection("Banco")>
<Trait("Grupo", "Lancador")>
Public Class LauncherTests
    <Fact>
    Public Sub CadaBotaoAbreSuaTela()
        Dim falhas As New List(Of String)
        ' Forms already open before the launcher are recorded here, so the cleanup after the
        ' launcher is disposed closes only forms this test opened.
        Dim iniciais = Application.OpenForms.Cast(Of Form).ToList()
        Using launcher As New Debugger.Form1()
            launcher.Show()
            Dim botoes As New List(Of Button)
            ' Depth-first walk over the control tree. Buttons are collected and every other
            ' control is pushed, so buttons inside panels and tab pages are reached. A button's
            ' own children are never searched.
            Dim pilha As New Stack(Of Control)({CType(launcher, Control)})
            While pilha.Count > 0
                For Each c As Control In pilha.Pop().Controls
                    If TypeOf c Is Button Then botoes.Add(c) Else pilha.Push(c)
                Next
            End While
            ' The count pins the launcher's layout, so adding or removing a button fails here
            ' before any screen is opened.
            Assert.Equal(155, botoes.Count)
            ' MOVIMENTO opens its screen modally; the rest open modeless.
            For Each botao In botoes.Where(Function(b) b.Name <> "movimentoReaberturaButton")
                Dim pagina = botao.Parent
                ' Walks up to the enclosing TabPage and selects it in its TabControl, so the
                ' button is on the visible tab when it is clicked. A button outside any tab leaves
                ' pagina as Nothing and no tab is changed.
                While pagina IsNot Nothing AndAlso Not TypeOf pagina Is TabPage
                    pagina = pagina.Parent
                End While
                If pagina IsNot Nothing Then CType(pagina.Parent, TabControl).SelectedTab = pagina
                Dim antes = Application.OpenForms.Cast(Of Form).ToList()
                Dim abertas As List(Of Form) = Nothing
                Try
                    Dialogos.Capturar(Sub()
                                          botao.PerformClick()
                                          ' The forms opened by the click are those not in the
                                          ' snapshot taken just before it. A click that throws
                                          ' leaves abertas as Nothing, and the failure is recorded
                                          ' twice: once with the message and once as no screen
                                          ' opened.
                                          abertas = Application.OpenForms.Cast(Of Form).Except(antes).ToList()
                                      End Sub)
                Catch ex As Exception
                    falhas.Add(botao.Name & ": " & ex.Message)
                End Try
                If abertas Is Nothing OrElse abertas.Count = 0 Then falhas.Add(botao.Name & ": nenhuma tela aberta")
                For Each f In If(abertas, New List(Of Form))
                    f.Close()
                    f.Dispose()
                Next
            Next
        End Using
        ' Anything still open, such as forms a screen opened on its own, is closed once the
        ' launcher is gone.
        For Each f In Application.OpenForms.Cast(Of Form).Except(iniciais).ToList()
            f.Close()
            f.Dispose()
        Next
        ' Lets pending close messages run before the failures are asserted.
        Application.DoEvents()
        Assert.Empty(falhas)
    End Sub
End Class
