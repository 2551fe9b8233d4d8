''' <summary>Loans of products to clients (table tbemprestimos); the products of each are in tbemprestimositens.</summary>
Public Class clnEmprestimos

    Public Property idemprestimo As Integer
    Public Property codcliente As Integer
    Public Property data As Date
    ''' <summary>
    ''' Set by Buscar to the count of matching rows; at 0 the other properties keep their earlier
    ''' values.
    ''' </summary>
    Public Property NumRegistros As Integer

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        ' Campo is put into the SQL as text, while the value goes as parameter @p0.
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbemprestimos where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        idemprestimo = ds.Tables(0).Rows(0)("idemprestimo")
        ' Only the first row is read; a null client or date leaves that property unchanged.
        If Not IsDBNull(ds.Tables(0).Rows(0)("codcliente")) Then codcliente = ds.Tables(0).Rows(0)("codcliente")
        If Not IsDBNull(ds.Tables(0).Rows(0)("data")) Then data = ds.Tables(0).Rows(0)("data")
    End Sub

    ''' <summary>The loan with the client and each product lent, for the report.</summary>
    Public Function PesquisarRpt(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("select tbemprestimos.*, tbclientes.nomerazao, tbemprestimositens.codproduto, tbprodutos.descricao, tbemprestimositens.qtd, ")
        SQL.Append("tbemprestimositens.qtddevolvida, tbemprestimositens.datadevolucao ")
        SQL.Append("from " & vNomeEsquema & "tbemprestimos ")
        ' The left joins keep a loan that has no client or no items, and a loan with three items
        ' gives three rows that repeat the loan's columns.
        SQL.Append("left join " & vNomeEsquema & "tbclientes on tbemprestimos.codcliente = tbclientes.codcliente ")
        SQL.Append("left join " & vNomeEsquema & "tbemprestimositens on tbemprestimositens.idemprestimo = tbemprestimos.idemprestimo ")
        SQL.Append("left join " & vNomeEsquema & "tbprodutos on tbemprestimositens.codproduto = tbprodutos.codproduto ")
        ' Campo must be qualified: tbemprestimos.idemprestimo with = gives where
        ' tbemprestimos.idemprestimo = @p0, while a bare idemprestimo would be ambiguous.
        SQL.Append("where " & Campo & " " & Parametro & " @p0")
        Dim dd As New clsDados
        Return dd.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
