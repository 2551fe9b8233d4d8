''' <summary>Countries (table tbpaises).</summary>
Public Class clnPaises

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' The table name is vNomeEsquema followed by tbpaises; Campo and Parametro enter the SQL
        ' text, Valor goes as @p0.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbpaises where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
