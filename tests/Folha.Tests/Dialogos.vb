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
