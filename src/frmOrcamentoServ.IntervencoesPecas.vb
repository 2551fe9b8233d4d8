Imports System.Text

Partial Public Class frmOrcamentoServ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order's status as text from statusdaos; possuiandamento blocks changes when it is above
    ''' 4, and it stays empty, letting changes through, until an order is loaded.
    ''' </summary>
    Private mStatus As String = ""
    ''' <summary>
    ''' Snapshot of the TabPage3 fields, taken at the end of carregaDados and passed to gravaLog as
    ''' the data before each change.
    ''' </summary>
    Private vdadosoriginais As Array
    ''' <summary>
    ''' Passed to every gravaLog call in this form together with vdadosoriginais.
    ''' </summary>
    Private vdadosatuais As Array
    ''' <summary>
    ''' True only when the customer has enviartwitter set and a mobile number is left after
    ''' cleaning; recomputed on each customer change.
    ''' </summary>
    Private vEnviarSMS As Boolean
    ''' <summary>
    ''' The customer's mobile with brackets, dashes and spaces removed, e.g. "(11) 2345-6789"
    ''' becomes "1123456789".
    ''' </summary>
    Private vCelularCliente As String = ""
    Private vEmailCliente As String = ""
    Private vDeslocaMouse As Point

#Region "Carga"

    ''' <summary>
    ''' The lookup combos are filled before any order is loaded, because carregaDados and the field
    ''' handlers pass them to BuscaDescricao.
    ''' </summary>
    Private Sub frmOrcamentoServ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        dtvIntervencoes.ForeColor = Color.Black
        dtvProdutos.ForeColor = Color.Black
        btnLog.Visible = (vAdmin = "3")
        EncheCombo(cbocodtecnico, "tbusuario", "codusuario", 0, 1)
        ' Filled for no equipment type here; carregaDados fills it again for the equipment type of
        ' the order.
        PopulaComboDefeito(cboIdDefeito, "")
        EncheCombo(cboIdCausa, "tbcausas", "descricao", 0, 1)
        EncheCombo(cboIdSolucao, "tbsolucoes", "descricao", 0, 1)
        ' Only payment conditions whose aplicavela is not '2' are offered for the quote.
        EncheComboCondicao(cboCodCondicaoPagamento, "tbcondicoespgto", "descricao", 0, 1, "aplicavela", "<>", "'2'")
        EncheCombo(cbostatus, "tbstatus", "idstatus", 0, 1)
        ' Opened while the order form is open, the quote is that of the order shown there.
        For Each vForm As Form In MDIMenuPrinMileRo.MdiChildren
            If vForm.Name = "frmOrdemServico" Then
                If IsNumeric(frmOrdemServico.txtCodigo.Text) Then txtCodigo.Text = frmOrdemServico.txtCodigo.Text
            End If
        Next
        ' Without an order number, focus goes to txtCodigo so the user can type one.
        If IsNumeric(txtCodigo.Text) Then
            carregaDados()
        Else
            txtCodigo.Focus()
        End If
    End Sub

    ''' <summary>The order in txtCodigo (customer, equipment, defect, status) and its quote with interventions, parts and values.</summary>
    Private Sub carregaDados()
        Dim vOs As New clnOs
        vOs.Buscar("idos", CInt(txtCodigo.Text))
        ' An unknown order clears txtCodigo and stops, leaving the rest of the form as it was.
        If vOs.NumRegistros = 0 Then
            MsgBox("Ordem de serviço não cadastrada" & vbCr & "Cadastre uma OS antes de realizar o orçamento", MsgBoxStyle.Information, Me.Text)
            txtCodigo.Text = ""
            Exit Sub
        End If
        ' Once the order is loaded, its number changes only through Cancelar.
        txtCodigo.Enabled = False
        ' Setting the customer code fires lblCodCliente_TextChanged, which loads name, contacts
        ' and the customer's default payment condition; a saved quote then replaces that condition
        ' further down.
        lblCodCliente.Text = vOs.codcliente
        lblnomecontato.Text = vOs.nomecontato
        ' Kept raw for possuiandamento; the label below shows the readable status instead.
        mStatus = vOs.statusdaos
        lblStatus.Text = RetornaStatusOs(vOs.statusdaos, vOs.aprovado, vOs.entregarnocampo, vOs.dataconclusao, True, vOs.dataentrega, 0)
        lbldefeitoinformado.Text = vOs.descdefeito.Trim
        lblgarantia.Visible = vOs.garantiaos
        lbladiantamento.Text = FormatNumber(vOs.adiantamento, 2)
        ' lblidstatus is written only when the status id is found in tbstatus; otherwise this
        ' method leaves it unchanged.
        If BuscaDescricao(cbostatus, "tbstatus", "idstatus", vOs.idstatus, "descricao") Then lblidstatus.Text = vOs.idstatus
        Dim vTipo As New clnTipoEquipamento
        vTipo.Buscar("codtipoequipamento", vOs.codtipoequipamento)
        ' Trim removes only the outer spaces left by empty parts; an empty brand between type and
        ' serial still leaves two spaces inside, e.g. "TV  123".
        LblEquipamento.Text = (vTipo.descricao & " " & vOs.descmarca & " " & vOs.nrserie).Trim
        lblvalor_hora.Text = FormatNumber(vTipo.valor_hora, 2)
        PopulaComboDefeito(cboIdDefeito, vOs.codtipoequipamento)
        ' The quote fields are reset before the search, so an order without a saved quote does not
        ' show the previous order's quote id or check boxes.
        limpaTotais()
        lblIdOrcamento.Text = ""
        chkConcluso.Checked = False
        chkaprovado.Checked = False
        Dim vOrc As New clnOrcamentosserv
        ' The quote is looked up by the order's id, not by its own id.
        vOrc.Buscar("idos", CInt(txtCodigo.Text))
        If vOrc.NumRegistros > 0 Then
            lblIdOrcamento.Text = vOrc.idorcamentoserv
            ' The condition is set before the saved values, which replace the ones it gives.
            If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", vOrc.codcondicaopg, "descricao") Then lblCodCondicaoPg.Text = vOrc.codcondicaopg
            mskPrazoPgDias.Text = vOrc.prazopgdias
            ' A due date in 1900 or earlier counts as unset, and the label is not written.
            If Year(vOrc.vencimento) > 1900 Then lblPrazoMaximoPg.Text = vOrc.vencimento.ToShortDateString
            ' Surcharges and discounts are stored apart for products and services, with their
            ' combined values in acrescimoreal and descontoreal.
            mskAcrescimoPg.Text = FormatNumber(vOrc.acrescimorealprod, 2)
            mskAcrescimoServ.Text = FormatNumber(vOrc.acrescimorealserv, 2)
            mskDescontoPg.Text = FormatNumber(vOrc.descontorealprod, 2)
            mskDescontoServ.Text = FormatNumber(vOrc.descontorealserv, 2)
            lblAcrescimoReal.Text = FormatNumber(vOrc.acrescimoreal, 2)
            lblDescontoReal.Text = FormatNumber(vOrc.descontoreal, 2)
            chkConcluso.Checked = vOrc.concluso
            chkaprovado.Checked = vOrc.aprovado
        End If
        ' The intervention fields are cleared and the grid and totals reloaded before the
        ' snapshot, so vdadosoriginais holds the form exactly as loaded.
        limpaFormIntervencao()
        AtualizaGridIntervencoes()
        vdadosoriginais = dadosatuais(TabPage3)
    End Sub

    ''' <summary>Refreshes mStatus from the saved status, which another form may have changed.</summary>
    Private Sub frmOrcamentoServ_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs each time the form is activated, one query per activation; an order that is no
        ' longer found leaves mStatus unchanged.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim vOs As New clnOs
        vOs.Buscar("idos", CInt(txtCodigo.Text))
        If vOs.NumRegistros > 0 Then mStatus = vOs.statusdaos
    End Sub

    ''' <summary>The customer: name, access key, mobile for SMS and the customer's default payment condition.</summary>
    Private Sub lblCodCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCodCliente.TextChanged
        ' Fires on every change of the label, including the one made by carregaDados; a blank or
        ' non-numeric code does nothing.
        If Not IsNumeric(lblCodCliente.Text.Trim) Then Exit Sub
        Dim vCliente As New clnclientes
        vCliente.codcliente = lblCodCliente.Text
        vCliente.buscar()
        lblNomeRazao.Text = vCliente.nomerazao.Trim
        lblchave.Text = vCliente.chaveacessoos
        vEmailCliente = vCliente.emailgeral
        vCelularCliente = Replace(Replace(Replace(Replace(vCliente.telefonecelular, "(", ""), ")", ""), "-", ""), " ", "")
        ' And evaluates both sides; SMS needs the customer's flag and a non-empty cleaned mobile.
        vEnviarSMS = vCliente.enviartwitter And vCelularCliente <> ""
        ' A customer condition of 0 means none, so the condition already shown is kept.
        If vCliente.codcondicoespgto <> 0 Then
            If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", vCliente.codcondicoespgto, "descricao") Then
                lblCodCondicaoPg.Text = vCliente.codcondicoespgto
                ' vCondicaoPadraoCliente is set only when the condition's description was found.
                vCondicaoPadraoCliente = vCliente.codcondicoespgto
            End If
        End If
    End Sub

    ''' <summary>The quote of an approved order (status above 4) cannot be changed.</summary>
    Private Function possuiandamento() As Boolean
        ' AndAlso keeps CInt away from an empty status; statuses up to 4 stay editable, so "4"
        ' passes and "5" is blocked with the message, and callers just exit on True.
        If mStatus <> "" AndAlso CInt(mStatus) > 4 Then
            MsgBox("Não é possível alterar Orçamento de Serviços após ele ter sido aprovado." & vbCr & "A O.S. apresenta status: " & lblStatus.Text.Trim, MsgBoxStyle.Information, Me.Text)
            Return True
        End If
        Return False
    End Function

#End Region

#Region "Intervenções"

    Private Sub AtualizaGridIntervencoes()
        ' The grid and the intervention combo are rebuilt together, so the combo offers the same
        ' ids the grid lists.
        dtvIntervencoes.Rows.Clear()
        cboidintervencao.Items.Clear()
        If IsNumeric(txtCodigo.Text) Then
            ' The left join keeps interventions whose technician is not found, with an empty
            ' technician name; rows come sorted by intervention id.
            Dim vds As DataSet = New clsDados().RetornarDataSet("select i.*, u.usuario as tecnico from cat.tbosintervencoes i left join cat.tbusuario u on u.codusuario = i.codtecnico " &
                                                                "where i.idos = @p0 order by i.idosintervencoes", CInt(txtCodigo.Text))
            For Each vLinha As DataRow In vds.Tables(0).Rows
                ' Values must follow the grid's column order; column 0 is the intervention id that
                ' the click and key handlers read back.
                dtvIntervencoes.Rows.Add(vLinha("idosintervencoes"), vLinha("tecnico").ToString, vLinha("tempogasto").ToString,
                                         If(IsDBNull(vLinha("data")), "", CDate(vLinha("data")).ToShortDateString), FormatNumber(vLinha("unitario"), 2),
                                         FormatNumber(vLinha("qtd"), 2), FormatNumber(vLinha("valor"), 2), vLinha("descdefeitoconstatado").ToString, vLinha("descsolucao").ToString)
                cboidintervencao.Items.Add(vLinha("idosintervencoes").ToString)
            Next
        End If
        ' Totals are recalculated even when no order is loaded.
        CalculaValorTotal()
    End Sub

    ''' <summary>
    ''' Puts the intervention fields in the state of a new intervention: date today, quantity 1,00
    ''' and values 0,00; the part grid and part fields are cleared too, since they belong to the
    ''' selected intervention.
    ''' </summary>
    Private Sub limpaFormIntervencao()
        ' An empty id is what makes Alterar and Remover refuse until an intervention is chosen
        ' again.
        lblidosintervencoes.Text = ""
        cbocodtecnico.Text = ""
        lblcodtecnico.Text = ""
        mskdata.Value = Date.Today
        mskhorarioinicio.Text = ""
        mskhorariofim.Text = ""
        msktempogasto.Text = ""
        txtIdCodServico.Text = ""
        cboIdDefeito.Text = ""
        lblIdDefeito.Text = ""
        cboIdCausa.Text = ""
        LblIdCausa.Text = ""
        cboIdSolucao.Text = ""
        lblIdSolucao.Text = ""
        txtdescsolucao.Text = ""
        txtobservacao.Text = ""
        chkpendente.Checked = False
        mskQtd.Text = "1,00"
        mskunitario.Text = "0,00"
        mskValor.Text = "0,00"
        lblcustoservico.Text = "0,00"
        ' Resetting the selection may fire SelectedIndexChanged, whose handler ignores the empty,
        ' non-numeric text.
        cboidintervencao.SelectedIndex = -1
        lblintervencao.Text = ""
        dtvProdutos.Rows.Clear()
        LimpaItem()
    End Sub

    ''' <summary>Shows the intervention chosen in the fields, and its parts on tab 2.</summary>
    Private Sub lblidosintervencoes_TextChanged(sender As Object, e As EventArgs) Handles lblidosintervencoes.TextChanged
        ' Fires only when the text really changes, so choosing the intervention already shown does
        ' not reload its fields.
        If Not IsNumeric(lblidosintervencoes.Text) Then Exit Sub
        Dim vInt As New clnOsintervencoes
        vInt.Buscar("idosintervencoes", CInt(lblidosintervencoes.Text))
        If vInt.NumRegistros = 0 Then Exit Sub
        lblcodtecnico.Text = vInt.codtecnico
        ' An unknown technician id blanks the combo, while lblcodtecnico keeps the id.
        If Not BuscaDescricao(cbocodtecnico, "tbusuario", "codusuario", vInt.codtecnico, "usuario") Then cbocodtecnico.Text = ""
        ' A date in 1900 or earlier is treated as unset and the date field keeps its value.
        If Year(vInt.data) > 1900 Then mskdata.Value = vInt.data
        mskhorarioinicio.Text = vInt.horarioinicio
        mskhorariofim.Text = vInt.horariofim
        msktempogasto.Text = vInt.tempogasto
        lblIdDefeito.Text = vInt.iddefeitoconstatado
        cboIdDefeito.Text = vInt.descdefeitoconstatado
        txtdescsolucao.Text = vInt.descsolucao.Trim
        chkpendente.Checked = vInt.pendente
        mskQtd.Text = FormatNumber(vInt.qtd, 2)
        mskunitario.Text = FormatNumber(vInt.unitario, 2)
        mskValor.Text = FormatNumber(vInt.valor, 2)
        ' Any handler that writes this same id back to the label raises no new TextChanged, since
        ' the text does not change.
        cboidintervencao.Text = lblidosintervencoes.Text
        lblintervencao.Text = vInt.descsolucao.Trim
        ' Loads only this intervention's parts into dtvProdutos.
        AtualizaGridProdutos(dtvProdutos)
    End Sub

    Private Sub intervencao_Click(sender As Object, e As DataGridViewCellEventArgs) Handles dtvIntervencoes.CellClick, dtvIntervencoes.CellContentClick
        ' Bound to both CellClick and CellContentClick, so a click on cell content writes the id
        ' twice; the second write changes nothing and fires no reload.
        If e.RowIndex >= 0 Then lblidosintervencoes.Text = dtvIntervencoes.Rows(e.RowIndex).Cells(0).Value.ToString
    End Sub

    ''' <summary>A double click goes to the intervention's parts.</summary>
    Private Sub dtvIntervencoes_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvIntervencoes.CellContentDoubleClick
        ' Header clicks come with row index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        lblidosintervencoes.Text = dtvIntervencoes.Rows(e.RowIndex).Cells(0).Value.ToString
        ' The parts of the intervention just chosen are on TabPage2.
        TabControl1.SelectedTab = TabPage2
    End Sub

    Private Sub dtvIntervencoes_KeyUp(sender As Object, e As KeyEventArgs) Handles dtvIntervencoes.KeyUp
        ' After arrow keys, the current row is the one the cursor moved to, and its id is
        ' selected.
        If dtvIntervencoes.CurrentRow IsNot Nothing Then lblidosintervencoes.Text = dtvIntervencoes.CurrentRow.Cells(0).Value.ToString
    End Sub

    Private Sub cboidintervencao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidintervencao.SelectedIndexChanged
        ' The numeric check skips the reset to index -1, whose text is empty.
        If IsNumeric(cboidintervencao.Text) Then lblidosintervencoes.Text = cboidintervencao.Text
    End Sub

    ''' <summary>The default technician of the parameters, for a new intervention.</summary>
    Private Sub buscaTecnicoPadrao()
        Dim oParametro As New clnParametros
        oParametro.Buscar("idparametro", 1)
        ' The default technician is used only when codtecnicopadrao is above 0; otherwise the
        ' technician fields stay blank from the clear before.
        If oParametro.codtecnicopadrao > 0 Then
            lblcodtecnico.Text = oParametro.codtecnicopadrao
            BuscaDescricao(cbocodtecnico, "tbusuario", "codusuario", oParametro.codtecnicopadrao, "usuario")
        End If
    End Sub

    Private Sub btnNovaIntervencao_Click(sender As Object, e As EventArgs) Handles btnNovaIntervencao.Click
        ' Needs a loaded order and an editable quote; the new intervention is only prepared on
        ' screen and is saved later by btnAdicionaInt.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If possuiandamento() Then Exit Sub
        limpaFormIntervencao()
        buscaTecnicoPadrao()
        txtIdCodServico.Focus()
    End Sub

    Private Function intervencaoValida() As Boolean
        ' Every missing field is collected into one message, each entry starting with a space and
        ' ending with a carriage return, instead of stopping at the first.
        Dim bErro As New StringBuilder
        If Not IsNumeric(txtCodigo.Text) Then bErro.Append(" Informe a OS").Append(Chr(13))
        If Not IsNumeric(lblcodtecnico.Text) Then bErro.Append(" O técnico responsável é obrigatório").Append(Chr(13))
        If txtdescsolucao.Text.Trim = "" Then bErro.Append(" A descrição do serviço é obrigatória").Append(Chr(13))
        ' Only numeric form is checked, so a value of 0,00 passes.
        If Not IsNumeric(mskValor.Text) Then bErro.Append(" O valor do serviço é obrigatório").Append(Chr(13))
        If bErro.ToString <> "" Then
            MsgBox(bErro.ToString, MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds the record from the fields without its own id; btnAlteraInt sets idosintervencoes for
    ''' an edit.
    ''' </summary>
    Private Function intervencaoDaTela() As clnOsintervencoes
        Dim vInt As New clnOsintervencoes
        vInt.idos = txtCodigo.Text
        vInt.codtecnico = lblcodtecnico.Text
        vInt.data = mskdata.Value.Date
        vInt.horarioinicio = mskhorarioinicio.Text
        vInt.horariofim = mskhorariofim.Text
        vInt.tempogasto = msktempogasto.Text
        ' Val gives 0 for an empty defect id.
        vInt.iddefeitoconstatado = Val(lblIdDefeito.Text)
        ' The defect description is cut to its first 200 characters.
        vInt.descdefeitoconstatado = Mid(cboIdDefeito.Text.Trim, 1, 200)
        vInt.descsolucao = txtdescsolucao.Text.Trim
        ' The "0" prefix makes an empty field parse as 0; "1,50" becomes "01,50", still 1.5 under
        ' a comma-decimal culture.
        vInt.qtd = CDec("0" & mskQtd.Text)
        vInt.unitario = CDec("0" & mskunitario.Text)
        vInt.valor = CDec("0" & mskValor.Text)
        vInt.pendente = chkpendente.Checked
        Return vInt
    End Function

    Private Sub btnAdicionaInt_Click(sender As Object, e As EventArgs) Handles btnAdicionaInt.Click
        ' Or evaluates both sides, so when changes are blocked the validation message can still
        ' appear after the status message.
        If possuiandamento() Or Not intervencaoValida() Then Exit Sub
        Try
            ' Gravar inserts the record; the log is then written against the order number with the
            ' quote's table name.
            intervencaoDaTela().Gravar()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "INTERVENÇÃO TÉCNICA NO ORÇAMENTO", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
        Catch ex As Exception
            ' On failure nothing is logged and the fields stay filled so the user can try again.
            MsgBox("Ocorreu erro ao tentar gravar a intervenção: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' After a save the fields are cleared, the grid and totals reloaded from the database, and
        ' then gravarOrcamento runs.
        limpaFormIntervencao()
        AtualizaGridIntervencoes()
        gravarOrcamento()
    End Sub

    Private Sub btnAlteraInt_Click(sender As Object, e As EventArgs) Handles btnAlteraInt.Click
        If Not IsNumeric(lblidosintervencoes.Text) Then
            MsgBox("Selecione a intervenção a alterar", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        ' Or evaluates both sides here too, so both messages may appear.
        If possuiandamento() Or Not intervencaoValida() Then Exit Sub
        Dim vInt As clnOsintervencoes = intervencaoDaTela()
        ' The id comes from the selected label, so the edit goes to the intervention last shown,
        ' not to the grid's current row.
        vInt.idosintervencoes = lblidosintervencoes.Text
        Try
            vInt.Editar()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "INTERVENÇÃO TÉCNICA NO ORÇAMENTO " & lblidosintervencoes.Text, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar alterar a intervenção: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        limpaFormIntervencao()
        AtualizaGridIntervencoes()
        gravarOrcamento()
    End Sub

    Private Sub btnRemoveInt_Click(sender As Object, e As EventArgs) Handles btnRemoveInt.Click
        If Not IsNumeric(lblidosintervencoes.Text) Then
            MsgBox("Selecione a intervenção a remover", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        If possuiandamento() Then Exit Sub
        ' The message warns that the intervention's parts are removed with it.
        If MsgBox("Confirma a exclusão da intervenção e das suas peças?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) <> MsgBoxResult.Yes Then Exit Sub
        Dim vInt As New clnOsintervencoes
        vInt.idosintervencoes = lblidosintervencoes.Text
        vInt.Excluir()
        ' Logged after Excluir with the id still in the label, before limpaFormIntervencao clears
        ' it.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "INTERVENÇÃO TÉCNICA NO ORÇAMENTO " & lblidosintervencoes.Text, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
        limpaFormIntervencao()
        AtualizaGridIntervencoes()
        gravarOrcamento()
    End Sub

    ''' <summary>The standard service (tbcodserv) brings its defect, cause, solution, average value and average time.</summary>
    Private Sub txtIdCodServico_LostFocus(sender As Object, e As EventArgs) Handles txtIdCodServico.LostFocus
        ' Restores the default field colour before any check.
        txtIdCodServico.BackColor = vCorPadraoCampo
        If Not IsNumeric(txtIdCodServico.Text) Then Exit Sub
        ' Pesquisar takes field, operator, value and type name; here it is an integer match on
        ' idcodserv.
        Dim vds As DataSet = New clnCodserv().Pesquisar("tbcodserv.idcodserv", "=", txtIdCodServico.Text, "System.Integer")
        ' An unknown code clears the box and leaves the other fields as they were.
        If vds.Tables(0).Rows.Count = 0 Then
            MsgBox("Código de Serviço padrão não existe", MsgBoxStyle.Information, Me.Text)
            txtIdCodServico.Text = ""
            Exit Sub
        End If
        Dim vLinha As DataRow = vds.Tables(0).Rows(0)
        cboIdDefeito.Text = vLinha("defeito").ToString
        ' The defect id is looked up by the description text just set.
        BuscaCodigoLabel(lblIdDefeito, "tbdefeitos", "descricao", cboIdDefeito.Text, "iddefeito")
        ' Cause and solution texts are set without looking up their ids here.
        cboIdCausa.Text = vLinha("causa").ToString
        cboIdSolucao.Text = vLinha("solucao").ToString
        ' A description already typed is kept.
        If txtdescsolucao.Text.Trim = "" Then txtdescsolucao.Text = vLinha("solucao").ToString
        msktempogasto.Text = vLinha("tempomediosolucao").ToString
        ' The average value becomes the unit price, and calculaValorServico multiplies it by the
        ' quantity, e.g. 2,00 × 45,00 = 90,00.
        mskunitario.Text = FormatNumber(vLinha("valormediosolucao"), 2)
        calculaValorServico()
    End Sub

    Private Sub calculaValorServico()
        ' Quantity times unit price, rounded for display to two decimals; an empty field counts as
        ' 0.
        mskValor.Text = FormatNumber(CDec("0" & mskQtd.Text) * CDec("0" & mskunitario.Text), 2)
    End Sub

    ''' <summary>The time spent (hh:mm) between the start and end given.</summary>
    Private Sub mskhorario_LostFocus(sender As Object, e As EventArgs) Handles mskhorarioinicio.LostFocus, mskhorariofim.LostFocus
        ' Both time masks share this handler; sender is an Object, so BackColor is reached by late
        ' binding.
        sender.BackColor = vCorPadraoCampo
        ' And evaluates both checks; both times must be valid before anything is computed.
        If IsDate(mskhorarioinicio.Text) And IsDate(mskhorariofim.Text) Then
            Dim vMinutos As Long = difTempo(mskhorarioinicio.Text, mskhorariofim.Text)
            ' A negative difference, end before start, leaves the time spent unchanged; e.g. 08:15
            ' to 10:05 is 110 minutes, shown as 01:50.
            If vMinutos >= 0 Then msktempogasto.Text = Format(vMinutos \ 60, "00") & ":" & Format(vMinutos Mod 60, "00")
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The search form is shown modal for TBCODSERV; afterwards the LostFocus handler is called
        ' directly to load the code now in txtIdCodServico.
        FrmConsulta.Tag = "TBCODSERV"
        FrmConsulta.Owner = Me
        FrmConsulta.ShowDialog()
        txtIdCodServico_LostFocus(sender, e)
    End Sub

    ''' <summary>The defect reported at check-in becomes the defect found.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        cboIdDefeito.Text = lbldefeitoinformado.Text
        ' If the reported text matches no tbdefeitos description, the text stays but its id is
        ' cleared.
        If Not BuscaCodigoLabel(lblIdDefeito, "tbdefeitos", "descricao", cboIdDefeito.Text, "iddefeito") Then lblIdDefeito.Text = ""
    End Sub

    ''' <summary>
    ''' Runs on both focus loss and selection change; an unknown name clears both the name and the
    ''' id after the message.
    ''' </summary>
    Private Sub cbocodtecnico_LostFocus(sender As Object, e As EventArgs) Handles cbocodtecnico.LostFocus, cbocodtecnico.SelectedValueChanged
        cbocodtecnico.BackColor = vCorPadraoCampo
        If cbocodtecnico.Text.Trim = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblcodtecnico, "tbusuario", "usuario", cbocodtecnico.Text, "codusuario") Then
            MsgBox("Técnico não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodtecnico.Text = ""
            lblcodtecnico.Text = ""
        End If
    End Sub

    Private Sub cboIdDefeito_LostFocus(sender As Object, e As EventArgs) Handles cboIdDefeito.LostFocus, cboIdDefeito.SelectedValueChanged
        cboIdDefeito.BackColor = vCorPadraoCampo
        ' OrElse skips the lookup for blank text; blank text or a failed lookup clears only the
        ' id, never the typed text.
        If cboIdDefeito.Text.Trim = "" OrElse Not BuscaCodigoLabel(lblIdDefeito, "tbdefeitos", "descricao", cboIdDefeito.Text, "iddefeito") Then lblIdDefeito.Text = ""
    End Sub

    Private Sub cboIdCausa_LostFocus(sender As Object, e As EventArgs) Handles cboIdCausa.LostFocus, cboIdCausa.SelectedValueChanged
        cboIdCausa.BackColor = vCorPadraoCampo
        If cboIdCausa.Text.Trim = "" OrElse Not BuscaCodigoLabel(LblIdCausa, "tbcausas", "descricao", cboIdCausa.Text, "idcausa") Then LblIdCausa.Text = ""
    End Sub

    ''' <summary>The solution chosen becomes the service description while that is still empty.</summary>
    Private Sub cboIdSolucao_LostFocus(sender As Object, e As EventArgs) Handles cboIdSolucao.LostFocus, cboIdSolucao.SelectedValueChanged
        cboIdSolucao.BackColor = vCorPadraoCampo
        If cboIdSolucao.Text.Trim = "" OrElse Not BuscaCodigoLabel(lblIdSolucao, "tbsolucoes", "descricao", cboIdSolucao.Text, "idsolucao") Then
            lblIdSolucao.Text = ""
            Exit Sub
        End If
        ' Only an empty description is filled.
        If txtdescsolucao.Text.Trim = "" Then txtdescsolucao.Text = cboIdSolucao.Text.Trim
    End Sub

#End Region

#Region "Peças"

    ''' <summary>The parts of the intervention chosen (dtvProdutos) or of all the order's interventions (dtvProdutosGeral).</summary>
    Private Sub AtualizaGridProdutos(ByVal pGrid As DataGridView)
        ' The grid's Name picks the mode: any grid not named dtvProdutosGeral gets the
        ' single-intervention columns.
        pGrid.Rows.Clear()
        Dim vGeral As Boolean = (pGrid.Name = "dtvProdutosGeral")
        ' The order-wide mode needs the order number and the single mode needs the intervention
        ' id; without them the grid stays empty.
        If Not IsNumeric(If(vGeral, txtCodigo.Text, lblidosintervencoes.Text)) Then Exit Sub
        ' The line total is computed in SQL as qtd × (unitario − desconto), e.g. 3 × (10,00 −
        ' 1,00) = 27,00; the inner joins drop items whose intervention or product is not found,
        ' while the unit join is left.
        Dim vds As DataSet = New clsDados().RetornarDataSet("select a.*, b.descricao, b.descricaoamp, b.undvenda, b.codigodebarras, b.foto01, c.sigla as und, " &
            "(a.qtd * (a.unitario - a.desconto)) as total from cat.tborcamentosservprod a inner join cat.tbosintervencoes d on d.idosintervencoes = a.idosintervencoes " &
            "inner join cat.tbprodutos b on b.codproduto = a.codproduto left join cat.tbunidades c on c.codunidade = a.codund " &
            "where " & If(vGeral, "d.idos", "a.idosintervencoes") & " = @p0 order by a.idosintervencoes, a.item",
            CInt(If(vGeral, txtCodigo.Text, lblidosintervencoes.Text)))
        For Each vLinha As DataRow In vds.Tables(0).Rows
            If vGeral Then
                ' Order-wide layout: ten columns, ending with the intervention id and the scrap
                ' flag.
                pGrid.Rows.Add(vLinha("item"), vLinha("descricao").ToString, FormatNumber(vLinha("qtd"), 2), vLinha("und").ToString, FormatNumber(vLinha("unitario"), 2),
                               FormatNumber(vLinha("total"), 2), vLinha("codproduto"), vLinha("codigodebarras").ToString, vLinha("idosintervencoes"), vLinha("sucata"))
            Else
                ' Single-intervention layout: fourteen columns, including the item's record id and
                ' cost, which dtvProdutos_CellClick reads back by column name.
                pGrid.Rows.Add(vLinha("item"), vLinha("descricao").ToString, FormatNumber(vLinha("qtd"), 2), vLinha("und").ToString, FormatNumber(vLinha("unitario"), 2),
                               FormatNumber(vLinha("total"), 2), vLinha("codproduto"), vLinha("codigodebarras").ToString, vLinha("descricaoamp").ToString,
                               vLinha("undvenda").ToString, vLinha("sucata"), vLinha("foto01").ToString, vLinha("idorcamentosservprod"),
                               FormatNumber(If(IsDBNull(vLinha("precocusto")), 0, vLinha("precocusto")), 2))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the part fields; an empty lblItem means no saved item is selected, so Alterar and
    ''' Remover refuse.
    ''' </summary>
    Private Sub LimpaItem()
        lblItem.Text = ""
        lblCodigoProduto.Text = ""
        lblDescricaoProduto.Text = ""
        lblDescricaoDetalhada.Text = ""
        lblEan.Text = ""
        lblCodUnd.Text = ""
        lblEstoqueAtual.Text = "Qtd.:"
        mskUnitarioProduto.Text = "0,00"
        mskQtdProduto.Text = "0,00"
        mskprecocusto.Text = "0,00"
        chksucata.Checked = False
        chkestoquereservado.Checked = False
        txtPesquisaProduto.Text = ""
    End Sub

    ''' <summary>
    ''' The product by its code (up to 7 digits), its barcode (8 or more) or part of its
    ''' description; only a single match is taken.
    ''' </summary>
    Private Sub buscaProduto()
        Dim vTexto As String = txtPesquisaProduto.Text.Trim
        If vTexto = "" Then Exit Sub
        Dim vds As DataSet
        ' Numeric text of 8 or more characters is searched as a barcode and shorter numeric text
        ' as a product code, e.g. "123" searches codproduto 123.
        If IsNumeric(vTexto) Then
            If vTexto.Length >= 8 Then
                vds = New clnprodutos().pesquisar("codigodebarras", "=", "'" & vTexto & "'", "System.String")
            Else
                vds = New clnprodutos().pesquisar("codproduto", "=", vTexto, "System.Integer")
            End If
        Else
            ' Quotes in the text are doubled before it goes into the Like pattern.
            vds = New clnprodutos().pesquisar("descricao", "Like", "'%" & Replace(vTexto, "'", "''") & "%'", "System.String")
        End If
        ' Only a single match picks the product; none or several just show a message and keep the
        ' search text.
        Select Case vds.Tables(0).Rows.Count
            Case 0
                MsgBox("Produto não encontrado", MsgBoxStyle.Information, Me.Text)
            Case 1
                ' lblItem is cleared so the next save inserts a new item; setting lblCodigoProduto
                ' then fires its TextChanged, which loads the product.
                lblItem.Text = ""
                lblCodigoProduto.Text = vds.Tables(0).Rows(0)("codproduto").ToString
                mskQtdProduto.Text = "1,00"
                ' Clearing the box means the next LostFocus finds empty text and returns at once.
                txtPesquisaProduto.Text = ""
            Case Else
                MsgBox("Foram encontrados " & vds.Tables(0).Rows.Count & " produtos. Informe o código ou mais da descrição", MsgBoxStyle.Information, Me.Text)
        End Select
    End Sub

    Private Sub btnPesquisaProduto_Click(sender As Object, e As EventArgs) Handles btnPesquisaProduto.Click
        buscaProduto()
    End Sub

    ''' <summary>
    ''' Clicking the search button from the box runs this first; on a single match the text is
    ''' cleared, so the button's own call then finds it empty.
    ''' </summary>
    Private Sub txtPesquisaProduto_LostFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.LostFocus
        txtPesquisaProduto.BackColor = vCorPadraoCampo
        buscaProduto()
    End Sub

    ''' <summary>The data of the product chosen: description, barcode, prices, unit and stock.</summary>
    Private Sub lblCodigoProduto_TextChanged(sender As Object, e As EventArgs) Handles lblCodigoProduto.TextChanged
        ' Non-numeric or unknown codes leave the previous product's data on screen.
        If Not IsNumeric(lblCodigoProduto.Text) Then Exit Sub
        Dim vds As DataSet = New clnprodutos().pesquisar("codproduto", "=", lblCodigoProduto.Text, "System.Integer")
        If vds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim vLinha As DataRow = vds.Tables(0).Rows(0)
        lblDescricaoProduto.Text = vLinha("descricao").ToString.Trim
        lblDescricaoDetalhada.Text = vLinha("descricaoamp").ToString.Trim
        lblEan.Text = vLinha("codigodebarras").ToString.Trim
        lblCodUnd.Text = vLinha("undvenda").ToString
        ' DBNull prices and stock are shown as 0,00.
        mskUnitarioProduto.Text = FormatNumber(If(IsDBNull(vLinha("precodevenda")), 0, vLinha("precodevenda")), 2)
        mskprecocusto.Text = FormatNumber(If(IsDBNull(vLinha("precocusto")), 0, vLinha("precocusto")), 2)
        lblEstoqueAtual.Text = "Qtd.: (" & FormatNumber(If(IsDBNull(vLinha("qtdestoqueatual")), 0, vLinha("qtdestoqueatual")), 2) & ")"
        ' Reserved stock is checked only when current stock is above zero; the comparison is
        ' late-bound on the Object value.
        chkestoquereservado.Checked = Not IsDBNull(vLinha("qtdestoqueatual")) AndAlso vLinha("qtdestoqueatual") > 0
    End Sub

    Private Function itemValido() As Boolean
        ' Checks run in order: intervention chosen, then product and a quantity above zero, then
        ' the status check, which shows its own message.
        If Not IsNumeric(lblidosintervencoes.Text) Then
            MsgBox("Escolha a intervenção da peça", MsgBoxStyle.Information, Me.Text) : Return False
        End If
        ' Or evaluates both sides, so the quantity is parsed even without a product; the "0"
        ' prefix keeps an empty quantity at 0.
        If Not IsNumeric(lblCodigoProduto.Text) Or CDec("0" & mskQtdProduto.Text) <= 0 Then
            MsgBox("Informe o produto e a quantidade", MsgBoxStyle.Information, Me.Text) : Return False
        End If
        Return Not possuiandamento()
    End Function

    ''' <summary>
    ''' The part goes to the intervention in lblidosintervencoes, the one last shown, not to the
    ''' grid's current row.
    ''' </summary>
    Private Function itemDaTela() As clnOrcamentosservprods
        Dim vItem As New clnOrcamentosservprods
        vItem.idosintervencoes = lblidosintervencoes.Text
        vItem.codproduto = lblCodigoProduto.Text
        vItem.qtd = CDec("0" & mskQtdProduto.Text)
        vItem.unitario = CDec("0" & mskUnitarioProduto.Text)
        vItem.precocusto = CDec("0" & mskprecocusto.Text)
        vItem.codund = Val(lblCodUnd.Text)
        vItem.sucata = chksucata.Checked
        vItem.estoquereservado = chkestoquereservado.Checked
        Return vItem
    End Function

    Private Sub btnAdicionaProduto_Click(sender As Object, e As EventArgs) Handles btnAdicionaProduto.Click
        If Not itemValido() Then Exit Sub
        Dim vItem As clnOrcamentosservprods = itemDaTela()
        ' The item number is the next position in the grid, e.g. three parts listed gives item 4.
        vItem.item = dtvProdutos.Rows.Count + 1
        Try
            vItem.Gravar()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "PEÇAS NO ORÇAMENTO (INTERVENÇÃO TÉCNICA)", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar gravar o item: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        atualizaItens()
    End Sub

    Private Sub btnAlteraProduto_Click(sender As Object, e As EventArgs) Handles btnAlteraProduto.Click
        If Not IsNumeric(lblItem.Text) Then
            MsgBox("Selecione o item a alterar", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        If Not itemValido() Then Exit Sub
        Dim vItem As clnOrcamentosservprods = itemDaTela()
        ' The edit goes to the record id in lblItem, which only a click in dtvProdutos fills.
        vItem.idorcamentosservprod = lblItem.Text
        Try
            vItem.Editar()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "PEÇAS NO ORÇAMENTO (INTERVENÇÃO TÉCNICA)", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar alterar o item: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        atualizaItens()
    End Sub

    Private Sub RemoveProduto_Click(sender As Object, e As EventArgs) Handles RemoveProduto.Click
        If Not IsNumeric(lblItem.Text) Then
            MsgBox("Selecione o item a remover", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        If possuiandamento() Then Exit Sub
        If MsgBox("Confirma a exclusão do item?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) <> MsgBoxResult.Yes Then Exit Sub
        Dim vItem As New clnOrcamentosservprods
        vItem.idorcamentosservprod = lblItem.Text
        ' Deleted and logged, then the fields, grid, totals and quote are refreshed like after any
        ' item change.
        vItem.Excluir()
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "PEÇAS NO ORÇAMENTO (INTERVENÇÃO TÉCNICA)", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
        atualizaItens()
    End Sub

    ''' <summary>After an item: the fields cleared, the intervention's parts and the totals refreshed, and the quote saved.</summary>
    Private Sub atualizaItens()
        LimpaItem()
        AtualizaGridProdutos(dtvProdutos)
        ' Totals are recalculated before gravarOrcamento runs.
        CalculaValorTotal()
        gravarOrcamento()
    End Sub

    ''' <summary>The item chosen goes back to the fields, to be changed or removed.</summary>
    Private Sub dtvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvProdutos.CellClick, dtvProdutos.CellContentClick, dtvProdutos.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim vLinha As DataGridViewRow = dtvProdutos.Rows(e.RowIndex)
        ' lblCodigoProduto is set first, which reloads the product's catalog data; the saved
        ' quantity, price and cost then overwrite the catalog values.
        lblCodigoProduto.Text = vLinha.Cells("codproduto").Value.ToString
        lblItem.Text = vLinha.Cells("idorcamentoservprod").Value.ToString
        mskQtdProduto.Text = vLinha.Cells("qtd").Value.ToString
        mskUnitarioProduto.Text = vLinha.Cells("unitario").Value.ToString
        mskprecocusto.Text = vLinha.Cells("precocusto").Value.ToString
        ' CBool turns the scrap cell's value into the check box state.
        chksucata.Checked = CBool(vLinha.Cells("sucata").Value)
    End Sub

    Private Sub dtvProdutos_KeyDown(sender As Object, e As KeyEventArgs) Handles dtvProdutos.KeyDown
        ' The Delete key goes through the same removal, with its confirmation; the KeyEventArgs is
        ' passed where EventArgs is expected.
        If e.KeyCode = Keys.Delete Then RemoveProduto_Click(sender, e)
    End Sub

    Private Sub btnPecas_Click(sender As Object, e As EventArgs) Handles btnPecas.Click
        ' The order-wide parts grid is filled only on demand, one query per click.
        AtualizaGridProdutos(dtvProdutosGeral)
    End Sub

#End Region

End Class
