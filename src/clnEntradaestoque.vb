''' <summary>Stock entries: the suppliers' purchase invoices (table tbentradaestoque); the products of each
''' are in tbentradaestoqueprodutos and the bills in tbentradaestoquefaturas. dataatualizacaoestoque marks an
''' entry already posted to stock (clnprodutos.atualizarEstoqueCompra).</summary>
Public Class clnEntradaestoque

    Public Property identradaestoque As Integer
    Public Property tipodocumento As Integer
    Public Property numdocumento As String = ""
    Public Property datadocumento As Date
    Public Property dataexpedicao As Date
    Public Property idpedido As Integer
    Public Property numcontrolefornecedor As String = ""
    Public Property tipopgtofrete As Integer
    Public Property valorfrete As Decimal
    Public Property placaveiculo As String = ""
    Public Property ufplacaveiculo As String = ""
    Public Property qtditens As Decimal
    Public Property pesoliquido As Decimal
    Public Property valortotal As Decimal
    Public Property codfornecedor As Integer
    Public Property codtransportadora As Integer
    Public Property id As String = ""
    Public Property dataatualizacaoestoque As Date
    Public Property dataatualizacaofatura As Date
    Public Property NumRegistros As Integer

    ''' <summary>
    ''' Both searches share this. It takes only the first row of the result and stores the row count
    ''' in NumRegistros. With no rows, every property is left untouched. Each other column is copied
    ''' only when it is not null, so a reused object can keep a value from a previously loaded
    ''' entry.
    ''' </summary>
    Private Sub Carregar(ByVal ds As DataSet)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        identradaestoque = r("identradaestoque")
        If Not IsDBNull(r("tipodocumento")) Then tipodocumento = r("tipodocumento")
        If Not IsDBNull(r("numdocumento")) Then numdocumento = r("numdocumento")
        If Not IsDBNull(r("datadocumento")) Then datadocumento = r("datadocumento")
        If Not IsDBNull(r("dataexpedicao")) Then dataexpedicao = r("dataexpedicao")
        If Not IsDBNull(r("idpedido")) Then idpedido = r("idpedido")
        If Not IsDBNull(r("numcontrolefornecedor")) Then numcontrolefornecedor = r("numcontrolefornecedor")
        If Not IsDBNull(r("tipopgtofrete")) Then tipopgtofrete = r("tipopgtofrete")
        If Not IsDBNull(r("valorfrete")) Then valorfrete = r("valorfrete")
        If Not IsDBNull(r("placaveiculo")) Then placaveiculo = r("placaveiculo")
        If Not IsDBNull(r("ufplacaveiculo")) Then ufplacaveiculo = r("ufplacaveiculo")
        If Not IsDBNull(r("qtditens")) Then qtditens = r("qtditens")
        If Not IsDBNull(r("pesoliquido")) Then pesoliquido = r("pesoliquido")
        If Not IsDBNull(r("valortotal")) Then valortotal = r("valortotal")
        If Not IsDBNull(r("codfornecedor")) Then codfornecedor = r("codfornecedor")
        If Not IsDBNull(r("codtransportadora")) Then codtransportadora = r("codtransportadora")
        If Not IsDBNull(r("id")) Then id = r("id")
        If Not IsDBNull(r("dataatualizacaoestoque")) Then dataatualizacaoestoque = r("dataatualizacaoestoque")
        If Not IsDBNull(r("dataatualizacaofatura")) Then dataatualizacaofatura = r("dataatualizacaofatura")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tbentradaestoque where " & Campo & "=@p0", ValorAProcurar))
    End Sub

    ''' <summary>The entry of invoice pNumDocumento from supplier pCodFornecedor (so the same NFe is not imported twice).</summary>
    Public Sub BuscarNfFornecedor(ByVal pNumDocumento As String, ByVal pCodFornecedor As Integer)
        Dim dd As New clsDados
        ' Both the document number and the supplier must match. NumRegistros greater than zero
        ' after the call means this supplier's document is already recorded.
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tbentradaestoque where numdocumento=@p0 and codfornecedor=@p1", pNumDocumento, pCodFornecedor))
    End Sub

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarNumero("select max(identradaestoque) from " & vNomeEsquema & "tbentradaestoque") + 1
    End Function

    ' Columns of Gravar and Editar, in this order in Valores() (@p0 to @p15); @p16 is identradaestoque.
    Private Const Colunas As String = "tipodocumento, numdocumento, datadocumento, dataexpedicao, idpedido, numcontrolefornecedor, tipopgtofrete, valorfrete, " &
                                      "placaveiculo, ufplacaveiculo, qtditens, pesoliquido, valortotal, codfornecedor, codtransportadora, id"

    Private Function Valores() As Object()
        Return New Object() {tipodocumento, numdocumento, datadocumento, dataexpedicao, idpedido, numcontrolefornecedor, tipopgtofrete, valorfrete,
                             placaveiculo, ufplacaveiculo, qtditens, pesoliquido, valortotal, codfornecedor, codtransportadora, id, identradaestoque}
    End Function

    Public Sub Gravar()
        Dim dd As New clsDados
        ' Gravar returns nothing, so when the database generates the key (vGerarCodigo off), the
        ' new identradaestoque is not read back into this object. With vGerarCodigo on,
        ' identradaestoque must be set beforehand. dataatualizacaoestoque and
        ' dataatualizacaofatura are not in Colunas, so neither this insert nor Editar writes them;
        ' dataatualizacaofatura is set by AtualizaDataFatura.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbentradaestoque (" & Colunas & If(vGerarCodigo, ", identradaestoque", "") &
                           ") values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15" & If(vGerarCodigo, ", @p16", "") & ")", Valores())
    End Sub

    Public Sub Editar()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbentradaestoque set tipodocumento=@p0, numdocumento=@p1, datadocumento=@p2, dataexpedicao=@p3, idpedido=@p4, " &
                           "numcontrolefornecedor=@p5, tipopgtofrete=@p6, valorfrete=@p7, placaveiculo=@p8, ufplacaveiculo=@p9, qtditens=@p10, pesoliquido=@p11, " &
                           "valortotal=@p12, codfornecedor=@p13, codtransportadora=@p14, id=@p15 where identradaestoque=@p16", Valores())
    End Sub

    ''' <summary>Removes the entry with its products and bills.</summary>
    Public Sub Excluir()
        Dim dd As New clsDados
        ' One command deletes the products and bills that refer to the entry, then the entry
        ' itself, with all three statements sharing @p0.
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbentradaestoqueprodutos where identradaestoque=@p0; " &
                           "delete from " & vNomeEsquema & "tbentradaestoquefaturas where identradaestoque=@p0; " &
                           "delete from " & vNomeEsquema & "tbentradaestoque where identradaestoque=@p0", identradaestoque)
    End Sub

    ''' <summary>The list for the search screen, with the supplier's name; filters by any of its columns.</summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        ' The join sits in a subquery aliased entradas, so Campo can name any output column
        ' without a table prefix, including fornecedor (the supplier's nomerazao). The left join
        ' keeps entries whose supplier row is missing, with fornecedor null. Results come newest
        ' code first.
        Dim SQL As String = "select * from (select e.identradaestoque, e.codfornecedor, e.codtransportadora, e.numdocumento, f.nomerazao as fornecedor, e.datadocumento, " &
                            "e.tipodocumento, e.valortotal, e.dataexpedicao, e.idpedido, e.numcontrolefornecedor, e.tipopgtofrete, e.valorfrete, e.placaveiculo, " &
                            "e.ufplacaveiculo, e.qtditens, e.pesoliquido, e.dataatualizacaoestoque, e.dataatualizacaofatura, e.id " &
                            "from " & vNomeEsquema & "tbentradaestoque e left join " & vNomeEsquema & "tbfornecedores f on e.codfornecedor = f.codfornecedor) as entradas " &
                            "where " & Campo & " " & Parametro & " @p0 order by identradaestoque desc"
        Dim dd As New clsDados
        Return dd.RetornarDataSet(SQL, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
