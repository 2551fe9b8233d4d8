''' <summary>The items of each grid variation, such as P, M and G for size (table tbvariacoesitens).</summary>
Public Class clnVariacoesitens

    Public Property idvariacaoitem As Integer
    Public Property idvariacao As Integer
    Public Property descricao As String = ""
    Public Property NumRegistros As Integer

    ''' <summary>
    ''' Shared by Buscar and Buscar2: records the row count and loads only the first row; with no
    ''' rows the properties keep their previous values.
    ''' </summary>
    Private Sub Carregar(ByVal ds As DataSet)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        ' The key is read without a null check; the other two columns are assigned only when not
        ' null.
        idvariacaoitem = ds.Tables(0).Rows(0)("idvariacaoitem")
        If Not IsDBNull(ds.Tables(0).Rows(0)("idvariacao")) Then idvariacao = ds.Tables(0).Rows(0)("idvariacao")
        If Not IsDBNull(ds.Tables(0).Rows(0)("descricao")) Then descricao = ds.Tables(0).Rows(0)("descricao")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tbvariacoesitens where " & Campo & "=@p0", ValorAProcurar))
    End Sub

    ''' <summary>Like Buscar, only on item pIdPk.</summary>
    Public Sub Buscar2(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pIdPk As String)
        Dim dd As New clsDados
        ' A row must match both conditions; for example, Campo idvariacao with value 3 and pIdPk
        ' "12" finds item 12 only if it belongs to variation 3.
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tbvariacoesitens where " & Campo & "=@p0 and idvariacaoitem=@p1", ValorAProcurar, pIdPk))
    End Sub

    Public Sub Gravar()
        Dim dd As New clsDados
        ' Only the variation and the description are inserted; idvariacaoitem is not in the column
        ' list.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbvariacoesitens (idvariacao, descricao) values (@p0, @p1)", idvariacao, descricao)
    End Sub

    Public Sub Editar()
        Dim dd As New clsDados
        ' Because idvariacao is rewritten as well, editing can move an item to another variation;
        ' the item is found by idvariacaoitem (@p2).
        dd.ExecutarComando("update " & vNomeEsquema & "tbvariacoesitens set idvariacao=@p0, descricao=@p1 where idvariacaoitem=@p2", idvariacao, descricao, idvariacaoitem)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbvariacoesitens where idvariacaoitem=@p0", idvariacaoitem)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' Returns three columns, sorted by description.
        Return dd.RetornarDataSet("select idvariacaoitem, idvariacao, descricao from " & vNomeEsquema & "tbvariacoesitens where " & Campo & " " & Parametro & " @p0 order by descricao", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
