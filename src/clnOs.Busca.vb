Partial Public Class clnOs

    ''' <summary>
    ''' Runs one query on cat.tbos and copies the first matching row into this instance's fields. It
    ''' leaves NumRegistros at 0 or 1, and callers check NumRegistros before relying on the fields.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim strSQL As String
        Dim tipo As System.Type

        ' GetType is called on the value itself, so passing Nothing raises NullReferenceException
        ' before any query is built.
        tipo = ValorAProcurar.GetType

        ' The type is compared by the text of its full name. Only String and Char values are
        ' quoted, so a Char such as "A" is handled like a one-letter string; every other type,
        ' numbers and dates included, is written unquoted.
        If tipo.ToString = "System.String" Or tipo.ToString = "System.Char" Then

            ' Single quotes are doubled so the text stays one SQL literal: Buscar("nomecontato",
            ' "O'Neil") yields Where nomecontato='O''Neil'. Campo itself is not escaped and goes
            ' in exactly as written.
            strSQL = "Select * From cat.tbos Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"

        Else

            ' Non-text values become text through VB string concatenation. For example,
            ' Buscar("idos", 42) gives Select * From cat.tbos Where idos=42; the trailing empty
            ' string adds nothing.
            strSQL = "Select * From cat.tbos Where " & Campo & "=" & ValorAProcurar & ""

        End If

        Dim dst As DataSet
        Dim lcontrole As New clsDados

        ' Every row matching the condition is fetched, but only the first one is read below.
        dst = lcontrole.RetornarDataSet(strSQL)

        ' This is the raw match count; it is overwritten with 1 at the end whenever at least one
        ' row was found.
        NumRegistros = dst.Tables.Item(0).Rows.Count

        ' Cleared before the check, so after a search with no match the status text is empty while
        ' every other field keeps what an earlier load put there.
        mStatusdaOS = ""


        ' With zero rows this block is skipped and no field except mStatusdaOS is reset, so the
        ' instance still holds the previous order's data.
        If NumRegistros > 0 Then
            ' emailcontato is cleared first so that a DBNull email does not carry over the
            ' previous order's value. Apart from garantiaemdias below, the other columns get no
            ' such reset and keep their old value when the column is DBNull.
            emailcontato = ""
            ' Each column is copied only when it is not DBNull, using VB's implicit conversion
            ' from Object to the property's type. A column absent from tbos makes Item throw
            ' ArgumentException, and a value the property type cannot take throws
            ' InvalidCastException.
            If IsDBNull(dst.Tables(0).Rows(0).Item("idos")) = False Then idos = dst.Tables(0).Rows(0).Item("idos")
            If IsDBNull(dst.Tables(0).Rows(0).Item("idchamado")) = False Then idchamado = dst.Tables(0).Rows(0).Item("idchamado")
            If IsDBNull(dst.Tables(0).Rows(0).Item("idrat")) = False Then idrat = dst.Tables(0).Rows(0).Item("idrat")
            If IsDBNull(dst.Tables(0).Rows(0).Item("codcliente")) = False Then codcliente = dst.Tables(0).Rows(0).Item("codcliente")
            If IsDBNull(dst.Tables(0).Rows(0).Item("nomecontato")) = False Then nomecontato = dst.Tables(0).Rows(0).Item("nomecontato")
            If IsDBNull(dst.Tables(0).Rows(0).Item("telefonecontato")) = False Then telefonecontato = dst.Tables(0).Rows(0).Item("telefonecontato")
            If IsDBNull(dst.Tables(0).Rows(0).Item("selecao")) = False Then selecao = dst.Tables(0).Rows(0).Item("selecao")
            If IsDBNull(dst.Tables(0).Rows(0).Item("codtipoequipamento")) = False Then codtipoequipamento = dst.Tables(0).Rows(0).Item("codtipoequipamento")
            If IsDBNull(dst.Tables(0).Rows(0).Item("codfabricante")) = False Then codfabricante = dst.Tables(0).Rows(0).Item("codfabricante")
            If IsDBNull(dst.Tables(0).Rows(0).Item("descfabricante")) = False Then descfabricante = dst.Tables(0).Rows(0).Item("descfabricante")
            If IsDBNull(dst.Tables(0).Rows(0).Item("codmarcamodelo")) = False Then codmarcamodelo = dst.Tables(0).Rows(0).Item("codmarcamodelo")
            If IsDBNull(dst.Tables(0).Rows(0).Item("descmarca")) = False Then descmarca = dst.Tables(0).Rows(0).Item("descmarca")
            If IsDBNull(dst.Tables(0).Rows(0).Item("nrserie")) = False Then nrserie = dst.Tables(0).Rows(0).Item("nrserie")
            If IsDBNull(dst.Tables(0).Rows(0).Item("nrpatrimonio")) = False Then nrpatrimonio = dst.Tables(0).Rows(0).Item("nrpatrimonio")
            If IsDBNull(dst.Tables(0).Rows(0).Item("qtdacessorios")) = False Then qtdacessorios = dst.Tables(0).Rows(0).Item("qtdacessorios")
            If IsDBNull(dst.Tables(0).Rows(0).Item("descacessorios")) = False Then descacessorios = dst.Tables(0).Rows(0).Item("descacessorios")
            If IsDBNull(dst.Tables(0).Rows(0).Item("iddefeito")) = False Then iddefeito = dst.Tables(0).Rows(0).Item("iddefeito")
            If IsDBNull(dst.Tables(0).Rows(0).Item("descdefeito")) = False Then descdefeito = dst.Tables(0).Rows(0).Item("descdefeito")
            ' The times are copied as stored. Gravar fills an empty entry or delivery time with
            ' the current hh:mm, so rows written by Gravar have both times set.
            If IsDBNull(dst.Tables(0).Rows(0).Item("horarioentrada")) = False Then horarioentrada = dst.Tables(0).Rows(0).Item("horarioentrada")
            If IsDBNull(dst.Tables(0).Rows(0).Item("horarioentrega")) = False Then horarioentrega = dst.Tables(0).Rows(0).Item("horarioentrega")
            ' dataentrada is read independently of dataentrega; only dataentrega drives the
            ' warranty due date below.
            If IsDBNull(dst.Tables(0).Rows(0).Item("dataentrada")) = False Then dataentrada = dst.Tables(0).Rows(0).Item("dataentrada")
            If IsDBNull(dst.Tables(0).Rows(0).Item("garantiaos")) = False Then garantiaos = dst.Tables(0).Rows(0).Item("garantiaos")
            If IsDBNull(dst.Tables(0).Rows(0).Item("tensaochegada")) = False Then tensaochegada = dst.Tables(0).Rows(0).Item("tensaochegada")
            If IsDBNull(dst.Tables(0).Rows(0).Item("hodometro")) = False Then hodometro = dst.Tables(0).Rows(0).Item("hodometro")
            If IsDBNull(dst.Tables(0).Rows(0).Item("niveltanque")) = False Then niveltanque = dst.Tables(0).Rows(0).Item("niveltanque")
            If IsDBNull(dst.Tables(0).Rows(0).Item("laboratorio")) = False Then laboratorio = dst.Tables(0).Rows(0).Item("laboratorio")
            If IsDBNull(dst.Tables(0).Rows(0).Item("pegonocampo")) = False Then pegonocampo = dst.Tables(0).Rows(0).Item("pegonocampo")
            If IsDBNull(dst.Tables(0).Rows(0).Item("entregarnocampo")) = False Then entregarnocampo = dst.Tables(0).Rows(0).Item("entregarnocampo")
            If IsDBNull(dst.Tables(0).Rows(0).Item("aprovado")) = False Then aprovado = dst.Tables(0).Rows(0).Item("aprovado")
            If IsDBNull(dst.Tables(0).Rows(0).Item("dataaprovacao")) = False Then dataaprovacao = dst.Tables(0).Rows(0).Item("dataaprovacao")
            If IsDBNull(dst.Tables(0).Rows(0).Item("motivonaoaprovacao")) = False Then motivonaoaprovacao = dst.Tables(0).Rows(0).Item("motivonaoaprovacao")
            If IsDBNull(dst.Tables(0).Rows(0).Item("datasaida")) = False Then datasaida = dst.Tables(0).Rows(0).Item("datasaida")
            If IsDBNull(dst.Tables(0).Rows(0).Item("valorhora")) = False Then valorhora = dst.Tables(0).Rows(0).Item("valorhora")
            ' totalservicos and totalpecas are copied as stored; nothing here recomputes them from
            ' the parts rows.
            If IsDBNull(dst.Tables(0).Rows(0).Item("totalservicos")) = False Then totalservicos = dst.Tables(0).Rows(0).Item("totalservicos")
            If IsDBNull(dst.Tables(0).Rows(0).Item("totalpecas")) = False Then totalpecas = dst.Tables(0).Rows(0).Item("totalpecas")
            If IsDBNull(dst.Tables(0).Rows(0).Item("servicoexecutado")) = False Then servicoexecutado = dst.Tables(0).Rows(0).Item("servicoexecutado")
            If IsDBNull(dst.Tables(0).Rows(0).Item("laudo")) = False Then laudo = dst.Tables(0).Rows(0).Item("laudo")
            ' Reset to 0 before reading because the warranty due date at the end adds these days.
            ' Without the reset, a DBNull here would reuse the previous order's warranty length.
            garantiaemdias = 0
            If IsDBNull(dst.Tables(0).Rows(0).Item("garantiaemdias")) = False Then garantiaemdias = dst.Tables(0).Rows(0).Item("garantiaemdias")
            ' This is the desconto column of tbos itself, not the per-unit desconto of the parts
            ' rows in tborcamentosservprod.
            If IsDBNull(dst.Tables(0).Rows(0).Item("desconto")) = False Then desconto = dst.Tables(0).Rows(0).Item("desconto")
            If IsDBNull(dst.Tables(0).Rows(0).Item("observacoes")) = False Then observacoes = dst.Tables(0).Rows(0).Item("observacoes")
            If IsDBNull(dst.Tables(0).Rows(0).Item("distanciadeslocamento")) = False Then distanciadeslocamento = dst.Tables(0).Rows(0).Item("distanciadeslocamento")
            If IsDBNull(dst.Tables(0).Rows(0).Item("localidade")) = False Then localidade = dst.Tables(0).Rows(0).Item("localidade")
            If IsDBNull(dst.Tables(0).Rows(0).Item("numeronfprodutos")) = False Then numeronfprodutos = dst.Tables(0).Rows(0).Item("numeronfprodutos")
            If IsDBNull(dst.Tables(0).Rows(0).Item("numeronfservicos")) = False Then numeronfservicos = dst.Tables(0).Rows(0).Item("numeronfservicos")
            If IsDBNull(dst.Tables(0).Rows(0).Item("datanfprodutos")) = False Then datanfprodutos = dst.Tables(0).Rows(0).Item("datanfprodutos")
            If IsDBNull(dst.Tables(0).Rows(0).Item("datanfservicos")) = False Then datanfservicos = dst.Tables(0).Rows(0).Item("datanfservicos")
            If IsDBNull(dst.Tables(0).Rows(0).Item("servicoautorizado")) = False Then servicoautorizado = dst.Tables(0).Rows(0).Item("servicoautorizado")
            If IsDBNull(dst.Tables(0).Rows(0).Item("prazogarantiaautorizada")) = False Then prazogarantiaautorizada = dst.Tables(0).Rows(0).Item("prazogarantiaautorizada")
            If IsDBNull(dst.Tables(0).Rows(0).Item("numeronfcompra")) = False Then numeronfcompra = dst.Tables(0).Rows(0).Item("numeronfcompra")
            If IsDBNull(dst.Tables(0).Rows(0).Item("datanfcompra")) = False Then datanfcompra = dst.Tables(0).Rows(0).Item("datanfcompra")
            If IsDBNull(dst.Tables(0).Rows(0).Item("nomerevenda")) = False Then nomerevenda = dst.Tables(0).Rows(0).Item("nomerevenda")
            If IsDBNull(dst.Tables(0).Rows(0).Item("cnpjrevenda")) = False Then cnpjrevenda = dst.Tables(0).Rows(0).Item("cnpjrevenda")
            If IsDBNull(dst.Tables(0).Rows(0).Item("nomecomprador")) = False Then nomecomprador = dst.Tables(0).Rows(0).Item("nomecomprador")
            If IsDBNull(dst.Tables(0).Rows(0).Item("cpfcomprador")) = False Then cpfcomprador = dst.Tables(0).Rows(0).Item("cpfcomprador")
            If IsDBNull(dst.Tables(0).Rows(0).Item("cnpjcomprador")) = False Then cnpjcomprador = dst.Tables(0).Rows(0).Item("cnpjcomprador")
            If IsDBNull(dst.Tables(0).Rows(0).Item("imei")) = False Then imei = dst.Tables(0).Rows(0).Item("imei")
            If IsDBNull(dst.Tables(0).Rows(0).Item("anomodelo")) = False Then anomodelo = dst.Tables(0).Rows(0).Item("anomodelo")
            If IsDBNull(dst.Tables(0).Rows(0).Item("campo01")) = False Then campo01 = dst.Tables(0).Rows(0).Item("campo01")
            If IsDBNull(dst.Tables(0).Rows(0).Item("campo02")) = False Then campo02 = dst.Tables(0).Rows(0).Item("campo02")
            If IsDBNull(dst.Tables(0).Rows(0).Item("campo03")) = False Then campo03 = dst.Tables(0).Rows(0).Item("campo03")
            If IsDBNull(dst.Tables(0).Rows(0).Item("campo04")) = False Then campo04 = dst.Tables(0).Rows(0).Item("campo04")
            If IsDBNull(dst.Tables(0).Rows(0).Item("campo05")) = False Then campo05 = dst.Tables(0).Rows(0).Item("campo05")
            If IsDBNull(dst.Tables(0).Rows(0).Item("campo06")) = False Then campo06 = dst.Tables(0).Rows(0).Item("campo06")
            If IsDBNull(dst.Tables(0).Rows(0).Item("rotulo01")) = False Then rotulo01 = dst.Tables(0).Rows(0).Item("rotulo01")
            If IsDBNull(dst.Tables(0).Rows(0).Item("rotulo02")) = False Then rotulo02 = dst.Tables(0).Rows(0).Item("rotulo02")
            If IsDBNull(dst.Tables(0).Rows(0).Item("rotulo03")) = False Then rotulo03 = dst.Tables(0).Rows(0).Item("rotulo03")
            If IsDBNull(dst.Tables(0).Rows(0).Item("rotulo04")) = False Then rotulo04 = dst.Tables(0).Rows(0).Item("rotulo04")
            If IsDBNull(dst.Tables(0).Rows(0).Item("rotulo05")) = False Then rotulo05 = dst.Tables(0).Rows(0).Item("rotulo05")
            If IsDBNull(dst.Tables(0).Rows(0).Item("rotulo06")) = False Then rotulo06 = dst.Tables(0).Rows(0).Item("rotulo06")
            If IsDBNull(dst.Tables(0).Rows(0).Item("operadora")) = False Then operadora = dst.Tables(0).Rows(0).Item("operadora")
            If IsDBNull(dst.Tables(0).Rows(0).Item("pindesbloqueio")) = False Then pindesbloqueio = dst.Tables(0).Rows(0).Item("pindesbloqueio")
            If IsDBNull(dst.Tables(0).Rows(0).Item("numero")) = False Then numero = dst.Tables(0).Rows(0).Item("numero")
            If IsDBNull(dst.Tables(0).Rows(0).Item("placa")) = False Then placa = dst.Tables(0).Rows(0).Item("placa")
            If IsDBNull(dst.Tables(0).Rows(0).Item("cor")) = False Then cor = dst.Tables(0).Rows(0).Item("cor")
            If IsDBNull(dst.Tables(0).Rows(0).Item("avarias")) = False Then avarias = dst.Tables(0).Rows(0).Item("avarias")
            If IsDBNull(dst.Tables(0).Rows(0).Item("telefonecomprador")) = False Then telefonecomprador = dst.Tables(0).Rows(0).Item("telefonecomprador")
            If IsDBNull(dst.Tables(0).Rows(0).Item("usuarioinclusao")) = False Then usuarioinclusao = dst.Tables(0).Rows(0).Item("usuarioinclusao")
            ' The audit fields are loaded as well, though Editar writes only the last-change pair
            ' and never datainclusao.
            If IsDBNull(dst.Tables(0).Rows(0).Item("datainclusao")) = False Then datainclusao = dst.Tables(0).Rows(0).Item("datainclusao")
            If IsDBNull(dst.Tables(0).Rows(0).Item("usuarioultimaalteracao")) = False Then usuarioultimaalteracao = dst.Tables(0).Rows(0).Item("usuarioultimaalteracao")
            If IsDBNull(dst.Tables(0).Rows(0).Item("dataultimaalteracao")) = False Then dataultimaalteracao = dst.Tables(0).Rows(0).Item("dataultimaalteracao")
            ' idosgarantia is loaded like any other id, so a DBNull leaves the previous order's
            ' value in place.
            If IsDBNull(dst.Tables(0).Rows(0).Item("idosgarantia")) = False Then idosgarantia = dst.Tables(0).Rows(0).Item("idosgarantia")
            If IsDBNull(dst.Tables(0).Rows(0).Item("prometidopara")) = False Then prometidopara = dst.Tables(0).Rows(0).Item("prometidopara")
            ' This fills the field cleared at the top of the block, so a DBNull email leaves it
            ' empty.
            If IsDBNull(dst.Tables(0).Rows(0).Item("emailcontato")) = False Then emailcontato = dst.Tables(0).Rows(0).Item("emailcontato")
            If IsDBNull(dst.Tables(0).Rows(0).Item("dataconclusao")) = False Then dataconclusao = dst.Tables(0).Rows(0).Item("dataconclusao")
            If IsDBNull(dst.Tables(0).Rows(0).Item("entreguenocampo")) = False Then entreguenocampo = dst.Tables(0).Rows(0).Item("entreguenocampo")
            If IsDBNull(dst.Tables(0).Rows(0).Item("entreguepor")) = False Then entreguepor = dst.Tables(0).Rows(0).Item("entreguepor")
            If IsDBNull(dst.Tables(0).Rows(0).Item("entreguepara")) = False Then entreguepara = dst.Tables(0).Rows(0).Item("entreguepara")
            If IsDBNull(dst.Tables(0).Rows(0).Item("pagonaentrega")) = False Then pagonaentrega = dst.Tables(0).Rows(0).Item("pagonaentrega")
            If IsDBNull(dst.Tables(0).Rows(0).Item("idformaefetivapg")) = False Then idformaefetivapg = dst.Tables(0).Rows(0).Item("idformaefetivapg")
            If IsDBNull(dst.Tables(0).Rows(0).Item("idclientecontratoitem")) = False Then idclientecontratoitem = dst.Tables(0).Rows(0).Item("idclientecontratoitem")
            ' valorrecebido and adiantamento are read back as stored; EditarAdiantamento writes
            ' adiantamento on its own when only that value changes.
            If IsDBNull(dst.Tables(0).Rows(0).Item("valorrecebido")) = False Then valorrecebido = dst.Tables(0).Rows(0).Item("valorrecebido")
            If IsDBNull(dst.Tables(0).Rows(0).Item("adiantamento")) = False Then adiantamento = dst.Tables(0).Rows(0).Item("adiantamento")
            If IsDBNull(dst.Tables(0).Rows(0).Item("entregaautorizadap")) = False Then entregaautorizadap = dst.Tables(0).Rows(0).Item("entregaautorizadap")
            ' The statusdaos column is never read in this method; mStatusdaOS is filled from
            ' StatusOS below instead.
            If IsDBNull(dst.Tables(0).Rows(0).Item("idstatus")) = False Then idstatus = dst.Tables(0).Rows(0).Item("idstatus")
            If IsDBNull(dst.Tables(0).Rows(0).Item("horimetro")) = False Then horimetro = dst.Tables(0).Rows(0).Item("horimetro")

            ' dataentrega is the base of the warranty due date, which is the delivery date plus
            ' garantiaemdias. For example, 30 days gives the 30th day after delivery, and 0 days
            ' gives the delivery day itself.
            If Not IsDBNull(dst.Tables(0).Rows(0).Item("dataentrega")) Then
                dataentrega = dst.Tables(0).Rows(0).Item("dataentrega")
                ' AddDays keeps the time of day stored in dataentrega, so the due date carries the
                ' same time.
                datavencimentogarantia = dataentrega.AddDays(garantiaemdias)
            Else
                ' Without a delivery date the due date is today, and dataentrega keeps whatever it
                ' held before.
                datavencimentogarantia = Date.Today
            End If

            ' StatusOS receives the row's idos as an Object taken straight from the DataRow. The
            ' result is the same value that AtualizaStatusDaOS turns into text through its table,
            ' so mStatusdaOS holds that code, not the text.
            mStatusdaOS = StatusOS(dst.Tables(0).Rows(0).Item("idos"))

            ' Forces the count to 1 even when several rows matched, so callers cannot tell a
            ' unique match from the first of many.
            NumRegistros = 1
        End If

    End Sub

End Class
