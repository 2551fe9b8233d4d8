''' <summary>Os produtos de cada empréstimo, com a quantidade devolvida e a data da devolução (tabela tbemprestimositens).</summary>
Public Class clnEmprestimositens

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbemprestimositens where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
