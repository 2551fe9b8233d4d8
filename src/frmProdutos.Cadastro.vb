Imports System.Text

Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only by cmdAdd_Click, and only for the length of its call to
    ''' txtCodProduto_LostFocus. It forces the lookup into the new-record branch even when code
    ''' 99999 exists. It is reset to False right after that call.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

#Region "Cadastro"

    ''' <summary>
    ''' Runs at Load and again on every focus of the code field, so rows added to these tables
    ''' elsewhere show up without reopening the form. The subgroup combo is not in this list;
    ''' lblCodGrupoProduto_TextChanged fills it from the chosen group.
    ''' </summary>
    Private Sub PreencheCombos()
        EncheCombo(cboCodDepartamento, "tbdepartamento", "descricao", 0, 1)
        EncheCombo(cboCodGrupoProduto, "tbgrupoproduto", "descricao", 0, 1)
        EncheCombo(cboCodMarcaModelo, "tbmarcamodelo", "descricao", 0, 2)
        EncheComboDesc(cboFabricante, "tbfabricante", "nomefabricante", "codfabricante", "nomefabricante")
        EncheComboDesc(cboCodUltimoFornecedor, "tbfornecedores", "nomerazao", "codfornecedor", "nomerazao")
        EncheComboDesc(cboUndCompra, "tbunidades", "descricao", "codunidade", "descricao")
        EncheComboDesc(cboUndVenda, "tbunidades", "descricao", "codunidade", "descricao")
        EncheCombo(cboCodMetodoFormPreco, "tbmetodoformpreco", "descricao", 0, 1)
        EncheComboDesc(cboidalmoxarifado, "tbalmoxarifados", "nome", "idalmoxarifado", "nome")
        EncheComboDesc(cboidvariacaolinha, "tbvariacoes", "descricao", "idvariacao", "descricao")
        EncheComboDesc(cboidvariacaocoluna, "tbvariacoes", "descricao", "idvariacao", "descricao")
        EncheCombo(cboidencargo, "tbencargos", "descricao", 0, 1)
        MontaUf(cboUFST)
    End Sub

    ''' <summary>The tax situations whose active flag is pAtivo, of the company's tax regime (pSimplesNacional), by description.</summary>
    Private Sub populaComboTribIcms(pAtivo As Boolean, pSimplesNacional As Boolean)
        ' The active flag and the regime flag are both passed through formatoBoleano as two
        ' equality conditions. Load passes True for pAtivo, and False for pSimplesNacional only
        ' when vCrt is 3.
        EncheComboCondicao2(cboididtribicmsProd, "tbtribicms", "descricao", 0, 3, "ativo", "=", formatoBoleano(pAtivo), "simplesnacional", "=", formatoBoleano(pSimplesNacional))
    End Sub

    Private Sub populaComboTribIpi(pAtivo As Boolean, pSimplesNacional As Boolean)
        EncheComboCondicao2(cboidipiprod, "tbtribipi", "descricao", 0, 2, "ativo", "=", formatoBoleano(pAtivo), "simplesnacional", "=", formatoBoleano(pSimplesNacional))
    End Sub

    Private Sub populaComboTribPis(pAtivo As Boolean, pSimplesNacional As Boolean)
        EncheComboCondicao2(cboidtribpisprod, "tbtribpis", "descricao", 0, 2, "ativo", "=", formatoBoleano(pAtivo), "simplesnacional", "=", formatoBoleano(pSimplesNacional))
    End Sub

    Private Sub populaComboTribCofins(pAtivo As Boolean, pSimplesNacional As Boolean)
        EncheComboCondicao2(cboidtribcofinsprod, "tbtribcofins", "descricao", 0, 2, "ativo", "=", formatoBoleano(pAtivo), "simplesnacional", "=", formatoBoleano(pSimplesNacional))
    End Sub

    ''' <summary>
    ''' Also called from frmProdutos_KeyPress when the user types in another field while the code is
    ''' empty, so typing there starts a new record.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        ' The placeholder is numeric only so it gets past the numeric test in
        ' txtCodProduto_LostFocus. That handler then replaces it with "<AUT>".
        txtCodProduto.Text = "99999"
        ' The handler is called directly, not through a focus change, so it runs even when the
        ' code field never had focus.
        txtCodProduto_LostFocus(sender, e)
        vNovoRegistro = False
        txtDescricao.Focus()
    End Sub

    ''' <summary>
    ''' Looks up the product of the code typed. When found, shows its record for changing; otherwise clears the
    ''' form and "&lt;AUT&gt;" marks a new product for cmdIncluir.
    ''' </summary>
    Private Sub txtCodProduto_LostFocus(sender As Object, e As EventArgs) Handles txtCodProduto.LostFocus
        txtCodProduto.BackColor = vCorPadraoCampo
        ' Empty or non-numeric text stops the lookup. "<AUT>" is non-numeric, so leaving the field
        ' while a new record is open does not search again.
        If txtCodProduto.Text.Trim = "" Or IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        ' The code field stays locked from here on. cmdCancelar_Click is what enables it again.
        txtCodProduto.Enabled = False
        Dim vObjeto As New clnprodutos
        ' Text that passes IsNumeric but is outside the Integer range makes CInt throw here.
        vObjeto.codproduto = CInt(txtCodProduto.Text)
        vObjeto.buscar()
        ' Runs before either branch, so labels, pictures and grids from the previously shown
        ' product are gone whether or not this code is found.
        LimpaProduto()
        ' No record found, or a forced new record from cmdAdd_Click, both lead to an empty form
        ' with defaults.
        If vObjeto.NumRegistros = 0 Or vNovoRegistro Then
            LimparForm(GroupBox1)
            ' "<AUT>" is not numeric, so txtCodProduto_TextChanged disables the charge buttons.
            ' cmdIncluir_Click tests this exact text to decide whether to generate a code.
            txtCodProduto.Text = "<AUT>"
            cboStatusProduto.SelectedIndex = 0
            cboTipoEstoque.SelectedIndex = 0
            cbocodorigemproduto.SelectedIndex = 0
            cbotipoproduto.SelectedIndex = 0
            ' A new product starts with a conversion factor of 1. cmdIncluir_Click also stores 1.
            mskFatorConversao.Text = "1"
            ParaGravar(GroupBox2)
            Exit Sub
        End If
        ' Appending "" turns a Nothing property into an empty string for the text box.
        txtDescricao.Text = vObjeto.descricao & ""
        txtDescAmp.Text = vObjeto.descricaoamp & ""
        txtDescricaoRed.Text = vObjeto.descricaored & ""
        txtProdutoEquivalente.Text = vObjeto.produtoequivalente & ""
        txtCodProdFabricante.Text = vObjeto.codprodfabricante & ""
        txtCodigoDeBarras.Text = vObjeto.codigodebarras & ""
        txtLocalizacaoEstoque.Text = vObjeto.localizacaoestoque & ""
        txtSazonalidade.Text = vObjeto.sazonalidade & ""
        txtMotivoBloqueio.Text = vObjeto.motivobloqueio & ""
        txtncm.Text = vObjeto.ncm & ""
        txtinfoadicionais.Text = vObjeto.infoadicionais & ""
        txtinfoadicionaistrib.Text = vObjeto.infoadicionaistrib & ""
        ' Each lookup sets the combo's description and puts the stored code in its label. The
        ' labels are what cmdAlterar_Click copies back, and only when they are numeric.
        MostraCodigo(cboUndCompra, lblUndCompra, "tbunidades", "codunidade", vObjeto.undcompra, "descricao")
        MostraCodigo(cboUndVenda, lblUndVenda, "tbunidades", "codunidade", vObjeto.undvenda, "descricao")
        MostraCodigo(cboCodDepartamento, lblCodDepartamento, "tbdepartamento", "coddepartamento", vObjeto.coddepartamento, "descricao")
        ' The group must be shown before the subgroup. Setting lblCodGrupoProduto fires
        ' lblCodGrupoProduto_TextChanged, which clears the subgroup and refills its list with that
        ' group's subgroups.
        MostraCodigo(cboCodGrupoProduto, lblCodGrupoProduto, "tbgrupoproduto", "codgrupoproduto", vObjeto.codgrupoproduto, "descricao")
        MostraCodigo(cboCodSubGrupo, lblCodSubGrupo, "tbsubgrupoproduto", "codsubgrupoproduto", vObjeto.codsubgrupo, "descricao")
        MostraCodigo(cboFabricante, lblCodFabricante, "tbfabricante", "codfabricante", vObjeto.codfabricante, "nomefabricante")
        MostraCodigo(cboCodMarcaModelo, lblCodMarcaModelo, "tbmarcamodelo", "codmarcamodelo", vObjeto.codmarcamodelo, "descricao")
        MostraCodigo(cboCodUltimoFornecedor, lblCodUltimoFornecedor, "tbfornecedores", "codfornecedor", vObjeto.codultimofornecedor, "nomerazao")
        MostraCodigo(cboCodMetodoFormPreco, lblCodMetodoFormPreco, "tbmetodoformpreco", "codmetodoformpreco", vObjeto.codmetodoformpreco, "descricao")
        MostraCodigo(cboidalmoxarifado, lblidalmoxarifado, "tbalmoxarifados", "idalmoxarifado", vObjeto.idalmoxarifado, "nome")
        MostraCodigo(cboidvariacaolinha, lblidvariacaolinha, "tbvariacoes", "idvariacao", vObjeto.idvariacaolinha, "descricao")
        MostraCodigo(cboidvariacaocoluna, lblidvariacaocoluna, "tbvariacoes", "idvariacao", vObjeto.idvariacaocoluna, "descricao")
        ' Money and rate fields use 2 decimals. The quantity fields below use vCasasDecimais, the
        ' value last set by cboUndVenda_SelectedIndexChanged, which is 2 when the sales unit has
        ' no single record.
        mskFatorConversao.Text = FormatNumber(vObjeto.fatorconversao, 2)
        mskPesoLiquido.Text = FormatNumber(vObjeto.pesoliquido, 2)
        mskPrazoReposicao.Text = FormatNumber(vObjeto.prazoreposicao, 0)
        mskQtdEstoqueMinimo.Text = FormatNumber(vObjeto.qtdestoqueminimo, vCasasDecimais)
        mskQtdEstoqueMaximo.Text = FormatNumber(vObjeto.qtdestoquemaximo, vCasasDecimais)
        mskQtdEstoquePA.Text = FormatNumber(vObjeto.qtdestoquepa, vCasasDecimais)
        mskGiroMedio.Text = FormatNumber(vObjeto.giromedio, vCasasDecimais)
        mskPontoPedido.Text = FormatNumber(vObjeto.pontopedido, vCasasDecimais)
        mskLoteEconomico.Text = FormatNumber(vObjeto.loteeconomico, vCasasDecimais)
        mskMargemDeLucro.Text = FormatNumber(vObjeto.margemdelucro, 2)
        mskmarkup.Text = FormatNumber(vObjeto.markup, 2)
        mskCustoEmbalagemCompra.Text = FormatNumber(vObjeto.custoembalagemcompra, 2)
        mskCustoEmbalagemVenda.Text = FormatNumber(vObjeto.custoembalagemvenda, 2)
        mskCustoReposicao.Text = FormatNumber(vObjeto.custoreposicao, 2)
        mskFrete.Text = FormatNumber(vObjeto.frete, 2)
        mskPrecoPromocional.Text = FormatNumber(vObjeto.precopromocional, 2)
        mskDescontoMaximo.Text = FormatNumber(vObjeto.descontomaximo, 2)
        mskComissaoMaxima.Text = FormatNumber(vObjeto.comissaomaxima, 2)
        lblCustoMedioProduto.Text = FormatNumber(vObjeto.customedioproduto, 2)
        mskvbii.Text = FormatNumber(vObjeto.basecalcii, 2)
        mskvdespadu.Text = FormatNumber(vObjeto.despesasaduaneiras, 2)
        mskviof.Text = FormatNumber(vObjeto.valorifoii, 2)
        ' A date in or before year 1900, such as an unset DateTime, leaves the box as it is
        ' instead of showing it.
        If vObjeto.dataprecovenda.Year > 1900 Then mskDataPrecoVenda.Text = vObjeto.dataprecovenda.ToString("dd/MM/yyyy")
        If vObjeto.databloqueio.Year > 1900 Then mskDataBloqueio.Text = vObjeto.databloqueio.ToString("dd/MM/yyyy")
        ' Status and stock type are stored 1-based, so a stored "2" selects index 1. Origin is
        ' stored as the index itself. Non-numeric values leave the combo's current selection
        ' unchanged.
        If IsNumeric(vObjeto.statusproduto) Then cboStatusProduto.SelectedIndex = CInt(vObjeto.statusproduto) - 1
        If IsNumeric(vObjeto.tipoestoque) Then cboTipoEstoque.SelectedIndex = CInt(vObjeto.tipoestoque) - 1
        If IsNumeric(vObjeto.codorigem) Then cbocodorigemproduto.SelectedIndex = CInt(vObjeto.codorigem)
        ' cmdAlterar_Click saves SelectedIndex as tipoproduto, so the stored number is used
        ' directly as the index.
        cbotipoproduto.SelectedIndex = vObjeto.tipoproduto
        chkUsarEmOS.Checked = vObjeto.usaremos
        chkPerecivel.Checked = vObjeto.perecivel
        chknaocontrolarestoque.Checked = vObjeto.naocontrolarestoque
        chkdesabilitar.Checked = vObjeto.desabilitar
        ' MostraFotos reads CInt(txtCodProduto.Text), which is numeric here because of the earlier
        ' check.
        MostraFotos()
        MostraCodigoDeBarras()
        MostraTributos()
        ChecaEstoque()
        atualizaGridEncargos()
        atualizaGridGrade()
        carregaGridtbprodutoskit()
        carregaGridtbprodutosvariacoes()
        ' txtCodProduto_GotFocus disables the price calculation, and it is enabled again only once
        ' a saved product is shown.
        btnCalcPrecoVenda.Enabled = True
        ParaAlterar(GroupBox2)
        ' The record's saved state, compared in the log with the state after a change.
        vdadosoriginais = dadosatuais(GroupBox1)
    End Sub

    ''' <summary>Shows the description in the combo and the code stored in the product in the label (0 leaves both empty).</summary>
    Private Sub MostraCodigo(pCombo As ComboBox, pLabel As Label, pTabela As String, pCampoCodigo As String, pCodigo As Integer, pCampoDescricao As String)
        ' The label is emptied first, so a zero code or a description that BuscaDescricao does not
        ' find leaves it empty. cmdAlterar_Click then skips that property because the label is not
        ' numeric.
        pLabel.Text = ""
        If pCodigo = 0 Then Exit Sub
        If BuscaDescricao(pCombo, pTabela, pCampoCodigo, pCodigo, pCampoDescricao) Then pLabel.Text = pCodigo.ToString
    End Sub

    ''' <summary>Empties what LimparForm does not reach: the combos' codes, grids, images and balances.</summary>
    Private Sub LimpaProduto()
        ' Called by txtCodProduto_LostFocus before each lookup and by cmdCancelar_Click. It covers
        ' the code labels, the tax labels and the stock balance labels.
        For Each vLabel As Label In {lblUndCompra, lblUndVenda, lblCodDepartamento, lblCodGrupoProduto, lblCodSubGrupo, lblCodFabricante,
                                     lblCodMarcaModelo, lblCodUltimoFornecedor, lblCodMetodoFormPreco, lblidalmoxarifado, lblidvariacaolinha,
                                     lblidvariacaocoluna, lblididtribicmsprod, lblidprodutosicms, lblidtribipi, lblidprodutosipi, lblidtribpis,
                                     lblidprodutospis, lblidtribcofins, lblidprodutoscofins, lblcst, lblReserva, lblLivre, lblemprestado}
            vLabel.Text = ""
        Next
        ' The zero cost is written with a comma decimal separator, matching the other "0,00"
        ' defaults on the form.
        lblCustoMedioProduto.Text = "0,00"
        For Each vFoto As PictureBox In {picFoto01, picFoto02, picFoto03, picFoto04, picFoto05, PEan}
            vFoto.Image = Nothing
        Next
        ' The kit and variation grids are emptied row by row, while Dgv1 and dgv2 are emptied by
        ' dropping their data source.
        dgvtbprodutoskit.Rows.Clear()
        dgvtbprodutosvariacoes.Rows.Clear()
        Dgv1.DataSource = Nothing
        dgv2.DataSource = Nothing
    End Sub

    ''' <summary>Saves a new product with what identifies it, then completes the record through the change (Alterar).</summary>
    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        ' Permission is checked before validation, so a user without access gets only this
        ' message.
        If PodeIncluir(Me.Name) = False Then
            MsgBox(vOperador & ". Você não tem permissão para essa operação nesse local", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If
        ' ExisteCritica guarantees that lblUndVenda and lblCodGrupoProduto are numeric, so the
        ' CInt calls below do not fail on them.
        If ExisteCritica() Then Exit Sub
        Dim vObjeto As New clnprodutos
        ' A code is generated only for a new record ("<AUT>") when vGerarCodigo is set. Otherwise
        ' no code is assigned here.
        If txtCodProduto.Text = "<AUT>" And vGerarCodigo Then
            vObjeto.codproduto = New clnprodutos().buscarcod()
        End If
        vObjeto.descricao = txtDescricao.Text.Trim
        vObjeto.undvenda = CInt(lblUndVenda.Text)
        ' The purchase unit falls back to the sales unit. With lblUndCompra empty and lblUndVenda
        ' "3", both units are stored as 3.
        vObjeto.undcompra = If(IsNumeric(lblUndCompra.Text), CInt(lblUndCompra.Text), CInt(lblUndVenda.Text))
        vObjeto.codgrupoproduto = CInt(lblCodGrupoProduto.Text)
        ' Only the identifying fields and fixed defaults are written by gravar. The rest of the
        ' form is written by the cmdAlterar_Click call at the end.
        vObjeto.statusproduto = "1"
        vObjeto.tipoestoque = "1"
        vObjeto.fatorconversao = 1
        vObjeto.datainclusao = Today
        vObjeto.usuarioinclusao = varCodUsuario
        Try
            vObjeto.gravar()
            ' The code is read back from the object after gravar, so a generated code replaces
            ' "<AUT>" on screen. The numeric text also enables the charge buttons.
            txtCodProduto.Text = vObjeto.codproduto.ToString
            ' The insert is logged only after gravar succeeds. If gravar throws, nothing is logged
            ' and the form keeps its values.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", txtCodProduto.Text, vdadosoriginais, vdadosatuais, "tbprodutos")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' This snapshot becomes the "before" state that cmdAlterar_Click logs against the state
        ' after its own save.
        vdadosoriginais = dadosatuais(GroupBox1)
        txtCodProduto.Enabled = False
        ParaAlterar(GroupBox2)
        btnCalcPrecoVenda.Enabled = True
        ' The remaining fields are saved through cmdAlterar_Click. That method checks PodeAlterar
        ' again, so a user who may insert but not change gets the insert, a permission message,
        ' and no further fields saved.
        cmdAlterar_Click(sender, e)
    End Sub

    ''' <summary>Fields without which the product is not saved; True (and the message) when any is missing.</summary>
    Private Function ExisteCritica() As Boolean
        ' All missing items are collected so the user sees them in one message, each on its own
        ' line.
        Dim vMsg As New StringBuilder
        If txtDescricao.Text.Trim = "" Then vMsg.Append("Informe a descrição do produto").Append(Chr(13))
        If IsNumeric(lblUndVenda.Text) = False Then vMsg.Append("Informe a unidade de venda").Append(Chr(13))
        If IsNumeric(lblCodGrupoProduto.Text) = False Then vMsg.Append("Informe o grupo do produto").Append(Chr(13))
        ' An empty message means every required field is present.
        If vMsg.ToString = "" Then Return False
        MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
        Return True
    End Function

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If PodeExcluir(Me.Name) = False Then
            MsgBox(vOperador & ". Você não tem permissão para essa operação nesse local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' An empty code or "<AUT>" is not numeric, so an unsaved product cannot be deleted.
        If IsNumeric(txtCodProduto.Text) = False Then
            MsgBox("Informe o código do produto", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        ' Any answer other than Yes cancels.
        If MsgBox("Deseja excluir: " & Chr(13) & txtCodProduto.Text & " " & txtDescricao.Text.Trim & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Dim vObjeto As New clnprodutos
        vObjeto.codproduto = CInt(txtCodProduto.Text)
        Try
            vObjeto.excluir()
            ' The deletion is logged only after excluir succeeds. On an error the form stays as it
            ' is.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", txtCodProduto.Text, vdadosoriginais, vdadosatuais, "tbprodutos")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
        ' The cancel routine clears the form and unlocks the code field for the next product.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' LimparForm and LimpaProduto together empty the fields, the code labels, the pictures and
        ' the grids.
        LimparForm(GroupBox1)
        LimpaProduto()
        Liberar(GroupBox2)
        ' The cancel button is enabled explicitly after Liberar(GroupBox2).
        cmdCancelar.Enabled = True
        txtCodProduto.Enabled = True
        TabControl1.SelectedTab = TabPage1
        txtCodProduto.Focus()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>Charges are saved only for a product already saved.</summary>
    Private Sub txtCodProduto_TextChanged(sender As Object, e As EventArgs) Handles txtCodProduto.TextChanged
        ' Runs on every change, including the programmatic ones. "<AUT>" and empty text disable
        ' the buttons, and a saved numeric code enables them.
        Dim vGravado As Boolean = IsNumeric(txtCodProduto.Text)
        btnadd.Enabled = vGravado
        btnremove.Enabled = vGravado
        btnImportaCustos.Enabled = vGravado
    End Sub

#End Region

#Region "Códigos dos combos"

    ''' <summary>
    ''' The label is cleared first, so an empty combo leaves no code. cmdAlterar_Click then skips
    ''' the property, and ExisteCritica reports a missing unit or group.
    ''' </summary>
    Private Sub MarcaCodigo(pCombo As ComboBox, pLabel As Label, pTabela As String, pCampoDescricao As String, pCampoCodigo As String)
        pLabel.Text = ""
        If pCombo.Text.Trim = "" Then Exit Sub
        BuscaCodigoLabel(pLabel, pTabela, pCampoDescricao, pCombo.Text, pCampoCodigo)
    End Sub

    Private Sub cboCodDepartamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodDepartamento.SelectedIndexChanged
        MarcaCodigo(cboCodDepartamento, lblCodDepartamento, "tbdepartamento", "descricao", "coddepartamento")
    End Sub

    Private Sub cboCodGrupoProduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodGrupoProduto.SelectedIndexChanged
        MarcaCodigo(cboCodGrupoProduto, lblCodGrupoProduto, "tbgrupoproduto", "descricao", "codgrupoproduto")
    End Sub

    ''' <summary>The subgroups offered are those of the group chosen.</summary>
    Private Sub lblCodGrupoProduto_TextChanged(sender As Object, e As EventArgs) Handles lblCodGrupoProduto.TextChanged
        ' Any group change drops the subgroup, so a subgroup of the previous group is never kept.
        cboCodSubGrupo.Text = ""
        lblCodSubGrupo.Text = ""
        If IsNumeric(lblCodGrupoProduto.Text) Then
            ' Only subgroups whose codgrupoproduto equals the chosen group are offered. With no
            ' numeric group the list is emptied.
            EncheComboCondicao(cboCodSubGrupo, "tbsubgrupoproduto", "descricao", 0, 2, "codgrupoproduto", "=", CInt(lblCodGrupoProduto.Text))
        Else
            cboCodSubGrupo.Items.Clear()
        End If
    End Sub

    Private Sub cboCodSubGrupo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodSubGrupo.SelectedIndexChanged
        lblCodSubGrupo.Text = ""
        ' The subgroup code is looked up by description within the chosen group, so an equal
        ' description in another group is not picked.
        If cboCodSubGrupo.Text.Trim = "" Or IsNumeric(lblCodGrupoProduto.Text) = False Then Exit Sub
        Dim vSubgrupo As New clnsubgrupoproduto
        vSubgrupo.buscarPorCampo2("descricao", cboCodSubGrupo.Text, CInt(lblCodGrupoProduto.Text))
        If vSubgrupo.numregistros > 0 Then lblCodSubGrupo.Text = vSubgrupo.codsubgrupoproduto.ToString
    End Sub

    Private Sub cboCodMarcaModelo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodMarcaModelo.SelectedIndexChanged
        MarcaCodigo(cboCodMarcaModelo, lblCodMarcaModelo, "tbmarcamodelo", "descricao", "codmarcamodelo")
    End Sub

    Private Sub cboFabricante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFabricante.SelectedIndexChanged
        MarcaCodigo(cboFabricante, lblCodFabricante, "tbfabricante", "nomefabricante", "codfabricante")
    End Sub

    Private Sub cboCodUltimoFornecedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodUltimoFornecedor.SelectedIndexChanged
        MarcaCodigo(cboCodUltimoFornecedor, lblCodUltimoFornecedor, "tbfornecedores", "nomerazao", "codfornecedor")
    End Sub

    ''' <summary>
    ''' The purchase unit reacts to SelectedValueChanged, while the sales unit reacts to
    ''' SelectedIndexChanged.
    ''' </summary>
    Private Sub cboUndCompra_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboUndCompra.SelectedValueChanged
        MarcaCodigo(cboUndCompra, lblUndCompra, "tbunidades", "descricao", "codunidade")
    End Sub

    ''' <summary>The sales unit gives how many decimal places the product's quantities have.</summary>
    Private Sub cboUndVenda_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUndVenda.SelectedIndexChanged
        MarcaCodigo(cboUndVenda, lblUndVenda, "tbunidades", "descricao", "codunidade")
        ' Defaults to 2 decimals. The unit's own setting applies only when exactly one record
        ' matches, so a unit with casasdecimais 3 makes the quantities show 3 decimals.
        vCasasDecimais = 2
        If IsNumeric(lblUndVenda.Text) Then
            Dim vUnidade As New clnunidades
            vUnidade.codunidade = lblUndVenda.Text
            vUnidade.buscar()
            If vUnidade.numregistros = 1 Then vCasasDecimais = vUnidade.casasdecimais
        End If
    End Sub

    Private Sub cboCodMetodoFormPreco_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboCodMetodoFormPreco.SelectedValueChanged
        MarcaCodigo(cboCodMetodoFormPreco, lblCodMetodoFormPreco, "tbmetodoformpreco", "descricao", "codmetodoformpreco")
    End Sub

    Private Sub cboidalmoxarifado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidalmoxarifado.SelectedIndexChanged
        MarcaCodigo(cboidalmoxarifado, lblidalmoxarifado, "tbalmoxarifados", "nome", "idalmoxarifado")
    End Sub

    Private Sub cboidvariacaolinha_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidvariacaolinha.SelectedIndexChanged
        MarcaCodigo(cboidvariacaolinha, lblidvariacaolinha, "tbvariacoes", "descricao", "idvariacao")
    End Sub

    Private Sub cboidvariacaocoluna_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidvariacaocoluna.SelectedIndexChanged
        MarcaCodigo(cboidvariacaocoluna, lblidvariacaocoluna, "tbvariacoes", "descricao", "idvariacao")
    End Sub

    Private Sub cboididtribicmsProd_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboididtribicmsProd.SelectedIndexChanged
        MarcaCodigo(cboididtribicmsProd, lblididtribicmsprod, "tbtribicms", "descricao", "idtribicms")
        ' The CST label is emptied first and refilled from the chosen ICMS situation, so it never
        ' shows the CST of a previous choice.
        lblcst.Text = ""
        If IsNumeric(lblididtribicmsprod.Text) Then BuscaDescricao(lblcst, "tbtribicms", "idtribicms", lblididtribicmsprod.Text, "cst")
    End Sub

    Private Sub cboidipiprod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidipiprod.SelectedIndexChanged
        MarcaCodigo(cboidipiprod, lblidtribipi, "tbtribipi", "descricao", "idtribipi")
    End Sub

    Private Sub cboidtribpisprod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidtribpisprod.SelectedIndexChanged
        MarcaCodigo(cboidtribpisprod, lblidtribpis, "tbtribpis", "descricao", "idtribpis")
    End Sub

    Private Sub cboidtribcofinsprod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidtribcofinsprod.SelectedIndexChanged
        MarcaCodigo(cboidtribcofinsprod, lblidtribcofins, "tbtribcofins", "descricao", "idtribcofins")
    End Sub

    ''' <summary>An inactive or blocked product gets the date on which it stopped being active.</summary>
    Private Sub cboStatusProduto_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboStatusProduto.SelectedValueChanged
        ' Any status other than the first fills the date, but only when the box holds no valid
        ' date, so an existing blocking date is kept.
        If cboStatusProduto.SelectedIndex > 0 And IsDate(mskDataBloqueio.Text) = False Then
            mskDataBloqueio.Text = Today.ToString("dd/MM/yyyy")
        End If
    End Sub

#End Region

#Region "Preço e estoque"

    ''' <summary>
    ''' Sale price by the pricing method, on the saved product. The cost is the cost price plus
    ''' packaging (sale), freight, other costs and the product's charges (Custos/Encargos tab).
    ''' Method 1, margin on cost: cost x (1 + margin/100).
    ''' Method 2, margin on the sale price: cost / (1 - margin/100).
    ''' Method 3, markup rate: cost x (1 + rate/100).
    ''' </summary>
    Private Sub btnCalcPrecoVenda_Click(sender As Object, e As EventArgs) Handles btnCalcPrecoVenda.Click
        ' The price is computed from the stored record, not from the screen, so unsaved edits to
        ' cost, margin or method are not used until Alterar saves them.
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        Dim vObjeto As New clnprodutos
        vObjeto.codproduto = CInt(txtCodProduto.Text)
        vObjeto.buscar()
        ' For example, cost price 80, sale packaging 5, freight 10, the custoreposicao value 5 and
        ' charges 0 give a cost of 100.
        Dim vCusto As Decimal = vObjeto.precocusto + vObjeto.custoembalagemvenda + vObjeto.frete + vObjeto.custoreposicao +
                                CDec(vObjeto.TotalEncargos(vObjeto.codproduto))
        Dim vPreco As Decimal
        Select Case vObjeto.codmetodoformpreco
            Case 1
                ' With cost 100 and margin 25, the price is 100 x 1.25 = 125.
                vPreco = vCusto * (1 + vObjeto.margemdelucro / 100)
            Case 2
                ' A margin of 100 or more would make the divisor zero or negative, so it is
                ' refused.
                If vObjeto.margemdelucro >= 100 Then
                    MsgBox("A margem sobre o preço de venda deve ser menor que 100%", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
                ' With cost 100 and margin 20, the price is 100 / 0.8 = 125.
                vPreco = vCusto / (1 - vObjeto.margemdelucro / 100)
            Case 3
                ' With cost 100 and markup 30, the price is 130.
                vPreco = vCusto * (1 + vObjeto.markup / 100)
            Case Else
                MsgBox("Grave o produto com um método de formação de preço (1, 2 ou 3)", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
        End Select
        ' Only the price box and its date are filled. Nothing is saved until Alterar.
        mskPrecoDeVenda.Text = FormatNumber(vPreco, 2)
        mskDataPrecoVenda.Text = Today.ToString("dd/MM/yyyy")
    End Sub

    ''' <summary>Minimum stock: the average turnover over the replenishment lead time.</summary>
    Private Function calcEstoqueMinimo(pPrazoReposicao As Decimal, pGiroMedio As Decimal) As Decimal
        ' A lead time of 10 and an average turnover of 3 give a minimum of 30.
        Return pPrazoReposicao * pGiroMedio
    End Function

    ''' <summary>Reorder point: the minimum stock plus the consumption over the replenishment lead time (as clnprodutos.PontoDePedido).</summary>
    Private Function calcPontoDePedido(pPrazoReposicao As Decimal, pGiroMedio As Decimal, pEstoqueMinimo As Decimal) As Decimal
        ' With a minimum of 30, turnover 3 and lead time 10, the reorder point is 30 + 30 = 60.
        Return pEstoqueMinimo + pGiroMedio * pPrazoReposicao
    End Function

    ''' <summary>Maximum stock: the minimum stock plus the replenishment ordered at the reorder point.</summary>
    Private Function calcEstoqueMaximo(pEstoqueMinimo As Decimal, pPontoPedido As Decimal) As Decimal
        ' With a minimum of 30 and a reorder point of 60, the maximum is 90.
        Return pEstoqueMinimo + pPontoPedido
    End Function

    Private Sub btnImportaCustos_Click(sender As Object, e As EventArgs) Handles btnImportaCustos.Click
        ' Needs both a saved product and a numeric group code, since IncluiEncargos receives both.
        ' The grid is refreshed afterwards.
        If IsNumeric(txtCodProduto.Text) = False Or IsNumeric(lblCodGrupoProduto.Text) = False Then Exit Sub
        Dim vObjeto As New clnprodutos
        vObjeto.IncluiEncargos(CInt(txtCodProduto.Text), CInt(lblCodGrupoProduto.Text))
        atualizaGridEncargos()
    End Sub

    Private Sub limpaencargos()
        ' Resets the charge entry fields, with both percentages at "0,00".
        lblidencargo.Text = ""
        cboidencargo.Text = ""
        mskpercentual.Text = "0,00"
        mskpercentualbasedecalculo.Text = "0,00"
    End Sub

#End Region

#Region "Código de barras e imagens"

    ''' <summary>Internal 8-digit barcode (EAN-8): 2, the type (1 product), the code in 5 digits and the check digit.</summary>
    Private Function CodigoDeBarras39(pCodigo As Integer, pTipo As String, pSequencia As Integer) As String
        ' Mod 100000 keeps the last five digits, so 1234567 becomes 34567. Code 123 with type "P"
        ' gives "2100123", and any other type gives a third digit of 2.
        Dim vCodigo As String = "2" & If(pTipo = "P", "1", "2") & (pCodigo Mod 100000).ToString("00000")
        Dim vSoma As Integer = 0
        For i As Integer = 0 To 6
            ' Even positions weigh 3 and odd positions weigh 1. For "2100123" the sum is
            ' 6+1+0+0+3+2+9 = 21, and (10 - 1) Mod 10 = 9 makes the result "21001239".
            vSoma += Val(vCodigo(i)) * If(i Mod 2 = 0, 3, 1)
        Next
        Return vCodigo & ((10 - vSoma Mod 10) Mod 10).ToString
    End Function

    Private Sub MostraCodigoDeBarras()
        ' The picture is cleared first, so an empty barcode, or one the Code39 renderer fails on,
        ' leaves it empty. A rendering exception is caught and goes no further.
        PEan.Image = Nothing
        If txtCodigoDeBarras.Text.Trim = "" Then Exit Sub
        Try
            PEan.Image = New BarCode.Code39(txtCodigoDeBarras.Text.Trim).Paint()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Slots 1 to 5 pair text box i with picture box i. Each slot gets the stored image name and
    ''' the image loaded by the product code and the order i + 1.
    ''' </summary>
    Private Sub MostraFotos()
        Dim vFotos As TextBox() = {txtFoto01, txtFoto02, txtFoto03, txtFoto04, txtFoto05}
        Dim vImagens As PictureBox() = {picFoto01, picFoto02, picFoto03, picFoto04, picFoto05}
        Dim vDados As New clsDados
        For i As Integer = 0 To 4
            vFotos(i).Text = buscaNomeImagem("tbprodutos", CInt(txtCodProduto.Text), i + 1, False)
            vImagens(i).Image = Nothing
            vDados.retornaBlobDeArquivoMy("tbprodutos", "identidade", CInt(txtCodProduto.Text), "logo", (i + 1).ToString, vImagens(i))
        Next
    End Sub

    ''' <summary>
    ''' Picks the product's image pOrdem and stores it in tbimagens (path and content); when the product is
    ''' saved (Alterar), it points to it.
    ''' </summary>
    Private Sub AdicionaFoto(pOrdem As Integer, pFoto As TextBox, pImagem As PictureBox)
        ' Images are tied to a saved product code, so "<AUT>" or an empty code stops here.
        If IsNumeric(txtCodProduto.Text) = False Then
            MsgBox("Grave o produto antes de adicionar imagens", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        browseImageOpenFileDialog.Filter = "Imagens (*.jpg;*.gif;*.bmp;*.png)|*.jpg;*.gif;*.bmp;*.png"
        ' Clearing the file name keeps the previous choice from being offered. Cancelling the
        ' dialog changes nothing.
        browseImageOpenFileDialog.FileName = ""
        If browseImageOpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim vObjeto As New clnprodutos
        vObjeto.codproduto = CInt(txtCodProduto.Text)
        ' The image is first recorded for this order. If salvaimagemfoto returns False, no content
        ' is written.
        If vObjeto.salvaimagemfoto(pOrdem, browseImageOpenFileDialog.FileName) = False Then Exit Sub
        Dim vDados As New clsDados
        ' The file content goes into tbimagens under the id BuscaIdFoto returns for this order. A
        ' False result shows the size limit and leaves the text box and picture unchanged.
        If vDados.gravaBlobDeArquivoMy("tbimagens", "imagemid", "logo", "", "", vObjeto.BuscaIdFoto(pOrdem), browseImageOpenFileDialog.FileName) = False Then
            MsgBox("A imagem " & pOrdem & " não será gravada" & Chr(13) & "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' The path in the text box is what cmdAlterar_Click copies to tmpfotoNN. A path longer
        ' than 254 characters is cleared there.
        pFoto.Text = browseImageOpenFileDialog.FileName
        MostraImagem(pFoto.Text, pImagem)
        ' Flags a photo change. txtCodProduto_GotFocus resets it to False.
        vHouveAlteracaoFoto = True
    End Sub

    ''' <summary>Removes the product's image pOrdem.</summary>
    Private Sub RemoveFoto(pOrdem As Integer, pFoto As TextBox, pImagem As PictureBox)
        ' Nothing is removed for an unsaved product, or when both the path and the picture are
        ' already empty.
        If IsNumeric(txtCodProduto.Text) = False Or (pFoto.Text.Trim = "" And pImagem.Image Is Nothing) Then Exit Sub
        If MsgBox("Deseja remover a imagem " & pOrdem & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
        Dim vObjeto As New clnprodutos
        vObjeto.codproduto = CInt(txtCodProduto.Text)
        ' The stored image is removed first. The text box and picture are then cleared to match.
        vObjeto.removeimagemfoto(pOrdem)
        pFoto.Text = ""
        pImagem.Image = Nothing
        vHouveAlteracaoFoto = True
    End Sub

    ''' <summary>
    ''' Each add button passes its own order number with the text box and picture of the same
    ''' number, 1 to 5.
    ''' </summary>
    Private Sub cmdAdicionaFoto01_Click(sender As Object, e As EventArgs) Handles cmdAdicionaFoto01.Click
        AdicionaFoto(1, txtFoto01, picFoto01)
    End Sub

    Private Sub cmdAdicionaFoto02_Click(sender As Object, e As EventArgs) Handles cmdAdicionaFoto02.Click
        AdicionaFoto(2, txtFoto02, picFoto02)
    End Sub

    Private Sub cmdAdicionaFoto03_Click(sender As Object, e As EventArgs) Handles cmdAdicionaFoto03.Click
        AdicionaFoto(3, txtFoto03, picFoto03)
    End Sub

    Private Sub cmdAdicionaFoto04_Click(sender As Object, e As EventArgs) Handles cmdAdicionaFoto04.Click
        AdicionaFoto(4, txtFoto04, picFoto04)
    End Sub

    Private Sub cmdAdicionaFoto05_Click(sender As Object, e As EventArgs) Handles cmdAdicionaFoto05.Click
        AdicionaFoto(5, txtFoto05, picFoto05)
    End Sub

    ''' <summary>
    ''' The remove buttons mirror the add buttons: order N goes with txtFotoNN and picFotoNN.
    ''' </summary>
    Private Sub cmdRemoveFoto01_Click(sender As Object, e As EventArgs) Handles cmdRemoveFoto01.Click
        RemoveFoto(1, txtFoto01, picFoto01)
    End Sub

    Private Sub cmdRemoveFoto02_Click(sender As Object, e As EventArgs) Handles cmdRemoveFoto02.Click
        RemoveFoto(2, txtFoto02, picFoto02)
    End Sub

    Private Sub cmdRemoveFoto03_Click(sender As Object, e As EventArgs) Handles cmdRemoveFoto03.Click
        RemoveFoto(3, txtFoto03, picFoto03)
    End Sub

    Private Sub cmdRemoveFoto04_Click(sender As Object, e As EventArgs) Handles cmdRemoveFoto04.Click
        RemoveFoto(4, txtFoto04, picFoto04)
    End Sub

    ''' <summary>
    ''' The fifth slot completes the mapping. It uses the same order number as cmdAdicionaFoto05.
    ''' </summary>
    Private Sub cmdRemoveFoto05_Click(sender As Object, e As EventArgs) Handles cmdRemoveFoto05.Click
        RemoveFoto(5, txtFoto05, picFoto05)
    End Sub

#End Region

End Class
