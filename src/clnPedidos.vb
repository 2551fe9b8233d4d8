''' <summary>Purchase quotes and orders to suppliers (table tbpedidos); their products are in tbpedidosprodutos.</summary>
Public Class clnPedidos
    Public Property idpedido As Integer
    Public Property tipo As Integer
    Public Property datapedido As Date
    Public Property codfornecedor As Integer
    Public Property contatofornecedor As String = ""
    Public Property telefonefornecedor As String = ""
    Public Property email As String = ""
    Public Property codtransportadora As Integer
    Public Property contatotransportadora As String = ""
    Public Property telefonetransportadora As String = ""
    Public Property formapgto As String = ""
    Public Property tipopgtofrete As Integer
    Public Property numcontrolefornecedor As String = ""
    ''' <summary>
    ''' Row count of the last Buscar; 0 means every other property kept its value.
    ''' </summary>
    Public Property NumRegistros As Integer

    Private Const Colunas As String = "tipo, datapedido, codfornecedor, contatofornecedor, telefonefornecedor, email, codtransportadora, " &
                                      "contatotransportadora, telefonetransportadora, formapgto, tipopgtofrete, numcontrolefornecedor"

    Private Function Valores() As Object()
        Return New Object() {tipo, datapedido, codfornecedor, contatofornecedor, telefonefornecedor, email, codtransportadora,
                             contatotransportadora, telefonetransportadora, formapgto, tipopgtofrete, numcontrolefornecedor, idpedido}
    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        ' Campo is put into the text as a column name; only the first matching row is loaded.
        Dim ds As DataSet = New clsDados().RetornarDataSet("select * from " & vNomeEsquema & "tbpedidos where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        ' These numeric columns are read without a NULL check, so a NULL in any of them raises a
        ' cast error and stops the load partway.
        idpedido = r("idpedido")
        tipo = r("tipo")
        ' A NULL date leaves datapedido as it was, Date.MinValue on a fresh object.
        If Not IsDBNull(r("datapedido")) Then datapedido = r("datapedido")
        codfornecedor = r("codfornecedor")
        ' Appending an empty string turns a NULL column into "" rather than failing.
        contatofornecedor = r("contatofornecedor") & ""
        telefonefornecedor = r("telefonefornecedor") & ""
        email = r("email") & ""
        codtransportadora = r("codtransportadora")
        contatotransportadora = r("contatotransportadora") & ""
        telefonetransportadora = r("telefonetransportadora") & ""
        formapgto = r("formapgto") & ""
        tipopgtofrete = r("tipopgtofrete")
        numcontrolefornecedor = r("numcontrolefornecedor") & ""
    End Sub

    ''' <summary>Writes the quote and returns its code.</summary>
    Public Function Gravar() As Integer
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbpedidos (" & Colunas & ", idpedido) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)", Valores())
        ' The returned code is the table's highest idpedido, read by a second query after the
        ' insert.
        Return dd.RetornarNumero("select max(idpedido) from " & vNomeEsquema & "tbpedidos")
    End Function

    Public Sub Editar()
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbpedidos set tipo=@p0, datapedido=@p1, codfornecedor=@p2, contatofornecedor=@p3, telefonefornecedor=@p4, " &
                                            "email=@p5, codtransportadora=@p6, contatotransportadora=@p7, telefonetransportadora=@p8, formapgto=@p9, tipopgtofrete=@p10, " &
                                            "numcontrolefornecedor=@p11 where idpedido=@p12", Valores())
    End Sub

    ''' <summary>Removes the quote with its products.</summary>
    Public Sub Excluir()
        ' Both statements run in one command text sharing @p0; products go first so no product row
        ' is left pointing at a deleted quote.
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbpedidosprodutos where idpedido=@p0; " &
                                            "delete from " & vNomeEsquema & "tbpedidos where idpedido=@p0", idpedido)
    End Sub
End Class
