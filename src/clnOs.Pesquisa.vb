Partial Public Class clnOs

    ''' <summary>
    ''' The status code of service order pIdOs, with the texts of RetornaStatusOs: 10 delivered; completed, 9 awaiting
    ''' on-site delivery or 8 awaiting pickup; approved, 5 with a part pending or 6 in progress; 4 not approved (approval
    ''' date without approval); with interventions or a quote, 2 with a part pending, 3 quote completed awaiting
    ''' approval or 1 started; 0 no quote. "" when the service order does not exist.
    ''' </summary>
    Public Function StatusOS(ByVal pIdOs As Integer) As String
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select o.aprovado, o.dataaprovacao, o.dataconclusao, o.dataentrega, o.entregarnocampo, " &
            "(Select count(*) From cat.tbosintervencoes i Where i.idos = o.idos) as intervencoes, " &
            "(Select count(*) From cat.tbosintervencoes i Where i.idos = o.idos And i.pendente <> 0) as pendentes, " &
            "(Select count(*) From cat.tborcamentosserv s Where s.idos = o.idos) as orcamentos, " &
            "(Select count(*) From cat.tborcamentosserv s Where s.idos = o.idos And s.concluso <> 0) as conclusos " &
            "From cat.tbos o Where o.idos = @p0", pIdOs)
        If ds.Tables(0).Rows.Count = 0 Then Return ""
        Dim Linha As DataRow = ds.Tables(0).Rows(0)
        Dim Pendente As Boolean = CInt(Linha("pendentes")) > 0
        If DataInformada(Linha("dataentrega")) Then Return "10"
        If DataInformada(Linha("dataconclusao")) Then Return IIf(Linha("entregarnocampo") = True, "9", "8")
        If Linha("aprovado") = True Then Return IIf(Pendente, "5", "6")
        If DataInformada(Linha("dataaprovacao")) Then Return "4"
        If CInt(Linha("intervencoes")) = 0 And CInt(Linha("orcamentos")) = 0 Then Return "0"
        If Pendente Then Return "2"
        Return IIf(CInt(Linha("conclusos")) > 0, "3", "1")
    End Function

    Private Function DataInformada(ByVal pData As Object) As Boolean
        Return Not IsDBNull(pData) AndAlso Year(CDate(pData)) > 1900
    End Function

    ''' <summary>Writes the approval (aprovado and dataaprovacao) of service order idos.</summary>
    Public Sub AtualizaAprovacao()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tbos Set aprovado = @p0, dataaprovacao = @p1 Where idos = @p2", maprovado, mdataaprovacao, midos)
        AtualizaStatusDaOS()
    End Sub

    ''' <summary>Writes the delivery of service order idos: date, time (when given), who delivered it, to whom, whether on site and whether it was paid on delivery.</summary>
    Public Sub AtualizaEntrega()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tbos Set dataentrega = @p0, entreguepor = @p1, entreguepara = @p2, entreguenocampo = @p3, pagonaentrega = @p4, horarioentrega = coalesce(@p6, horarioentrega) Where idos = @p5",
                              mdataentrega, mentreguepor, mentreguepara, mentreguenocampo, mpagonaentrega, midos, mhorarioentrega)
        AtualizaStatusDaOS()
    End Sub

    ''' <summary>The list of service orders for the search (OS, Nome, Fantasia, Equipamento, Marca, Serie, Patrimonio, Entrada, Horario, placa, imei).</summary>
    Public Function PesquisarGrid(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select a.idos as OS, b.nomerazao as Nome, b.nomefantasia as Fantasia, c.descricao as Equipamento, a.descmarca as Marca, " &
            "a.nrserie as Serie, a.nrpatrimonio as Patrimonio, a.dataentrada as Entrada, a.horarioentrada as Horario, a.placa, a.imei " &
            "From cat.tbos a Inner Join cat.tbclientes b On a.codcliente = b.codcliente " &
            "Inner Join cat.tbtipoequipamento c On a.codtipoequipamento = c.codtipoequipamento " &
            "Where " & Campo & " " & Parametro & " @p0 Order By a.idos Desc Limit 200", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>
    ''' Filters of the service order search: each campo, parametro, valor triple whose campo is filled in (the value as the
    ''' screen writes it) and the period of pCampoData when the dates are given. The values go in Valores, from @p0.
    ''' </summary>
    Private Function FiltrosOS(ByVal Trios() As String, ByVal pCampoData As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal Valores As List(Of Object)) As String
        Dim Sql As New System.Text.StringBuilder(" Where 1 = 1")
        For i As Integer = 0 To Trios.Length - 3 Step 3
            If Trios(i).Trim <> "" AndAlso Trim(LCase(Trios(i + 1))) Like "is*null" Then
                Sql.Append(" And " & Trios(i) & " " & Trios(i + 1))
            ElseIf Trios(i).Trim <> "" Then
                Sql.Append(" And " & Trios(i) & " " & Trios(i + 1) & " @p" & Valores.Count)
                Valores.Add(clsDados.ValorDoLiteral(Trios(i + 2)))
            End If
        Next
        If IsDate(pDataInicial) And IsDate(pDataFinal) Then
            Sql.Append(" And " & pCampoData & " Between @p" & Valores.Count & " And @p" & (Valores.Count + 1))
            Valores.Add(CDate(pDataInicial).Date)
            Valores.Add(CDate(pDataFinal).Date)
        End If
        Return Sql.ToString
    End Function

    Private Const ColunasListaOS As String = "tbos.idos, tbos.dataentrada, tbos.horarioentrada, tbos.prometidopara, tbos.dataconclusao, tbos.dataentrega, " &
        "tbos.statusdaos, tbos.aprovado, tbos.garantiaos, tbos.garantiaemdias, tbos.descfabricante, tbos.descmarca, tbos.nrserie, tbos.nrpatrimonio, " &
        "tbos.imei, tbos.placa, tbos.descdefeito, tbos.codcliente, tbclientes.nomerazao, tbclientes.nomefantasia, tbclientes.telefonecelular, " &
        "tbtipoequipamento.descricao as equipamento, tborcamentosserv.valorservicos, tborcamentosserv.valorprodutos, tborcamentosserv.valortotal, " &
        "tborcamentosserv.custoprodutos, tborcamentosserv.custoservicos, tborcamentosserv.concluso "

    Private Const TabelasListaOS As String = "From cat.tbos tbos Left Join cat.tbclientes tbclientes On tbclientes.codcliente = tbos.codcliente " &
        "Left Join cat.tbtipoequipamento tbtipoequipamento On tbtipoequipamento.codtipoequipamento = tbos.codtipoequipamento " &
        "Left Join cat.tborcamentosserv tborcamentosserv On tborcamentosserv.idos = tbos.idos "

    ''' <summary>
    ''' Page pNumPagina (of pRegistrosPorPagina rows) of the service order search: filter Campo Parametro Valor, entry
    ''' (pPorEntrada) or delivery in the period, manual status pIdStatus, the service order's status text and, with pLaboratorio,
    ''' only those in the lab.
    ''' </summary>
    Public Function PesquisarOSPag(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String,
                                   ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pIdStatus As String, ByVal pStatus As String,
                                   ByVal pRegistrosPorPagina As String, ByVal pNumPagina As Integer, ByVal pPorEntrada As Boolean, ByVal pLaboratorio As Boolean) As DataSet
        Dim Valores As New List(Of Object)
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select a.idos, b.nomerazao, c.descricao as equipamento, a.nomecontato as contato, a.telefonecontato as telefone, ")
        Sql.Append("b.telefonecelular as celularcliente, b.emailgeral, a.codcliente, a.descfabricante as fabricante, a.descmarca as marca, a.dataentrada, ")
        Sql.Append("a.prometidopara, case when a.garantiaos <> 0 then 'Sim' else 'Não' end as garantia, a.garantiaemdias, a.entregarnocampo, a.dataconclusao, ")
        Sql.Append("a.dataentrega, a.entreguepara, a.pagonaentrega, a.imei, a.horimetro, a.placa, s.motivaonaoaprovacao, st.descricao as statusmanual, ")
        Sql.Append("case when a.dataconclusao is null and a.prometidopara < curdate() then datediff(curdate(), a.prometidopara) else 0 end as qtd_dias ")
        Sql.Append("From cat.tbos a Left Join cat.tbclientes b On b.codcliente = a.codcliente ")
        Sql.Append("Left Join cat.tbtipoequipamento c On c.codtipoequipamento = a.codtipoequipamento ")
        Sql.Append("Left Join cat.tborcamentosserv s On s.idos = a.idos Left Join cat.tbstatus st On st.idstatus = a.idstatus")
        Sql.Append(FiltrosOS({Campo, Parametro, Valor}, IIf(pPorEntrada, "a.dataentrada", "a.dataentrega"), pDataInicial, pDataFinal, Valores))
        If IsNumeric(pIdStatus) Then
            Sql.Append(" And a.idstatus = @p" & Valores.Count)
            Valores.Add(CInt(pIdStatus))
        End If
        If pStatus.Trim <> "" Then
            Sql.Append(" And a.statusdaos = @p" & Valores.Count)
            Valores.Add(pStatus.Trim)
        End If
        If pLaboratorio Then Sql.Append(" And a.laboratorio <> 0")
        Sql.Append(" Order By a.idos Desc")
        Dim PorPagina As Integer = Val(pRegistrosPorPagina)
        If PorPagina > 0 Then Sql.Append(" Limit " & (Math.Max(pNumPagina, 1) - 1) * PorPagina & ", " & PorPagina)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, Valores.ToArray)
    End Function

    ''' <summary>How many service orders the PesquisarOSPag search finds, without paging (by entry date).</summary>
    Public Function PesquisarOSPagNumRegistros(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String,
                                               ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pIdStatus As String, ByVal pStatus As String,
                                               ByVal pRegistrosPorPagina As String, ByVal pNumPagina As Integer) As Integer
        Return PesquisarOSPag(Campo, Parametro, Valor, tipo, pDataInicial, pDataFinal, pIdStatus, pStatus, "0", 1, True, False).Tables(0).Rows.Count
    End Function

    ''' <summary>The service order for printing: all its columns, the client and the equipment type.</summary>
    Public Function PesquisarRPT(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select tbos.*, tbclientes.nomerazao, tbclientes.nomefantasia, tbclientes.cpf, tbclientes.cnpj, tbclientes.logradouroc, " &
            "tbclientes.numeroc, tbclientes.bairroc, tbclientes.cidadec, tbclientes.ufc, tbclientes.cepc, tbclientes.telefonecelular, tbclientes.emailgeral, " &
            "tbtipoequipamento.descricao as equipamento From cat.tbos tbos Left Join cat.tbclientes tbclientes On tbclientes.codcliente = tbos.codcliente " &
            "Left Join cat.tbtipoequipamento tbtipoequipamento On tbtipoequipamento.codtipoequipamento = tbos.codtipoequipamento " &
            "Where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>The service order's technical report: the order, the quote (amounts, surcharges, discounts, approval) and the interventions (defect found and solution).</summary>
    Public Function PesquisarRPTLaudo(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select tbos.*, tbclientes.nomerazao, tbtipoequipamento.descricao as equipamento, tborcamentosserv.valorservicos, " &
            "tborcamentosserv.valorprodutos, tborcamentosserv.acrescimoreal, tborcamentosserv.acrescimorealprod, tborcamentosserv.acrescimorealserv, " &
            "tborcamentosserv.descontoreal, tborcamentosserv.descontorealprod, tborcamentosserv.descontorealserv, tborcamentosserv.responsavelaprovacao, " &
            "tbosintervencoes.descdefeitoconstatado as descdefeitoconst, tbosintervencoes.descsolucao, tbosintervencoes.data as dataintervencao " &
            "From cat.tbos tbos Left Join cat.tbclientes tbclientes On tbclientes.codcliente = tbos.codcliente " &
            "Left Join cat.tbtipoequipamento tbtipoequipamento On tbtipoequipamento.codtipoequipamento = tbos.codtipoequipamento " &
            "Left Join cat.tborcamentosserv tborcamentosserv On tborcamentosserv.idos = tbos.idos " &
            "Left Join cat.tbosintervencoes tbosintervencoes On tbosintervencoes.idos = tbos.idos " &
            "Where " & Campo & " " & Parametro & " @p0 Order By tbosintervencoes.data, tbosintervencoes.idosintervencoes", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>The service order's labels: its row repeated pQtd times.</summary>
    Public Function PesquisarRPTEtique(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pQtd As String) As DataSet
        Dim ds As DataSet = PesquisarRPT(Campo, Parametro, Valor, tipo)
        Dim Tabela As DataTable = ds.Tables(0)
        Dim Linhas As Integer = Tabela.Rows.Count
        For Copia As Integer = 2 To CInt(Val(pQtd))
            For i As Integer = 0 To Linhas - 1
                Tabela.ImportRow(Tabela.Rows(i))
            Next
        Next
        Return ds
    End Function

    ''' <summary>The service order listing with up to four filters and the entry (pPorEntrada) or delivery period.</summary>
    Public Function PesquisarRPTOS(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String,
                                   ByVal Campo2 As String, ByVal Parametro2 As String, ByVal Valor2 As String,
                                   ByVal Campo3 As String, ByVal Parametro3 As String, ByVal Valor3 As String,
                                   ByVal Campo4 As String, ByVal Parametro4 As String, ByVal Valor4 As String,
                                   ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pPorEntrada As Boolean) As DataSet
        Dim Valores As New List(Of Object)
        Dim Filtro As String = FiltrosOS({Campo, Parametro, Valor, Campo2, Parametro2, Valor2, Campo3, Parametro3, Valor3, Campo4, Parametro4, Valor4},
                                         IIf(pPorEntrada, "tbos.dataentrada", "tbos.dataentrega"), pDataInicial, pDataFinal, Valores)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select " & ColunasListaOS & TabelasListaOS & Filtro & " Order By tbos.idos", Valores.ToArray)
    End Function

    ''' <summary>The service order summary (with amounts and costs) with up to four filters and the opening (pCampoData 0) or delivery period.</summary>
    Public Function PesquisarRPTOsSintetico2(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String,
                                             ByVal Campo2 As String, ByVal Parametro2 As String, ByVal Valor2 As String,
                                             ByVal Campo3 As String, ByVal Parametro3 As String, ByVal Valor3 As String,
                                             ByVal Campo4 As String, ByVal Parametro4 As String, ByVal Valor4 As String,
                                             ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCampoData As Integer) As DataSet
        Return PesquisarRPTOS(Campo, Parametro, Valor, Campo2, Parametro2, Valor2, Campo3, Parametro3, Valor3, Campo4, Parametro4, Valor4,
                              pDataInicial, pDataFinal, pCampoData = 0)
    End Function

    ''' <summary>The service orders that came in during the period, with the quote (concluso) and the completion.</summary>
    Public Function PesquisarRPTEntradasOS(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        Dim Valores As New List(Of Object)
        Dim Filtro As String = FiltrosOS({Campo, Parametro, Valor}, "tbos.dataentrada", pDataInicial, pDataFinal, Valores)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select " & ColunasListaOS & TabelasListaOS & Filtro & " Order By tbos.dataentrada, tbos.idos", Valores.ToArray)
    End Function

    ''' <summary>How many service orders came in on each day of the period (dia, entradas), for the chart.</summary>
    Public Function PesquisarRPTEntradasOSGraf(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        Dim Valores As New List(Of Object)
        Dim Filtro As String = FiltrosOS({Campo, Parametro, Valor}, "tbos.dataentrada", pDataInicial, pDataFinal, Valores)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select tbos.dataentrada as dia, count(*) as entradas From cat.tbos tbos" & Filtro &
                                     " Group By tbos.dataentrada Order By tbos.dataentrada", Valores.ToArray)
    End Function

    ''' <summary>How many service orders came in and how many were delivered on each day of the period (dia, entradas, saidas), for the chart.</summary>
    Public Function PesquisarRPTEntradasXSaidaOSGraf(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        Dim Valores As New List(Of Object)
        Dim Filtro As String = FiltrosOS({Campo, Parametro, Valor}, "m.dia", pDataInicial, pDataFinal, Valores)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select m.dia, sum(m.entrada) as entradas, sum(m.saida) as saidas From (" &
                                     "Select tbos.*, tbos.dataentrada as dia, 1 as entrada, 0 as saida From cat.tbos tbos Union All " &
                                     "Select tbos.*, tbos.dataentrega as dia, 0 as entrada, 1 as saida From cat.tbos tbos Where tbos.dataentrega Is Not Null) m" &
                                     Filtro.Replace("tbos.", "m.") & " Group By m.dia Order By m.dia", Valores.ToArray)
    End Function

    ''' <summary>The service orders by technician or by client (vis_os_tecnico) in the opening (pCampoData 0) or delivery period.</summary>
    Public Function PesquisarRPTOSTecnico(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCampoData As Integer) As DataSet
        Dim Valores As New List(Of Object)
        Dim Filtro As String = FiltrosOS({Campo, Parametro, Valor}, IIf(pCampoData = 0, "vis_os_tecnico.dataentrada", "vis_os_tecnico.dataentrega"), pDataInicial, pDataFinal, Valores)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select vis_os_tecnico.*, tborcamentosserv.valorservicos, tborcamentosserv.valorprodutos, tborcamentosserv.valortotal " &
                                     "From cat.vis_os_tecnico vis_os_tecnico Left Join cat.tborcamentosserv tborcamentosserv On tborcamentosserv.idos = vis_os_tecnico.idos" &
                                     Filtro & " Order By vis_os_tecnico.nome, vis_os_tecnico.nomerazao, vis_os_tecnico.idos", Valores.ToArray)
    End Function

    ''' <summary>The summary of the service orders by technician or by client, with the same filters as PesquisarRPTOSTecnico.</summary>
    Public Function PesquisarRPTOsSinteticoTec(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCampoData As Integer) As DataSet
        ' The technician's name (tbusuario.nome) is the view's nome.
        Return PesquisarRPTOSTecnico(Campo.Replace("tbusuario.", "vis_os_tecnico."), Parametro, Valor, pDataInicial, pDataFinal, pCampoData)
    End Function

End Class
