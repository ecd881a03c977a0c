' Stands in for GeraXML.exe, the outside program that Lotação's "Gerar XML" starts from
' C:\SyveLio\GeraXML with the period it wants the XML of: GeraXML <ano> <mes> <movimento> <firma>.
' The real generator can't be had here, so this one writes no XML: it only records the request it
' got, one line appended to GeraXML.txt in the folder it was started in (the program's own), and
' prints that line.
Module Program
    Sub Main(args As String())
        Dim pedido = Now.ToString("dd/MM/yyyy HH:mm:ss") & " GeraXML " & String.Join(" ", args)
        IO.File.AppendAllText("GeraXML.txt", pedido & Environment.NewLine)
        Console.WriteLine(pedido & " (pedido gravado em GeraXML.txt; nenhum XML gerado)")
    End Sub
End Module
