''' <summary>The fields changed in each log record (table tblogregistro: value before and after, by idlog of tblog).</summary>
Public Class clnLogregistro

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tblogregistro where " & Campo & " " & Parametro & " @p0 order by idlogregistro", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
