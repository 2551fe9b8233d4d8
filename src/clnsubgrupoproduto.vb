''' <summary>Product subgroups, each within a group of tbgrupoproduto (table tbsubgrupoproduto).</summary>
Public Class clnsubgrupoproduto

    Public Property codsubgrupoproduto As Integer
    Public Property codgrupoproduto As Integer
    Public Property descricao As String = ""
    Public Property idgenero As Integer
    Public Property numregistros As Integer

    ''' <summary>
    ''' Loads the first row of the first table of ds, and sets numregistros to the row count so
    ''' callers can tell whether anything matched (0) or how many rows did (for example 3). Only the
    ''' first row is loaded.
    ''' </summary>
    Private Sub Carregar(ByVal ds As DataSet)
        numregistros = ds.Tables(0).Rows.Count
        ' With no row, every other property keeps the value it already held. It is not reset.
        If numregistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        codsubgrupoproduto = r("codsubgrupoproduto")
        ' A null column is skipped, so its property keeps its previous value (descricao stays ""
        ' on a fresh object) instead of failing the conversion.
        If Not IsDBNull(r("codgrupoproduto")) Then codgrupoproduto = r("codgrupoproduto")
        If Not IsDBNull(r("descricao")) Then descricao = r("descricao")
        If Not IsDBNull(r("idgenero")) Then idgenero = r("idgenero")
    End Sub

    Public Sub buscarPorCampo(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        ' Campo goes into the SQL text as a column name. Only ValorAProcurar is sent as parameter
        ' @p0.
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tbsubgrupoproduto where " & Campo & "=@p0", ValorAProcurar))
    End Sub

    ''' <summary>Like buscarPorCampo, only within group pCodGrupoProduto.</summary>
    Public Sub buscarPorCampo2(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pCodGrupoProduto As Integer)
        Dim dd As New clsDados
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tbsubgrupoproduto where " & Campo & "=@p0 and codgrupoproduto=@p1", ValorAProcurar, pCodGrupoProduto))
    End Sub

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function buscarcod() As Integer
        Dim dd As New clsDados
        ' RetornarNumero gives 0 when max is null on an empty table, so this returns 1. With a
        ' largest code of 7, it returns 8.
        Return dd.RetornarNumero("select max(codsubgrupoproduto) from " & vNomeEsquema & "tbsubgrupoproduto") + 1
    End Function

    Public Sub gravar()
        Dim dd As New clsDados
        ' codsubgrupoproduto is not part of the insert, and this property is not updated
        ' afterwards.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbsubgrupoproduto (codgrupoproduto, descricao, idgenero) values (@p0, @p1, @p2)", codgrupoproduto, descricao, idgenero)
    End Sub

    Public Sub editar()
        Dim dd As New clsDados
        ' The values are bound to @p0 to @p3 by position, so their order must match the SQL. The
        ' row changed is the one whose code is codsubgrupoproduto.
        dd.ExecutarComando("update " & vNomeEsquema & "tbsubgrupoproduto set codgrupoproduto = @p0, descricao = @p1, idgenero = @p2 where codsubgrupoproduto = @p3", codgrupoproduto, descricao, idgenero, codsubgrupoproduto)
    End Sub

    Public Sub excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbsubgrupoproduto where codsubgrupoproduto = @p0", codsubgrupoproduto)
    End Sub

    ''' <summary>The list for the search screen: code, description and group (fields of a = subgroup, b = group).</summary>
    Public Function consultar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' ValorDoLiteral turns a literal such as '%cab%' into %cab% and "null" into DBNull. The
        ' inner join leaves out subgroups whose group is missing.
        Return dd.RetornarDataSet("select a.codsubgrupoproduto as Codigo, a.descricao as Descricao, b.descricao as Grupo from " & vNomeEsquema & "tbsubgrupoproduto as a " &
                                  "inner join " & vNomeEsquema & "tbgrupoproduto as b on a.codgrupoproduto = b.codgrupoproduto where " & campo & " " & parametro & " @p0", clsDados.ValorDoLiteral(valor))
    End Function

    Public Function pesquisarRpt(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' The left join keeps subgroups without a group, with grupo null. campo is prefixed with
        ' tbsubgrupoproduto, so it must be a subgroup column.
        Return dd.RetornarDataSet("select tbsubgrupoproduto.*, tbgrupoproduto.descricao as grupo from " & vNomeEsquema & "tbsubgrupoproduto " &
                                  "left join " & vNomeEsquema & "tbgrupoproduto on tbsubgrupoproduto.codgrupoproduto = tbgrupoproduto.codgrupoproduto " &
                                  "where tbsubgrupoproduto." & campo & " " & parametro & " @p0 order by tbgrupoproduto.descricao, tbsubgrupoproduto.descricao", clsDados.ValorDoLiteral(valor))
    End Function

End Class
