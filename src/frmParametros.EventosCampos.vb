Partial Public Class frmParametros

    Private vCepAtual As String = ""

    ''' <summary>
    ''' Paints the focused field with the shared highlight colour. mskCEP is not in this list
    ''' because its own GotFocus handler also records the CEP on entry.
    ''' </summary>
    Private Sub frmParametros_campos_GotFocus(sender As Object, e As EventArgs) Handles cboTipoEquipamento.GotFocus, cboambientenfe.GotFocus, cbocodclienteconsumidor.GotFocus, cbocodcondicaopgpadrao.GotFocus, _
        cbocodcondicaopgtoavista.GotFocus, cbocodcontabilcomissaoos.GotFocus, cbocodcontabilcomissaovenda.GotFocus, cbocodcontabilvendaavista.GotFocus, _
        cbocodformapgcheque.GotFocus, cbocodformapgdinheiro.GotFocus, cboenquadestadual.GotFocus, cboenquadfederal.GotFocus, _
        cboformatributacao.GotFocus, mskaliqcofins.GotFocus, mskaliqcontribsocial.GotFocus, mskaliqicms.GotFocus, _
        mskaliqipi.GotFocus, mskaliqirrf.GotFocus, mskaliqpis.GotFocus, mskaliquotaissqnpadrao.GotFocus, _
        mskdiaspgtocomissao.GotFocus, mskfatorsegurancaestoque.GotFocus, mskgarantiaservicosdias.GotFocus, mskintervalosms.GotFocus, _
        mskjurospadrao.GotFocus, msklimitecreditocliente.GotFocus, mskmargemdelucropadrao.GotFocus, mskmargemesquerdacupom.GotFocus, _
        mskmultapadrao.GotFocus, mskprazopromessa.GotFocus, mskprazovalidadeorcamento.GotFocus, mskqtdmaximaparcelas.GotFocus, _
        msktaxademarcacaopadrao.GotFocus, txtBairro.GotFocus, txtComplemento.GotFocus, txtLogradouro.GotFocus, _
        txtNomeFantasia.GotFocus, txtNomeRazao.GotFocus, txtNumero.GotFocus, txtchaveproduto.GotFocus, _
        txtcnaeprincipal.GotFocus, txtdescricaoCond.GotFocus, txtemail.GotFocus, txtemailprincipal.GotFocus, _
        txtfax.GotFocus, txtinfcplpadrao.GotFocus, txtinscestadual.GotFocus, txtinscmunicipal.GotFocus, _
        txtinscmunicipalst.GotFocus, txtmsginfoadicionais.GotFocus, txtmsgrptcompentrega.GotFocus, txtmsgrptcompvendas.GotFocus, _
        txtmsgrptorcservicos.GotFocus, txtmsgrptorcvendas.GotFocus, txtmsgrptos.GotFocus, txtmsgtermoresp.GotFocus, _
        txtpathimagens.GotFocus, txtpathrelatorios.GotFocus, txtsenhaemail.GotFocus, txtsenhatwitter.GotFocus, _
        txtserienfe.GotFocus, txtserienfescan.GotFocus, txtsiteweb.GotFocus, txtsmtpserver.GotFocus, _
        txttelefone.GotFocus, txtusuarioemail.GotFocus, txtusuariotwitter.GotFocus, txtversaobanco.GotFocus, _
        txtversaonfe.GotFocus, txtversaosistema.GotFocus
        ' Any control type can be listed here, because the cast is only to Control for its
        ' BackColor.
        CType(sender, Control).BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' Restores the shared default colour. The list also holds a few controls that the GotFocus
    ''' handler never highlights, such as cboCidade, mskCNPJ and mskCPF, so leaving them just sets
    ''' the default again.
    ''' </summary>
    Private Sub frmParametros_campos_LostFocus(sender As Object, e As EventArgs) Handles cboCidade.LostFocus, cboImpCupom.LostFocus, cboTipoEquipamento.LostFocus, cboambientenfe.LostFocus, _
        cbocodclienteconsumidor.LostFocus, cbocodcondicaopgpadrao.LostFocus, cbocodcondicaopgtoavista.LostFocus, cbocodcontabilcomissaoos.LostFocus, _
        cbocodcontabilcomissaovenda.LostFocus, cbocodcontabilvendaavista.LostFocus, cbocodformapgcheque.LostFocus, cbocodformapgdinheiro.LostFocus, _
        cbocodtecnicopadrao.LostFocus, cboenquadestadual.LostFocus, cboenquadfederal.LostFocus, cboformatributacao.LostFocus, _
        mskCNPJ.LostFocus, mskCPF.LostFocus, mskTamMaximoImg.LostFocus, mskaliqcofins.LostFocus, _
        mskaliqcontribsocial.LostFocus, mskaliqicms.LostFocus, mskaliqipi.LostFocus, mskaliqirrf.LostFocus, _
        mskaliqpis.LostFocus, mskaliquotaissqnpadrao.LostFocus, mskdiaspgtocomissao.LostFocus, mskfatorsegurancaestoque.LostFocus, _
        mskgarantiaservicosdias.LostFocus, mskintervalosms.LostFocus, mskjurospadrao.LostFocus, msklimitecreditocliente.LostFocus, _
        mskmargemdelucropadrao.LostFocus, mskmargemesquerdacupom.LostFocus, mskmultapadrao.LostFocus, mskprazopromessa.LostFocus, _
        mskprazovalidadeorcamento.LostFocus, mskqtdmaximaparcelas.LostFocus, msktaxademarcacaopadrao.LostFocus, txtBairro.LostFocus, _
        txtComplemento.LostFocus, txtLogradouro.LostFocus, txtNomeFantasia.LostFocus, txtNomeRazao.LostFocus, _
        txtNumero.LostFocus, txtchaveproduto.LostFocus, txtcnaeprincipal.LostFocus, txtdescricaoCond.LostFocus, _
        txtemail.LostFocus, txtemailprincipal.LostFocus, txtfax.LostFocus, txtinfcplpadrao.LostFocus, _
        txtinscestadual.LostFocus, txtinscmunicipal.LostFocus, txtinscmunicipalst.LostFocus, txtmsginfoadicionais.LostFocus, _
        txtmsgrptcompentrega.LostFocus, txtmsgrptcompvendas.LostFocus, txtmsgrptorcservicos.LostFocus, txtmsgrptorcvendas.LostFocus, _
        txtmsgrptos.LostFocus, txtmsgtermoresp.LostFocus, txtpathimagens.LostFocus, txtpathrelatorios.LostFocus, _
        txtsenhaemail.LostFocus, txtsenhatwitter.LostFocus, txtserienfe.LostFocus, txtserienfescan.LostFocus, _
        txtsiteweb.LostFocus, txtsmtpserver.LostFocus, txttelefone.LostFocus, txtusuarioemail.LostFocus, _
        txtusuariotwitter.LostFocus, txtversaobanco.LostFocus, txtversaonfe.LostFocus, txtversaosistema.LostFocus
        CType(sender, Control).BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>Numbers typed like a cash register: days, quantities and seconds without decimals, the rest with 2.</summary>
    Private Sub frmParametros_numeros_KeyUp(sender As Object, e As KeyEventArgs) Handles mskaliqcofins.KeyUp, mskaliqcontribsocial.KeyUp, mskaliqicms.KeyUp, mskaliqipi.KeyUp, _
        mskaliqirrf.KeyUp, mskaliqpis.KeyUp, mskfatorsegurancaestoque.KeyUp, mskgarantiaservicosdias.KeyUp, _
        mskintervalosms.KeyUp, mskjurospadrao.KeyUp, msklimitecreditocliente.KeyUp, mskmargemdelucropadrao.KeyUp, _
        mskmargemesquerdacupom.KeyUp, mskmultapadrao.KeyUp, mskprazovalidadeorcamento.KeyUp, mskqtdmaximaparcelas.KeyUp, _
        msktaxademarcacaopadrao.KeyUp
        ' Tab is ignored so that moving into or out of a field by keyboard does not reformat its
        ' text; every other released key rebuilds the text.
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim Campo As MaskedTextBox = CType(sender, MaskedTextBox)
        ' Only the day, quote-validity, instalment-count and message-interval fields get 0
        ' decimals. For example, a key in mskqtdmaximaparcelas gives 0, and a key in
        ' mskjurospadrao gives 2.
        Dim vDecimais As Integer = If(Campo Is mskgarantiaservicosdias Or Campo Is mskprazovalidadeorcamento Or Campo Is mskqtdmaximaparcelas Or Campo Is mskintervalosms, 0, 2)
        ' FormataNum builds the new text from the field, a width of 12, the key event and the
        ' decimal count. The result replaces the whole text.
        Campo.Text = FormataNum(Campo, 12, e, vDecimais)
        ' The caret goes back to the end after the text is replaced, so the next digit typed is
        ' added after the last one.
        Campo.SelectionStart = Len(Campo.Text)
    End Sub

    ''' <summary>
    ''' The handler body is empty, so each event bound here leaves the form unchanged. This includes
    ''' btnShowPsw.Click, whose real work is done on MouseDown and MouseUp.
    ''' </summary>
    Private Sub frmParametros_campos_SemAcao(sender As Object, e As EventArgs) Handles mskCEP.MaskInputRejected, mskCNPJ.MaskInputRejected, mskTamMaximoImg.MaskInputRejected, mskfatorsegurancaestoque.MaskInputRejected, _
        mskgarantiaservicosdias.MaskInputRejected, mskjurospadrao.MaskInputRejected, mskmultapadrao.MaskInputRejected, mskprazovalidadeorcamento.MaskInputRejected, _
        mskqtdmaximaparcelas.MaskInputRejected, mskfatorsegurancaestoque.KeyDown, txtFoto1.TextChanged, txtSmsCobranca.TextChanged, _
        txtSmsOrcamento.TextChanged, txtpathimagens.TextChanged, txtpathrelatorios.TextChanged, txtSmsCobranca.LostFocus, _
        txtSmsOrcamento.LostFocus, Label134.Click, TabPage1.Click, TabPage10.Click, _
        TabPage5.Click, btnShowPsw.Click, ComboBox1.SelectedIndexChanged, cboImpCupom.SelectedIndexChanged, _
        cboservperf.SelectedIndexChanged, cbosysperf.SelectedIndexChanged, cboNaturezaJuridica.SelectedValueChanged, dgvtbcondicionantes.CellContentClick, _
        chkCaixaObrigatorio.CheckedChanged, chkFormFlat.CheckedChanged, chkcupomclassico.CheckedChanged, chkmostrarhorimetro.CheckedChanged, _
        chkmostrartextomenuprin.CheckedChanged, rbDireita.CheckedChanged, rbEsquerda.CheckedChanged, rbTopo.CheckedChanged

    End Sub

    ''' <summary>The code (or report file) of the description chosen goes to the combo's label; a type of equipment lists its defects.</summary>
    Private Sub frmParametros_codigos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCidade.SelectedIndexChanged, cboDefeitoPadrao.SelectedIndexChanged, cboTipoEquipamento.SelectedIndexChanged, cbocodclienteconsumidor.SelectedIndexChanged, _
        cbocodcondicaopgpadrao.SelectedIndexChanged, cbocodcondicaopgtoavista.SelectedIndexChanged, cbocodcontabilaquisicaoprodutos.SelectedIndexChanged, cbocodcontabilcomissaoos.SelectedIndexChanged, _
        cbocodcontabilcomissaovenda.SelectedIndexChanged, cbocodcontabilcompensacaovale.SelectedIndexChanged, cbocodcontabilfretes.SelectedIndexChanged, cbocodcontabilprestacaoservicos.SelectedIndexChanged, _
        cbocodcontabilvales.SelectedIndexChanged, cbocodcontabilvendaavista.SelectedIndexChanged, cbocodformapgcheque.SelectedIndexChanged, cbocodformapgdinheiro.SelectedIndexChanged, _
        cbocodtecnicopadrao.SelectedIndexChanged, cborptcompvendas.SelectedIndexChanged, cborptnfservicos.SelectedIndexChanged, cborptorcservicos.SelectedIndexChanged, _
        cborptorcvendas.SelectedIndexChanged, cborptos.SelectedIndexChanged
        ' Clearing a combo's text does not clear its label. The empty-text exit leaves the
        ' previous code in place.
        Dim Combo As Control = CType(sender, Control)
        If Combo.Text.Trim = "" Then Exit Sub
        ' Codigos is scanned row by row. Column 0 holds the combo name and column 1 the name of
        ' the target control, which is searched in the whole control tree. Columns 2, 4 and 3 are
        ' passed on as they stand. The loop does not stop at a match, so every row naming this
        ' combo is applied.
        For i As Integer = 0 To Codigos.GetLength(0) - 1
            If Codigos(i, 0) = Combo.Name Then BuscaCodigoLabel(Controls.Find(Codigos(i, 1), True)(0), Codigos(i, 2), Codigos(i, 4), Combo.Text, Codigos(i, 3))
        Next
        ' This runs after the loop, so it reads lblCodTipoEquipamento as the lookups above left
        ' it.
        If Combo Is cboTipoEquipamento Then PopulaComboDefeito(cboDefeitoPadrao, lblCodTipoEquipamento.Text)
    End Sub

    Private Sub cboUF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUF.SelectedIndexChanged
        ' The city list is refilled for the trimmed, upper-cased state. For example, " sp" filters
        ' tbmunicipio on siglauf = 'SP'.
        MontaUfLbl(cboUF.Text, lblEstado)
        EncheComboCondicao(cboCidade, "tbmunicipio", "descricao", 1, 2, "siglauf", "=", "'" & cboUF.Text.Trim.ToUpper & "'")
    End Sub

    ''' <summary>A company (1) shows its CNPJ, a person (2) the CPF, in the same place.</summary>
    Private Sub cboNaturezaJuridica_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.SelectedIndexChanged
        ' Only SelectedIndex 1 shows the CPF box. Every other index, including -1 with nothing
        ' chosen, shows the CNPJ box and the "CNPJ:" caption.
        mskCPF.Visible = cboNaturezaJuridica.SelectedIndex = 1
        mskCNPJ.Visible = Not mskCPF.Visible
        Label66.Text = If(mskCPF.Visible, "CPF:", "CNPJ:")
    End Sub

    ''' <summary>
    ''' Records the CEP as it was on entry, so that leaving the box can tell whether it was edited.
    ''' </summary>
    Private Sub mskCEP_GotFocus(sender As Object, e As EventArgs) Handles mskCEP.GotFocus
        vCepAtual = mskCEP.Text
        mskCEP.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>A CEP changed in the box and found in the CEP table fills the street, district, state and city.</summary>
    Private Sub mskCEP_LostFocus(sender As Object, e As EventArgs) Handles mskCEP.LostFocus
        mskCEP.BackColor = vCorPadraoCampo
        ' An unchanged CEP triggers no lookup. This means tabbing through the box never overwrites
        ' an address that was typed by hand.
        If mskCEP.Text = vCepAtual Then Exit Sub
        Dim vCep As New clncep
        ' The mask punctuation is stripped, so "12.345-678" becomes "12345678". A box holding only
        ' the mask separators becomes empty and stops the lookup.
        vCep.cep = mskCEP.Text.Replace(".", "").Replace(",", "").Replace("-", "").Trim
        If vCep.cep = "" Then Exit Sub
        vCep.buscar()
        ' A CEP with no description found leaves all address fields as they were. Appending ""
        ' also turns a Nothing description into an empty string.
        If vCep.descricao & "" = "" Then Exit Sub
        txtLogradouro.Text = (vCep.tipologra & " " & vCep.descricao).Trim
        txtBairro.Text = vCep.bairrosetor & ""
        ' The state is written before the city. If setting cboUF changes its selection, the city
        ' list is refilled for that state before cboCidade is set.
        cboUF.Text = vCep.uf.Trim
        cboCidade.Text = vCep.municipio.Trim
    End Sub

    ''' <summary>The colour of the button is chosen; Gravar keeps it (database, settings or this session, as its group says).</summary>
    Private Sub frmParametros_cores_Click(sender As Object, e As EventArgs) Handles btnCorFundo.Click, btnCorPesquisa.Click, btnCampoAtual.Click, btnCampoPadrao.Click, _
        btnCorFontes.Click, btncorStatus0.Click, btncorStatus1.Click, btncorStatus2.Click, _
        btncorStatus3.Click, btncorStatus4.Click, btncorStatus5.Click, Button2.Click, _
        Button5.Click, Button6.Click, Button7.Click, Button8.Click, _
        Button9.Click, Button10.Click
        ' The dialog opens on the button's current colour. Cancelling leaves the button unchanged,
        ' and the button's BackColor is the only place the choice is held.
        ColorDialog1.Color = CType(sender, Button).BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then CType(sender, Button).BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>The suggested colours chosen in ComboBox1 go to the colour buttons of the forms.</summary>
    Private Sub btnOkCor_Click(sender As Object, e As EventArgs) Handles btnOkCor.Click
        ' With no suggestion chosen, nothing changes.
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        ' Each colour set returned must have at least five entries, since indexes 0 to 4 are read.
        ' The status buttons and Button2 to Button10 are not touched.
        Dim Cores As Color() = CoresSugeridas(ComboBox1.SelectedIndex)
        btnCorFundo.BackColor = Cores(0)
        btnCorPesquisa.BackColor = Cores(1)
        btnCampoAtual.BackColor = Cores(2)
        btnCampoPadrao.BackColor = Cores(3)
        btnCorFontes.BackColor = Cores(4)
    End Sub

    Private Sub chkMostrarBarraFerramentas_CheckedChanged(sender As Object, e As EventArgs) Handles chkMostrarBarraFerramentas.CheckedChanged
        ' Hiding the toolbar only disables the position choices. Their checked state is kept for
        ' when the toolbar is shown again.
        rbTopo.Enabled = chkMostrarBarraFerramentas.Checked
        rbEsquerda.Enabled = chkMostrarBarraFerramentas.Checked
        rbDireita.Enabled = chkMostrarBarraFerramentas.Checked
    End Sub

    Private Sub chkenviarsms_CheckedChanged(sender As Object, e As EventArgs) Handles chkenviarsms.CheckedChanged
        ' The SMS method combo and both the local and API groups follow this checkbox. With
        ' sending off, none of their settings can be edited, but their values are kept.
        cbometodoenviosms.Enabled = chkenviarsms.Checked
        gbLocal.Enabled = chkenviarsms.Checked
        gbAPI_SMS.Enabled = chkenviarsms.Checked
    End Sub

    ''' <summary>The database connection of this station shows while the button is held down.</summary>
    Private Sub btnShowPsw_MouseDown(sender As Object, e As MouseEventArgs) Handles btnShowPsw.MouseDown
        gbPsw.Visible = True
    End Sub

    Private Sub btnShowPsw_MouseUp(sender As Object, e As MouseEventArgs) Handles btnShowPsw.MouseUp
        ' Hides the connection group again when the button is released, so it is only visible
        ' while held.
        gbPsw.Visible = False
    End Sub

    ''' <summary>The image file chosen shows in its box (txtFoto01/picFoto01 the logo, txtFoto1 to 7 the backgrounds); Gravar keeps it.</summary>
    Private Sub frmParametros_AdicionaFoto_Click(sender As Object, e As EventArgs) Handles cmdAdicionaF1.Click, cmdAdicionaF2.Click, cmdAdicionaF3.Click, cmdAdicionaF4.Click, _
        cmdAdicionaF5.Click, cmdAdicionaF6.Click, cmdAdicionaF7.Click, cmdAdicionaFoto01.Click
        ' The prefix "cmdAdiciona" is 11 characters long, so Mid from 12 gives "F3" for
        ' cmdAdicionaF3 and "Foto01" for cmdAdicionaFoto01.
        Dim vFoto As String = Mid(CType(sender, Control).Name, 12)
        ' A short suffix is widened to the control naming, so "F3" becomes "Foto3", pointing to
        ' txtFoto3 and picFoto3. "Foto01" is left as it is.
        If Not vFoto.StartsWith("Foto") Then vFoto = "Foto" & Mid(vFoto, 2)
        Dim Dialogo As New OpenFileDialog With {.Filter = "Imagens (*.jpg;*.gif;*.bmp;*.png)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"}
        ' Cancelling the dialog leaves both the path box and the picture unchanged.
        If Dialogo.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Each button needs a matching txt and pic control somewhere in the form's control tree,
        ' since the first control found is used.
        Controls.Find("txt" & vFoto, True)(0).Text = Dialogo.FileName
        MostraImagem(Dialogo.FileName, CType(Controls.Find("pic" & vFoto, True)(0), PictureBox))
    End Sub

    ''' <summary>Takes the logo out (Gravar keeps it so) or removes background image n at once (clnParametros.excluirImagemFundo).</summary>
    Private Sub frmParametros_RemoveFoto_Click(sender As Object, e As EventArgs) Handles cmdRemoveF1.Click, cmdRemoveF2.Click, cmdRemoveF3.Click, cmdRemoveF4.Click, _
        cmdRemoveF5.Click, cmdRemoveF6.Click, cmdRemoveF7.Click, cmdRemoveFoto01.Click
        ' The prefix "cmdRemove" is 9 characters long, so Mid from 10 gives "F5" for cmdRemoveF5
        ' and "Foto01" for cmdRemoveFoto01.
        Dim vFoto As String = Mid(CType(sender, Control).Name, 10)
        ' Only the background images ask for confirmation and are deleted through clnParametros at
        ' once. The logo is cleared on screen only.
        If vFoto <> "Foto01" Then
            If MsgBox("Deseja remover a imagem " & Mid(vFoto, 2) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
            ' For "F5", Mid from 2 gives "5", so background image 5 is removed, and vFoto then
            ' becomes "Foto5" to reach txtFoto5 and picFoto5.
            Call New clnParametros().excluirImagemFundo(CInt(Mid(vFoto, 2)))
            vFoto = "Foto" & Mid(vFoto, 2)
        End If
        ' Clearing the path and the picture is shared by both cases.
        Controls.Find("txt" & vFoto, True)(0).Text = ""
        CType(Controls.Find("pic" & vFoto, True)(0), PictureBox).Image = Nothing
    End Sub

    Private Sub btnAtualizarOrc_Click(sender As Object, e As EventArgs) Handles btnAtualizarOrc.Click
        ' Sets the next quote number from mskUltimoOrc, using the id column of tborcamentos.
        proximoNumero("tborcamentos", "idorcamento", mskUltimoOrc)
    End Sub

    Private Sub btnAtualizarOS_Click(sender As Object, e As EventArgs) Handles btnAtualizarOS.Click
        ' Same as for quotes, but for service orders in tbos, keyed by idos.
        proximoNumero("tbos", "idos", mskUltimaOS)
    End Sub

    ''' <summary>The next record of pTabela takes the number in pCampo (the database keeps it above the last record).</summary>
    Private Sub proximoNumero(ByVal pTabela As String, ByVal pChave As String, ByVal pCampo As MaskedTextBox)
        ' A non-numeric box, such as one left empty, sends nothing to the database.
        If Not IsNumeric(pCampo.Text) Then Exit Sub
        ' With vSGBD 0, the PostgreSQL serial sequence of the column is set with is_called false.
        ' For example, 150 makes the next inserted row get 150 rather than 151.
        If vSGBD = 0 Then
            Call New clsDados().ExecutarComando("select setval(pg_get_serial_sequence('cat." & pTabela & "', '" & pChave & "'), @p0, false)", CLng(pCampo.Text))
        Else
            ' Any other vSGBD value uses the MySQL-style table option, with the number written
            ' straight into the command text.
            Call New clsDados().ExecutarComando("alter table cat." & pTabela & " auto_increment = " & CLng(pCampo.Text))
        End If
    End Sub

    Private Sub btnAddtbcondicionantes_Click(sender As Object, e As EventArgs) Handles btnAddtbcondicionantes.Click
        ' Id "0" marks the next save as an insert. The TextChanged handler stops at 0, so it does
        ' not reload a description over the cleared box.
        lblidcondicionante.Text = "0"
        txtdescricaoCond.Text = ""
        txtdescricaoCond.Focus()
    End Sub

    ''' <summary>Saves the condition typed: a new one, or the one chosen in the grid.</summary>
    Private Sub btnSavetbcondicionantes_Click(sender As Object, e As EventArgs) Handles btnSavetbcondicionantes.Click
        If txtdescricaoCond.Text.Trim = "" Then Exit Sub
        ' Val reads a blank or non-numeric id as 0, which leads to an insert. A positive id
        ' updates that row.
        If Val(lblidcondicionante.Text) > 0 Then
            Call New clsDados().ExecutarComando("update cat.tbcondicionantes set descricao = @p0 where idcondicionante = @p1", txtdescricaoCond.Text.Trim, CInt(lblidcondicionante.Text))
        Else
            ' New conditions are always attached to idparametro 1.
            Call New clsDados().ExecutarComando("insert into cat.tbcondicionantes (idparametro, descricao) values (1, @p0)", txtdescricaoCond.Text.Trim)
        End If
        ' The grid is reloaded after either command, so the change shows at once.
        carregaCondicionantes()
    End Sub

    Private Sub btnRemovetbcondicionantes_Click(sender As Object, e As EventArgs) Handles btnRemovetbcondicionantes.Click
        ' With no condition chosen (id 0), nothing is deleted and no question is asked.
        If Val(lblidcondicionante.Text) = 0 Then Exit Sub
        If MsgBox("Confirma a remoção da condição da garantia?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
            Call New clsDados().ExecutarComando("delete from cat.tbcondicionantes where idcondicionante = @p0", CInt(lblidcondicionante.Text))
            carregaCondicionantes()
        End If
    End Sub

    Private Sub dgvtbcondicionantes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbcondicionantes.CellClick
        ' Row index -1 is the header row and is ignored. Appending "" turns a null cell into an
        ' empty id.
        If e.RowIndex >= 0 Then lblidcondicionante.Text = dgvtbcondicionantes.Rows(e.RowIndex).Cells("idcondicionante").Value & ""
    End Sub

    Private Sub dgvtbcondicionantes_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvtbcondicionantes.CurrentCellChanged
        ' Keeps the chosen id in step when the current row moves by keyboard or after a reload.
        ' CurrentRow is Nothing while the grid is empty.
        If dgvtbcondicionantes.CurrentRow IsNot Nothing Then lblidcondicionante.Text = dgvtbcondicionantes.CurrentRow.Cells("idcondicionante").Value & ""
    End Sub

    ''' <summary>The condition chosen in the grid, to change.</summary>
    Private Sub lblidcondicionante_TextChanged(sender As Object, e As EventArgs) Handles lblidcondicionante.TextChanged
        ' Id 0 means a new condition is being typed, so the description box is left alone.
        If Val(lblidcondicionante.Text) = 0 Then Exit Sub
        ' Ids are compared as text, and the description is read from the nome_razao column. If
        ' several rows match, the last one wins.
        For Each Linha As DataGridViewRow In dgvtbcondicionantes.Rows
            If Linha.Cells("idcondicionante").Value & "" = lblidcondicionante.Text Then txtdescricaoCond.Text = Linha.Cells("nome_razao").Value & ""
        Next
    End Sub

    Private Sub btn_help_email_Click(sender As Object, e As EventArgs) Handles btn_help_email.Click
        ' The help text is built line by line, with a blank line after the opening sentence, and
        ' shown with a title through ModMileRo.ajudaContextual.
        Dim vMsg As New System.Text.StringBuilder()
        vMsg.Append("O sistema envia e-mails (orçamentos, andamento da OS, cobranças) pelo servidor SMTP da conta de e-mail da empresa.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Exemplo de configuração:").Append(Environment.NewLine)
        vMsg.Append(" SMTP Server: smtp.seuprovedor.com.br   Porta: 587 (465 com SSL, 25 sem SSL)").Append(Environment.NewLine)
        vMsg.Append(" E-mail: o endereço que aparecerá como remetente").Append(Environment.NewLine)
        vMsg.Append(" Usuário e senha: os da conta de e-mail no provedor (gravados cifrados)").Append(Environment.NewLine)
        vMsg.Append(" Habilitar SSL: marque quando o provedor exigir conexão segura").Append(Environment.NewLine)
        ModMileRo.ajudaContextual(Me, "Configuração do envio de e-mails", vMsg.ToString())
    End Sub

    Private Sub btn_help_sms_Click(sender As Object, e As EventArgs) Handles btn_help_sms.Click
        ' Built the same way as the e-mail help, describing each field used to send through a
        ' locally attached modem or phone.
        Dim vMsg As New System.Text.StringBuilder()
        vMsg.Append("Para enviar SMS por um modem ou celular ligado ao computador:").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append(" Porta: a porta serial (COM) em que o modem/celular está instalado").Append(Environment.NewLine)
        vMsg.Append(" Tempo entre mensagens: segundos de espera entre um SMS e outro").Append(Environment.NewLine)
        vMsg.Append(" Enviar cópia do SMS para: o celular que recebe uma cópia de cada mensagem").Append(Environment.NewLine)
        vMsg.Append(" Nº SMSC Operadora: o número da central de mensagens da operadora do chip").Append(Environment.NewLine)
        ModMileRo.ajudaContextual(Me, "Envio de SMS via modem/telefone local", vMsg.ToString())
    End Sub

End Class
