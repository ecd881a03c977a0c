''' <summary>
''' Builds a fixed set of numbered ComboBox entries in the constructor and translates between an
''' entry's Codigo and its Descricao in either direction. Each instance builds its own copy of the
''' list. Because lista is a public field, callers can read it directly, for example to bind a
''' drop-down, and can also change it. GetText and GetId both search with SingleOrDefault, so they
''' rely on codes and descriptions staying unique.
''' </summary>
Public Class IndicativoSuspensaoBusiness

    Public lista As List(Of ComboBox)

    Public Sub New()

        lista = New List(Of ComboBox)

        ' The list was just created empty, so this block always runs.
        If lista.Count = 0 Then
            lista.Add(New ComboBox With {.Codigo = 1,
                                         .Descricao = "1 - Limite em mandato de Segurança"})

            lista.Add(New ComboBox With {.Codigo = 2,
                                         .Descricao = "2 - Depósito judicial do Montante Integral"})

            lista.Add(New ComboBox With {.Codigo = 3,
                                         .Descricao = "3 - Depósito Administrativo do Montante Integral"})

            lista.Add(New ComboBox With {.Codigo = 4,
                                         .Descricao = "4 - Antecipação de Tutela"})

            lista.Add(New ComboBox With {.Codigo = 5,
                                         .Descricao = "5 - Liminar em Medida Cautelar"})

            ' Codes jump from 5 to 8 and later to 90 and 92, so GetText returns Nothing for
            ' unlisted codes such as 6.
            lista.Add(New ComboBox With {.Codigo = 8,
                                         .Descricao = "8 - Sentença em Mandato de Segurança Favorável ao Contribuinte"})

            lista.Add(New ComboBox With {.Codigo = 9,
                                         .Descricao = "9 - Sentença em Ação Ordinária Favoravel ao Contribuinte e Confirmada pelo TRF"})

            lista.Add(New ComboBox With {.Codigo = 10,
                                         .Descricao = "10 - Acórdão do TRF Favorável ao Contribuinte"})

            lista.Add(New ComboBox With {.Codigo = 11,
                                         .Descricao = "11 - Acórdão do STJ em Recurso Especial Favorável ao Contribuinte"})

            lista.Add(New ComboBox With {.Codigo = 12,
                                         .Descricao = "12 - Acórdão do STF em Recurso Extraordinário Favorável ao Contribuinte"})

            lista.Add(New ComboBox With {.Codigo = 13,
                                         .Descricao = "13 - Sentença 1ª instância não transitada em julgado com efeito suspensivo"})

            lista.Add(New ComboBox With {.Codigo = 14,
                                         .Descricao = "14 - Contestação Administrativa FPA"})

            lista.Add(New ComboBox With {.Codigo = 90,
                                         .Descricao = "90 - Decisão Definitiva a favor do contribuinte"})


            lista.Add(New ComboBox With {.Codigo = 92,
                                         .Descricao = "92 - Sem suspensão da exigibilidade"})

        End If


    End Sub

    Public Function GetText(ByVal id As Integer) As String

        Dim item = lista.Where(Function(x) x.Codigo = id).SingleOrDefault
        ' SingleOrDefault gives Nothing when no entry matches, and this guard keeps Descricao from
        ' being read on a null item.
        If item Is Nothing Then Return Nothing
        Return item.Descricao

    End Function

    Public Function GetId(ByVal text As String) As Integer

        ' The lookup needs the exact full text, number prefix included: "4 - Antecipação de
        ' Tutela" yields 4. An unmatched text leaves Nothing here, and reading Codigo then throws.
        Return lista.Where(Function(x) x.Descricao = text).SingleOrDefault.Codigo

    End Function

End Class
