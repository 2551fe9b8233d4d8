' Handles the part of the service order form that deals with equipment type, field-service
' options, budget approval and delivery. Lookup combos check the typed text against a table when
' they lose focus, and can insert a missing row after asking the user. Focus handlers switch
' colours between vCorDestaqueCampo and vCorPadraoCampo. btnAtualizaAprovacao validates the
' approval fields and then calls atualizaAprovacao. That method updates the budget, writes the
' log, updates the order, reloads the form, then runs the parts, web sync, SMS and e-mail steps,
' using form-wide flags such as querSms, vEnviarOSw and vidEmpresaw.
Imports Npgsql
Imports System.ServiceModel
Imports System.Web
Imports WebEye.Controls.WinForms.WebCameraControl
Imports MessagingToolkit.QRCode.Codec
Imports FluentFTP
Imports System.Runtime.InteropServices
Imports System.Text

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    Private Sub cboTipoEquipamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipoEquipamento.LostFocus
        cboTipoEquipamento.BackColor = vCorPadraoCampo
        ' The sender is always the combo, so this never exits: the lookup also runs when focus
        ' moves to cmdIncluir, whose save needs the type code.
        If sender.Name = "cmdIncluir" Then
            lblCodTipoEquipamento.Text = ""
            Exit Sub
        End If

        ' Text of only spaces counts as empty. In that case the code label is cleared and focus is
        ' pulled back, so the user cannot leave the combo without a type.
        If cboTipoEquipamento.Text.Trim() = "" Then
            lblCodTipoEquipamento.Text = ""
            cboTipoEquipamento.Focus()
            Exit Sub
        End If
        ' BuscaDescricao fills lblCodTipoEquipamento when a matching description exists. The block
        ' below runs only when it finds none.
        If Not BuscaDescricao(lblCodTipoEquipamento, "tbtipoequipamento", "descricao", cboTipoEquipamento.Text, "codtipoequipamento") And cboTipoEquipamento.Text <> "" Then

            Dim vDescTipo As String = "bem/equipamento"
            ' The prompt names a vehicle rather than an asset when the form is set to show the
            ' odometer or fuel level.
            If vMostrarHodometro Or vMostrarNivelcomb Then vDescTipo = "veículo"

            If MsgBox("Tipo de " & vDescTipo & " não cadastrado" & vbCr & "Deseja incluí-lo ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                cboTipoEquipamento.Text = ""
                lblCodTipoEquipamento.Text = ""
                Exit Sub
            End If
            ' If PodeIncluir returns False for this form name, the typed text is dropped and no
            ' row is written.
            If Not PodeIncluir("frmTipoEquipamento") Then
                cboTipoEquipamento.Text = ""
                lblCodTipoEquipamento.Text = ""
                Exit Sub
            End If
            ' New types are stored with zero rate and time and no image. Only the description
            ' comes from the user.
            Dim vTipoequipamento As New clnTipoEquipamento
            vTipoequipamento.descricao = cboTipoEquipamento.Text
            vTipoequipamento.valor_hora = 0
            vTipoequipamento.tempo_medio = 0
            vTipoequipamento.tempo = ""
            vTipoequipamento.arquivoimagem = ""
            Try
                vTipoequipamento.Gravar()
                ' The label receives one less than BuscarCod returns, and that value is used as
                ' the code of the row just written. For example, a BuscarCod of 15 stores 14.
                lblCodTipoEquipamento.Text = vTipoequipamento.BuscarCod - 1
            Catch ex As Exception
                ' On a failed insert the label stays empty, so the equipment type remains
                ' unresolved.
                MsgBox("Erro tentando gravar " & ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            vTipoequipamento = Nothing

        End If

        cboTipoEquipamento.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboTipoEquipamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipoEquipamento.GotFocus
        cboTipoEquipamento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescdefeito_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdescdefeito.TextChanged

    End Sub

    Private Sub chkgarantiaos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkgarantiaos.CheckedChanged
        ' The warranty order number can be typed only while the warranty box is checked.
        txtidosgarantia.Enabled = chkgarantiaos.Checked
    End Sub


    Private Sub chklaboratorio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chklaboratorio.CheckedChanged
        ' Checking laboratory allows the picked-up-in-the-field option. Unchecking it also clears
        ' that option, which fires chkpegonocampo_CheckedChanged and resets distance and locality.
        If chklaboratorio.Checked Then
            chkpegonocampo.Enabled = chklaboratorio.Checked
        Else
            chkpegonocampo.Enabled = False
            chkpegonocampo.Checked = False
        End If
        ' This runs after the cascade above. Unchecking laboratory leaves distance and locality
        ' enabled but cleared, and checking it disables them until pick-up in the field is
        ' checked.
        mskdistanciadeslocamento.Enabled = Not chklaboratorio.Checked
        txtlocalidade.Enabled = Not chklaboratorio.Checked
    End Sub

    Private Sub chkpegonocampo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkpegonocampo.CheckedChanged
        mskdistanciadeslocamento.Enabled = chkpegonocampo.Checked
        txtlocalidade.Enabled = chkpegonocampo.Checked
        If Not chkpegonocampo.Checked Then
            ' Values are reset when the option is turned off, so stale distance or locality data
            ' is not saved.
            mskdistanciadeslocamento.Text = "0,00"
            txtlocalidade.Text = ""
        End If
    End Sub

    Private Sub lblNomeRazao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNomeRazao.Click
    End Sub

    Private Sub lblNomeRazao_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNomeRazao.TextChanged
        ' The client name is copied to three other labels so they always show the same text as
        ' lblNomeRazao.
        lblCliente2.Text = lblNomeRazao.Text
        lblCliente3.Text = lblNomeRazao.Text
        lblCliente4.Text = lblNomeRazao.Text
    End Sub

    Private Sub rbtAprovado_CheckedChanged(sender As Object, e As EventArgs) Handles rbtAprovado.CheckedChanged
        ' Only the checked transition acts; the unchecked side is handled by rbtNaoAprovado. The
        ' approver defaults to the selected contact only when no name has been typed.
        If rbtAprovado.Checked = True Then
            lblStOrcamento.Text = "APROVADO"
            cbomotivonaoaprovacao.Enabled = False
            If txtresponsavelaprovacao.Text = "" Then txtresponsavelaprovacao.Text = cboNomeContatoTbCont.Text
        End If
    End Sub

    Private Sub rbtNaoAprovado_CheckedChanged(sender As Object, e As EventArgs) Handles rbtNaoAprovado.CheckedChanged
        ' The status check stops the status label from being rewritten when it already reads NÃO
        ' APROVADO.
        If rbtNaoAprovado.Checked = True And lblStOrcamento.Text.Trim <> "NÃO APROVADO" Then
            lblStOrcamento.Text = "NÃO APROVADO"
            cbomotivonaoaprovacao.Enabled = True
        End If
    End Sub

    Private Sub Mskdataaprovacao_GotFocus(sender As Object, e As EventArgs) Handles mskdataaprovacao.GotFocus
        mskdataaprovacao.SelectAll()
        mskdataaprovacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub Mskdataaprovacao_LostFocus(sender As Object, e As EventArgs) Handles mskdataaprovacao.LostFocus
        mskdataaprovacao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cbomotivonaoaprovacao_GotFocus(sender As Object, e As EventArgs) Handles cbomotivonaoaprovacao.GotFocus
        cbomotivonaoaprovacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbomotivonaoaprovacao_LostFocus(sender As Object, e As EventArgs) Handles cbomotivonaoaprovacao.LostFocus
        ' The reason is stored in upper case, so lookups and new rows use one casing.
        cbomotivonaoaprovacao.Text = cbomotivonaoaprovacao.Text.ToUpper
        ' An empty reason clears the id only when the client search box is also empty. Otherwise
        ' the code carries on, but the insert branch below needs non-empty text.
        If Trim(cbomotivonaoaprovacao.Text) = "" Then
            If txtPesqCliente.Text.Trim = "" Then
                lblidmotivonaprov.Text = ""
                Exit Sub
            End If
        End If

        ' When focus is moving to cmdIncluir, the lookup is skipped and the id is cleared.
        If Me.ActiveControl IsNot Nothing AndAlso Me.ActiveControl.Name = "cmdIncluir" Then
            lblidmotivonaprov.Text = ""
            Exit Sub
        End If

        ' BuscaCodigoLabel fills lblidmotivonaprov on a match. The insert path is taken only for
        ' non-empty text that has no match.
        If Not BuscaCodigoLabel(lblidmotivonaprov, "tbmotivosnaprov", "descricao", cbomotivonaoaprovacao.Text, "idmotivonaprov") And cbomotivonaoaprovacao.Text <> "" Then
            If PodeIncluir("FRMMOTIVOSNAPROV") Then
                If MsgBox("Motivo não aprovação não cadastrada" & vbCr & "Deseja incluí-la ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    lblidmotivonaprov.Text = ""
                    cbomotivonaoaprovacao.Text = ""
                    cbomotivonaoaprovacao.Focus()
                    Exit Sub
                End If
                ' Incluir caso não exista
                Dim vMotivosNaoaprov As New clnMotivosnaprov
                ' Descriptions are cut to their first 50 characters; a 60-character reason stores
                ' only characters 1 to 50.
                vMotivosNaoaprov.descricao = Mid(cbomotivonaoaprovacao.Text.Trim, 1, 50)
                vMotivosNaoaprov.inviavel = 0
                Try
                    vMotivosNaoaprov.Gravar()
                    ' The new reason is added to the combo's list, so it can be picked later
                    ' without reloading.
                    cbomotivonaoaprovacao.Items.Add(cbomotivonaoaprovacao.Text.Trim)
                    lblidmotivonaprov.Text = vMotivosNaoaprov.BuscarCod() - 1
                Catch ex As Exception
                    MsgBox("Ocorreu um erro ao tentar incluir o motivo de não aprovação: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
                    lblidmotivonaprov.Text = ""
                    cbomotivonaoaprovacao.Text = ""
                    cbomotivonaoaprovacao.Focus()
                    Exit Sub
                End Try
            Else
                ' Without insert permission the text is cleared but the id label is left as it
                ' was.
                MsgBox("Motivo não aprovação não cadastrada", MsgBoxStyle.Information, Me.Text)
                cbomotivonaoaprovacao.Text = ""

                Exit Sub
            End If
        End If
        ' @@ Fim Motivo Não aprovação
        cbomotivonaoaprovacao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdataconclusao_GotFocus(sender As Object, e As EventArgs) Handles mskdataconclusao.GotFocus
        mskdataconclusao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdataconclusao_LostFocus(sender As Object, e As EventArgs) Handles mskdataconclusao.LostFocus
        mskdataconclusao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdataentrega_GotFocus(sender As Object, e As EventArgs) Handles mskdataentrega.GotFocus
        mskdataentrega.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdataentrega_LostFocus(sender As Object, e As EventArgs) Handles mskdataentrega.LostFocus
        ' The exit time is filled only when the delivery date is valid and the time is blank. Mid
        ' keeps hours and minutes, so 14:07:33.123 becomes 14:07.
        If IsDate(mskdataentrega.Text) Then
            If mskhorariosaida.Text = "" Then
                mskhorariosaida.Text = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
            End If
        End If
        mskdataentrega.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtentreguepara_GotFocus(sender As Object, e As EventArgs) Handles txtentreguepara.GotFocus
        txtentreguepara.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtentreguepara_LostFocus(sender As Object, e As EventArgs) Handles txtentreguepara.LostFocus
        txtentreguepara.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboentreguepor_GotFocus(sender As Object, e As EventArgs) Handles cboentreguepor.GotFocus
        cboentreguepor.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboentreguepor_LostFocus(sender As Object, e As EventArgs) Handles cboentreguepor.LostFocus
        cboentreguepor.BackColor = vCorPadraoCampo
        ' @@ Entregue por
        If cboentreguepor.Text = "" Then Exit Sub ' não tem informação
        ' The delivering user must match a name in tbusuario. BuscaDescricao puts the match into
        ' lblEntreguePor, which atualizaOSWeb later reads as a number.
        If Not BuscaDescricao(lblEntreguePor, "tbusuario", "nome", cboentreguepor.Text, "codusuario") Then
            MsgBox("Usuário/funcionário não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboentreguepor.Text = ""
            Exit Sub
        End If
        ' Fim Entregue por

    End Sub

    Private Sub txtobservacoes_TextChanged(sender As Object, e As EventArgs) Handles txtobservacoes.TextChanged

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnAtualizaAprovacao.Click
        ' The edit flag is reset before validation, so it is cleared even when the update is
        ' refused.
        editouRegistro = False
        ' Approval needs an existing, finished budget: no budget id, NÃO REALIZADO, or a started
        ' budget each stop here with a message.
        If lblStOrcamento.Text.Trim.ToUpper = "NÃO REALIZADO" Or lblIdOrcamento.Text.Trim = "" Then
            MsgBox("Orçamento ainda não realizado", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If lblStOrcamento.Text.Trim.ToUpper = "INICIADO" Or lblStatus.Text.Trim.ToUpper = "ORÇAMENTO INICIADO" Then
            MsgBox("Orçamento ainda não concluído" & Chr(13) & "Entre no orçamento e marque o mesmo como Concluído na aba 3 - Valores e Condições para pagamento, se for o caso", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' This parses as (neither option chosen) Or (empty date). The empty date mask trims to "/
        ' /".
        If Not rbtNaoAprovado.Checked And Not rbtAprovado.Checked Or mskdataaprovacao.Text.Trim = "/  /" Then
            MsgBox("Informe os dados mínimos necessários", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Aprovado
        If txtresponsavelaprovacao.Text.Trim = "" Then
            MsgBox("Informe o nome de quem aprovou o orçamento", MsgBoxStyle.Information, Me.Text)
            If txtresponsavelaprovacao.Enabled Then txtresponsavelaprovacao.Focus()
            Exit Sub
        End If
        If rbtNaoAprovado.Checked Then
            If cbomotivonaoaprovacao.Text = "" Then
                MsgBox("Informe o motivo da não aprovação do orçamento", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            ' An advance payment on a rejected budget only triggers a warning; it does not block
            ' the update.
            If IsNumeric(mskadiantamento.Text) Then
                If CDec(mskadiantamento.Text) > 0 Then MsgBox("Atenção! Foi feito um adiantamento pelo cliente no valor de R$ " & mskadiantamento.Text, MsgBoxStyle.Exclamation, Me.Text)
            End If
            ' @@ Fim Motivo Não aprovação
        Else
            ' For an approved budget the reason and its id are cleared, so atualizaAprovacao saves
            ' an empty reason.
            cbomotivonaoaprovacao.Text = ""
            lblidmotivonaprov.Text = ""
        End If

        If MsgBox("Confirma ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aprovação do Orçamento ") <> MsgBoxResult.Yes Then Exit Sub

        atualizaAprovacao(sender, e)

    End Sub

    ''' <summary>
    ''' Runs only for a numeric order code, in a fixed sequence: budget, log, order, reload, parts,
    ''' web, SMS, e-mail. A failed budget or order update exits before every later step.
    ''' </summary>
    Private Sub atualizaAprovacao(sender As Object, e As Object)
        If IsNumeric(txtCodigo.Text) Then
            ' @@ Atualizando o orçamento
            Dim vOrcamentosserv As New clnOrcamentosserv
            vOrcamentosserv.idorcamentoserv = lblIdOrcamento.Text
            vOrcamentosserv.idos = txtCodigo.Text
            vOrcamentosserv.aprovado = rbtAprovado.Checked
            vOrcamentosserv.dataultimaalteracao = Date.Today
            vOrcamentosserv.motivaonaoaprovacao = cbomotivonaoaprovacao.Text
            vOrcamentosserv.responsavelaprovacao = txtresponsavelaprovacao.Text
            ' This compares the untrimmed empty mask and maps it to Date.MinValue. After
            ' btnAtualizaAprovacao's checks the date is normally filled, so CDate is used.
            If mskdataaprovacao.Text = "  /  /" Then
                vOrcamentosserv.dataaprovacao = Date.MinValue
            Else
                vOrcamentosserv.dataaprovacao = CDate(mskdataaprovacao.Text)
            End If
            Try
                vOrcamentosserv.AtualizaAprovacao()
            Catch ex As Exception
                MsgBox("Ocorreu um erro ao tentar atualizar o orçamento: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' @@ Gravando o log
            Dim vAprovado As String = ""
            If rbtAprovado.Checked Then vAprovado = "Aprovado: Sim" & " " & " em " & mskdataaprovacao.Text & " " & "Por " & txtresponsavelaprovacao.Text
            If rbtNaoAprovado.Checked Then vAprovado = "Aprovado: Não" & "  em " & mskdataaprovacao.Text & " " & "Por " & txtresponsavelaprovacao.Text
            ' The log entry records the approval summary against the order code in tbos, along
            ' with the form's original and current data.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Aprovação do orçamento. " & vAprovado, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbos")

            ' @@ Gravando na OS
            Dim vOs As New clnOs
            vOs.aprovado = rbtAprovado.Checked
            If mskdataaprovacao.Text = "  /  /" Then
                vOs.dataaprovacao = Date.MinValue
            Else
                vOs.dataaprovacao = CDate(mskdataaprovacao.Text)
            End If
            vOs.idos = txtCodigo.Text
            Try
                vOs.AtualizaAprovacao()
                MsgBox("Atualização do status da OS realizada com sucesso", MsgBoxStyle.Information, Me.Text)
                ' Atualizando a aba 2 - Orçamento
                txtCodigo_LostFocus(sender, e)
            Catch ex As Exception
                MsgBox("Ocorreu um erro ao tentar atualizar o status da OS: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try

            ' chkPendenciaPecas receives the approval state and False.
            chkPendenciaPecas(rbtAprovado.Checked, False)

            ' @@ Atualizando a OS na internet
            atualizaOSWeb()

            ' @@ Perguntar se deseja envia SMS
            If vSMS And querSms Then
                ' The FREE edition shows an offer, turns off querSms and exits, which also skips
                ' the progress e-mail below.
                If versaoComercial() = "FREE" Then
                    MsgBox("Adquira a versão Single ou a Pro e envie mensagens SMS para seu cliente a cada movimentação da OS!." _
                           & Chr(13) & "contato@sistema.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
                    querSms = False
                    Exit Sub
                End If
                If vEnviarSMS Then
                    If MsgBox("Deseja enviar SMS para o Celular do Cliente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The message holds the trade name, order number, upper-cased status and
                        ' total, with a line break after each.
                        Dim vdadosmsg As String = vNomeFantasia & Chr(13) & "OS: " & txtCodigo.Text.Trim & vbNewLine & "Status: " & lblStatus.Text.Trim.ToUpper & vbNewLine & "Valor R$ " & lblValorTotalPg.Text.Trim
                        My.Forms.frmSMS.Owner = Me
                        My.Forms.frmSMS.lblCodCliente.Text = lblCodCliente.Text
                        My.Forms.frmSMS.txtNumero.Text = vCelularCliente
                        My.Forms.frmSMS.txtPorta.SelectedIndex = 0
                        My.Forms.frmSMS.txtMensagem.Text = vdadosmsg
                        My.Forms.frmSMS.ShowDialog()
                    Else
                        querSms = False
                    End If
                End If
            End If

            If venviaremailandamento Then enviaremailandamento()
        End If

    End Sub

    Private Function atualizaOSWeb() As Boolean
        ' Returns False without doing anything when web sending is off, the order code is not
        ' numeric, or no company id is set.
        If Not vEnviarOSw Or Not IsNumeric(txtCodigo.Text) Or vidEmpresaw = 0 Then Return False
        ' Internet access is tested by reaching the Google address. Without it the user is warned
        ' and False is returned.
        If Not ExisteConexaoInternet("https://www.google.com") Then
            MsgBox("Sem conexão com a internet. A OS não será atualizada na internet", MsgBoxStyle.Critical, Me.Text)
            Return False
        End If
        Me.Cursor = Cursors.WaitCursor
        lblatuweb.Visible = True
        lblatuweb.Refresh()
        ' @@ Gravando a Entrada da OS
        Dim vOscliente As New clnOscliente
        Dim vidoscliente As Integer = 0
        vOscliente.BuscarOS(txtCodigo.Text, vidEmpresaw)

        ' Only exactly one match for this order and company is edited. No match, or several, leads
        ' to a new insert.
        If vOscliente.NumRegistros = 1 Then
            vidoscliente = vOscliente.idoscliente
        End If

        ' @@ Gravando a OS
        vOscliente.idempresa = vidEmpresaw
        vOscliente.datasinc = Date.Today
        ' The sync time keeps hours and minutes only, as in mskdataentrega_LostFocus.
        vOscliente.horariosinc = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
        vOscliente.idos = txtCodigo.Text
        vOscliente.nomecliente = lblNomeRazao.Text
        If lblStatus.Text <> "" Then
            vOscliente.status = lblStatus.Text
        Else
            ' An order with no status is published as awaiting a budget.
            vOscliente.status = "Aguarda Orçamento"
        End If

        vOscliente.cpf = lblcpf.Text
        vOscliente.cnpj = lblcnpj.Text
        vOscliente.chaveacessoos = lblchaveacessoos.Text
        vOscliente.desctipoequipamento = cboTipoEquipamento.Text
        vOscliente.descfabricante = cboFabricante.Text
        vOscliente.descmarca = cboCodMarcaModelo.Text
        vOscliente.nrserie = txtnrserie.Text
        vOscliente.nrpatrimonio = txtnrpatrimonio.Text
        vOscliente.descdefeito = txtdescdefeito.Text
        If IsDate(dtpdataentrada.Text) Then
            vOscliente.dataentrada = CDate(dtpdataentrada.Text)
        End If
        vOscliente.horarioentrada = mskhorarioentrada.Text
        vOscliente.prometidopara = CDate(dtpprometidopara.Text)
        vOscliente.aprovado = rbtAprovado.Checked
        If IsDate(mskdataaprovacao.Text) Then vOscliente.dataaprovacao = CDate(mskdataaprovacao.Text)
        If IsDate(mskdataconclusao.Text) Then vOscliente.dataconclusao = CDate(mskdataconclusao.Text)
        vOscliente.entreguenocampo = chkentreguenocampo.Checked
        If IsNumeric(lblEntreguePor.Text) Then vOscliente.entreguepor = CInt(lblEntreguePor.Text)
        vOscliente.entreguepara = txtentreguepara.Text
        vOscliente.pagonaentrega = chkPagoNaRetirada.Checked
        ' Prefixing "0" lets an empty label convert to 0, while "150,00" becomes "0150,00", which
        ' is 150.
        vOscliente.totalservicos = CDec("0" & lblValorTotalPg.Text)
        ' The services done are rebuilt from the order's interventions on each sync.
        vOscliente.servicoexecutado = buscaServicoRealizado(txtCodigo.Text)
        vOscliente.garantiaemdias = vGarantiaServicosDias
        If IsDate(mskdataentrega.Text) Then vOscliente.dataentrega = CDate(mskdataentrega.Text)
        vOscliente.horarioentrega = mskhorariosaida.Text
        vOscliente.placa = mskplaca.Text
        vOscliente.avarias = txtavarias.Text
        ' The hour meter uses the same "0" prefix, so a blank field becomes 0.
        vOscliente.horimetro = CDec("0" & mskhorimetro.Text)
        Try
            If vidoscliente > 0 Then
                vOscliente.idoscliente = vidoscliente
                vOscliente.Editar()
            Else
                vOscliente.Gravar()
            End If
        Catch ex As Exception
            ' On failure the cursor and progress label are restored before False is returned,
            ' matching the success path.
            MsgBox("Erro atualizando os dados na internet" & vbCr & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            vOscliente = Nothing
            Me.Cursor = Cursors.Default
            lblatuweb.Visible = False
            lblatuweb.Refresh()
            Return False
        End Try
        vOscliente = Nothing
        lblatuweb.Visible = False
        lblatuweb.Refresh()
        Me.Cursor = Cursors.Default
        Return True
    End Function

    ''' <summary>
    ''' Collects the descsolucao of each intervention for the order, each followed by a carriage
    ''' return. For example, rows "Troca" and "Limpeza" give "Troca" CR "Limpeza" CR, and no rows
    ''' give an empty string.
    ''' </summary>
    Private Function buscaServicoRealizado(pidOS As Integer) As String
        Dim vRet As String = ""
        Dim vTexto As New System.Text.StringBuilder
        Dim vtabela As DataSet
        Dim vObj As New clnOsintervencoes
        vtabela = vObj.Pesquisar("idos", "=", pidOS, "System.Integer")
        For f As Integer = 0 To vtabela.Tables(0).Rows.Count - 1
            vTexto.Append(vtabela.Tables(0).Rows(f)("descsolucao") & Chr(13))
        Next

        vRet = vTexto.ToString
        vtabela.Dispose()
        vObj = Nothing
        Return vRet
    End Function

End Class
