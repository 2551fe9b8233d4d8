' Shows a quick service budget for a service order (OS) and refreshes the order's status. When the
' form loads, it sets up the form and fills its combos. It then takes the order code from the
' order form if one is open among the main window's MDI children, and loads the order and its
' budget through carregaDados. If there is no numeric code or no matching order, the form closes.
' Each time the form is activated, mStatus is read again, and the technician and service-code
' fields check their input as the user edits them.
Partial Public Class frmOrcamentoServicoRapido
    Inherits System.Windows.Forms.Form

    Private Sub FrmOrcamentoServicoRapido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modMileRo.ConfigForm(Me)
        dtvProdutos.ForeColor = Color.Black
        modMileRo.EncheCombo(cbocodtecnico, "tbusuario", "codusuario", 0, 1)

        ' At this point vCodEquipamento still holds whatever value it had before, because
        ' carregaDados sets it and fills this combo again once the order is found.
        modMileRo.PopulaComboDefeito(cboIdDefeito, vCodEquipamento)

        modMileRo.EncheComboCondicao(cboCodCondicaoPagamento, "tbcondicoespgto", "descricao", 0, 1, "aplicavela", "<>", "'2'")
        For Each juro In MDIMenuPrinMileRo.MdiChildren
            If juro.Name = "frmOrdemServico" Then
                ' The code is copied only when it is numeric, so the check below closes the form
                ' whenever no order form supplied a usable code.
                If IsNumeric(frmOrdemServico.txtCodigo.Text) Then
                    txtCodigo.Text = frmOrdemServico.txtCodigo.Text
                End If
            End If
        Next
        If IsNumeric(txtCodigo.Text) Then
            Call carregaDados()
        Else
            Me.Close()
        End If
    End Sub
    Private Sub carregaDados()
        'carraga as caracteristicas do equipamento para dentro das variaveis 
        Dim oBuscaOS As New clnOs
        ' Both the key property and the search argument are set from the same text before the
        ' lookup runs.
        oBuscaOS.idos = txtCodigo.Text
        oBuscaOS.Buscar("idos", txtCodigo.Text)
        If oBuscaOS.NumRegistros > 0 Then
            ' The guarantee flag switches two groups of labels. The guarantee label shows only for
            ' orders under guarantee, and Label36 with the advance amount shows only for orders
            ' that are not.
            lblgarantia.Visible = oBuscaOS.garantiaos

            Label36.Visible = Not lblgarantia.Visible
            lbladiantamento.Visible = Not lblgarantia.Visible

            ' The equipment type is kept so the defect combo lists only defects for this kind of
            ' equipment.
            vCodEquipamento = oBuscaOS.codtipoequipamento
            modMileRo.PopulaComboDefeito(cboIdDefeito, vCodEquipamento)
            mStatus = oBuscaOS.statusdaos
            ' The status text combines the status code, approval, field delivery, exit date and
            ' completion date. Only mStatus keeps the raw code for later checks.
            lblStatus.Text = modMileRo.RetornaStatusOs(oBuscaOS.statusdaos, oBuscaOS.aprovado, oBuscaOS.entregarnocampo, oBuscaOS.datasaida, True, oBuscaOS.dataconclusao, 0)
            txtdescdefeito.Text = oBuscaOS.descdefeito
            mAdiantamento = oBuscaOS.adiantamento
            ' Shown with two decimal places, so an advance of 150 is displayed as 150.00 in the
            ' current number format.
            lbladiantamento.Text = FormatNumber(mAdiantamento, 2)
            Dim oBuscaOrcamentos As New clnOrcamentosserv
            oBuscaOrcamentos.Buscar("idos", txtCodigo.Text)

            If oBuscaOrcamentos.NumRegistros > 0 Then
                lblIdOrcamento.Text = oBuscaOrcamentos.idorcamentoserv
                ' Looks up the budget's payment-condition code in tbcondicoespgto and shows its
                ' description in the combo. The code is kept only if the lookup succeeds.
                If modMileRo.BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", oBuscaOrcamentos.codcondicaopg, "descricao") Then
                    lblCodCondicaoPg.Text = oBuscaOrcamentos.codcondicaopg
                Else
                    ' The text xx is not numeric, so buscaCondPadrao would treat it as missing and
                    ' put the default condition in its place.
                    lblCodCondicaoPg.Text = "xx"
                End If

                lblPercAcrescimoPg.Text = FormatNumber(oBuscaOrcamentos.acrescimopercpro, 2)

                lblPercAcrescimoServ.Text = FormatNumber(oBuscaOrcamentos.acrescimopercserv, 2)
                mskAcrescimoPg.Text = FormatNumber(oBuscaOrcamentos.acrescimorealprod, 2)
                mskAcrescimoServ.Text = FormatNumber(oBuscaOrcamentos.acrescimorealserv, 2)

                lblPercDescontoPg.Text = FormatNumber(oBuscaOrcamentos.descontopercprod, 2)
                lblPercDescontoServ.Text = FormatNumber(oBuscaOrcamentos.descontopercserv, 2)
                mskDescontoPg.Text = FormatNumber(oBuscaOrcamentos.descontorealprod, 2)
                mskDescontoServ.Text = FormatNumber(oBuscaOrcamentos.descontorealserv, 2)

                chkConcluso.Checked = oBuscaOrcamentos.concluso
                chkaprovado.Checked = oBuscaOrcamentos.aprovado

            Else
                ' With no budget saved yet, the first technician is chosen so the field starts
                ' with a value.
                If cbocodtecnico.Items.Count > 0 Then
                    cbocodtecnico.SelectedIndex = 0
                End If

            End If

        Else
            MsgBox("Ordem de serviço não cadastrada" & vbCr &
                   "Cadastre uma OS antes de realizar o orçamento", MsgBoxStyle.Information, Text)
            Me.Close()
            Exit Sub
        End If
        ' Asks again until a workstation license is free. Any answer other than Yes ends the whole
        ' application through End.
        While Not (modMileRo.chechaestacao(False))

            If MsgBox("Quantidade de licenças atingida [" & modMileRo.vQtdWsSistema & "]" & vbCr &
                      "Libere uma estação/terminal para continuar utilizando o sistema" & vbCr &
                      "Tentar Novamente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Text) <> MsgBoxResult.Yes Then
                End
                Exit Sub
            End If

        End While
    End Sub
    Private Sub verificarStatusOs()
        ' Leaves mStatus unchanged when the code is not numeric or the order is not found.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim oBuscaOS As New clnOs
        oBuscaOS.idos = txtCodigo.Text
        oBuscaOS.Buscar("idos", txtCodigo.Text)
        If oBuscaOS.NumRegistros > 0 Then
            mStatus = oBuscaOS.statusdaos
        Else
            Exit Sub
        End If

    End Sub
    Private Sub frmOrcamentoServicoRapido_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Call verificarStatusOs()
    End Sub

    Private Sub frmOrcamentoServicoRapido_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is turned into Tab. The key press is marked handled and focus moves to the next
        ' control.
        If e.KeyChar = System.Convert.ToChar(System.Windows.Forms.Keys.Enter) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub cbocodtecnico_GotFocus(sender As Object, e As EventArgs) Handles cbocodtecnico.GotFocus

        cbocodtecnico.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub cbocodtecnico_LostFocus(sender As Object, e As EventArgs) Handles cbocodtecnico.LostFocus
        cbocodtecnico.BackColor = vCorPadraoCampo
        ' The lookup runs only when both a service code and a technician name are present.
        If txtIdCodServico.Text = "" Or cbocodtecnico.Text = "" Then
            Exit Sub
        End If

        ' An intervention with no id yet is treated as new, so its date defaults to today.
        If lblidosintervencoes.Text.Trim = "" Then
            mskdata.Text = Date.Today
        End If
        ' Looks up the typed name in tbusuario. If it is not found, the combo is cleared so no
        ' unknown technician stays selected.
        If Not BuscaDescricao(lblcodtecnico, "tbusuario", "usuario", cbocodtecnico.Text, "codusuario") Then
            MsgBox("Técnico não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodtecnico.Text = ""
            Exit Sub
        End If


    End Sub

    Private Sub cbocodtecnico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodtecnico.SelectedIndexChanged

    End Sub

    Private Sub cbocodtecnico_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbocodtecnico.SelectedValueChanged
        ' Does nothing for a blank combo or when the sender is named cmdIncluir.
        If sender.Name = "cmdIncluir" Or Trim(cbocodtecnico.Text) = "" Then Exit Sub

        If Not BuscaCodigoLabel(lblcodtecnico, "tbusuario", "usuario", cbocodtecnico.Text, "codusuario") Then
            MsgBox("Técnico não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodtecnico.Text = ""
            Exit Sub
        End If

    End Sub
    Private Sub txtIdCodServico_GotFocus(sender As Object, e As EventArgs) Handles txtIdCodServico.GotFocus
        txtIdCodServico.SelectAll()

    End Sub
    Private Sub txtIdCodServico_KeyUp(sender As Object, e As KeyEventArgs) Handles txtIdCodServico.KeyUp
        ' Keeps only the digits 0 to 9. Any other character is stripped from the text, and the
        ' caret moves to the end so typing continues after the edit.
        If System.Text.RegularExpressions.Regex.IsMatch(txtIdCodServico.Text, "[^0-9]") Then
            ' For example, pasting 12-4 leaves 124.
            txtIdCodServico.Text = System.Text.RegularExpressions.Regex.Replace(txtIdCodServico.Text, "[^0-9]", "")
            txtIdCodServico.SelectionStart = Len(txtIdCodServico.Text)
        End If
    End Sub
    Private Sub buscaCondPadrao()
        ' A condition code that is already numeric is kept. Any other value is replaced by
        ' vCodCondicaoPgPadrao.
        If Not IsNumeric(lblCodCondicaoPg.Text) Then
            lblCodCondicaoPg.Text = vCodCondicaoPgPadrao

            Dim oBuscaDesc As New clnCondicoesPgto
            oBuscaDesc.Buscar("codcondicoespgto", lblCodCondicaoPg.Text)
            ' The description is filled in only when exactly one condition matches the code.
            If oBuscaDesc.NumRegistros = 1 Then
                cboCodCondicaoPagamento.Text = oBuscaDesc.descricao
            End If
            oBuscaDesc = Nothing

        End If

    End Sub

End Class
