Imports Dapper
''' <summary>
''' Supplies, without touching the database, the fixed list of three options for deducting the
''' worker's contribution, codes 1 to 3 with their descriptions.
''' </summary>
Public Class PrevidenciariaTrabalhadorBusiness
	Inherits Connection

	Dim trabalhador As New PrevidenciariaTrabalhador
	''' <summary>
	''' List clears and refills this same instance on every call and returns it. A list obtained
	''' earlier is therefore emptied and refilled by the next call, not kept as a separate copy.
	''' </summary>
	Dim trabalhadorList As New List(Of PrevidenciariaTrabalhador)

	'LIST
	Public Function List() As List(Of PrevidenciariaTrabalhador)
		Try

			'LIMPAR A LISTA E CRIAR UM NOVO OBJETO
			trabalhadorList.Clear()
			trabalhador = New PrevidenciariaTrabalhador

			'CRIAR OBJETOS ESTÁTICOS
			trabalhador.Codigo = 1
			trabalhador.Descricao = "O declarante aplica a(s) alíquota(s) de desconto do segurado sobre a remuneração por ele informada (o percentual da(s) alíquota(s) será(ão) obtido(s) considerando a remuneração total do trabalhador)"
			trabalhadorList.Add(trabalhador)

			' A fresh object is needed for each entry. Reusing the previous one would add the same
			' reference three times, and all three would show code 3.
			trabalhador = New PrevidenciariaTrabalhador
			trabalhador.Codigo = 2
			trabalhador.Descricao = "O declarante aplica a(s) alíquota(s) de desconto do segurado sobre a diferença entre o limite máximo do salário de contribuição e a remuneração de outra(s) empresa(s) para as quais o trabalhador informou que houve o desconto"
			trabalhadorList.Add(trabalhador)

			trabalhador = New PrevidenciariaTrabalhador
			trabalhador.Codigo = 3
			trabalhador.Descricao = "O declarante não realiza desconto do segurado, uma vez que houve desconto sobre o limite máximo de salário de contribuição em outra(s) empresa(s)"
			trabalhadorList.Add(trabalhador)

			Return trabalhadorList
		Catch ex As Exception
			MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
			Return Nothing
		End Try
	End Function
	'FIM DO LIST


End Class
