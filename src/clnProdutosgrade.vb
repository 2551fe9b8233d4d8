''' <summary>The unit items of a product tracked one by one, by serial number or seal (table tbprodutosgrade).
''' An item is reserved for a sale (idorcamento) or a service order (idorcamentoservprod) and leaves stock on the exit date;
''' when damaged or already out, it is not available.</summary>
Public Class clnProdutosgrade

    Public Property datavalidade As Date
    Public Property NumRegistros As Integer

    Private Const Disponivel As String = "datasaida is null and avariado = 0"

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbprodutosgrade where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0)("datavalidade")) Then datavalidade = ds.Tables(0).Rows(0)("datavalidade")
    End Sub

    ''' <summary>Counts in NumRegistros the available items where Campo equals ValorAProcurar.</summary>
    Public Sub BuscarDisponivel(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        NumRegistros = dd.RetornarNumero("select count(*) from " & vNomeEsquema & "tbprodutosgrade where " & Campo & "=@p0 and " & Disponivel, ValorAProcurar)
    End Sub

    Public Sub EditarCampo(ByVal pIdProdutosGrade As Integer, ByVal pCampo As String, ByVal pValor As String)
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbprodutosgrade set " & pCampo & "=@p0 where idprodutosgrade=@p1", pValor, pIdProdutosGrade)
    End Sub

    ''' <summary>Undoes the reservation of the items where pCampo (idorcamento or idorcamentoservprod) equals pValor.</summary>
    Public Sub removeItemDeOrcamento(ByVal pCampo As String, ByVal pValor As Object)
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbprodutosgrade set " & pCampo & "=0 where " & pCampo & "=@p0", pValor)
    End Sub

    ''' <summary>The product's items, filtered by a column of the grid when Campo is filled in; pSoDisponiveis
    ''' keeps only the available ones and, with pCampoOrcamento, only those free or reserved for that sale or service order.</summary>
    Public Function PesquisarGradeReduzido(ByVal pCodProduto As String, ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String,
                                           ByVal pSoDisponiveis As Boolean, ByVal pCampoOrcamento As String, ByVal pValorCampoOrcamento As Integer) As DataSet
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("select * from (select idprodutosgrade, codproduto, numserie, numlacre, lote, codigodebarras, datavalidade, garantia, avariado, tamanho, cor, ")
        SQL.Append("if(" & Disponivel & ", 'S', 'N') as disponivel, datasaida, idorcamento, idorcamentoservprod from " & vNomeEsquema & "tbprodutosgrade) as grade ")
        SQL.Append("where codproduto=@p0")
        If Campo.Trim <> "" Then SQL.Append(" and " & Campo & " " & Parametro & " @p2")
        If pSoDisponiveis Then SQL.Append(" and disponivel = 'S'")
        If pSoDisponiveis And pCampoOrcamento.Trim <> "" Then SQL.Append(" and ((idorcamento = 0 and idorcamentoservprod = 0) or " & pCampoOrcamento & "=@p1)")
        SQL.Append(" order by numserie")
        Dim dd As New clsDados
        Return dd.RetornarDataSet(SQL.ToString, Val(pCodProduto), pValorCampoOrcamento, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
