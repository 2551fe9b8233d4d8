Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

#Region "eventos"


    ''' <summary>
    ''' Load order: screen profile, combos, then either the code taken from an open quote form or
    ''' focus on an empty code, and finally window size, print settings and printers.
    ''' </summary>
    Private Sub frmOrdemServico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkFormAlterado.Checked = False
        ' configPerfilOs runs before ConfigForm(Me).
        configPerfilOs()
        ConfigForm(Me)

        ' The loader sets this again for each order, allowing edits only when the advance is 0.
        vPermiteEdicaoAdiantamento = False
        dtvFotos.ForeColor = Drawing.Color.Black
        dtvProdutos.ForeColor = Drawing.Color.Black
        Me.Tag = "TBOS"

        ' The log button shows only when vAdmin is "3".
        btnLog.Visible = (vAdmin = "3")
        btnChk.Visible = True

        ' Outside PRO, tabs 4 and 5 are removed; the user combo is filled only in PRO.
        If Not versaoComercial() = "PRO" Then
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage5)
        Else
            EncheComboDesc(cbousuario_contato, "tbusuario", "nome", "codusuario", "nome")
        End If

        EncheCombo(cboTipoEquipamento, "tbtipoequipamento", "descricao", 0, 1)
        EncheCombo(cboFabricante, "tbfabricante", "nomefabricante", 0, 1)
        ' Only users whose databloqueio is null are listed for delivery.
        EncheComboCondicao(cboentreguepor, "tbusuario", "nome", 0, 2, "databloqueio", "is", "null")
        EncheCombo(cbomotivonaoaprovacao, "tbmotivosnaprov", "idmotivonaprov", 0, 1)

        EncheCombo(cbostatus, "tbstatus", "idstatus", 0, 1)
        ' The call combo is filtered on dataatendimento and capped at 100 entries.
        EncheComboCondicaoLimitado(cboidchamado, "tbchamados", "idchamado", 0, 0, "dataatendimento", ">", "'2010-01-01'", 100)
        EncheCombo(cbocor, "tbcores", "idcor", 0, 1)

        ' If frmOrcamentoServ is open among the MDI children with a numeric code, this form takes
        ' that code.
        For Each form As Form In MDIMenuPrinMileRo.MdiChildren
            If form.Name = "frmOrcamentoServ" Then
                If IsNumeric(frmOrcamentoServ.txtCodigo.Text) Then

                    txtCodigo.Text = frmOrcamentoServ.txtCodigo.Text
                End If
            End If
        Next


        If vSMS Then
            ' Only when SMS is on, turns off the Windows Forms check that raises an exception when
            ' a control is touched from a thread other than the one that created it.
            CheckForIllegalCrossThreadCalls = False
        End If


        ' A code taken from the quote form is loaded at once; otherwise the user types one.
        If IsNumeric(txtCodigo.Text) Then
            txtCodigo_LostFocus(sender, e)
        Else
            txtCodigo.Focus()
        End If


        btnSMS.Visible = vSMS
        chkCupom.Checked = vOsCupom

        ' Width is 100 less than the main window and Left 50 to the right, e.g. a 1200-wide window
        ' at 0 gives 1100 wide at 50, leaving 50 on each side.
        Me.Width = MDIMenuPrinMileRo.Width - 100
        Me.Left = MDIMenuPrinMileRo.Left + 50
        ' If reading settings fails, direct printing is turned off.
        Try
            chkMostrarLogo1.Checked = My.Settings.mostrarLogo1
            chkDiretoImp.Checked = My.Settings.impdiretoOs
        Catch ex As Exception
            chkDiretoImp.Checked = False
        End Try


        checaImpressoraPadrao()
    End Sub
    ''' <summary>
    ''' Finds the default printer name and the coupon printer, preferring the local setting over the
    ''' database.
    ''' </summary>
    Private Sub checaImpressoraPadrao()
        Try
            ' Any error leaves DefaultPrinterName empty.
            DefaultPrinterName = printer.PrinterName
        Catch ex As Exception
            DefaultPrinterName = ""
        End Try
        Try
            ' The parameter row is read only while the local setting is empty; once found, the
            ' value is saved, so later loads skip the database.
            If My.Settings.impcupom <> "" Then
                vImpressoraCupom = My.Settings.impcupom
            Else
                Dim vPar As New clnParametros
                vPar.Buscar("idparametro", 1)
                If vPar.NumRegistros = 1 Then
                    If Not IsDBNull(vPar.impcupom) Then
                        ' Each "@" becomes "\", e.g. "@@srv@cupom" becomes "\\srv\cupom".
                        vImpressoraCupom = Replace(vPar.impcupom, "@", "\")
                        My.Settings.impcupom = vImpressoraCupom
                        My.Settings.Save()
                    End If
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the logo only when the mostrarLogo1 setting is on; called on GotFocus and at the end
    ''' of each load.
    ''' </summary>
    Private Sub carregaLogo()
        If My.Settings.mostrarLogo1 Then
            Try

                Dim vPar As New clnParametros
                vPar.Buscar("idparametro", 1)

                ' A logo id of 0 skips the image fetch, but the box is still made visible.
                If vPar.logo <> 0 Then

                    Dim dbDocumentos As New clsDados
                    dbDocumentos.retornaBlobDeArquivoMy("tbimagens", "imagemid", vPar.logo, "logo", "", picFoto01)

                End If
                ' Reached only if nothing above threw; an error leaves the box's visibility
                ' unchanged.
                picFoto01.Visible = True

            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Entering the code field prepares for a new lookup: highlight, entry date reset to today,
    ''' status cleared, SMS flag on, parts grid cleared and logo reloaded.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
        ' For an existing order the loader later overwrites this with the stored date.
        dtpdataentrada.Value = Date.Today
        mStatus = ""

        querSms = True

        dtvProdutos.Rows.Clear()
        carregaLogo()
    End Sub


    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape in the code field closes the whole form.
                Me.Close()
            Case Keys.LButton Or Keys.RButton Or Keys.MButton Or Keys.Back Or Keys.ShiftKey Or Keys.Space

        End Select
    End Sub

    Private Sub txtCodigo_Layout(sender As Object, e As LayoutEventArgs) Handles txtCodigo.Layout

    End Sub

    ''' <summary>
    ''' Central loader: an empty code opens a new order, a non-numeric code is wiped, and a numeric
    ''' code is looked up and either shown when found or replaced by a blank new order when not
    ''' found.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo

        ' Comparing with Nothing treats Nothing as "", so a blank code goes to cmdAdd_Click, which
        ' sets "0" and calls back in; "0" is numeric and not found, so the new-order branch runs.
        If txtCodigo.Text.Trim = Nothing Then
            cmdAdd_Click(sender, e)
            Exit Sub
        End If
        ' E.g. "abc" is cleared and nothing is loaded.
        If Not IsNumeric(txtCodigo.Text) Then

            txtCodigo.Text = ""
            Exit Sub
        End If
        ' Locked so the loaded number cannot be edited; cmdCancelar_Click enables it again.
        txtCodigo.Enabled = False

        Dim vOs As New clnOs
        If IsNumeric(txtCodigo.Text) Then
            vOs.idos = txtCodigo.Text
        Else
            Exit Sub
        End If
        vOs.Buscar("idos", txtCodigo.Text)
        ' NumRegistros 0, as for "0", goes to the new-order branch.
        If vOs.NumRegistros > 0 Then
            cboidchamado.Text = vOs.idchamado
            cboidrat.Text = vOs.idrat
            ' A stored 0 means no call or report and is shown as blank.
            If cboidrat.Text.Trim = "0" Then
                cboidrat.Text = ""
            End If

            If cboidchamado.Text.Trim = "0" Then
                cboidchamado.Text = ""
            End If

            lblCodCliente.Text = vOs.codcliente
            cboNomeContatoTbCont.Text = vOs.nomecontato.Trim
            mskTelefoneTbCont.Text = vOs.telefonecontato.Trim
            chkselecao.Checked = vOs.selecao
            txtnrserie.Text = vOs.nrserie.Trim
            txtnrpatrimonio.Text = vOs.nrpatrimonio.Trim
            txtqtdacessorios.Text = vOs.qtdacessorios
            txtdescacessorios.Text = vOs.descacessorios.Trim
            dtpdataentrada.Text = vOs.dataentrada
            chkgarantiaos.Checked = vOs.garantiaos
            txttensaochegada.Text = vOs.tensaochegada.Trim
            chklaboratorio.Checked = vOs.laboratorio
            chkpegonocampo.Checked = vOs.pegonocampo
            chkentregarnocampo.Checked = vOs.entregarnocampo
            txtobservacoes.Text = vOs.observacoes.Trim
            mskdistanciadeslocamento.Text = vOs.distanciadeslocamento
            txtlocalidade.Text = vOs.localidade.Trim
            txtEmailTbCont.Text = vOs.emailcontato.Trim
            txtdescdefeito.Text = vOs.descdefeito.Trim
            txtidosgarantia.Text = vOs.idosgarantia
            dtpprometidopara.Text = vOs.prometidopara
            mskdataconclusao.Text = vOs.dataconclusao
            mskdataentrega.Text = vOs.dataentrega
            ' A zero date in the mask, with a two- or four-digit year, is shown as blank.
            If mskdataconclusao.Text = "00/00/00" Or mskdataconclusao.Text = "00/00/0000" Then
                mskdataconclusao.Text = ""
            End If
            If mskdataentrega.Text = "00/00/00" Or mskdataentrega.Text = "00/00/0000" Then
                mskdataentrega.Text = ""
            End If


            mskhorariosaida.Text = vOs.horarioentrega
            mskgarantiaemdias.Text = vOs.garantiaemdias
            txtimei.Text = vOs.imei
            txtoperadora.Text = vOs.operadora
            txtpindesbloqueio.Text = vOs.pindesbloqueio
            txtavarias.Text = vOs.avarias
            cbocor.Text = vOs.cor
            mskplaca.Text = vOs.placa
            txtnumero.Text = vOs.numero
            mskhodometro.Text = vOs.hodometro
            ' Reset first so a null or non-numeric level shows 0 instead of the previous order's
            ' level.
            trkbniveltanque.Value = 0
            If Not IsDBNull(vOs.niveltanque) Then
                If IsNumeric(vOs.niveltanque) Then
                    trkbniveltanque.Value = vOs.niveltanque
                End If
            End If

            txtnumeronfcompra.Text = vOs.numeronfcompra
            If IsDate(vOs.datanfcompra) Then
                ' Years up to 1900 are treated as no date.
                If Year(vOs.datanfcompra) > 1900 Then
                    mskdatanfcompra.Text = vOs.datanfcompra
                End If
            End If
            ' If(value, "") gives "" when entreguepara is Nothing.
            txtentreguepara.Text = If(vOs.entreguepara, "")
            txtentreguepara.Text = txtentreguepara.Text.Trim
            lblEntreguePor.Text = If(CStr(vOs.entreguepor), "")
            chkPagoNaRetirada.Checked = vOs.pagonaentrega
            chkentreguenocampo.Checked = vOs.entreguenocampo

            ' A failed lookup stores "xx"; dadosDaTela turns it into 0 with Val and validaOS
            ' rejects it for the equipment type.
            If BuscaDescricao(cboTipoEquipamento, "tbtipoequipamento", "codtipoequipamento", vOs.codtipoequipamento, "descricao") Then
                lblCodTipoEquipamento.Text = vOs.codtipoequipamento
            Else
                lblCodTipoEquipamento.Text = "xx"
            End If
            LblEquipamento.Text = cboTipoEquipamento.Text.Trim & " " & txtnrserie.Text.Trim & " " & txtnrpatrimonio.Text.Trim

            ' The fabricante and defect combos are filled for this type before the lookups below,
            ' which target those combos; "xx" skips this.
            If IsNumeric(lblCodTipoEquipamento.Text) Then
                PopulaComboFabricante(cboFabricante, lblCodTipoEquipamento.Text)
                PopulaComboDefeito(cboDefeitoPadrao, lblCodTipoEquipamento.Text)
            End If

            If BuscaDescricao(cboFabricante, "tbfabricante", "codfabricante", vOs.codfabricante, "nomefabricante") Then
                lblCodFabricante.Text = vOs.codfabricante
            Else
                lblCodFabricante.Text = "xx"
            End If

            If BuscaDescricao(cboCodMarcaModelo, "tbmarcamodelo", "codmarcamodelo", vOs.codmarcamodelo, "descricao") Then
                lblCodMarcaModelo.Text = vOs.codmarcamodelo
            Else
                lblCodMarcaModelo.Text = "xx"
            End If

            If BuscaDescricao(cboDefeitoPadrao, "tbdefeitos", "iddefeito", vOs.iddefeito, "descricao") Then
                lbliddefeito.Text = vOs.iddefeito
            Else
                lbliddefeito.Text = "xx"
            End If

            ' mStatus keeps the raw status code; each stage label gets its own stage index: 2
            ' parts, 3 conclusion, 4 delivery, and 1 for the quote further down.
            mStatus = vOs.statusdaos
            lblStatus.Text = RetornaStatusOs(vOs.statusdaos, vOs.aprovado, vOs.entregarnocampo, vOs.dataconclusao, True, vOs.dataentrega, 0)
            lblStPecas.Text = RetornaStatusOs(vOs.statusdaos, vOs.aprovado, vOs.entregarnocampo, vOs.dataentrega, False, vOs.dataconclusao, 2)
            lblStConclusao.Text = RetornaStatusOs(vOs.statusdaos, vOs.aprovado, vOs.entregarnocampo, vOs.dataentrega, False, vOs.dataconclusao, 3)
            lblStEntrega.Text = RetornaStatusOs(vOs.statusdaos, vOs.aprovado, vOs.entregarnocampo, vOs.dataentrega, False, vOs.dataconclusao, 4)

            If BuscaDescricao(cboentreguepor, "tbusuario", "codusuario", vOs.entreguepor, "nome") Then
                lblEntreguePor.Text = vOs.entreguepor
            Else
                lblEntreguePor.Text = "xx"
            End If

            mskhorarioentrada.Text = vOs.horarioentrada
            ' Horímetro is shown with three decimals.
            mskhorimetro.Text = FormatNumber(vOs.horimetro, 3)

            txtanomodelo.Text = ""
            If Not IsDBNull(vOs.anomodelo) Then
                txtanomodelo.Text = vOs.anomodelo
            End If

            If Not IsDBNull(vOs.campo01) Then
                txtcampo01.Text = vOs.campo01
            End If
            If Not IsDBNull(vOs.campo02) Then
                txtcampo02.Text = vOs.campo02
            End If
            If Not IsDBNull(vOs.campo03) Then
                txtcampo03.Text = vOs.campo03
            End If
            If Not IsDBNull(vOs.campo04) Then
                txtcampo04.Text = vOs.campo04
            End If
            If Not IsDBNull(vOs.campo05) Then
                txtcampo05.Text = vOs.campo05
            End If
            If Not IsDBNull(vOs.campo06) Then
                txtcampo06.Text = vOs.campo06
            End If

            ' A stored caption replaces the label only when non-empty; otherwise the label keeps
            ' its current text.
            If Not IsDBNull(vOs.rotulo01) Then
                If vOs.rotulo01 <> "" Then
                    lblrotulo01.Text = vOs.rotulo01
                End If
            End If
            If Not IsDBNull(vOs.rotulo02) Then
                If vOs.rotulo02 <> "" Then
                    lblrotulo02.Text = vOs.rotulo02
                End If
            End If
            If Not IsDBNull(vOs.rotulo03) Then
                If vOs.rotulo03 <> "" Then
                    lblrotulo03.Text = vOs.rotulo03
                End If
            End If
            If Not IsDBNull(vOs.rotulo04) Then
                If vOs.rotulo04 <> "" Then
                    lblrotulo04.Text = vOs.rotulo04
                End If
            End If
            If Not IsDBNull(vOs.rotulo05) Then
                If vOs.rotulo05 <> "" Then
                    lblrotulo05.Text = vOs.rotulo05
                End If
            End If
            If Not IsDBNull(vOs.rotulo06) Then
                If vOs.rotulo06 <> "" Then
                    lblrotulo06.Text = vOs.rotulo06
                End If
            End If

            If BuscaDescricao(cbostatus, "tbstatus", "idstatus", vOs.idstatus, "descricao") Then
                lblidstatus.Text = vOs.idstatus
            Else
                lblidstatus.Text = "xx"
            End If
            mskadiantamento.Text = FormatNumber(vOs.adiantamento, 2)
            ' The advance can be edited only while it is 0; once a value is stored it stays
            ' locked.
            vPermiteEdicaoAdiantamento = vOs.adiantamento = 0
            Dim vOrcamentosserv As New clnOrcamentosserv

            ' The quote is looked up by order number; the lblIdOrcamento set here is what
            ' cmdExcluir_Click checks before deleting.
            vOrcamentosserv.Buscar("idos", txtCodigo.Text)
            If vOrcamentosserv.NumRegistros > 0 Then
                lblIdOrcamento.Text = vOrcamentosserv.idorcamentoserv
                If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", vOrcamentosserv.codcondicaopg, "descricao") Then
                    lblCodCondicaoPg.Text = vOrcamentosserv.codcondicaopg
                Else
                    lblCodCondicaoPg.Text = "xx"
                End If

                ' Total = products + services + three surcharges − three discounts, e.g. 100 + 50
                ' + 5 − 10 = 145 when the other terms are 0.
                Dim TotalPagamento As Decimal = vOrcamentosserv.valorprodutos + vOrcamentosserv.valorservicos + vOrcamentosserv.acrescimorealprod + vOrcamentosserv.acrescimorealserv + vOrcamentosserv.acrescimoreal - (vOrcamentosserv.descontorealserv + vOrcamentosserv.descontorealprod + vOrcamentosserv.descontoreal)
                lblValorTotalPg.Text = FormatNumber(TotalPagamento, 2)
                txtresponsavelaprovacao.Text = vOrcamentosserv.responsavelaprovacao
                cbomotivonaoaprovacao.Text = vOrcamentosserv.motivaonaoaprovacao
                If IsDate(vOrcamentosserv.dataaprovacao) Then
                    mskdataaprovacao.Text = vOrcamentosserv.dataaprovacao
                End If
                ' "  /  /" is the empty mask text.
                If mskdataaprovacao.Text = "00/00/00" Or mskdataaprovacao.Text = "00/00/0000" Or mskdataaprovacao.Text = "  /  /" Then
                    mskdataaprovacao.Text = ""
                End If
                rbtAprovado.Checked = vOrcamentosserv.aprovado
                lblStOrcamento.Text = RetornaStatusOs(vOs.statusdaos, vOrcamentosserv.aprovado, vOs.entregarnocampo, vOs.dataentrega, False, vOs.dataconclusao, 1)


                rbtNaoAprovado.Checked = False
                ' Separates a rejected quote (not approved, real approval date) from one not yet
                ' decided (not approved, no date), which leaves both radios clear.
                If Not vOrcamentosserv.aprovado And (vOrcamentosserv.dataaprovacao > CDate("01/01/1900")) Then
                    rbtNaoAprovado.Checked = True
                End If

                ' Status code to open stages: 1 and 3 approval; 4 approval and delivery; 5 parts;
                ' 6 and 7 conclusion; 8 and 9 delivery; 0, 2 and 10 nothing. Other codes leave tab
                ' 2 as it was, and this runs only when a quote exists.
                Dim descricao As String = vOs.statusdaos
                Select Case descricao
                    Case "0"
                        ConfigFormPosicaoOS(False)
                    Case "1"
                        ConfigFormPosicaoOS(True)
                    Case "2"
                        ConfigFormPosicaoOS(False)
                    Case "3"
                        ConfigFormPosicaoOS(True)
                    Case "4"
                        ConfigFormPosicaoOS(True, , , True)
                    Case "5"
                        ConfigFormPosicaoOS(, True)
                    Case "6"
                        ConfigFormPosicaoOS(, , True)
                    Case "7"
                        ConfigFormPosicaoOS(, , True)
                    Case "8"
                        ConfigFormPosicaoOS(, , , True)
                    Case "9"
                        ConfigFormPosicaoOS(, , , True)
                    Case "10"
                        ConfigFormPosicaoOS(False, False, False, False)
                End Select

            End If
            ' Concluded but not delivered opens only delivery; since every call sets all four
            ' groups, this replaces what the status case opened, e.g. status 4 loses approval.
            If IsDate(mskdataconclusao.Text) Then
                If Not IsDate(mskdataentrega.Text) Then
                    ConfigFormPosicaoOS(, , , True)
                End If
            End If

            lblidclientecontratoitem.Text = vOs.idclientecontratoitem

            ' Approved gives (True, True) and rejected gives (False, False), so this call fills
            ' the parts grid without the pending-parts message.
            chkPendenciaPecas(rbtAprovado.Checked And Not rbtNaoAprovado.Checked, If(rbtNaoAprovado.Checked, False, True))


            ' The QR code reads the labels filled above, so it comes after them; it is made only
            ' when vGerarCodigo is False.
            If vGerarCodigo = False Then
                GerarQRCode()
            End If


            ParaAlterar(GroupBox2)
            TabControl1.TabPages(1).Enabled = True
            ' Snapshot of GroupBox1 taken after everything is filled; cmdAlterar_Click logs it
            ' beside the state after saving.
            vdadosoriginais = dadosatuais(GroupBox1)

            If Not IsNumeric(mskadiantamento.Text) Then
                mskadiantamento.Text = "0,00"
            End If

            mskadiantamento.Enabled = If(CDec(mskadiantamento.Text) = 0, True, False)
            ' Status 4 or 10 locks the advance even when it is 0.
            If vOs.statusdaos = 4 Or vOs.statusdaos = 10 Then
                mskadiantamento.Enabled = False
            End If

            btnChk.Enabled = True
            btnImprimir.Focus()

        Else


            ' New order: cleared form, record mode, tab 2 locked and "<AUT>" as the code, which is
            ' not numeric, so change, delete, the parts query and the photo query all skip it.
            LimparForm(GroupBox1)
            ParaGravar(GroupBox2)
            Dim DataAtual As DateTime
            TabControl1.TabPages(1).Enabled = False
            txtCodigo.Text = "<AUT>"
            ' The default equipment type and its default defect come from vCodTipoEquipamento and
            ' vCodDefeitoPadrao; the defect's text also fills the description.
            If IsNumeric(vCodTipoEquipamento) Then
                lblCodTipoEquipamento.Text = vCodTipoEquipamento
                BuscaDescricao(cboTipoEquipamento, "tbtipoequipamento", "codtipoequipamento", vCodTipoEquipamento, "descricao")
                PopulaComboFabricante(cboFabricante, lblCodTipoEquipamento.Text)
                PopulaComboDefeito(cboDefeitoPadrao, lblCodTipoEquipamento.Text)

                If IsNumeric(vCodDefeitoPadrao) Then
                    lbliddefeito.Text = vCodDefeitoPadrao
                    BuscaDescricao(cboDefeitoPadrao, "tbdefeitos", "iddefeito", vCodDefeitoPadrao, "descricao")
                    txtdescdefeito.Text = cboDefeitoPadrao.Text.Trim
                End If

            End If
            lblidclientecontratoitem.Text = "0"
            cbostatus.SelectedIndex = 0
            lblidstatus.Text = "0"
            trkbniveltanque.Value = 0
            btnChk.Enabled = False
            ' First five characters of the time of day, e.g. 14:07:33.52 gives "14:07".
            mskhorarioentrada.Text = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
            ' Promise date = today + vPrazopromessa, moved off weekends: Saturday +2 and Sunday +1
            ' both land on Monday, e.g. Thursday + 2 is Saturday, so Monday is shown. Saturday + 2
            ' is already Monday, so the Sunday check does not move it again.
            DataAtual = Date.Today.AddDays(vPrazopromessa)
            If DataAtual.DayOfWeek = DayOfWeek.Saturday Then 'caso dia da prometida seja sabado add 2 dias
                DataAtual = DataAtual.AddDays(2)
            End If
            If DataAtual.DayOfWeek = DayOfWeek.Sunday Then 'caso dia da prometida seja domingo add 1 dia
                DataAtual = DataAtual.AddDays(1)
            End If
            dtpprometidopara.Text = DataAtual
            chklaboratorio.Checked = True
            txtPesqCliente.Focus()

            If Not IsNumeric(mskadiantamento.Text) Then
                mskadiantamento.Text = "0,00"
            End If

            mskadiantamento.Enabled = If(CDec(mskadiantamento.Text) = 0, True, False)
            ' New orders start with the default warranty days.
            mskgarantiaemdias.Text = vGarantiaServicosDias

        End If

        ' These run for found and new orders alike; the photo load skips "<AUT>".
        carregaGridtbospreventivas()
        carregaGridtbhistorico()

        carregaFotosDaOs()

        ' Reset after all fills so loading does not count as an edit.
        editouRegistro = False

        vOs = Nothing
        ' The logo is loaded again at the end of every load.
        carregaLogo()
    End Sub

#End Region


End Class
