' Prints reports from two entry points that both fill ReportViewer1 from a local RDLC file.
' impTabelas picks a lookup or registry table from the form caption, runs its query, and binds the
' first result table under the dataset name that report expects. impOS loads one service order by
' the code in lblCod1 and picks a receipt or full-page layout. It then builds the report
' parameters from the order's findings, totals, manufacturer logo, user line and barcode or QR
' image. Depending on the checkboxes it previews, prints directly and/or exports a PDF. Both rely
' on globals such as vNomeEsquema, vModeloOS, vEmitirOSPreenchida and vmostrarcod, and on
' frmOrdemServico's controls, and both close the form when the query returns no rows.
Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    Private Sub impTabelas()
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim ds As DataSet
        Dim sNomeDataSet As String = ""

        ' The caption must match one of these literals exactly, accents and capitals included. Any
        ' other caption reaches Case Else and leaves without touching the viewer. Each case sets
        ' both the query result and the dataset name that the chosen RDLC declares; a name that
        ' differs from the report's dataset leaves it with no data.
        Select Case Me.Text
            Case "TABELA DE BANCOS"
                Dim cBanco As New clnbancos
                ' Most cases pass a "key <> 0" condition typed as System.Integer to the data
                ' class, so the filter is on the numeric key rather than on any user input.
                ds = cBanco.pesquisar("codbanco", "<>", "0", "System.Integer")
                sNomeDataSet = "dsBancos"
            Case "TABELA DE CONDIÇÕES DE PAGAMENTO"
                Dim cCondPgto As New clnCondicoesPgto
                ds = cCondPgto.PesquisarRPT("codcondicoespgto", "<>", "0", "System.Integer")
                sNomeDataSet = "dscondpgto"
            Case "TABELA DE FABRICANTES"
                Dim cFab As New clnfabricante
                ds = cFab.pesquisar("codfabricante", "<>", "0", "System.Integer")
                sNomeDataSet = "dsFabricante"
            Case "TABELA DE MARCAS"
                Dim cMarca As New clnmarcamodelo
                ds = cMarca.pesquisar("codmarcamodelo", "<>", "0", "System.Integer")
                sNomeDataSet = "dsMarca"
            Case "TABELA DE CÓDIGOS CONTÁBEIS"
                Dim cCodCon As New clnCodcontabil
                ds = cCodCon.Pesquisar("codcontabil", "<>", "0", "System.Integer")
                sNomeDataSet = "dsCodCon"
            Case "TABELA DE SUBGRUPO DE PRODUTOS"
                Dim cSubgrupoProduto As New clnsubgrupoproduto
                ds = cSubgrupoProduto.pesquisarRpt("codsubgrupoproduto", "<>", "0", "System.Integer")
                sNomeDataSet = "dsSubGrupo"
            Case "TABELA DE GRUPOS DE PRODUTOS"
                Dim cgrupoproduto As New clngrupoproduto
                ds = cgrupoproduto.pesquisar("codgrupoproduto", "<>", "0", "System.Integer")
                sNomeDataSet = "dsGrupo"
            Case "TABELA DE DEPARTAMENTOS"
                Dim cdepartamento As New clndepartamento
                ds = cdepartamento.pesquisar("coddepartamento", "<>", "0", "System.Integer")
                sNomeDataSet = "dsDepartamento"
            Case "TABELA DE ENCARGOS SOBRE PRODUTOS/VENDAS"
                Dim ccncargos As New clnEncargos
                ds = ccncargos.Pesquisar("idencargo", "<>", "0", "System.Integer")
                sNomeDataSet = "dsEncargo"
            Case "TABELA DE CORES"
                Dim cCores As New clnCores
                ds = cCores.Pesquisar("idcor", "<>", "0", "System.Integer")
                sNomeDataSet = "dsCor"
            Case "CADASTRO DE SERVIÇOS (SERVIÇOS PADRÃO)"
                Dim cSer As New clnCodserv
                ds = cSer.Pesquisar("idcodserv", "<>", "0", "System.Integer")
                sNomeDataSet = "dsServicos"
            ' Uses the same data class and the same dataset name, dsServicos, as the services
            ' registry above, but through PesquisarRPT. The two reports therefore differ only in
            ' the query and in the RDLC named by lblNomeRpt.
            Case "TABELA DE PREÇOS DE SERVIÇOS"
                Dim cSer As New clnCodserv
                ds = cSer.PesquisarRPT("idcodserv", "<>", "0", "System.Integer")
                sNomeDataSet = "dsServicos"
            Case "CADASTRO DE CLIENTES"
                Dim cCliente As New clnclientes
                ds = cCliente.pesquisarRPT("codcliente", "<>", "0", "System.Integer", 100000, "nomerazao", False)
                sNomeDataSet = "dsClientes"
            Case "CADASTRO DE FORNECEDORES"
                Dim cForn As New clnFornecedores
                ds = cForn.pesquisarRPT("codfornecedor", "<>", "0", "System.Integer", 100000, "nomerazao", False)
                sNomeDataSet = "dsFornecedores"
            Case "TABELA DE FORMAS DE PAGAMENTO"
                Dim cFormaPg As New clnFormaefetivapg
                ds = cFormaPg.pesquisar("idformaefetivapg", "<>", "0", "System.Integer")
                sNomeDataSet = "dsFormaPgto"
            Case "TABELA DE CONFIGURAR FORMAS DE PAGAMENTO"
                Dim cFormaPgItens As New clnFormapgtoitens
                ds = cFormaPgItens.PesquisarGrid("tbformapgtoitens.idformapgtoitens", "<>", "0", "System.Integer")
                sNomeDataSet = "dsFormaPgtoItens"
            Case "TABELA DE MÉTODOS DE FORMAÇÃO DE PREÇOS"
                Dim cMetodo As New clnmetodoformpreco
                ds = cMetodo.pesquisar("codmetodoformpreco", "<>", "0", "System.Integer")
                sNomeDataSet = "dsMetodo"
            Case "TABELA DE CEP"
                Dim cCep As New clncep
                ' The CEP key is textual, so the condition compares against the quoted literal ''
                ' with type System.String instead of the number 0.
                ds = cCep.pesquisar("cep", "<>", "''", "System.String")
                sNomeDataSet = "dsCep"
            Case "TABELA DE UNIDADES DE MEDIDA"
                Dim cUnidade As New clnunidades
                ds = cUnidade.pesquisar("codunidade", "<>", "0", "System.Integer")
                sNomeDataSet = "dsUnidade"
            Case "TABELA DE PREÇOS/TIPOS DE BENS/EQUIPAMENTOS"
                Dim cTipoEquip As New clnTipoEquipamento
                ds = cTipoEquip.PesquisarLinhas("codtipoequipamento", "<>", "0", "System.Integer", 100000)
                sNomeDataSet = "dsTipoEquipamento"
            ' These four tables have no data class of their own (their forms use clnTabelas, which has
            ' no search), so each is read whole.
            Case "TABELA DE RAMOS DE ATUAÇÃO"
                Dim cRamo As New clsDados
                ' vNomeEsquema is joined straight onto the table name, so it must be empty or end
                ' in the dot separator. For example, "loja." gives "select * from
                ' loja.tbramoatuacao".
                ds = cRamo.RetornarDataSet("select * from " & vNomeEsquema & "tbramoatuacao")
                sNomeDataSet = "dsRamo"
            Case "TABELA DE DANOS/DEFEITOS PADRÃO"
                Dim cDefeito As New clsDados
                ds = cDefeito.RetornarDataSet("select * from " & vNomeEsquema & "tbdefeitos")
                sNomeDataSet = "dsDefeito"
            Case "TABELA DE CAUSAS DE DANOS/DEFEITOS PADRÃO"
                Dim cCausa As New clsDados
                ds = cCausa.RetornarDataSet("select * from " & vNomeEsquema & "tbcausas")
                sNomeDataSet = "dsCausa"
            Case "TABELA DE SOLUÇÕES DE DANOS/DEFEITOS PADRÃO"
                Dim cSolucao As New clsDados
                ds = cSolucao.RetornarDataSet("select * from " & vNomeEsquema & "tbsolucoes")
                sNomeDataSet = "dsSolucao"
            Case Else
                Exit Sub

        End Select

        ' Every case that reaches here has assigned ds. An empty first table shows the warning and
        ' closes the form, so the viewer is never configured.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
            Me.Close()
        Else

            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ' The layout file name comes from lblNomeRpt, which the caller sets. It is resolved
            ' under a Relatorios folder in the current working directory, not necessarily the
            ' executable's folder.
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & lblNomeRpt.Text
            ReportViewer1.LocalReport.EnableExternalImages = True

            ' Clearing first keeps any earlier data source from staying bound when the sub runs
            ' again on the same viewer.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(sNomeDataSet, ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True
            ' Receives the caption and the viewer; the shared buscaDadosEmpresa is called before
            ' RefreshReport so whatever it sets on the viewer is in place when the report renders.
            buscaDadosEmpresa(Me.Text, ReportViewer1)
            ReportViewer1.RefreshReport()

        End If

    End Sub

    ''' <summary>
    ''' Drives the whole service-order print. It queries the order and fixes the layout path, sets
    ''' every parameter, and then, in this order, either previews or prints directly. The optional
    ''' PDF export comes last. All SetParameters calls must come before Print or RefreshReport,
    ''' because those render with whatever has been set so far.
    ''' </summary>
    Private Sub impOS()

        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim cOS As New clnOs
        Dim dsOs As DataSet

        ' The order id is the text of lblCod1; the same value later drives the findings query, the
        ' budget lookup, the log lookup and the barcode.
        dsOs = cOS.PesquisarRPT("tbos.idos", "=", Me.lblCod1.Text, "System.Integer")

        If dsOs.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
            Me.Close()
        Else

            'logo do fabricante - inicio
            PictureBox2.Image = Nothing
            Dim xDados As New clsDados
            ' Row 0 must hold a non-null codfabricante or CInt throws. The helper is expected to
            ' load the manufacturer logo into PictureBox2, and the check below fills it with the
            ' noimage resource when it does not. That keeps PictureBox2 holding an image before it
            ' is written to disk.
            xDados.retornaBlobDeArquivoMy("tbfabricante", "codfabricante", CInt(dsOs.Tables(0).Rows(0).Item("codfabricante")), "logo", "", PictureBox2)
            'fim imagem

            If IsNothing(PictureBox2.Image) Then
                PictureBox2.Image = My.Resources.noimage
            End If

            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local

            ' The receipt choice is read from frmOrdemServico's checkbox, not from this form.
            ' vCupom57mm picks the 57 mm layout over the 80 mm one, and without the receipt option
            ' the file named in vModeloOS is used.
            If frmOrdemServico.chkCupom.Checked = True Then
                If vCupom57mm = True Then
                    ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & "m_os-modc" & ".rdlc"
                Else
                    ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & "m_os-modc80" & ".rdlc"
                End If
            Else
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & vModeloOS
            End If


            Dim reportViewer2 As New Microsoft.Reporting.WinForms.ReportViewer
            If Me.chkGerarPDF.Checked = True Then
                ' When a PDF is wanted, reportViewer2 becomes another reference to ReportViewer1,
                ' so the export below renders the report configured here. Otherwise it stays a
                ' fresh viewer that nothing later reads.
                reportViewer2 = ReportViewer1
            End If

            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOS", dsOs.Tables(0)))


            'OBTEM logo da empresa e passa para o relatório.
            ReportViewer1.DocumentMapCollapsed = True
            buscaDadosEmpresa("Ordem de Serviço", ReportViewer1)

            ' Returns a string that becomes pLocalLogoF. EnableExternalImages, set above, is what
            ' lets the report load an image from an outside location.
            Dim localLogoFabImpresso As String = gravaImagemEmDisco(PictureBox2, "logof.jpg")
            Dim paramLogoFImpresso As New Microsoft.Reporting.WinForms.ReportParameter("pLocalLogoF", localLogoFabImpresso, True)
            'parameters para atribuir uma imagem no relatório

            Dim rptDefeitos As String = ""
            Dim rptDefeitosAux As String = ""
            Dim rptSolucoes As String = ""
            Dim rptValor As String = " "
            Dim rptAprovacao As String = " "
            Dim rptDataAprovacao As String = " "
            Dim rptDataSaida As String = " "
            Dim rptEntreguePara As String = " "


            ' Only when the global vEmitirOSPreenchida is true are the findings, total, approval
            ' and delivery fields filled; otherwise the report gets the defaults above and
            ' pPreencher = "0".
            If vEmitirOSPreenchida = True Then
                Dim dsLaudo As DataSet
                dsLaudo = cOS.PesquisarRPTLaudo("tbos.idos", "=", Me.lblCod1.Text, "System.Integer")

                ' Consecutive duplicates are skipped by comparing with the last value kept, and
                ' solutions are appended to the same text as defects. Example: defects A, A, B
                ' with solutions X, X, Y give " A. Serviço Realizado: X B. Serviço Realizado: Y".
                ' Trim then removes the leading space. A value that repeats only after a different
                ' one in between is appended again.
                For i = 0 To dsLaudo.Tables(0).Rows.Count - 1
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(i).Item("descdefeitoconst")) Then
                        If rptDefeitosAux <> dsLaudo.Tables(0).Rows(i).Item("descdefeitoconst") Then
                            rptDefeitos &= " " & dsLaudo.Tables(0).Rows(i).Item("descdefeitoconst")
                            rptDefeitosAux = CStr(dsLaudo.Tables(0).Rows(i).Item("descdefeitoconst"))
                        End If
                    End If

                    If Not IsDBNull(dsLaudo.Tables(0).Rows(i).Item("descsolucao")) Then
                        If rptSolucoes <> dsLaudo.Tables(0).Rows(i).Item("descsolucao") Then
                            rptDefeitos &= ". Serviço Realizado: " & CStr(dsLaudo.Tables(0).Rows(i).Item("descsolucao"))
                            rptSolucoes = CStr(dsLaudo.Tables(0).Rows(i).Item("descsolucao"))
                        End If
                    End If
                Next

                rptDefeitos = Trim(rptDefeitos)

                ' Totals, dates and names come from the first findings row only; later rows only
                ' fed the text loop above.
                If dsLaudo.Tables(0).Rows.Count > 0 Then

                    Dim vValorServicos As Decimal = 0
                    Dim vValorProdutos As Decimal = 0
                    Dim vDescReal As Decimal = 0
                    Dim vDescRealServ As Decimal = 0
                    Dim vDescRealProd As Decimal = 0
                    Dim vAcrescReal As Decimal = 0
                    Dim vAcrescimoRealServ As Decimal = 0
                    Dim vAcrescimoRealProd As Decimal = 0

                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("valorservicos")) Then
                        vValorServicos = dsLaudo.Tables(0).Rows(0).Item("valorservicos")
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("valorprodutos")) Then
                        vValorProdutos = dsLaudo.Tables(0).Rows(0).Item("valorprodutos")
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("descontoreal")) Then
                        vDescReal = dsLaudo.Tables(0).Rows(0).Item("descontoreal")
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("descontorealserv")) Then
                        vDescRealServ = dsLaudo.Tables(0).Rows(0).Item("descontorealserv")
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("descontorealprod")) Then
                        vDescRealProd = dsLaudo.Tables(0).Rows(0).Item("descontorealprod")
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("acrescimoreal")) Then
                        vAcrescReal = dsLaudo.Tables(0).Rows(0).Item("acrescimoreal")
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("acrescimorealserv")) Then
                        vAcrescimoRealServ = dsLaudo.Tables(0).Rows(0).Item("acrescimorealserv")
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("acrescimorealprod")) Then
                        vAcrescimoRealProd = dsLaudo.Tables(0).Rows(0).Item("acrescimorealprod")
                    End If

                    Dim vTotal As Decimal = 0
                    ' The total is products plus services plus the three additions, minus the
                    ' three discounts, with each null column counting as 0. Example: products 100,
                    ' services 50, addition 10, discount 5 gives 155.
                    vTotal = vValorProdutos + vValorServicos + (vAcrescReal + vAcrescimoRealProd + vAcrescimoRealServ) - ((vDescReal + vDescRealProd) + vDescRealServ)

                    Dim cOSSer As New clnOrcamentosserv
                    ' If a budget record exists for this order, its own amounts replace the total
                    ' computed from the findings row, using the same plus-additions,
                    ' minus-discounts formula.
                    cOSSer.Buscar("idos", Me.lblCod1.Text)
                    If cOSSer.NumRegistros > 0 Then
                        vTotal = (cOSSer.valorprodutos + cOSSer.valorservicos + cOSSer.acrescimorealprod + cOSSer.acrescimorealserv + cOSSer.acrescimoreal) - (cOSSer.descontorealserv + cOSSer.descontorealprod + cOSSer.descontoreal)
                    End If
                    cOSSer = Nothing

                    ' FormatNumber uses the current culture, so 1234.5 prints as "1.234,50" under
                    ' pt-BR and "1,234.50" under en-US.
                    rptValor = FormatNumber(vTotal, 2)

                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("dataentrega")) Then
                        rptDataSaida = FormatDateTime(CDate(dsLaudo.Tables(0).Rows(0).Item("dataentrega")), DateFormat.ShortDate)
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("entreguepara")) Then
                        rptEntreguePara = CStr(dsLaudo.Tables(0).Rows(0).Item("entreguepara"))
                    End If

                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("dataaprovacao")) Then
                        rptDataAprovacao = FormatDateTime(CDate(dsLaudo.Tables(0).Rows(0).Item("dataaprovacao")), DateFormat.ShortDate)
                    End If
                    If Not IsDBNull(dsLaudo.Tables(0).Rows(0).Item("responsavelaprovacao")) Then
                        rptAprovacao = CStr(dsLaudo.Tables(0).Rows(0).Item("responsavelaprovacao"))
                    End If

                End If

                dsLaudo = Nothing

            End If

            ' IIf yields 1 or 0 and CStr turns it into "1" or "0", which the layout reads to
            ' decide whether to show the filled fields.
            Dim paramPreencher As New Microsoft.Reporting.WinForms.ReportParameter("pPreencher", CStr(IIf(vEmitirOSPreenchida = True, 1, 0)), True)
            ReportViewer1.LocalReport.SetParameters(paramPreencher)

            Dim paramDefeitoApresentadoReport As New Microsoft.Reporting.WinForms.ReportParameter("pDefeitoApresentado", CStr(rptDefeitos), True)
            ReportViewer1.LocalReport.SetParameters(paramDefeitoApresentadoReport)

            Dim paramValor As New Microsoft.Reporting.WinForms.ReportParameter("pValor", CStr(rptValor), True)
            ReportViewer1.LocalReport.SetParameters(paramValor)

            Dim paramAprovacao As New Microsoft.Reporting.WinForms.ReportParameter("pAprovacao", CStr(rptAprovacao), True)
            ReportViewer1.LocalReport.SetParameters(paramAprovacao)

            Dim paramDataAprovacao As New Microsoft.Reporting.WinForms.ReportParameter("pDataAprovacao", CStr(rptDataAprovacao), True)
            ReportViewer1.LocalReport.SetParameters(paramDataAprovacao)

            Dim paramDataSaida As New Microsoft.Reporting.WinForms.ReportParameter("pDataSaida", CStr(rptDataSaida), True)
            ReportViewer1.LocalReport.SetParameters(paramDataSaida)

            Dim paramEntreguePara As New Microsoft.Reporting.WinForms.ReportParameter("pEntreguePara", CStr(rptEntreguePara), True)
            ReportViewer1.LocalReport.SetParameters(paramEntreguePara)

            'informar o usuário logado
            Dim vIpComputador As String = ""
            vIpComputador = ObtemIP.ObtemHostName

            Dim vInclusor As String = "" ' -> inclusor

            Dim xLog As New clnLog

            Dim dsLog As DataSet

            ' The line " - Inc.: user" is added only when exactly one log row comes back and its
            ' usuario is not null. Zero or several rows leave it out.
            dsLog = xLog.BuscarAcao(2, "frmOrdemServico", "idregistro", Me.lblCod1.Text, "")

            If dsLog.Tables(0).Rows.Count = 1 Then
                If Not IsDBNull(dsLog.Tables(0).Rows(0).Item("usuario")) Then
                    vInclusor = " - Inc.: " & dsLog.Tables(0).Rows(0).Item("usuario")
                End If
            End If
            dsLog.Dispose()

            ' The result looks like "Imp.: U1 - HOST1 - Inc.: U2": the logged user, then the value
            ' from ObtemHostName, then the creator when found.
            Dim paramUsuário As New Microsoft.Reporting.WinForms.ReportParameter("pUsuario", "Imp.: " & vUsuario & " - " & vIpComputador & vInclusor, True)
            ReportViewer1.LocalReport.SetParameters(paramUsuário)


            Dim paramMostrarCod As New Microsoft.Reporting.WinForms.ReportParameter("pMostrarCod", CStr(vmostrarcod), True)
            Dim localQrcodeImpresso As String = " "


            ' The order code is padded to five digits for Code 39, so 42 becomes "00042". Longer
            ' codes keep all their digits, so 123456 stays "123456".
            Dim c39_2 As New BarCode.Code39(CInt(lblCod1.Text).ToString("00000"))

            PictureBox4.Image = c39_2.Paint()


            Dim localBarraImpresso As String = " "

            ' With vmostrarcod 0, the QR image already in PictureBox3 is written using
            ' frmOrdemServico's code in the file name. With 1, the barcode PNG is written and its
            ' path is passed in both parameters. Any other value leaves both parameters as a
            ' single space.
            If vmostrarcod = 0 Then
                localQrcodeImpresso = gravaImagemEmDisco(PictureBox3, "qrcode_os_" & frmOrdemServico.txtCodigo.Text & ".jpg")
            ElseIf vmostrarcod = 1 Then
                localBarraImpresso = gravaImagemEmDiscoPng(PictureBox4, CInt(lblCod1.Text).ToString("00000") & ".png")
                localQrcodeImpresso = localBarraImpresso
            End If

            Dim paramLocalQrcode As New Microsoft.Reporting.WinForms.ReportParameter("pLocalQRCode", CStr(localQrcodeImpresso), True)
            Dim paramLocalBarra As New Microsoft.Reporting.WinForms.ReportParameter("pLocalBarra", CStr(localBarraImpresso), True)


            ' SetParameters adds to the parameters already set, so these separate calls together
            ' with the earlier ones build the full set the layout declares.
            ReportViewer1.LocalReport.SetParameters(paramLogoFImpresso)
            ReportViewer1.LocalReport.SetParameters(paramMostrarCod)
            ReportViewer1.LocalReport.SetParameters(paramLocalQrcode)
            ReportViewer1.LocalReport.SetParameters(paramLocalBarra)
            ' The display flags below apply only to the receipt layouts, which take them as
            ' parameters. The full-page layout gets the single pStringMostra parameter instead.
            If frmOrdemServico.chkCupom.Checked = True Then 'cupom
                'Tensao
                Dim paramMostrarTensao As New Microsoft.Reporting.WinForms.ReportParameter("pMostrarTensao", CStr(vMostrarTensao), True)
                ReportViewer1.LocalReport.SetParameters(paramMostrarTensao)
                'Imei
                Dim paramMostrarImei As New Microsoft.Reporting.WinForms.ReportParameter("pMostrarImei", CStr(vMostrarImei), True)
                ReportViewer1.LocalReport.SetParameters(paramMostrarImei)
                'numero
                Dim paramMostrarNumero As New Microsoft.Reporting.WinForms.ReportParameter("pMostrarNumero", CStr(vMostrarNumero), True)
                ReportViewer1.LocalReport.SetParameters(paramMostrarNumero)
                'nivelcomb
                Dim paramMostrarNivelcomb As New Microsoft.Reporting.WinForms.ReportParameter("pMostrarNivelcomb", CStr(vMostrarNivelcomb), True)
                ReportViewer1.LocalReport.SetParameters(paramMostrarNivelcomb)
                'hodometro
                Dim paramMostrarHodometro As New Microsoft.Reporting.WinForms.ReportParameter("pMostrarHodometro", CStr(vMostrarHodometro), True)
                ReportViewer1.LocalReport.SetParameters(paramMostrarHodometro)
                'placa
                Dim paramMostrarPlaca As New Microsoft.Reporting.WinForms.ReportParameter("pMostrarPlaca", CStr(vMostrarPlaca), True)
                ReportViewer1.LocalReport.SetParameters(paramMostrarPlaca)

                Dim paramMostrarlogocupom As New Microsoft.Reporting.WinForms.ReportParameter("pMostrarlogocupom", CStr(vmostrarlogocupom), True)
                ReportViewer1.LocalReport.SetParameters(paramMostrarlogocupom)


                Dim printerSet As New Printing.PrinterSettings
                Dim printerNome As String
                Try
                    printerNome = printerSet.PrinterName
                Catch ex As Exception
                    printerNome = ""
                End Try

                Dim vImpressora As String = ""
                Try

                    ' The receipt printer name is cached in user settings. When it is empty, it is
                    ' read from parameter record 1 with every "@" turned into "\", so
                    ' "@@srv@cupom" becomes "\\srv\cupom", and then saved so later prints skip the
                    ' database. Any exception leaves vImpressora empty, which sends the report to
                    ' the preview instead.
                    If My.Settings.impcupom <> "" Then
                        vImpressora = My.Settings.impcupom
                    Else
                        'Busca nos parametros
                        Dim clnP As New clnParametros

                        clnP.Buscar("idparametro", 1)

                        If clnP.NumRegistros = 1 Then
                            If Not IsDBNull(clnP.impcupom) Then
                                vImpressora = Replace(clnP.impcupom, "@", "\")
                                My.Settings.impcupom = vImpressora
                                My.Settings.Save()
                            End If
                        End If

                    End If

                Catch ex As Exception

                End Try

                ' Direct receipt printing needs both a known printer and the checkbox. The form is
                ' closed right after printing, but execution still continues to the PDF block
                ' below.
                If vImpressora <> "" And chkDiretoImpressora.Checked = True Then
                    'imprime direto na impressora de cupom
                    Using printer As New PrintReportSample.ReportPrintDocument(ReportViewer1.LocalReport, vImpressora)
                        printer.Print()

                        Me.Close()

                    End Using
                Else
                    ReportViewer1.RefreshReport()
                End If

            Else
                Dim vstringmostrar As String = retornaStrinMostrar()
                Dim paramStringMostra As New Microsoft.Reporting.WinForms.ReportParameter("pStringMostra", CStr(vstringmostrar), True)
                ReportViewer1.LocalReport.SetParameters(paramStringMostra)
                If chkDiretoImpressora.Checked = True Then
                    'imprime direto na padrão
                    Using printer As New PrintReportSample.ReportPrintDocument(ReportViewer1.LocalReport, "")
                        printer.Print()
                    End Using

                    If Me.chkGerarPDF.Checked = False Then
                        Me.Cursor = Cursors.Default
                        Me.Close()
                        Exit Sub
                    End If
                Else
                    ReportViewer1.RefreshReport()
                End If
            End If



            If Me.chkGerarPDF.Checked = True Then
                ' The export renders the report through reportViewer2, which is ReportViewer1
                ' here. The returned path is kept in the global vNomeArquivoPDFGerado for other
                ' code to use. An empty path, or chkNaoMostrar checked, skips opening the file.
                Dim szFilePath As String = retornaCaminhoArquivoPDF(reportViewer2, 1)
                vNomeArquivoPDFGerado = szFilePath
                If szFilePath <> "" And Me.chkNaoMostrar.Checked = False Then
                    Try
                        ' Process.Start opens the PDF with whatever application Windows associates
                        ' with the file. If none is registered, it throws and the message is
                        ' shown.
                        System.Diagnostics.Process.Start(szFilePath)
                    Catch ex As Exception
                        MsgBox("Erro na visualização do arquivo. Certifique-se que você tenha um leitor de PDF padrão instalado em seu computador", MsgBoxStyle.Critical, "Visualizar em PDF")
                        Me.Close()
                    End Try
                End If

                ' The form closes after an export whether or not the file was opened, so PDF
                ' output never leaves the preview on screen.
                Me.Close()

            End If

        End If
    End Sub

End Class
