''' <summary>
''' Checklist of a service order (table tboschk): the items to check (tbitenschk) and those that may
''' come with the equipment (tbitensencontrados) for the order's equipment type, each ticked or not.
''' </summary>
Public Class clnOschk

    ''' <summary>
    ''' Filled only by BuscarOs. A lookup that finds nothing leaves the previous client and
    ''' equipment in place.
    ''' </summary>
    Private mcliente As String
    Private mequipamento As String
    Private mNumRegistros As Double

    Public Property cliente() As String
        Get
            Return mcliente
        End Get
        Set(ByVal value As String)
            mcliente = value
        End Set
    End Property

    Public Property equipamento() As String
        Get
            Return mequipamento
        End Get
        Set(ByVal value As String)
            mequipamento = value
        End Set
    End Property

    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>The order's client and equipment.</summary>
    Public Sub BuscarOs(ByVal pIdOs As Integer)
        Dim dd As New clsDados
        ' Both joins are left joins, so an order without a client or equipment type still yields
        ' one row. The equipment text is the type description, a space and descmarca, so "Printer"
        ' and "" give "Printer " with a trailing space.
        Dim ds As DataSet = dd.RetornarDataSet("select b.nomerazao, concat(coalesce(c.descricao, ''), ' ', coalesce(a.descmarca, '')) as equipamento from " & vNomeEsquema & "tbos a " &
                                               "left join " & vNomeEsquema & "tbclientes b on b.codcliente = a.codcliente " &
                                               "left join " & vNomeEsquema & "tbtipoequipamento c on c.codtipoequipamento = a.codtipoequipamento where a.idos = @p0", pIdOs)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' & "" turns a NULL nomerazao (an order with no client) into "" instead of failing on
            ' DBNull.
            cliente = ds.Tables(0).Rows(0)("nomerazao") & ""
            equipamento = ds.Tables(0).Rows(0)("equipamento") & ""
        End If
    End Sub

    ''' <summary>The items of the order's equipment type with what has already been ticked: tipo, iditem, descricao, marcado, observacao.</summary>
    Public Function Pesquisar(ByVal pIdOs As Integer) As DataSet
        Dim dd As New clsDados
        Dim SQL As New System.Text.StringBuilder
        ' Each array holds the item kind code, the items table and that table's key column: "C"
        ' with tbitenschk and iditemchk, "E" with tbitensencontrados and iditemencontrado. Both
        ' passes produce the same column names, so union all can stack them.
        For Each Itens As String() In {New String() {"C", "tbitenschk", "iditemchk"}, New String() {"E", "tbitensencontrados", "iditemencontrado"}}
            ' Adds union all only before the second select.
            If SQL.Length > 0 Then SQL.Append(" union all ")
            SQL.Append("select '" & Itens(0) & "' as tipo, i." & Itens(2) & " as iditem, i.descricao, coalesce(k.marcado, 0) as marcado, coalesce(k.observacao, '') as observacao ")
            SQL.Append("from " & vNomeEsquema & "tbos s join " & vNomeEsquema & Itens(1) & " i on i.codtipoequipamento = s.codtipoequipamento ")
            ' The left join on tboschk keeps items not yet ticked, which come back with marcado 0
            ' and observacao ''. Both selects use @p0, so the single pIdOs serves both halves.
            SQL.Append("left join " & vNomeEsquema & "tboschk k on k.idos = s.idos and k.tipo = '" & Itens(0) & "' and k.iditem = i." & Itens(2) & " where s.idos = @p0")
        Next
        ' order by tipo lists all "C" items before the "E" items, each kind sorted by description.
        Return dd.RetornarDataSet(SQL.ToString & " order by tipo, descricao", pIdOs)
    End Function

    ''' <summary>Writes one item of the order's checklist.</summary>
    Public Sub Gravar(ByVal pIdOs As Integer, ByVal pTipo As String, ByVal pIdItem As Integer, ByVal pMarcado As Boolean, ByVal pObservacao As String)
        Dim dd As New clsDados
        ' This only inserts, and the class has no update, so saving a checklist again means
        ' Excluir for the order and then one Gravar per item. pTipo must be "C" or "E", and
        ' pIdItem a key from the matching table, or Pesquisar's join will not find the entry.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tboschk (idos, tipo, iditem, marcado, observacao) values (@p0, @p1, @p2, @p3, @p4)",
                           pIdOs, pTipo, pIdItem, pMarcado, pObservacao)
    End Sub

    Public Sub Excluir(ByVal pIdOs As Integer)
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tboschk where idos = @p0", pIdOs)
    End Sub

End Class
