''' <summary>Os campos mudados em cada registro do log (tabela tblogregistro: valor antes e depois, por idlog de tblog).</summary>
Public Class clnLogregistro

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tblogregistro where " & Campo & " " & Parametro & " @p0 order by idlogregistro", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
