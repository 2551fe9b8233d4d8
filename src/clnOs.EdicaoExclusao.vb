Partial Public Class clnOs

    ''' <summary>Writes service order idos with the fields the service order screen edits (those of Gravar, the completion and the last change).</summary>
    Public Sub Editar()
        ' Parameters @p0 to @p63 are bound by position to the argument list of ExecutarComando,
        ' and the last one, @p63, is idos for the Where clause. A column added to the SET list
        ' needs its argument at the matching place.
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbos Set idchamado = @p0, idrat = @p1, codcliente = @p2, nomecontato = @p3, telefonecontato = @p4, emailcontato = @p5, ")
        Sql.Append("idclientecontratoitem = @p6, adiantamento = @p7, horimetro = @p8, idstatus = @p9, selecao = @p10, codtipoequipamento = @p11, ")
        Sql.Append("codfabricante = @p12, descfabricante = @p13, codmarcamodelo = @p14, descmarca = @p15, nrserie = @p16, nrpatrimonio = @p17, ")
        Sql.Append("qtdacessorios = @p18, descacessorios = @p19, iddefeito = @p20, descdefeito = @p21, horarioentrada = @p22, horarioentrega = @p23, ")
        Sql.Append("dataentrada = @p24, garantiaos = @p25, tensaochegada = @p26, hodometro = @p27, niveltanque = @p28, laboratorio = @p29, ")
        Sql.Append("pegonocampo = @p30, entregarnocampo = @p31, prometidopara = @p32, garantiaemdias = @p33, idosgarantia = @p34, observacoes = @p35, ")
        Sql.Append("distanciadeslocamento = @p36, localidade = @p37, imei = @p38, anomodelo = @p39, campo01 = @p40, campo02 = @p41, campo03 = @p42, ")
        Sql.Append("campo04 = @p43, campo05 = @p44, campo06 = @p45, rotulo01 = @p46, rotulo02 = @p47, rotulo03 = @p48, rotulo04 = @p49, rotulo05 = @p50, ")
        Sql.Append("rotulo06 = @p51, operadora = @p52, pindesbloqueio = @p53, numero = @p54, numeronfcompra = @p55, datanfcompra = @p56, placa = @p57, ")
        ' Columns outside this list keep their stored values; these include valorhora,
        ' totalservicos, totalpecas, desconto, statusdaos and the inclusion fields.
        Sql.Append("cor = @p58, avarias = @p59, dataconclusao = @p60, usuarioultimaalteracao = @p61, dataultimaalteracao = @p62 Where idos = @p63")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, midchamado, midrat, mcodcliente, mnomecontato, mtelefonecontato, memailcontato,
            midclientecontratoitem, madiantamento, mhorimetro, midstatus, mselecao, mcodtipoequipamento,
            mcodfabricante, mdescfabricante, mcodmarcamodelo, mdescmarca, mnrserie, mnrpatrimonio,
            mqtdacessorios, mdescacessorios, middefeito, mdescdefeito, mhorarioentrada, mhorarioentrega,
            mdataentrada, mgarantiaos, mtensaochegada, mhodometro, mniveltanque, mlaboratorio,
            mpegonocampo, mentregarnocampo, mprometidopara, mgarantiaemdias, midosgarantia, mobservacoes,
            mdistanciadeslocamento, mlocalidade, mimei, manomodelo, mcampo01, mcampo02, mcampo03,
            mcampo04, mcampo05, mcampo06, mrotulo01, mrotulo02, mrotulo03, mrotulo04, mrotulo05,
            mrotulo06, moperadora, mpindesbloqueio, mnumero, mnumeronfcompra, mdatanfcompra, mplaca,
            mcor, mavarias, mdataconclusao, musuarioultimaalteracao, mdataultimaalteracao, midos)
        ' Runs after the Update, so every edit also rewrites statusdaos from StatusOS for this
        ' idos.
        AtualizaStatusDaOS()
    End Sub

    ''' <summary>
    ''' Puts in tbos.statusdaos the status text that StatusOS works out for service order idos (the text that the
    ''' service order search and the reports filter on): "Orçamento não Realizado" ... "Entregue".
    ''' </summary>
    Public Sub AtualizaStatusDaOS()
        ' Indexed by the code StatusOS returns. There are eleven entries for codes 0 to 10, and
        ' codes 7, 8 and 9 all give "Serviço Concluído".
        Dim vTextos() As String = {"Orçamento não Realizado", "Orçamento Iniciado", "Dependendo de Peças/Componentes", "Aguardando Aprovação", "Orçamento não Aprovado",
                                   "Conclusão Dependendo Peças", "Serviço em Andamento", "Serviço Concluído", "Serviço Concluído", "Serviço Concluído", "Entregue"}
        ' midos must already hold the order's id; this method reads no other field.
        Dim vCodigo As String = StatusOS(midos)
        ' An empty code writes nothing and leaves the previous statusdaos text in place.
        If vCodigo = "" Then Exit Sub
        ' CInt turns the code into the index; for example, "3" gives "Aguardando Aprovação". A
        ' code above 10 raises IndexOutOfRangeException and non-numeric text raises
        ' InvalidCastException, and when called from Editar this happens after its Update has
        ' already been written.
        Call New clsDados().ExecutarComando("Update cat.tbos Set statusdaos = @p0 Where idos = @p1", vTextos(CInt(vCodigo)), midos)
    End Sub

    ''' <summary>Deletes service order idos.</summary>
    Public Sub Excluir()
        Dim Dados As New clsDados
        ' This statement deletes only the cat.tbos row; rows in other tables that refer to this
        ' idos are not touched here.
        Dados.ExecutarComando("Delete From cat.tbos Where idos = @p0", midos)
    End Sub

End Class
