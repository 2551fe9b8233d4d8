''' <summary>The products of each loan, with the quantity returned and the return date (table tbemprestimositens).</summary>
Public Class clnEmprestimositens

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbemprestimositens where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
