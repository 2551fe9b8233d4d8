' Handles the parts list and the money totals of a service quote tied to a service order, and the
' adding and deleting of that quote. Setting the client code loads the client's SMS and phone data
' and payment condition. Setting the intervention id loads that intervention and turns on product
' entry. AtualizaGridProdutos fills a grid from the database and then calls CalculaValorTotal,
' which sums services and parts for the whole order and hands off to AtualizaValorOrcamento to
' work out discounts, surcharges and the grand total. Deleting and adding both reset the
' intervention form and rely on the status check in possuiandamento, with shared fields such as
' mStatus, vEnviarSMS, vCelularCliente and vCondicaoPadraoCliente carrying state between handlers.
Imports System.Text
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports WebEye.Controls.WinForms.WebCameraControl

Partial Public Class frmOrcamentoServicoRapido
    Inherits Form

    Private Sub lblCodCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCodCliente.TextChanged
        ' Non-numeric text and "0" are ignored, so clearing the label (as done below when the
        ' client is not found) re-fires this handler harmlessly instead of looping.
        If Not IsNumeric(lblCodCliente.Text.Trim) Then Exit Sub
        If lblCodCliente.Text.Trim = "0" Then Exit Sub
        Dim oclnCliente As New clnclientes
        oclnCliente.codcliente = lblCodCliente.Text
        ' Name and phone are blanked before buscar, so an empty name afterwards means no client
        ' was found and the previous client's phone cannot linger.
        oclnCliente.nomerazao = ""
        vCelularCliente = ""
        oclnCliente.buscar()
        lblchave.Text = ""
        If Not oclnCliente.nomerazao.Trim = "" Then
            lblchave.Text = oclnCliente.chaveacessoos
            vEnviarSMS = oclnCliente.enviartwitter
            ' Keeps digits only by removing parentheses, hyphens and spaces, e.g. "(11) 9876-5432"
            ' becomes "1198765432".
            vCelularCliente = Replace(Replace(Replace(Replace(oclnCliente.telefonecelular, "(", ""), ")", ""), "-", ""), " ", "")
            ' SMS sending is forced off whenever the client has no phone left after stripping.
            If vCelularCliente = "" Then vEnviarSMS = False
            ' A null or zero condition leaves the payment-condition fields as they were; only a
            ' non-zero one is applied or, if BuscaDescricao returns False, cleared.
            If Not IsDBNull(oclnCliente.codcondicoespgto) Then
                If oclnCliente.codcondicoespgto <> 0 Then
                    If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", oclnCliente.codcondicoespgto, "descricao") Then
                        lblCodCondicaoPg.Text = oclnCliente.codcondicoespgto
                        vCondicaoPadraoCliente = oclnCliente.codcondicoespgto
                    Else
                        lblCodCondicaoPg.Text = ""
                        cboCodCondicaoPagamento.Text = ""
                        vCondicaoPadraoCliente = 0
                    End If
                End If
            End If
            ' Runs for every client found, after vCondicaoPadraoCliente has been set or reset
            ' above.
            buscaCondPadrao()
        Else
            ' An unknown code is erased; the re-fired event stops at the IsNumeric guard.
            lblCodCliente.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Same guard as the client handler, so limpaFormIntervencao clearing this label does not
    ''' trigger a lookup.
    ''' </summary>
    Private Sub lblidosintervencoes_TextChanged(sender As Object, e As EventArgs) Handles lblidosintervencoes.TextChanged
        If Not IsNumeric(lblidosintervencoes.Text.Trim) Then Exit Sub
        If lblidosintervencoes.Text.Trim = "0" Then Exit Sub
        Dim intervencao As New clnOsintervencoes
        intervencao.idos = lblidosintervencoes.Text
        intervencao.Buscar("idosintervencoes", lblidosintervencoes.Text)
        ' Only a found intervention fills the fields and enables product search and add; otherwise
        ' those three controls are disabled and the fields keep their text.
        If intervencao.NumRegistros > 0 Then
            If BuscaDescricao(cbocodtecnico, "tbusuario", "codusuario", intervencao.codtecnico, "usuario") Then
                lblcodtecnico.Text = intervencao.codtecnico
            Else
                lblcodtecnico.Text = "xx"
                cbocodtecnico.Text = ""
            End If
            mskdata.Text = intervencao.data
            txtdescsolucao.Text = intervencao.descsolucao.Trim()
            ' Shown with two decimals in the form's comma-decimal style.
            mskValor.Text = FormatNumber(intervencao.valor, 2)
            cboIdDefeito.Text = intervencao.descdefeitoconstatado
            lblIdDefeito.Text = intervencao.iddefeitoconstatado
            txtPesquisaProduto.Enabled = True
            btnPesquisaProduto.Enabled = True
            btnAdicionaProduto.Enabled = True
            ' Refreshing the grid also recalculates all totals through CalculaValorTotal.
            AtualizaGridProdutos(dtvProdutos)
        Else
            txtPesquisaProduto.Enabled = False
            btnPesquisaProduto.Enabled = False
            btnAdicionaProduto.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The grid's Name picks the scope: "dtvProdutosGeral" lists parts of every intervention of the
    ''' order in txtCodigo, any other grid lists parts of the single intervention in
    ''' lblidosintervencoes. A missing key empties the grid and returns before totals are
    ''' recalculated.
    ''' </summary>
    Private Sub AtualizaGridProdutos(ByVal pGrid As DataGridView)
        If lblidosintervencoes.Text.Trim = "" And pGrid.Name <> "dtvProdutosGeral" Then
            pGrid.Rows.Clear()
            pGrid.Refresh()
            Exit Sub
        End If
        If txtCodigo.Text.Trim = "" And pGrid.Name = "dtvProdutosGeral" Then
            pGrid.Rows.Clear()
            pGrid.Refresh()
            Exit Sub
        End If

        Dim dataset0 As New DataSet
        Dim oDados As New clsDados
        Dim sSQL As New StringBuilder

        If pGrid.Name = "dtvProdutosGeral" Then
            ' Row total is qtd × (unitario − desconto), so desconto is per unit: qtd 2, unitario
            ' 10,00, desconto 1,50 gives 17,00.
            sSQL.Append("Select a.item, a.qtd, a.codproduto, a.sucata, b.foto01, d.idos, c.sigla as und, b.descricao as descricao, b.descricaoamp, b.undvenda, b.codigodebarras, a.desconto, a.unitario, (a.qtd * (a.unitario - a.desconto)) as total ")
            sSQL.Append(" From cat.tborcamentosservprod as a ")
            sSQL.Append(" inner join cat.tbosintervencoes as d on a.idosintervencoes =  d.idosintervencoes ")
            sSQL.Append(" left join cat.tbunidades as c on a.codund = c.codunidade ")
            sSQL.Append(" inner join cat.tbprodutos as b on a.codproduto =  b.codproduto ")
            ' The join to the interventions table is what lets the parts be filtered by order
            ' rather than by intervention.
            sSQL.Append("where d.idos = " & CLng(txtCodigo.Text) & " order by item")
        Else
            sSQL.Append("Select a.item, a.qtd, a.codproduto,  a.sucata, b.foto01, c.sigla as und, b.descricao as descricao, b.descricaoamp, b.undvenda, b.codigodebarras, a.desconto, a.unitario, (a.qtd * (a.unitario - a.desconto)) as total ")
            sSQL.Append(" From cat.tborcamentosservprod as a ")
            sSQL.Append(" left join cat.tbunidades as c on a.codund = c.codunidade ")
            sSQL.Append(" inner join cat.tbprodutos as b on a.codproduto =  b.codproduto ")
            ' Reaching the Else branch means the intervention id is present but txtCodigo is
            ' empty, and the query then filters on the fixed id 999999.
            If txtCodigo.Text.Trim <> "" And lblidosintervencoes.Text.Trim <> "" Then
                sSQL.Append("where a.idosintervencoes = " & CLng(lblidosintervencoes.Text) & " order by item")
            Else
                sSQL.Append("where a.idosintervencoes = 999999 order by item")
            End If
        End If

        dataset0 = oDados.RetornarDataSet(sSQL.ToString)
        pGrid.Rows.Clear()
        For i As Integer = 0 To dataset0.Tables(0).Rows.Count - 1
            ' Values are added positionally, so this order must match the grid's column order;
            ' idos, selected only for the general grid, is not shown.
            pGrid.Rows.Add(dataset0.Tables(0).Rows(i).Item("item").ToString, dataset0.Tables(0).Rows(i).Item("descricao").ToString, dataset0.Tables(0).Rows(i).Item("qtd").ToString, dataset0.Tables(0).Rows(i).Item("und").ToString, FormatNumber(dataset0.Tables(0).Rows(i).Item("unitario").ToString, 2), FormatNumber(dataset0.Tables(0).Rows(i).Item("total").ToString, 2), dataset0.Tables(0).Rows(i).Item("codproduto").ToString, dataset0.Tables(0).Rows(i).Item("codigodebarras").ToString, dataset0.Tables(0).Rows(i).Item("descricaoamp").ToString, dataset0.Tables(0).Rows(i).Item("undvenda").ToString, dataset0.Tables(0).Rows(i).Item("sucata"), dataset0.Tables(0).Rows(i).Item("foto01"))
        Next
        pGrid.Refresh()
        ' Totals are read again from the database, not summed from the grid rows.
        CalculaValorTotal()
        dataset0 = Nothing
    End Sub

    ''' <summary>
    ''' Both sums cover the whole order in txtCodigo, whichever grid was refreshed. SQL SUM returns
    ''' one row holding NULL when nothing matches, which is why the null check yields "0,00".
    ''' </summary>
    Public Sub CalculaValorTotal()
        Dim sSQL As New StringBuilder
        Dim dataset1 As New DataSet
        Dim oDados1 As New clsDados

        If txtCodigo.Text.Trim <> "" Then
            sSQL.Remove(0, sSQL.Length)
            '-----	SERVCICOS
            sSQL.Append("Select sum(a.valor) as total ")
            sSQL.Append(" From cat.tbosintervencoes as a ")
            sSQL.Append("where a.idos = " & CLng(txtCodigo.Text) & "")
            dataset1 = oDados1.RetornarDataSet(sSQL.ToString)
            If dataset1.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(dataset1.Tables(0).Rows(0).Item("total")) Then
                    lblValorServicos.Text = FormatNumber(dataset1.Tables(0).Rows(0).Item("total"), 2)
                Else
                    lblValorServicos.Text = "0,00"
                End If
            End If

            ' The builder is emptied so the parts query does not get appended to the services
            ' query.
            sSQL.Remove(0, sSQL.Length)
            '-----	PECAS ETC.
            sSQL.Append("Select sum((a.qtd * (a.unitario - a.desconto))) as total ")
            sSQL.Append(" From cat.tborcamentosservprod as a ")
            sSQL.Append(" inner join cat.tbosintervencoes as b on a.idosintervencoes =  b.idosintervencoes ")
            ' Parts are reached through their interventions, so every intervention of the order is
            ' included.
            sSQL.Append("where b.idos = " & CLng(txtCodigo.Text) & "")
            dataset1 = oDados1.RetornarDataSet(sSQL.ToString)
            If dataset1.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(dataset1.Tables(0).Rows(0).Item("total")) Then
                    lblValorPecas.Text = FormatNumber(dataset1.Tables(0).Rows(0).Item("total"), 2)
                Else
                    lblValorPecas.Text = "0,00"
                End If
            End If
        Else
            ' With no order code both bases are zero and the total collapses to the adjustments
            ' alone.
            lblValorServicos.Text = "0,00"
            lblValorPecas.Text = "0,00"
        End If
        ' True makes the stored percentages drive the money fields, so changing the base rescales
        ' discounts and surcharges.
        AtualizaValorOrcamento(True)
    End Sub

    ''' <summary>
    ''' The four percentage labels are not reset here, so a later AtualizaValorOrcamento(True)
    ''' applies them again.
    ''' </summary>
    Private Sub limpaTotais()
        lblTotalOrcamento.Text = "0,00"
        lblValorServicos.Text = "0,00"
        lblValorPecas.Text = "0,00"
        mskDescontoPg.Text = "0,00"
        mskAcrescimoPg.Text = "0,00"
        mskDescontoServ.Text = "0,00"
        mskAcrescimoServ.Text = "0,00"
        mskPrazoPgDias.Text = ""
        lblTotalGeral.Text = "0,00"
        cboCodCondicaoPagamento.Text = ""
        lblCodCondicaoPg.Text = ""
        lblPrazoMaximoPg.Text = ""
        lbladiantamento.Text = "0,00"
    End Sub

    Private Sub AtualizaValorOrcamento(ByVal pUsarPercentual As Boolean)
        Dim vTotalGeral As Decimal = 0
        ' Prefixing "0" turns an empty label into 0; "0" & "12,50" parses as 12,50 under the
        ' comma-decimal culture the form's literals use.
        Dim vValorServicos As Decimal = CDec("0" & lblValorServicos.Text)
        Dim vValorPecas As Decimal = CDec("0" & lblValorPecas.Text)

        vTotalGeral = vValorServicos + vValorPecas
        lblTotalOrcamento.Text = FormatNumber(vTotalGeral, 2)

        Dim vRealDescPecas As Decimal
        Dim vRealAcresPecas As Decimal
        Dim vRealDescSvcs As Decimal
        Dim vRealAcresSvcs As Decimal

        ' Percent to money: parts 200,00 with 10% discount puts 20,00 in mskDescontoPg.
        If pUsarPercentual Then
            Dim vPercDescPecas As Decimal = CDec("0" & lblPercDescontoPg.Text)
            Dim vPercAcresPecas As Decimal = CDec("0" & lblPercAcrescimoPg.Text)
            Dim vPercDescSvcs As Decimal = CDec("0" & lblPercDescontoServ.Text)
            Dim vPercAcresSvcs As Decimal = CDec("0" & lblPercAcrescimoServ.Text)

            vRealDescPecas = vValorPecas * (vPercDescPecas / 100)
            vRealAcresPecas = vValorPecas * (vPercAcresPecas / 100)
            vRealDescSvcs = vValorServicos * (vPercDescSvcs / 100)
            vRealAcresSvcs = vValorServicos * (vPercAcresSvcs / 100)
            'Valor produtos
            mskAcrescimoPg.Text = FormatNumber(vRealAcresPecas, 2)
            mskDescontoPg.Text = FormatNumber(vRealDescPecas, 2)
            'Valor das serviços
            mskAcrescimoServ.Text = FormatNumber(vRealAcresSvcs, 2)
            mskDescontoServ.Text = FormatNumber(vRealDescSvcs, 2)
        Else
            Dim vPercDescPecas As Decimal = 0
            Dim vPercAcresPecas As Decimal = 0
            Dim vPercDescSvcs As Decimal = 0
            Dim vPercAcresSvcs As Decimal = 0

            If vValorPecas > 0 Then
                If Val(mskDescontoPg.Text) > 0 Then
                    vPercDescPecas = (CDec(FormatNumber(mskDescontoPg.Text, 2)) * 100) / vValorPecas
                End If

                If Val(mskAcrescimoPg.Text) > 0 Then
                    vPercAcresPecas = (CDec(FormatNumber(mskAcrescimoPg.Text, 2)) * 100) / vValorPecas
                End If
            End If

            If vValorServicos > 0 Then
                If Val(mskDescontoServ.Text) > 0 Then
                    vPercDescSvcs = (CDec(FormatNumber(mskDescontoServ.Text, 2)) * 100) / vValorServicos
                End If

                If Val(mskAcrescimoServ.Text) > 0 Then
                    vPercAcresSvcs = (CDec(FormatNumber(mskAcrescimoServ.Text, 2)) * 100) / vValorServicos
                End If
            End If

            ' Money values are recomputed from the unrounded percentages, so they equal the typed
            ' amounts before display formatting.
            vRealDescPecas = vValorPecas * (vPercDescPecas / 100)
            vRealAcresPecas = vValorPecas * (vPercAcresPecas / 100)
            vRealDescSvcs = vValorServicos * (vPercDescSvcs / 100)
            vRealAcresSvcs = vValorServicos * (vPercAcresSvcs / 100)

            lblPercDescontoPg.Text = FormatNumber(vPercDescPecas, 2)
            lblPercAcrescimoPg.Text = FormatNumber(vPercAcresPecas, 2)
            lblPercDescontoServ.Text = FormatNumber(vPercDescSvcs, 2)
            lblPercAcrescimoServ.Text = FormatNumber(vPercAcresSvcs, 2)
        End If


            ' Base plus surcharges minus discounts: services 100, parts 200, parts discount 20 and
            ' services surcharge 5 give 285,00.
            vTotalGeral = (vTotalGeral + vRealAcresPecas + vRealAcresSvcs) - (vRealDescPecas + vRealDescSvcs)
            lblTotalGeral.Text = FormatNumber(vTotalGeral, 2)
    End Sub

    ''' <summary>
    ''' Alterar, Excluir and Imprimir are enabled only while a quote id is present.
    ''' </summary>
    Private Sub lblIdOrcamento_TextChanged(sender As Object, e As EventArgs) Handles lblIdOrcamento.TextChanged
        If lblIdOrcamento.Text.Trim <> "" Then
            cmdAlterar.Enabled = True
        Else
            cmdAlterar.Enabled = False
        End If
        cmdExcluir.Enabled = cmdAlterar.Enabled
        btnImprimir.Enabled = cmdAlterar.Enabled
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        ' The checks run in order: permission, existing quote, order status, then user
        ' confirmation; any failure leaves the data untouched.
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        If lblIdOrcamento.Text.Trim = "" Then
            MsgBox("Não existe orçamento para excluir", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        If possuiandamento() Then Exit Sub

        If MsgBox("Confirma a exclusão desse orçamento?" & vbCr & "As intervenções serão excluídas também!!", MsgBoxStyle.YesNo, "Excluir Orçamento " & lblIdOrcamento.Text) <> MsgBoxResult.Yes Then Exit Sub

        Dim oOrcamentoPrincipal As New clnOrcamentosserv

        Try
            oOrcamentoPrincipal.idorcamentoserv = lblIdOrcamento.Text
            oOrcamentoPrincipal.Excluir()
            ' The log records the order number from txtCodigo, not the quote id.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "ORÇAMENTO DE SERVIÇOS P/ O.S.", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
            LimpaItem()
            limpaFormIntervencao()
            ' limpaFormIntervencao has just emptied the intervention id, so this only clears the
            ' grid without recalculating.
            AtualizaGridProdutos(dtvProdutos)
            limpaTotais()
            ' Clearing the id turns Gravar off too; it stays on, as for an order without a quote,
            ' so the next service saved makes a new quote.
            lblIdOrcamento.Text = ""
            cmdAlterar.Enabled = True
            MsgBox("Oçamento excluído com sucesso", MsgBoxStyle.Information, Me.Text)
            cbocodtecnico.Focus()
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar excluir o orçamento" & vbCr & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub


    ''' <summary>
    ''' Resets the product entry fields to their zero values and returns focus to the product search
    ''' box.
    ''' </summary>
    Private Sub LimpaItem()
        lblCodigoProduto.Text = ""
        lblDescricaoProduto.Text = ""
        lblDescricaoDetalhada.Text = ""
        lblEan.Text = ""
        mskUnitarioProduto.Text = "0,00"
        mskQtdProduto.Text = "0,00"
        chksucata.Checked = False

        txtPesquisaProduto.Text = ""
        txtPesquisaProduto.Focus()
    End Sub

    ''' <summary>
    ''' Reads parameter record 1; a default technician code of 0 or less leaves the technician
    ''' fields untouched, and the name is filled only if that user exists.
    ''' </summary>
    Private Sub buscaTecnicoPadrao()
        Dim oParametro As New clnParametros
        oParametro.Buscar("idparametro", 1)
        If oParametro.codtecnicopadrao > 0 Then
            lblcodtecnico.Text = oParametro.codtecnicopadrao
            Dim oUsuario As New clnUsuario
            oUsuario.Buscar("codusuario", oParametro.codtecnicopadrao)
            If oUsuario.NumRegistros > 0 Then
                cbocodtecnico.Text = oUsuario.usuario
            End If
            oUsuario = Nothing
        End If
        oParametro = Nothing
    End Sub

    ''' <summary>
    ''' Order of steps: a numeric order code, a status that still allows edits, a cleared form, then
    ''' the default technician.
    ''' </summary>
    Private Sub NovaIntervencao_Click()
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If possuiandamento() Then Exit Sub
        limpaFormIntervencao()
        buscaTecnicoPadrao()
        txtIdCodServico.Focus()
    End Sub

    ''' <summary>
    ''' mStatus holds a numeric status text; values above 4 block edits with a message ("5" blocks,
    ''' "4" passes), and an empty status never blocks.
    ''' </summary>
    Private Function possuiandamento() As Boolean
        If Not mStatus = "" Then
            If CInt(mStatus) > 4 Then
                MsgBox("Não é possível alterar Orçamento de Serviços após ele ter sido aprovado." & vbCr & "A O.S. apresenta status: " & lblStatus.Text.Trim, MsgBoxStyle.Information, Me.Text)
                possuiandamento = True
            Else
                possuiandamento = False
            End If
        Else
            possuiandamento = False
        End If
    End Function

    ''' <summary>
    ''' Clearing lblidosintervencoes fires its TextChanged, which exits at its guard, so the product
    ''' controls are disabled explicitly here.
    ''' </summary>
    Private Sub limpaFormIntervencao()
        mskdata.Text = ""
        mskValor.Text = "0,00"
        txtdescsolucao.Text = ""
        cboIdDefeito.Text = ""
        lblcodtecnico.Text = ""
        lblIdDefeito.Text = ""
        cbocodtecnico.Text = ""
        lblidosintervencoes.Text = ""

        txtPesquisaProduto.Enabled = False
        btnPesquisaProduto.Enabled = False
        btnAdicionaProduto.Enabled = False
        txtIdCodServico.Text = ""
    End Sub

    Private Sub BtnAdicionaProduto_Click(sender As Object, e As EventArgs) Handles btnAdicionaProduto.Click
        ' Parts are inserted only when both the standard service code and the intervention id are
        ' numeric; either way the form is cleared and the quote saved afterwards.
        If IsNumeric(txtIdCodServico.Text) And IsNumeric(lblidosintervencoes.Text) Then

            '----------------------------------------------------------------------------------
            '		INIDICO DA INSERÇÃO AUTOMÁTICA DO PRODUTO NO ORÇAMENTO DE PEÇAS QUANDO SE 
            '               INCLUI UMA INTERVENÇÃO PARA SERVIÇO COMPLETO NA OS
            '
            '-----------------------------------------------------------------------------------
            Dim ocleCodserv As New clnCodserv

            ocleCodserv.Buscar("idcodserv", txtIdCodServico.Text)


            If ocleCodserv.NumRegistros > 0 Then
                Dim x As Integer
                Dim dsCodservPecas As DataSet
                Dim oclnOsProdutos As clnOrcamentosservprods
                Dim ocleCodServpecas As New clnCodservpecas
                Dim vValor As Double = 0
                Dim vUndvenda As Integer = 0
                Dim vitem As Integer = 0

                ' Each row lists one product and quantity belonging to the standard service.
                dsCodservPecas = ocleCodServpecas.PesquisarGrid("idcodserv", "=", CStr(ocleCodserv.idcodserv), "System.Integer")

                For x = 0 To dsCodservPecas.Tables(0).Rows.Count - 1


                    vValor = 0
                    vUndvenda = 0
                    Dim oPro As New clnprodutos

                    oPro.buscaProduto("codproduto", "=", dsCodservPecas.Tables(0).Rows(x).Item("codproduto").ToString)
                    ' Price and unit come from the product record at insertion time; a null value
                    ' falls back to 0.
                    If Not IsDBNull(oPro.precodevenda) Then vValor = oPro.precodevenda
                    If Not IsDBNull(oPro.undvenda) Then vUndvenda = oPro.undvenda
                    oPro = Nothing

                    oclnOsProdutos = New clnOrcamentosservprods
                    vitem = 0
                    oclnOsProdutos.idosintervencoes = lblidosintervencoes.Text
                    ' BuscarCod is asked again for each row, after the previous row has been
                    ' saved, so every part gets its own item number within the intervention.
                    vitem = oclnOsProdutos.BuscarCod
                    oclnOsProdutos.item = vitem
                    oclnOsProdutos.codproduto = dsCodservPecas.Tables(0).Rows(x).Item("codproduto").ToString
                    ' The "0" prefix turns an empty quantity into 0.
                    oclnOsProdutos.qtd = "0" & dsCodservPecas.Tables(0).Rows(x).Item("qtd").ToString
                    oclnOsProdutos.desconto = "0"
                    oclnOsProdutos.unitario = vValor
                    oclnOsProdutos.codund = vUndvenda
                    oclnOsProdutos.sucata = 0
                    oclnOsProdutos.estoquereservado = True
                    Try
                        oclnOsProdutos.Gravar()
                        ' The logged id is the number BuscarCod returns after the save minus one,
                        ' raised to 1 when that gives 0.
                        Dim vID As Integer = oclnOsProdutos.BuscarCod - 1
                        If vID = 0 Then vID = 1
                        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "PEÇAS NO ORÇAMENTO (INTERVENÇÃO TÉCNICA)", vID, vdadosoriginais, vdadosatuais, "tborcamentosserv")
                    Catch ex As Exception
                        ' A failed part stops the loop and skips the quote creation and save
                        ' below; parts saved before the failure remain.
                        MsgBox("Ocorreu erro ao tentar gravar o item: " & vitem & ex.Message)
                        LimparForm(GroupBox1)
                        Exit Sub

                    End Try
                Next

            Else
                MsgBox("Código de Serviço padrão não existe", MsgBoxStyle.Information, Me.Text)
            End If

            ocleCodserv = Nothing
        End If

        ' Runs whether or not parts were inserted, so the next intervention starts from an empty
        ' form.
        limpaFormIntervencao()

        ' The quote header is created only once per order, from the current labels; inclusion and
        ' validity dates are both today, and "0" & the condition code makes an empty code 0.
        If lblIdOrcamento.Text.Trim = "" Then
            '-------  INSERE ORÇAMENTO DE SERVIÇOS
            Dim oOrcamentoPrincipal As New clnOrcamentosserv
            oOrcamentoPrincipal.idos = txtCodigo.Text
            oOrcamentoPrincipal.acrescimopercpro = lblPercAcrescimoPg.Text
            oOrcamentoPrincipal.acrescimopercserv = lblPercAcrescimoServ.Text
            oOrcamentoPrincipal.acrescimorealprod = mskAcrescimoPg.Text
            oOrcamentoPrincipal.acrescimorealserv = mskAcrescimoServ.Text
            oOrcamentoPrincipal.descontopercprod = lblPercDescontoPg.Text
            oOrcamentoPrincipal.descontopercserv = lblPercDescontoServ.Text
            oOrcamentoPrincipal.descontorealprod = mskDescontoPg.Text
            oOrcamentoPrincipal.descontorealserv = mskDescontoServ.Text
            oOrcamentoPrincipal.codcondicaopg = "0" & lblCodCondicaoPg.Text
            oOrcamentoPrincipal.datainclusao = Date.Today
            oOrcamentoPrincipal.validade = Date.Today
            oOrcamentoPrincipal.valorservicos = lblValorServicos.Text
            oOrcamentoPrincipal.valorprodutos = lblValorPecas.Text
            oOrcamentoPrincipal.concluso = chkConcluso.Checked
            Try
                oOrcamentoPrincipal.Gravar()
            Catch ex As Exception
                MsgBox("Ocorreu um erro ao tentar incluir o orçamento: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
                ' Exiting here also skips buscaCondPadrao and gravarOrcamento.
                Exit Sub
            End Try
            '-------------------------------------------------------
        End If
        '----------------------------BUSCA CONDIÇÃO DE PAGAMENTO PADRÃO NO CADASTRO DE CLIENTES-----------
        buscaCondPadrao()

        ' Runs after buscaCondPadrao, so it sees the payment condition as that call leaves it.
        gravarOrcamento()
    End Sub

End Class
