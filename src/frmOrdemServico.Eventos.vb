Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offset of the cursor inside the form at the moment of a left press, stored negated. Adding
    ''' it to the screen cursor position gives the form's new top-left corner while dragging.
    ''' md_MouseDown sets it, mm_MouseMove reads it, and the shared isMouseDown flag links the two.
    ''' </summary>
    Private vDeslocaMouse As Point

#Region "Campos"

    ''' <summary>
    ''' Paints the focused field with the highlight colour through late binding on sender. Six of
    ''' these fields are missing from the shared LostFocus list below: cboCodMarcaModelo,
    ''' cboDefeitoPadrao, cboFabricante, cboNomeContatoTbCont, cboidchamado and txtEmailTbCont. Each
    ''' of them restores vCorPadraoCampo in its own LostFocus handler. A field added here needs one
    ''' of the two ways back.
    ''' </summary>
    Private Sub campo_GotFocus(sender As Object, e As EventArgs) Handles cboCodMarcaModelo.GotFocus, cboDefeitoPadrao.GotFocus, cboFabricante.GotFocus,
            cboNomeContatoTbCont.GotFocus, cbocor.GotFocus, cboidchamado.GotFocus, cboidrat.GotFocus, cbotipoprazo.GotFocus, mskTelefoneTbCont.GotFocus,
            mskadiantamento.GotFocus, mskdatanfcompra.GotFocus, mskdistanciadeslocamento.GotFocus, mskhodometro.GotFocus, mskhorarioentrada.GotFocus,
            mskhorariosaida.GotFocus, mskhorimetro.GotFocus, mskplaca.GotFocus, mskproximokm.GotFocus, mskqtdmediadia.GotFocus, mskvalorestimado.GotFocus,
            txtEmailTbCont.GotFocus, txtPesqCliente.GotFocus, txtanomodelo.GotFocus, txtavarias.GotFocus, txtcampo01.GotFocus, txtcampo02.GotFocus,
            txtcampo03.GotFocus, txtcampo04.GotFocus, txtcampo05.GotFocus, txtcampo06.GotFocus, txtdescacessorios.GotFocus, txtdescdefeito.GotFocus,
            txtidosgarantia.GotFocus, txtimei.GotFocus, txtlocalidade.GotFocus, txtnrpatrimonio.GotFocus, txtnrserie.GotFocus, txtnumero.GotFocus,
            txtnumeronfcompra.GotFocus, txtobservacoes.GotFocus, txtoperadora.GotFocus, txtqtdacessorios.GotFocus, txtservicoarealizar.GotFocus,
            txttensaochegada.GotFocus
        sender.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' Restores the default colour for the fields that do nothing else on leaving. Fields with
    ''' their own LostFocus logic are left out of this list, and each of them resets the colour
    ''' itself.
    ''' </summary>
    Private Sub campo_LostFocus(sender As Object, e As EventArgs) Handles cbocor.LostFocus, cboidrat.LostFocus, cbotipoprazo.LostFocus, mskTelefoneTbCont.LostFocus,
            mskadiantamento.LostFocus, mskdatanfcompra.LostFocus, mskdistanciadeslocamento.LostFocus, mskhodometro.LostFocus, mskhorarioentrada.LostFocus,
            mskhorariosaida.LostFocus, mskhorimetro.LostFocus, mskplaca.LostFocus, mskproximokm.LostFocus, mskqtdmediadia.LostFocus, mskvalorestimado.LostFocus,
            txtPesqCliente.LostFocus, txtanomodelo.LostFocus, txtavarias.LostFocus, txtcampo01.LostFocus, txtcampo02.LostFocus, txtcampo03.LostFocus,
            txtcampo04.LostFocus, txtcampo05.LostFocus, txtcampo06.LostFocus, txtdescacessorios.LostFocus, txtdescdefeito.LostFocus, txtidosgarantia.LostFocus,
            txtimei.LostFocus, txtlocalidade.LostFocus, txtnrpatrimonio.LostFocus, txtnrserie.LostFocus, txtnumero.LostFocus, txtnumeronfcompra.LostFocus,
            txtobservacoes.LostFocus, txtoperadora.LostFocus, txtqtdacessorios.LostFocus, txtservicoarealizar.LostFocus, txttensaochegada.LostFocus
        sender.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>Amounts in reais typed as on a cash register.</summary>
    Private Sub valor_KeyUp(sender As Object, e As KeyEventArgs) Handles mskadiantamento.KeyUp, mskdistanciadeslocamento.KeyUp, mskvalorestimado.KeyUp
        ' When the user tabs into the field, its KeyUp arrives with Tab. Skipping that key keeps
        ' the value as it is on entry instead of reformatting it.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' FormataNum rebuilds the whole displayed amount after every key, and the result replaces
        ' the text.
        sender.Text = FormataNum(sender, 10, e, 2)
        ' Replacing Text puts the caret back at the start, so it is moved to the end to let typing
        ' continue from the right.
        sender.SelectionStart = Len(sender.Text)
    End Sub

    ''' <summary>Whole-number fields: only digits (top row and keypad) and Backspace stay.</summary>
    Private Sub numero_KeyUp(sender As Object, e As KeyEventArgs) Handles txtidosgarantia.KeyUp, txtqtdacessorios.KeyUp, mskhodometro.KeyUp, cboidchamado.KeyUp
        ' Keeps top-row digits, keypad digits and Backspace; any other key removes its character.
        ' Chr(e.KeyValue) turns the key code into a character, and for letter keys that is the
        ' uppercase letter. CompareMethod.Text makes the removal ignore case. Example: typing "a"
        ' gives KeyValue 65, Chr(65) is "A", and every "a" and "A" is stripped from the text
        ' (count -1 means all occurrences).
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            sender.Text = Replace(sender.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            sender.SelectionStart = Len(sender.Text)
        End If
    End Sub

    Private Sub mskdistanciadeslocamento_Click(sender As Object, e As EventArgs) Handles mskdistanciadeslocamento.Click
        ' Selecting everything on click makes new typing replace the formatted amount rather than
        ' append to it.
        mskdistanciadeslocamento.SelectAll()
    End Sub

    Private Sub txtEmailTbCont_LostFocus(sender As Object, e As EventArgs) Handles txtEmailTbCont.LostFocus
        ' This handler takes the place of the shared LostFocus for the e-mail field, so it resets
        ' the colour itself.
        txtEmailTbCont.BackColor = vCorPadraoCampo
        ' An empty address is accepted. An invalid one only produces a notice: the text stays and
        ' focus still moves on.
        If txtEmailTbCont.Text.Trim <> "" And Not validEmail(txtEmailTbCont.Text.Trim) Then
            MsgBox("E-mail inválido", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Has no body, so every event listed here has no effect beyond the controls' default
    ''' behaviour.
    ''' </summary>
    Private Sub semAcao(sender As Object, e As EventArgs) Handles GroupBox1.Enter, Label28.Click, Label29.Click, Label37.Click, Label38.Click, Label39.Click,
            Label40.Click, Label42.Click, Label43.Click, Me.Closing, Me.Leave, Me.LostFocus, chkCupom.CheckedChanged, chkPagoNaRetirada.CheckedChanged,
            chkentreguenocampo.CheckedChanged, cboPrint.SelectedIndexChanged, cbomotivonaoaprovacao.TextChanged, dtvProdutos.CellContentClick, lblCodCliente.Click,
            lblEntreguePor.Click, lblStConclusao.Click, lblStConclusao.TextChanged, lblStEntrega.Click, lblStEntrega.TextChanged, lblStOrcamento.Click,
            lblStOrcamento.TextChanged, lblStPecas.TextChanged, lblcodclientecontato.Click, lblidimagem.Click, mskTelefoneTbCont.MaskInputRejected,
            mskadiantamento.MaskInputRejected, mskdataconclusao.MaskInputRejected, mskdataentrega.MaskInputRejected, mskdistanciadeslocamento.MaskInputRejected,
            mskhodometro.MaskInputRejected, mskhorarioentrada.MaskInputRejected, mskhorimetro.MaskInputRejected, mskplaca.MaskInputRejected,
            trkbniveltanque.Scroll, txtCodigo.TextChanged, txtEmailTbCont.TextChanged, txtPesqCliente.TextChanged, txtanomodelo.TextChanged, txtavarias.KeyUp,
            txtavarias.TextChanged, txtdescdefeito.KeyUp, txtentreguepara.TextChanged, txtidosgarantia.TextChanged, txtimei.TextChanged, txtnumero.MaskInputRejected,
            txtobservacoes.KeyUp, txtoperadora.TextChanged, txtqtdacessorios.TextChanged, txttensaochegada.TextChanged

    End Sub

    Private Sub dtpdatas_ValueChanged(sender As Object, e As EventArgs) Handles dtpdataalerta.ValueChanged, dtpproximadata.ValueChanged
        ' Once a value is chosen, the picker switches to the short date pattern, whatever format
        ' it had before.
        sender.Format = DateTimePickerFormat.Short
    End Sub

    Private Sub btnHoje_Click(sender As Object, e As EventArgs) Handles btnHoje.Click
        ' The date is converted to its short string in the current culture and written into the
        ' masked box. The same happens for the conclusion and delivery buttons.
        mskdataaprovacao.Text = Date.Today
    End Sub

    Private Sub btnHojeConclusao_Click(sender As Object, e As EventArgs) Handles btnHojeConclusao.Click
        mskdataconclusao.Text = Date.Today
    End Sub

    Private Sub btnHojeEntrega_Click(sender As Object, e As EventArgs) Handles btnHojeEntrega.Click
        mskdataentrega.Text = Date.Today
        ' The departure time is filled only when the box is blank: removing ":" and trimming
        ' leaves "" for an untouched mask. TimeOfDay.ToString begins "hh:mm:ss", so Mid(…, 1, 5)
        ' keeps "hh:mm". Example: 14:07:33.12 gives "14:07". A time already typed is kept.
        If mskhorariosaida.Text.Replace(":", "").Trim = "" Then mskhorariosaida.Text = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
    End Sub

    Private Sub btnredu1_Click(sender As Object, e As EventArgs) Handles btnredu1.Click
        ' Clears the approval date. btnredu2 and btnredu3 do the same for the conclusion and
        ' delivery dates.
        mskdataaprovacao.Text = ""
    End Sub

    Private Sub btnredu2_Click(sender As Object, e As EventArgs) Handles btnredu2.Click
        mskdataconclusao.Text = ""
    End Sub

    Private Sub btnredu3_Click(sender As Object, e As EventArgs) Handles btnredu3.Click
        mskdataentrega.Text = ""
    End Sub

#End Region

#Region "Cliente e equipamento"

    ''' <summary>The customer chosen: name, documents, mobile and e-mail for the notices, and the customer's contacts.</summary>
    Private Sub lblCodCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCodCliente.TextChanged
        ' The name and contact list are cleared before validating, so a non-numeric or unknown
        ' code leaves both empty.
        lblNomeRazao.Text = ""
        cboNomeContatoTbCont.Items.Clear()
        ' Codes that are blank or typed halfway stop here, before any lookup.
        If Not IsNumeric(lblCodCliente.Text.Trim) Then Exit Sub
        Dim vCliente As New clnclientes
        vCliente.codcliente = lblCodCliente.Text
        vCliente.buscar()
        ' No matching customer: the handler stops with the name and contacts already cleared.
        If vCliente.NumRegistros = 0 Then Exit Sub
        lblNomeRazao.Text = vCliente.nomerazao.Trim
        lblcpf.Text = vCliente.cpf
        lblcnpj.Text = vCliente.cnpj
        lblchaveacessoos.Text = vCliente.chaveacessoos
        ' vEmailCliente and vCelularCliente are form-level values read later. btnSMS_Click, for
        ' one, prefills the SMS number from vCelularCliente.
        vEmailCliente = vCliente.emailgeral
        ' Brackets, hyphens and spaces are stripped from the mobile number. Example: "(11)
        ' 98765-4321" becomes "11987654321".
        vCelularCliente = Replace(Replace(Replace(Replace(vCliente.telefonecelular, "(", ""), ")", ""), "-", ""), " ", "")
        ' SMS notices are enabled only when the customer's enviartwitter flag is set and a mobile
        ' number remains after stripping.
        vEnviarSMS = vCliente.enviartwitter And vCelularCliente <> ""
        ' Loads the customer's contacts through the parameterised query (@p0 is the customer
        ' code), sorted by name and trimmed.
        For Each vLinha As DataRow In New clsDados().RetornarDataSet("select nomecontato from cat.tbclientecontatos where codcliente = @p0 order by nomecontato", vCliente.codcliente).Tables(0).Rows
            cboNomeContatoTbCont.Items.Add(vLinha("nomecontato").ToString.Trim)
        Next
        ' On a new order the customer is the contact until another is chosen.
        If Not IsNumeric(txtCodigo.Text) Then
            cboNomeContatoTbCont.Text = lblNomeRazao.Text
            mskTelefoneTbCont.Text = vCliente.telefonecelular
            txtEmailTbCont.Text = vCliente.emailgeral
        End If
    End Sub

    ''' <summary>The people search returns the customer chosen in lblCodCliente.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Any search text is passed in Tag. Owner gives the search form this form as its owner
        ' while it runs modally.
        If txtPesqCliente.Text.Trim <> "" Then frmConsultaPessoas.Tag = txtPesqCliente.Text.Trim
        frmConsultaPessoas.Owner = Me
        frmConsultaPessoas.lblTabela.Text = "TBCLIENTES"
        frmConsultaPessoas.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Opens the full customer record inside the MDI parent, with the current customer code
        ' filled in before it is shown. Nothing happens without a numeric code.
        If Not IsNumeric(lblCodCliente.Text) Then Exit Sub
        FrmClientes.MdiParent = MDIMenuPrinMileRo
        FrmClientes.txtCodCliente.Text = lblCodCliente.Text
        FrmClientes.Show()
        FrmClientes.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The quick customer form is gated by the inclusion permission of FrmClientes, the full
        ' customer form. The typed search text is prefilled as the name, and Tag tells the quick
        ' form which form called it.
        If PodeIncluir(FrmClientes.Name) Then
            frmClienteResumido.Tag = Me.Name
            frmClienteResumido.txtNomeRazao.Text = txtPesqCliente.Text
            ' A form that is an MDI child cannot be shown modally, so the parent is cleared before
            ' ShowDialog.
            frmClienteResumido.MdiParent = Nothing
            frmClienteResumido.ShowDialog()
        Else
            MsgBox("Você não tem acesso ao cadastro de clientes para inclusão", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>Saves the contact's phone in the saved order.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Only a saved order (numeric txtCodigo) can take the phone. Just the id and the phone are
        ' set on the clnOs object before EditarTelefoneContato.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim vOs As New clnOs
        vOs.idos = txtCodigo.Text
        vOs.telefonecontato = mskTelefoneTbCont.Text
        vOs.EditarTelefoneContato()
        MsgBox("Telefone do contato atualizado", MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>The equipment of the customer's contracts; the one chosen fills the order's equipment.</summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The contract equipment list belongs to one customer, so a customer is required. Tag
        ' tells FrmConsulta which query to run.
        If Not IsNumeric(lblCodCliente.Text) Then
            MsgBox("Informe o cliente antes", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        FrmConsulta.Tag = "TBCLIENTECONTRATOITENSOS"
        FrmConsulta.Owner = Me
        FrmConsulta.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs on both LostFocus and SelectedIndexChanged. Picking from the list fills the contact at
    ''' once; a typed name is resolved when the box is left.
    ''' </summary>
    Private Sub cboNomeContatoTbCont_LostFocus(sender As Object, e As EventArgs) Handles cboNomeContatoTbCont.LostFocus, cboNomeContatoTbCont.SelectedIndexChanged
        cboNomeContatoTbCont.BackColor = vCorPadraoCampo
        If Not IsNumeric(lblCodCliente.Text) Or cboNomeContatoTbCont.Text.Trim = "" Then Exit Sub
        Dim vContato As New clnclientecontatos
        ' The contact is looked up by customer code plus trimmed name. If it is not found, the
        ' phone, e-mail and contact code already on screen stay as they are.
        vContato.buscarContato(CInt(lblCodCliente.Text), cboNomeContatoTbCont.Text.Trim)
        If vContato.NumRegistros > 0 Then
            lblcodclientecontato.Text = vContato.codclientecontato
            ' Appending "" turns a missing value into an empty string before it is assigned.
            mskTelefoneTbCont.Text = vContato.telefone & ""
            txtEmailTbCont.Text = vContato.email & ""
        End If
    End Sub

    Private Sub cboTipoEquipamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoEquipamento.SelectedIndexChanged
        If cboTipoEquipamento.Text.Trim = "" Then Exit Sub
        ' BuscaCodigoLabel writes the code into the label and reports success. The combos below
        ' filter by that label, so it must be set first, and an unknown type stops here.
        If Not BuscaCodigoLabel(lblCodTipoEquipamento, "tbtipoequipamento", "descricao", cboTipoEquipamento.Text, "codtipoequipamento") Then Exit Sub
        PopulaComboFabricante(cboFabricante, lblCodTipoEquipamento.Text)
        PopulaComboDefeito(cboDefeitoPadrao, lblCodTipoEquipamento.Text)
        Dim vTipo As New clnTipoEquipamento
        vTipo.Buscar("codtipoequipamento", CInt(lblCodTipoEquipamento.Text))
        If vTipo.NumRegistros > 0 Then
            lbltempo_medio.Text = vTipo.tempo_medio
            ' The hourly rate is shown with two decimals in the current culture. Example: 85.5
            ' becomes "85,50" under a comma-decimal culture.
            lblvalor_hora.Text = FormatNumber(vTipo.valor_hora, 2)
        End If
        ' The equipment caption is rebuilt only here, from type, serial and asset number, so
        ' editing the serial later does not refresh it.
        LblEquipamento.Text = cboTipoEquipamento.Text.Trim & " " & txtnrserie.Text.Trim & " " & txtnrpatrimonio.Text.Trim
    End Sub

    Private Sub cboFabricante_LostFocus(sender As Object, e As EventArgs) Handles cboFabricante.LostFocus, cboFabricante.SelectedIndexChanged
        cboFabricante.BackColor = vCorPadraoCampo
        ' An empty manufacturer clears its code.
        If cboFabricante.Text.Trim = "" Then
            lblCodFabricante.Text = ""
            Exit Sub
        End If
        ' A known manufacturer reloads the model list with only that manufacturer's models. An
        ' unknown one clears the code and leaves the model list unchanged.
        If BuscaCodigoLabel(lblCodFabricante, "tbfabricante", "nomefabricante", cboFabricante.Text, "codfabricante") Then
            EncheComboCondicao(cboCodMarcaModelo, "tbmarcamodelo", "descricao", 0, 2, "codfabricante", "=", lblCodFabricante.Text)
        Else
            lblCodFabricante.Text = ""
        End If
    End Sub

    Private Sub cboCodMarcaModelo_LostFocus(sender As Object, e As EventArgs) Handles cboCodMarcaModelo.LostFocus, cboCodMarcaModelo.SelectedIndexChanged
        cboCodMarcaModelo.BackColor = vCorPadraoCampo
        ' OrElse skips the lookup for an empty text. Both an empty text and an unknown description
        ' leave the model code empty.
        If cboCodMarcaModelo.Text.Trim = "" OrElse Not BuscaCodigoLabel(lblCodMarcaModelo, "tbmarcamodelo", "descricao", cboCodMarcaModelo.Text, "codmarcamodelo") Then
            lblCodMarcaModelo.Text = ""
        End If
    End Sub

    ''' <summary>The standard defect chosen becomes the reported defect while that is still empty.</summary>
    Private Sub cboDefeitoPadrao_LostFocus(sender As Object, e As EventArgs) Handles cboDefeitoPadrao.LostFocus, cboDefeitoPadrao.SelectedIndexChanged
        cboDefeitoPadrao.BackColor = vCorPadraoCampo
        ' The defect code is cleared for an empty or unknown defect, and the description text is
        ' left alone.
        If cboDefeitoPadrao.Text.Trim = "" OrElse Not BuscaCodigoLabel(lbliddefeito, "tbdefeitos", "descricao", cboDefeitoPadrao.Text, "iddefeito") Then
            lbliddefeito.Text = ""
            Exit Sub
        End If
        If txtdescdefeito.Text.Trim = "" Then txtdescdefeito.Text = cboDefeitoPadrao.Text.Trim
    End Sub

    ''' <summary>On a new order, the call given brings the customer and the choice of the equipment serviced.</summary>
    Private Sub cboidchamado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidchamado.SelectedIndexChanged
        ' Acts only while the order is unsaved (txtCodigo not numeric) and the call number is
        ' numeric.
        If IsNumeric(txtCodigo.Text) Or Not IsNumeric(cboidchamado.Text) Then Exit Sub
        Dim vChamado As New clnChamados
        vChamado.Buscar("idchamado", CInt(cboidchamado.Text))
        If vChamado.NumRegistros = 0 Then Exit Sub
        ' Assigning the customer code fires lblCodCliente_TextChanged when the value changes. That
        ' loads the customer and contacts before the call's items dialog opens.
        lblCodCliente.Text = vChamado.codcliente
        ' The call number reaches the items dialog through Tag.
        frmConsultaItensChamado.Tag = cboidchamado.Text
        frmConsultaItensChamado.Owner = Me
        frmConsultaItensChamado.ShowDialog()
    End Sub

    Private Sub cboidchamado_LostFocus(sender As Object, e As EventArgs) Handles cboidchamado.LostFocus
        ' cboidchamado is outside the shared LostFocus list, so its colour is restored here.
        cboidchamado.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' Has no body, so changing the selection has no effect of its own.
    ''' </summary>
    Private Sub cboidrat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidrat.SelectedIndexChanged

    End Sub

    Private Sub btnGarantiaTerceiros_Click(sender As Object, e As EventArgs) Handles btnGarantiaTerceiros.Click
        ' Marks the order as a warranty service and moves focus to the number of the original
        ' order.
        chkgarantiaos.Checked = True
        txtidosgarantia.Focus()
    End Sub

    ''' <summary>Remakes the order's QR code from the data on screen.</summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        ' A QR code is made only for a saved order.
        If IsNumeric(txtCodigo.Text) Then GerarQRCode()
    End Sub

    Private Sub btnMapa_Click(sender As Object, e As EventArgs) Handles btnMapa.Click
        ' The map dialog opens only with a customer chosen and runs modally, owned by this form.
        If Not IsNumeric(lblCodCliente.Text) Then Exit Sub
        frmGoogleMaps.Owner = Me
        frmGoogleMaps.ShowDialog()
    End Sub

    Private Sub cbostatus_LostFocus(sender As Object, e As EventArgs) Handles cbostatus.LostFocus, cbostatus.SelectedIndexChanged
        ' Unlike the other lookups, an empty or unknown status sets the code to "0", so
        ' lblidstatus always holds a number.
        If cbostatus.Text.Trim = "" OrElse Not BuscaCodigoLabel(lblidstatus, "tbstatus", "descricao", cbostatus.Text, "idstatus") Then lblidstatus.Text = "0"
    End Sub

    Private Sub btnChk_Click(sender As Object, e As EventArgs) Handles btnChk.Click
        ' The checklist form opens for a saved order and receives its number.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        frmOrdemServicochk.txtCodigo.Text = txtCodigo.Text
        frmOrdemServicochk.Owner = Me
        frmOrdemServicochk.ShowDialog()
    End Sub

#End Region

#Region "Orçamento, conclusão e entrega"

    Private Sub cboCodCondicaoPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.SelectedIndexChanged
        If cboCodCondicaoPagamento.Text.Trim = "" Then Exit Sub
        ' The result of the lookup is not checked, so an unknown description leaves whatever code
        ' the label already held. The same holds for the next two lookups.
        BuscaCodigoLabel(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto")
    End Sub

    Private Sub cbomotivonaoaprovacao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbomotivonaoaprovacao.SelectedIndexChanged
        If cbomotivonaoaprovacao.Text.Trim = "" Then Exit Sub
        BuscaCodigoLabel(lblidmotivonaprov, "tbmotivosnaprov", "descricao", cbomotivonaoaprovacao.Text, "idmotivonaprov")
    End Sub

    Private Sub cboentreguepor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboentreguepor.SelectedIndexChanged
        If cboentreguepor.Text.Trim = "" Then Exit Sub
        BuscaCodigoLabel(lblEntreguePor, "tbusuario", "nome", cboentreguepor.Text, "codusuario")
    End Sub

    ''' <summary>Concluding needs the quote approved; with no date given, concludes today and saves the order.</summary>
    Private Sub btnConclusao_Click(sender As Object, e As EventArgs) Handles btnConclusao.Click
        ' Order of steps: the order must be saved, then the quote approved; a missing conclusion
        ' date becomes today. cmdAlterar_Click then saves the whole order with the same sender and
        ' event arguments.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If Not rbtAprovado.Checked Then
            MsgBox("O orçamento ainda não foi aprovado", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        ' A conclusion date already typed is kept.
        If Not IsDate(mskdataconclusao.Text) Then mskdataconclusao.Text = Date.Today
        cmdAlterar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Saves the delivery (date, to whom, by whom, on site, paid on pickup). When paid on pickup, the
    ''' closing (frmFechaOS) receives the amount; if the closing is cancelled, the delivery is undone.
    ''' </summary>
    Private Sub btnEntrega_Click(sender As Object, e As EventArgs) Handles btnEntrega.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' Delivery needs a conclusion date unless the quote was marked not approved. A rejected
        ' quote can be delivered without being concluded.
        If Not IsDate(mskdataconclusao.Text) And Not rbtNaoAprovado.Checked Then
            MsgBox("Serviço ainda não concluído", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        ' Both the delivery date and the person receiving it are required.
        If Not IsDate(mskdataentrega.Text) Or txtentreguepara.Text.Trim = "" Then
            MsgBox("Informe a data da entrega e para quem foi entregue", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        Dim vOs As New clnOs
        vOs.idos = txtCodigo.Text
        vOs.dataentrega = CDate(mskdataentrega.Text)
        ' Val gives 0 when no delivering user has been resolved into the label.
        vOs.entreguepor = Val(lblEntreguePor.Text)
        vOs.entreguepara = txtentreguepara.Text.Trim
        ' The delivery time saved is the departure time field, which btnHojeEntrega fills when it
        ' is blank.
        vOs.horarioentrega = mskhorariosaida.Text
        vOs.entreguenocampo = chkentreguenocampo.Checked
        vOs.pagonaentrega = chkPagoNaRetirada.Checked
        Try
            vOs.AtualizaEntrega()
            ' The log is written only after AtualizaEntrega succeeds. Both calls sit in the same
            ' Try, so an exception from either shows the message and stops the handler.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Entrega da OS para " & txtentreguepara.Text.Trim, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbos")
        Catch ex As Exception
            MsgBox("Ocorreu um erro ao tentar atualizar a entrega da OS: " & ex.Message, MsgBoxStyle.Critical, Me.Text) : Exit Sub
        End Try
        ' The delivery is stored, so closing the form will not warn about unsaved changes.
        editouRegistro = False
        ' The closing form opens only when the order is paid on pickup, has a quote id and has a
        ' positive total. The "0" prefix makes an empty total parse as 0. Example: "150,00"
        ' becomes "0150,00", which is 150 under a comma-decimal culture.
        If chkPagoNaRetirada.Checked And IsNumeric(lblIdOrcamento.Text) And CDec("0" & lblValorTotalPg.Text) > 0 Then
            frmFechaOS.lblidos.Text = txtCodigo.Text
            frmFechaOS.ShowDialog()
            ' This form may have been disposed while the modal closing was open. Stopping here
            ' avoids touching its controls afterwards.
            If Me.IsDisposed Then Exit Sub
        Else
            MsgBox("Entrega registrada", MsgBoxStyle.Information, Me.Text)
        End If
        ' The web copy of the order is updated, then txtCodigo_LostFocus is called for the current
        ' order number.
        atualizaOSWeb()
        txtCodigo_LostFocus(sender, e)
    End Sub

#End Region

#Region "Fotos"

    Private Sub cmdAdicionaF1_Click(sender As Object, e As EventArgs) Handles cmdAdicionaF1.Click
        ' Photos are stored under the order's id, so the order must be saved first.
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Grave a Ordem de Serviço antes de incluir fotos", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End If
        ' Clearing the selected image id makes btnGravar treat the next capture as a new photo,
        ' because Val("") is 0.
        lblidimagem.Text = ""
        frmCapturaImagem.Owner = Me
        frmCapturaImagem.ShowDialog()
    End Sub

    ''' <summary>Saves the photo in txtFoto1 (a new one, at the next position, or the selected one) with its time and caption.</summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If Not IsNumeric(txtCodigo.Text) Or Not IO.File.Exists(txtFoto1.Text) Then
            MsgBox("Informe a foto", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        Dim vId As Integer = Val(lblidimagem.Text)
        ' A new photo (id 0) goes to the next position, the grid's row count plus one. Example:
        ' with 3 rows it becomes position 4. An existing photo keeps its position from lblordem.
        Dim vOrdem As Integer = If(vId > 0, Val(lblordem.Text), dtvFotos.Rows.Count + 1)
        ' With no moment selected (index -1), moment 0 is stored.
        If Not New clsDados().gravaBlobDeArquivoMyTbImagens(txtlegenda.Text, Math.Max(cboMomento.SelectedIndex, 0), vId, "tbos", CInt(txtCodigo.Text), vOrdem, txtFoto1.Text) Then
            MsgBox("A imagem não foi gravada", MsgBoxStyle.Critical, Me.Text) : Exit Sub
        End If
        ' The photo grid is reloaded after saving.
        carregaFotosDaOs()
    End Sub

    Private Sub cmdRemoveF1_Click(sender As Object, e As EventArgs) Handles cmdRemoveF1.Click
        ' A photo must be selected first; the selection is the image id in lblidimagem.
        If Not IsNumeric(lblidimagem.Text) Then
            MsgBox("Selecione uma foto para excluir", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        If MsgBox("Confirma ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
        ' The row is deleted by its id after confirmation, then the grid is reloaded.
        Call New clsDados().ExecutarComando("delete from cat.tbimagens where imagemid = @p0", CInt(lblidimagem.Text))
        carregaFotosDaOs()
    End Sub

    Private Sub dtvFotos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvFotos.CellClick, dtvFotos.CellContentClick
        ' Column 0 holds the image id, and row index -1 is the header row. Setting the label fires
        ' lblidimagem_TextChanged, which shows the photo.
        If e.RowIndex >= 0 Then lblidimagem.Text = dtvFotos.Rows(e.RowIndex).Cells(0).Value & ""
    End Sub

    Private Sub dtvFotos_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtvFotos.CurrentCellChanged
        ' CurrentCellChanged also follows keyboard navigation, so moving through the grid with
        ' arrows changes the selection too.
        If dtvFotos.CurrentRow IsNot Nothing Then lblidimagem.Text = dtvFotos.CurrentRow.Cells(0).Value & ""
    End Sub

    ''' <summary>The selected photo in picfoto1, with its position, time and caption.</summary>
    Private Sub lblidimagem_TextChanged(sender As Object, e As EventArgs) Handles lblidimagem.TextChanged
        ' A cleared or non-numeric id loads nothing.
        If Not IsNumeric(lblidimagem.Text) Then Exit Sub
        Dim vImagem As New clnImagens
        vImagem.BuscarPeloID(CInt(lblidimagem.Text), False)
        If vImagem.NumRegistros = 0 Then Exit Sub
        lblordem.Text = vImagem.ordem
        txtlegenda.Text = vImagem.legenda & ""
        ' The moment is applied only when it matches an existing item, so SelectedIndex is never
        ' set out of range.
        If vImagem.momento < cboMomento.Items.Count Then cboMomento.SelectedIndex = vImagem.momento
        txtFoto1.Text = vImagem.arquivoimagem & ""
        ' picfoto1 is filled from the stored image of this id in tbimagens.
        Call New clsDados().retornaBlobDeArquivoMy("tbimagens", "imagemid", CInt(lblidimagem.Text), "logo", "", picfoto1)
    End Sub

    Private Sub btnPrintFotos_Click(sender As Object, e As EventArgs) Handles btnPrintFotos.Click
        ' The photo report runs for a saved order; its title and the order number go to the print
        ' form.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        frmImp.Text = "Fotos Ordem de Serviço"
        frmImp.Owner = Me
        frmImp.lblCod1.Text = txtCodigo.Text
        frmImp.ShowDialog()
    End Sub

#End Region

#Region "Preventivas"

    Private Sub btnAddtbospreventivas_Click(sender As Object, e As EventArgs) Handles btnAddtbospreventivas.Click
        ' A new preventive entry: the fields are cleared, the first deadline type is chosen, both
        ' dates are set to today in short format, and focus goes to the service to be done.
        limpatbospreventivas()
        cbotipoprazo.SelectedIndex = 0
        dtpproximadata.Format = DateTimePickerFormat.Short
        dtpproximadata.Value = Date.Today
        dtpdataalerta.Format = DateTimePickerFormat.Short
        dtpdataalerta.Value = Date.Today
        txtservicoarealizar.Focus()
    End Sub

#End Region

#Region "Impressão e avisos"

    ''' <summary>
    ''' Prints the document chosen in cboPrint through the print form (the order on the coupon printer
    ''' when Cupom is checked); the delivery receipt and the receipts need the delivery, the
    ''' certificate the conclusion.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The print permission is checked against this form's name.
        If Not PodeImprimir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End If
        ' The index chosen in cboPrint selects from this array, so the combo's items must stay in
        ' this order. The title becomes frmImp's caption and the log text.
        Dim vTitulos() As String = {"Ordem de Serviço", "Ordem de Serviço - Etiquetas", "Comprovante de Entrega", "Certificado de Garantia",
                                    "Laudo Técnico", "Recibo de Pagamento", "Recibo de Pagamento OS", "Orçamento de Serviços"}
        ' No selection (-1) is treated as index 0, the order itself.
        Dim vIndice As Integer = Math.Max(cboPrint.SelectedIndex, 0)
        ' Indexes 2, 5 and 6 (the delivery receipt and the two payment receipts) pass with either
        ' a delivery date or chkentregarnocampo checked.
        If (vIndice = 2 Or vIndice = 5 Or vIndice = 6) And Not IsDate(mskdataentrega.Text) And Not chkentregarnocampo.Checked Then
            MsgBox("Equipamento ainda não foi entregue", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        If vIndice = 3 And Not IsDate(mskdataconclusao.Text) Then
            MsgBox("Serviço ainda não concluído", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        ' The print is logged before the document is produced, including the coupon path.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.imprimir, vTitulos(vIndice), CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbos")
        ' Only index 0 goes to the coupon printer, and only when Cupom is checked.
        If vIndice = 0 And chkCupom.Checked Then
            imprimeCupom(CInt(txtCodigo.Text))
            Exit Sub
        End If
        frmImp.Text = vTitulos(vIndice)
        frmImp.Owner = Me
        frmImp.PictureBox3.Image = picImagem.Image
        frmImp.lblCod1.Text = txtCodigo.Text
        ' lblQtd carries a different value per document. Example: index 6 gets the total paid,
        ' index 7 gets "0,00", and every other index gets the accessory quantity.
        frmImp.lblQtd.Text = If(vIndice = 5 Or vIndice = 6, lblValorTotalPg.Text, If(vIndice = 7, "0,00", txtqtdacessorios.Text))
        frmImp.ShowDialog()
    End Sub

    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The FREE edition stops here with a notice, and no SMS form opens.
        If versaoComercial() = "FREE" Then
            MsgBox("Adquira a versão Single ou a Pro e envie mensagens SMS para seu cliente a cada movimentação da OS!." _
                   & Chr(13) & "contato@sistema.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If
        My.Forms.frmSMS.Owner = Me
        My.Forms.frmSMS.lblCodCliente.Text = lblCodCliente.Text
        My.Forms.frmSMS.txtNumero.Text = vCelularCliente
        ' The message is built from the trade name, the order number, the upper-cased status and
        ' the total. The number field is prefilled with the stripped mobile number.
        My.Forms.frmSMS.txtMensagem.Text = vNomeFantasia & Chr(13) & "OS: " & txtCodigo.Text.Trim & vbNewLine & "Status: " & lblStatus.Text.Trim.ToUpper & vbNewLine & "Valor R$ " & lblValorTotalPg.Text.Trim
        My.Forms.frmSMS.ShowDialog()
    End Sub

    Private Sub btnMail_Click(sender As Object, e As EventArgs) Handles btnMail.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If versaoComercial() = "FREE" Then
            MsgBox("Desculpe, opção não disponível para versões FREE." & Chr(13) & "vendas@fornecedor.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If
        ' The status is joined into the template directly, while #Cliente#, #Numero#, #Valor# and
        ' #CR# stay as markers for retornaMSGEmail. An empty return from enviaEmailOS means
        ' success; anything else is shown as the message.
        Dim vRetorno As String = enviaEmailOS(retornaMSGEmail("Prezado(a) #Cliente#,#CR##CR#Sua Ordem de Serviço nº #Numero# está com status: " & lblStatus.Text & ".#CR#Valor: R$ #Valor#"))
        MsgBox(If(vRetorno = "", "E-mail enviado", vRetorno), MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        ' The log viewer opens only for a saved order and is told the form name through Tag.
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

#End Region

#Region "Janela"

    ''' <summary>
    ''' KeyEventArgs is passed through as the EventArgs of cmdAdd_Click.
    ''' </summary>
    Private Sub frmOrdemServico_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F2 opens a new order.
        If e.KeyCode = Keys.F2 Then cmdAdd_Click(sender, e)
    End Sub

    Private Sub frmOrdemServico_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The question is asked only for unsaved edits closed by the user. Other close reasons,
        ' such as a close from code, go through without asking.
        If editouRegistro And e.CloseReason = CloseReason.UserClosing Then
            If MsgBox("Há alterações não gravadas. Deseja sair assim mesmo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.No Then e.Cancel = True
        End If
    End Sub

    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            ' Example: a press at (30,10) inside the form is stored as (-30,-10). With the cursor
            ' later at screen (500,300), the form moves to (470,290).
            vDeslocaMouse = New Point(-e.X, -e.Y)
            ' These handlers are attached to the form itself, so dragging starts only on its bare
            ' surface, not on child controls.
            isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(vDeslocaMouse.X, vDeslocaMouse.Y)
            Me.Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        ' Releasing the left button ends the drag; other buttons leave it running.
        If e.Button = MouseButtons.Left Then isMouseDown = False
    End Sub

    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm = True Then
            Dim fnt As New Font("Arial", 10, FontStyle.Bold)
            ' When vFlatForm is set, the origin moves near the bottom-left corner. Rotating by -90
            ' then makes the upper-cased title run upward along the left edge.
            e.Graphics.TranslateTransform(5, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Me.Text.ToUpper, fnt, System.Drawing.Brushes.White, 0, 0, System.Drawing.StringFormat.GenericTypographic)
            ' The font is created on every paint, so it is disposed here once the text is drawn.
            fnt.Dispose()
        End If
    End Sub

#End Region

End Class
