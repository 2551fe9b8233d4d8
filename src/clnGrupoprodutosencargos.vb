''' <summary>The charges of each product group, copied to the group's products (table tbgrupoprodutosencargos).</summary>
Public Class clnGrupoprodutosencargos

    Public Property codgrupoproduto As Integer
    Public Property idencargo As Integer
    Public Property percentual As Decimal
    Public Property percentualbasedecalculo As Decimal

    ''' <summary>Finds charge idencargo of group codgrupoproduto.</summary>
    Public Sub Buscar2()
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbgrupoprodutosencargos where codgrupoproduto=@p0 and idencargo=@p1", codgrupoproduto, idencargo)
        ' codgrupoproduto and idencargo must be set before the call. Nothing reports whether a row
        ' was found: with no row or with null columns, percentual and percentualbasedecalculo keep
        ' their earlier values.
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        If Not IsDBNull(ds.Tables(0).Rows(0)("percentual")) Then percentual = ds.Tables(0).Rows(0)("percentual")
        If Not IsDBNull(ds.Tables(0).Rows(0)("percentualbasedecalculo")) Then percentualbasedecalculo = ds.Tables(0).Rows(0)("percentualbasedecalculo")
    End Sub

    Public Sub Gravar()
        Dim dd As New clsDados
        ' Inserts the pair without checking whether it already exists. Buscar2 and Excluir locate
        ' rows by this same pair.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbgrupoprodutosencargos (codgrupoproduto, idencargo, percentual, percentualbasedecalculo) values (@p0, @p1, @p2, @p3)",
                           codgrupoproduto, idencargo, percentual, percentualbasedecalculo)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbgrupoprodutosencargos where codgrupoproduto=@p0 and idencargo=@p1", codgrupoproduto, idencargo)
    End Sub

End Class
