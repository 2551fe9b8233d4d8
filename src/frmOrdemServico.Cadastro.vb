Imports System.Drawing.Printing

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

#Region "Cadastro"

    ''' <summary>
    ''' Resets the screen to a blank new order by running the same load path that a typed code uses.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' A code that does not exist sends txtCodigo_LostFocus down the new order branch.
        txtCodigo.Enabled = True
        txtCodigo.Text = "0"
        ' Called directly instead of by moving focus, so the new-order defaults apply at once;
        ' that branch replaces the "0" with "<AUT>".
        txtCodigo_LostFocus(sender, e)
    End Sub

    ''' <summary>The order on screen in the fields of clnOs, to save or change it.</summary>
    Private Function dadosDaTela() As clnOs
        ' Each call builds a fresh clnOs from the controls only, so every value saved comes from
        ' the screen as it stands.
        Dim vOs As New clnOs
        ' Val reads leading digits and gives 0 for empty or non-numeric text, so an empty combo,
        ' or the "xx" the loader puts in code labels after a failed lookup, is saved as 0.
        vOs.idchamado = Val(cboidchamado.Text)
        vOs.idrat = Val(cboidrat.Text)
        ' codcliente takes the label text as it stands, without Val.
        vOs.codcliente = lblCodCliente.Text
        vOs.nomecontato = cboNomeContatoTbCont.Text
        vOs.telefonecontato = mskTelefoneTbCont.Text
        vOs.emailcontato = txtEmailTbCont.Text
        vOs.idclientecontratoitem = Val(lblidclientecontratoitem.Text)
        ' Prefixing "0" keeps CDec from failing on an empty mask: "" becomes "0", i.e. 0, and
        ' "150" becomes "0150", i.e. 150.
        vOs.adiantamento = CDec("0" & mskadiantamento.Text)
        vOs.horimetro = CDec("0" & mskhorimetro.Text)
        vOs.idstatus = Val(lblidstatus.Text)
        vOs.selecao = chkselecao.Checked
        vOs.codtipoequipamento = lblCodTipoEquipamento.Text
        vOs.codfabricante = Val(lblCodFabricante.Text)
        vOs.descfabricante = cboFabricante.Text
        vOs.codmarcamodelo = Val(lblCodMarcaModelo.Text)
        vOs.descmarca = cboCodMarcaModelo.Text
        vOs.nrserie = txtnrserie.Text
        vOs.nrpatrimonio = txtnrpatrimonio.Text
        vOs.qtdacessorios = Val(txtqtdacessorios.Text)
        vOs.descacessorios = txtdescacessorios.Text
        vOs.iddefeito = Val(lbliddefeito.Text)
        vOs.descdefeito = txtdescdefeito.Text
        vOs.horarioentrada = mskhorarioentrada.Text
        vOs.horarioentrega = mskhorariosaida.Text
        ' .Date drops the time part, so only the day is stored; prometidopara is handled the same
        ' way.
        vOs.dataentrada = dtpdataentrada.Value.Date
        vOs.garantiaos = chkgarantiaos.Checked
        vOs.tensaochegada = txttensaochegada.Text
        vOs.hodometro = Val(mskhodometro.Text)
        ' niveltanque is the trackbar position, which the loader resets to 0 before restoring it.
        vOs.niveltanque = trkbniveltanque.Value
        vOs.laboratorio = chklaboratorio.Checked
        vOs.pegonocampo = chkpegonocampo.Checked
        vOs.entregarnocampo = chkentregarnocampo.Checked
        vOs.prometidopara = dtpprometidopara.Value.Date
        vOs.garantiaemdias = Val(mskgarantiaemdias.Text)
        vOs.idosgarantia = Val(txtidosgarantia.Text)
        vOs.observacoes = txtobservacoes.Text
        vOs.distanciadeslocamento = CDec("0" & mskdistanciadeslocamento.Text)
        vOs.localidade = txtlocalidade.Text
        vOs.imei = txtimei.Text
        vOs.anomodelo = txtanomodelo.Text
        vOs.campo01 = txtcampo01.Text
        vOs.campo02 = txtcampo02.Text
        vOs.campo03 = txtcampo03.Text
        vOs.campo04 = txtcampo04.Text
        vOs.campo05 = txtcampo05.Text
        vOs.campo06 = txtcampo06.Text
        ' The captions of the six free fields are saved with the order; the loader puts a stored
        ' caption back only when it is not empty.
        vOs.rotulo01 = lblrotulo01.Text
        vOs.rotulo02 = lblrotulo02.Text
        vOs.rotulo03 = lblrotulo03.Text
        vOs.rotulo04 = lblrotulo04.Text
        vOs.rotulo05 = lblrotulo05.Text
        vOs.rotulo06 = lblrotulo06.Text
        vOs.operadora = txtoperadora.Text
        vOs.pindesbloqueio = txtpindesbloqueio.Text
        vOs.numero = txtnumero.Text
        vOs.numeronfcompra = txtnumeronfcompra.Text
        ' The date is set only when the mask holds a real date; a blank or partial mask leaves
        ' datanfcompra at the value clnOs starts with.
        If IsDate(mskdatanfcompra.Text) Then vOs.datanfcompra = CDate(mskdatanfcompra.Text)
        vOs.placa = mskplaca.Text
        vOs.cor = cbocor.Text
        vOs.avarias = txtavarias.Text
        ' As with datanfcompra, an empty conclusion mask leaves dataconclusao unset instead of
        ' failing on CDate.
        If IsDate(mskdataconclusao.Text) Then vOs.dataconclusao = CDate(mskdataconclusao.Text)
        Return vOs
    End Function

    ''' <summary>The minimum data of an order: customer, equipment type and reported defect.</summary>
    Private Function validaOS() As Boolean
        Dim bErro As New Text.StringBuilder
        ' Val turns the "xx" left by a failed lookup, or an empty label, into 0, so both count as
        ' missing here.
        If Val(lblCodCliente.Text) <= 0 Then bErro.Append(" O cliente é obrigatório").Append(Chr(13))
        If Val(lblCodTipoEquipamento.Text) <= 0 Then bErro.Append(" O tipo de equipamento é obrigatório").Append(Chr(13))
        If txtdescdefeito.Text.Trim = "" Then bErro.Append(" O defeito informado é obrigatório").Append(Chr(13))
        ' All missing items are gathered first so one message lists them together, one per line
        ' through Chr(13).
        If bErro.ToString <> "" Then
            MsgBox(bErro.ToString, MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Insert path: permission, validation, screen data plus the inclusion user and day, then
    ''' Gravar; the number it returns drives the log, the message and the reload.
    ''' </summary>
    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If PodeIncluir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End If
        ' Runs after the permission check, so a user without permission never sees the validation
        ' message.
        If Not validaOS() Then Exit Sub
        Dim vOs As clnOs = dadosDaTela()
        vOs.usuarioinclusao = varCodUsuario
        vOs.datainclusao = Date.Today
        Dim vId As Integer
        Try
            vId = vOs.Gravar()
            ' The log takes the form's current vdadosoriginais and vdadosatuais as they stand.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "Inclusão da OS " & vId, vId, vdadosoriginais, vdadosatuais, "tbos")
            MsgBox("Ordem de Serviço nº " & vId & " cadastrada com sucesso", MsgBoxStyle.Information, "Sucesso")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & " Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
            ' On failure the screen keeps what was typed and editouRegistro is left as it was, so
            ' the user can correct and try again.
            Exit Sub
        End Try
        ' Cleared only after a successful save, marking the screen as having no pending edits.
        editouRegistro = False
        ' The saved order is loaded again by its number, ready to print.
        txtCodigo.Text = vId
        txtCodigo_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Update path; it needs a loaded order, since a new one shows "&lt;AUT&gt;" in txtCodigo and
    ''' fails the IsNumeric check below.
    ''' </summary>
    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Informe a OS", MsgBoxStyle.Critical, "Erro") : Exit Sub
        End If
        If Not validaOS() Then Exit Sub
        Dim vOs As clnOs = dadosDaTela()
        ' The number comes from txtCodigo, which the loader disabled after reading it, so it is
        ' the number that was loaded.
        vOs.idos = txtCodigo.Text
        vOs.usuarioultimaalteracao = varCodUsuario
        vOs.dataultimaalteracao = Date.Today
        Try
            vOs.Editar()
            ' Snapshot taken after Editar so the log pairs the state at load time
            ' (vdadosoriginais) with the state just saved.
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Alteração da OS " & txtCodigo.Text, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbos")
            MsgBox("Cadastro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & " Ao tentar alterar o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        editouRegistro = False
        ' Runs only after a successful save, because the Catch exits first.
        atualizaOSWeb()
        ' Reloading refreshes the status labels from the stored record and retakes vdadosoriginais
        ' for the next change.
        txtCodigo_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Delete path, guarded by permission, a loaded number, the quote and delivery rule, and a
    ''' confirmation, in that order.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If PodeExcluir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Informe a OS", MsgBoxStyle.Critical, "Erro") : Exit Sub
        End If
        ' An order with a quote or a delivery cannot be deleted: the quote is deleted first, on the quote's own form.
        If IsNumeric(lblIdOrcamento.Text) Or IsDate(mskdataentrega.Text) Then
            ' lblIdOrcamento holds a number only when the loader found a quote for this order, and
            ' mskdataentrega holds a date only once the order is delivered.
            MsgBox("Não é possível excluir uma OS com orçamento ou entregue", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End If
        ' Any answer other than Yes cancels and tells the user so.
        If MsgBox("Confirma ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") <> MsgBoxResult.Yes Then
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso") : Exit Sub
        End If
        ' Only idos is set; Excluir needs nothing else from the screen.
        Dim vOs As New clnOs
        vOs.idos = txtCodigo.Text
        Try
            vOs.Excluir()
            ' Logged with the number still on screen, before the form is cleared below.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "Exclusão da OS " & txtCodigo.Text, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbos")
            MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & " Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Reuses Cancel to clear the deleted order and enable txtCodigo for the next number.
        cmdCancelar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state; focusing txtCodigo at the end fires txtCodigo_GotFocus,
    ''' which resets the entry date to today and clears mStatus.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        dtvProdutos.Rows.Clear()
        dtvFotos.Rows.Clear()
        editouRegistro = False
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>The order search (frmConsultaServicos) returns the number chosen in txtCodigo.</summary>
    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' Clears first, so the previous order is off the screen before the search opens.
        cmdCancelar_Click(sender, e)
        ' A form shown with ShowDialog cannot be an MDI child, so the parent is dropped first.
        frmConsultaServicos.MdiParent = Nothing
        frmConsultaServicos.Tag = ""
        frmConsultaServicos.Owner = Me
        frmConsultaServicos.ShowDialog()
        ' Loads only when a numeric code came back; a cancelled search leaves the form as Cancel
        ' left it.
        If IsNumeric(txtCodigo.Text) Then txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

#End Region

#Region "Membros da tela"

    ''' <summary>Vehicle labels and fields (plate, odometer, fuel level) or equipment ones, as the parameters say.</summary>
    Private Sub configPerfilOs()
        ' Each flag toggles a caption label together with its input.
        Label48.Visible = vMostrarPlaca : mskplaca.Visible = vMostrarPlaca
        Label37.Visible = vMostrarHodometro : mskhodometro.Visible = vMostrarHodometro
        ' The six controls of the fuel gauge are shown or hidden as one group.
        For Each vCampo As Control In New Control() {Label35, trkbniveltanque, Label41, Label43, Label44, Label46}
            vCampo.Visible = vMostrarNivelcomb
        Next
        Label55.Visible = vMostrarHorimetro : mskhorimetro.Visible = vMostrarHorimetro
        Label30.Visible = vMostrarImei : txtimei.Visible = vMostrarImei
        ' Any one of the three vehicle flags switches the captions to vehicle wording, e.g. only
        ' vMostrarPlaca on gives "Tipo veículo:"; horímetro and IMEI do not affect them.
        If (vMostrarHodometro Or vMostrarNivelcomb Or vMostrarPlaca) Then
            Label999.Text = "Tipo veículo:"
            Label11.Text = "Nº chassi:"
            Label23.Text = "Defeito padrão:"
        Else
            Label999.Text = "Tipo equipamento:"
            Label11.Text = "Nº de série:"
        End If
    End Sub

    ''' <summary>
    ''' Enables the parts of tab 2 that the order's stage allows: approval, parts, conclusion and
    ''' delivery; whatever is not passed stays locked.
    ''' </summary>
    Private Sub ConfigFormPosicaoOS(Optional pAprovacao As Boolean = False, Optional pPecas As Boolean = False,
                                    Optional pConclusao As Boolean = False, Optional pEntrega As Boolean = False)
        ' Every call sets all four groups, so a later call fully replaces the earlier layout; an
        ' omitted argument means locked.
        For Each vCampo As Control In New Control() {rbtAprovado, rbtNaoAprovado, mskdataaprovacao, btnHoje, btnredu1, txtresponsavelaprovacao, btnAtualizaAprovacao}
            vCampo.Enabled = pAprovacao
        Next
        ' The reason combo opens only when approval is open and "Não aprovado" is checked;
        ' approval open with "Aprovado" checked leaves it disabled.
        cbomotivonaoaprovacao.Enabled = pAprovacao And rbtNaoAprovado.Checked
        dtvProdutos.Enabled = pPecas
        For Each vCampo As Control In New Control() {mskdataconclusao, btnHojeConclusao, btnredu2, btnConclusao}
            vCampo.Enabled = pConclusao
        Next
        For Each vCampo As Control In New Control() {mskdataentrega, btnHojeEntrega, btnredu3, mskhorariosaida, txtentreguepara, cboentreguepor, chkentreguenocampo, chkPagoNaRetirada, btnEntrega}
            vCampo.Enabled = pEntrega
        Next
    End Sub

    ''' <summary>
    ''' The parts of the order's pending interventions in dtvProdutos. When the quote is approved
    ''' (not while the form loads), warns that the conclusion depends on them.
    ''' </summary>
    Private Sub chkPendenciaPecas(pAprovado As Boolean, pCarregando As Boolean)
        ' Cleared first so a new order, or one with no pending parts, shows an empty grid.
        dtvProdutos.Rows.Clear()
        ' A new order shows "<AUT>", which is not numeric, so nothing is queried.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' Lists, in quote item order, the products of quote lines whose intervention is still
        ' marked pending; the order number is bound as @p0.
        Dim vds As DataSet = New clsDados().RetornarDataSet("select b.descricao, a.qtd from cat.tborcamentosservprod a " &
            "inner join cat.tbosintervencoes i on i.idosintervencoes = a.idosintervencoes inner join cat.tbprodutos b on b.codproduto = a.codproduto " &
            "where i.idos = @p0 and i.pendente <> 0 order by a.item", CInt(txtCodigo.Text))
        For Each vLinha As DataRow In vds.Tables(0).Rows
            ' Quantity is shown with two decimals, e.g. 3 becomes "3,00" in a comma-decimal
            ' culture; the other four cells start empty.
            dtvProdutos.Rows.Add(vLinha("descricao").ToString, FormatNumber(vLinha("qtd"), 2), "", "", "", "")
        Next
        ' E.g. approved, not loading and 2 rows gives "depende de 2 peça(s)..."; with no rows
        ' nothing is shown.
        If pAprovado And Not pCarregando And dtvProdutos.Rows.Count > 0 Then
            MsgBox("A conclusão do serviço depende de " & dtvProdutos.Rows.Count & " peça(s)/componente(s) pendente(s)", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>The order's photos (tbimagens of the tbos entity) in dtvFotos.</summary>
    Private Sub carregaFotosDaOs()
        ' Clears the grid, the selected image id and the preview so the previous order's photo
        ' does not remain.
        dtvFotos.Rows.Clear()
        lblidimagem.Text = ""
        picfoto1.Image = Nothing
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim vds As DataSet = New clsDados().RetornarDataSet("select imagemid, ordem, momento, legenda from cat.tbimagens where entidade = 'tbos' and identidade = @p0 order by ordem", CInt(txtCodigo.Text))
        For Each vLinha As DataRow In vds.Tables(0).Rows
            Dim vMomento As String = ""
            ' momento is an index into cboMomento's items: momento 1 with three items shows the
            ' second item, while momento 5 is out of range and shows "".
            If Val(vLinha("momento").ToString) < cboMomento.Items.Count Then vMomento = cboMomento.Items(Val(vLinha("momento").ToString))
            ' The last cell starts unchecked (False).
            dtvFotos.Rows.Add(vLinha("imagemid"), vLinha("ordem"), vMomento, vLinha("legenda").ToString, False)
        Next
    End Sub

    Private Sub limpatbospreventivas()
        lblidospreventiva.Text = ""
        txtservicoarealizar.Text = ""
        ' Value reset to "0,00", written with a comma decimal.
        mskvalorestimado.Text = "0,00"
        cbotipoprazo.SelectedIndex = -1
        ' A DateTimePicker always holds a date, so a custom format of a single space makes it look
        ' empty.
        dtpproximadata.Format = DateTimePickerFormat.Custom
        dtpproximadata.CustomFormat = " "
        dtpdataalerta.Format = DateTimePickerFormat.Custom
        dtpdataalerta.CustomFormat = " "
        mskqtdmediadia.Text = ""
        mskproximokm.Text = ""
        lbldataultimoemail.Text = ""
        lbldataultimosms.Text = ""
    End Sub

    ''' <summary>The order's QR code text (number, check-in, customer and value) in picImagem, which the printout carries.</summary>
    Private Sub GerarQRCode()
        ' Built from what the screen shows, so it is only meaningful after the loader has filled
        ' these labels; e.g. order 15 gives text starting "OS Nº 15 Entrada: ".
        txtUrl.Text = "OS Nº " & txtCodigo.Text & " Entrada: " & dtpdataentrada.Text & " Cliente: " & lblNomeRazao.Text & " Valor: " & lblValorTotalPg.Text
        Try
            ' If encoding fails, the message is shown and picImagem keeps its previous image.
            picImagem.Image = New MessagingToolkit.QRCode.Codec.QRCodeEncoder().Encode(txtUrl.Text)
        Catch ex As Exception
            MsgBox("Erro : " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>Tells the customer by e-mail how the order stands (the progress text of the parameters, or status and value).</summary>
    Private Sub enviaremailandamento()
        ' Nothing is sent in the FREE edition.
        If versaoComercial() = "FREE" Then Exit Sub
        Dim vPar As New clnParametros
        ' Parameters are read from row 1 of the parameter table.
        vPar.Buscar("idparametro", 1)
        ' Default text; the #...# markers are left for retornaMSGEmail to fill.
        Dim vTexto As String = "Prezado(a) #Cliente#,#CR##CR#Sua Ordem de Serviço nº #Numero# está com status: " & lblStatus.Text & ".#CR#Valor: R$ #Valor#"
        ' & "" turns Nothing into "", so a missing or empty template falls back to the default
        ' above.
        If vPar.emailandamento & "" <> "" Then vTexto = vPar.emailandamento
        Dim vRetorno As String = enviaEmailOS(retornaMSGEmail(vTexto))
        ' A non-empty return is the failure reason; success is silent here.
        If vRetorno <> "" Then MsgBox(vRetorno, MsgBoxStyle.Exclamation, Me.Text)
    End Sub

    ''' <summary>Sends pMensagem to the contact's e-mail, or else the customer's; "" when sent, otherwise the reason.</summary>
    Private Function enviaEmailOS(pMensagem As String) As String
        ' The contact's address wins when it passes validEmail; otherwise the customer's is used,
        ' with & "" turning Nothing into "".
        Dim vEmail As String = If(validEmail(txtEmailTbCont.Text.Trim), txtEmailTbCont.Text.Trim, vEmailCliente & "")
        Dim vRetorno As String = modOrdemServico.enviaEmailOS(vEmail, vNomeFantasia & " - O.S.: " & txtCodigo.Text, pMensagem)
        ' Only a successful send is logged.
        If vRetorno = "" Then gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio de e-mail com status da O.S. " & txtCodigo.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
        Return vRetorno
    End Function

    ''' <summary>One page of the order on the coupon printer (dsPrint of PesquisarRPT): customer, equipment, defect, accessories and dates.</summary>
    Private Sub rptCupom(ByVal sender As Object, ByVal Relatorio As PrintPageEventArgs)
        ' The font is created for each page and disposed at the end.
        Dim vFonte As New Font("Courier New", 6)
        ' Only the first row of dsPrint is printed.
        Dim vLinha As DataRow = dsPrint.Tables(0).Rows(0)
        ' CabecalhoCupom returns the Y where the body starts.
        Dim vY As Single = CabecalhoCupom(Relatorio, "ORDEM DE SERVIÇO Nº " & vLinha("idos").ToString, 10)
        ' The name is cut to 40 characters with Mid; a null prometidopara prints as empty instead
        ' of reaching FormatDateTime.
        For Each vTexto As String In New String() {"Cliente: " & Mid(vLinha("nomerazao").ToString, 1, 40), "Celular: " & vLinha("telefonecelular").ToString,
                                                   "Entrada: " & FormatDateTime(vLinha("dataentrada"), DateFormat.ShortDate) & " " & vLinha("horarioentrada").ToString,
                                                   "Equipamento: " & vLinha("equipamento").ToString & " " & vLinha("descmarca").ToString,
                                                   "Série: " & vLinha("nrserie").ToString, "Acessórios: " & vLinha("qtdacessorios").ToString & " " & vLinha("descacessorios").ToString,
                                                   "Defeito: " & vLinha("descdefeito").ToString, "Prometido para: " & If(IsDBNull(vLinha("prometidopara")), "", FormatDateTime(vLinha("prometidopara"), DateFormat.ShortDate))}
            ' Each line is drawn in a box 250 wide, so longer text wraps inside it.
            Relatorio.Graphics.DrawString(vTexto, vFonte, Brushes.Black, New RectangleF(0, vY, 250, 1000))
            ' Measuring with the same 250 width gives the wrapped height, so a line that wraps to
            ' two rows pushes the next one down by two rows.
            vY += Relatorio.Graphics.MeasureString(vTexto, vFonte, 250).Height
        Next
        ' The footer starts 10 units below the last line.
        RodapeCupom(Relatorio, paginaAtual, vY + 10)
        vFonte.Dispose()
        ' Printing stops after this page.
        Relatorio.HasMorePages = False
    End Sub

#End Region

End Class
