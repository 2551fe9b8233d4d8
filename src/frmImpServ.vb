Public Class frmImpServ
    ''' <summary>
    ''' True only for the tags OS-SINTÉTICO and OS-SINTÉTICO-CUSTO; it decides both whether the
    ''' status controls show at load and whether ImprimeRel writes status filters.
    ''' </summary>
    Dim vServico As Boolean = False

    Private Sub frmImpServ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        ' Every optional control starts hidden and each Case below turns on only those its report
        ' uses; cboVendas is enabled here so that a Case can later lock it alone.
        cboVendas.Visible = False
        cboVendas.Enabled = True
        cboSelecao.Enabled = False
        cboSelecao.Visible = False
        Label2.Visible = False

        Label92.Visible = False
        Label4.Visible = False
        cboStatus.Visible = False
        cboStatus.Enabled = True
        cboStatusManual.Visible = False
        cboStatusManual.Enabled = True

        Label3.Visible = False
        cboCampoData.Visible = False

        ' The Tag text must match a Case exactly, including accents and letter case; an unmatched
        ' tag keeps the designer title and leaves every optional control hidden.
        Select Case Me.Tag.ToString
            Case "OS-SINTÉTICO"

                lblTitulo.Text = "Relação de Ordem de Serviços - Sintético"
                vServico = True
                Label3.Visible = True
                cboCampoData.Visible = True
                cboCampoData.SelectedIndex = 0

            Case "OS-SINTÉTICO-CUSTO"

                lblTitulo.Text = "Relação de Ordem de Serviços - Sintético/Custo"
                vServico = True
                Label3.Visible = True
                cboCampoData.SelectedIndex = 0
                cboCampoData.Visible = True

            Case "OS-ENTRADAS"

                lblTitulo.Text = "Entrada de Serviços"

            Case "OS-TECNICO"

                lblTitulo.Text = "O.S. por Técnico"
                cboSelecao.Visible = True
                cboSelecao.Enabled = True
                Label2.Visible = True
                Label2.Text = "Técnico:"
                EncheCombo(cboSelecao, "tbusuario", "nome", 0, 2)
                cboSelecao.Items.Add("TODOS")
                If cboSelecao.Items.Count > 0 Then cboSelecao.SelectedIndex = cboSelecao.Items.Count - 1
                Label3.Visible = True
                cboCampoData.SelectedIndex = 0
                cboCampoData.Visible = True

            Case "OS-CLIENTE"

                cboSelecao.Enabled = True
                cboSelecao.Visible = True
                lblTitulo.Text = "O.S. por Cliente"
                Label2.Visible = True
                Label2.Text = "Cliente:"
                EncheCombo(cboSelecao, "tbclientes", "nomerazao", 0, 6)
                cboSelecao.Items.Add("TODOS")
                If cboSelecao.Items.Count > 0 Then cboSelecao.SelectedIndex = cboSelecao.Items.Count - 1

                Label3.Visible = True
                cboCampoData.SelectedIndex = 0
                cboCampoData.Visible = True

            Case "OS-ENTRADAS-GRAF"

                lblTitulo.Text = "Entradas - Gráfico"

            Case "OS-ENTRADAS-X-SAIDAS-GRAF"

                lblTitulo.Text = "Entradas X Saídas - Gráfico"
            Case "CHAMADOS"
                lblTitulo.Text = "Chamados"
            Case "VENDAS"

                cboVendas.Visible = True
                ' Setting SelectedIndex raises cboVendas_SelectedIndexChanged, which writes the
                ' title, so the sales cases never set lblTitulo themselves.
                cboVendas.SelectedIndex = 0

            Case "VENDAS - LUCRO OBTIDO"

                cboVendas.Visible = True
                cboVendas.SelectedIndex = 3
                ' Locked so the report type fixed by the Tag cannot be switched to another sales
                ' report.
                cboVendas.Enabled = False

            Case "VENDAS - LUCRO OBTIDO POR CLIENTE"

                cboVendas.Visible = True
                cboVendas.SelectedIndex = 4
                cboVendas.Enabled = False
                cboSelecao.Enabled = True
                cboSelecao.Visible = True
                Label2.Visible = True
                Label2.Text = "Cliente:"
                EncheCombo(cboSelecao, "tbclientes", "nomerazao", 0, 6)
                cboSelecao.Items.Add("TODOS")
                If cboSelecao.Items.Count > 0 Then cboSelecao.SelectedIndex = cboSelecao.Items.Count - 1

            Case "VENDAS - LUCRO OBTIDO POR PRODUTO"

                cboVendas.Visible = True
                cboVendas.SelectedIndex = 5
                cboVendas.Enabled = False
                cboSelecao.Enabled = True
                cboSelecao.Visible = True
                Label2.Visible = True
                Label2.Text = "Produto:"
                EncheCombo(cboSelecao, "tbprodutos", "descricao", 0, 1)
                cboSelecao.Items.Add("TODOS")
                If cboSelecao.Items.Count > 0 Then cboSelecao.SelectedIndex = cboSelecao.Items.Count - 1

            Case "VENDAS - LUCRO OBTIDO POR VENDEDOR"

                cboVendas.Visible = True
                cboVendas.SelectedIndex = 6
                cboVendas.Enabled = False
                cboSelecao.Enabled = True
                cboSelecao.Visible = True
                Label2.Visible = True
                Label2.Text = "Vendedor:"
                EncheCombo(cboSelecao, "tbusuario", "nome", 0, 2)
                cboSelecao.Items.Add("TODOS")
                If cboSelecao.Items.Count > 0 Then cboSelecao.SelectedIndex = cboSelecao.Items.Count - 1

            Case "VENDAS - LUCRO OBTIDO POR DEPARTAMENTO"

                cboVendas.Visible = True
                cboVendas.SelectedIndex = 7
                cboVendas.Enabled = False
                cboSelecao.Enabled = True
                cboSelecao.Visible = True
                Label2.Visible = True
                Label2.Text = "Departamento:"
                EncheCombo(cboSelecao, "tbdepartamento", "descricao", 0, 1)
                cboSelecao.Items.Add("TODOS")
                If cboSelecao.Items.Count > 0 Then cboSelecao.SelectedIndex = cboSelecao.Items.Count - 1

            Case "VENDAS - LUCRO OBTIDO POR GRUPO"

                cboVendas.Visible = True
                cboVendas.SelectedIndex = 8
                cboVendas.Enabled = False
                cboSelecao.Enabled = True
                cboSelecao.Visible = True
                Label2.Visible = True
                Label2.Text = "Grupo:"
                EncheCombo(cboSelecao, "tbgrupoproduto", "descricao", 0, 1)
                cboSelecao.Items.Add("TODOS")
                If cboSelecao.Items.Count > 0 Then cboSelecao.SelectedIndex = cboSelecao.Items.Count - 1

            Case "Produtos usados em OSs"

                lblTitulo.Text = "Produtos usados em OSs"

            Case "Relação de Ordem de Serviços - Analítico"

                lblTitulo.Text = "Relação de Ordem de Serviços - Analítico"
                Label3.Visible = True
                cboCampoData.SelectedIndex = 0
                cboCampoData.Visible = True

        End Select

        ' The status controls follow vServico whichever Case ran, overriding the hidden state set
        ' at the top.
        cboStatus.Visible = vServico
        cboStatusManual.Visible = vServico
        Label92.Visible = vServico
        Label4.Visible = vServico

        If vServico Then
            EncheCombo(cboStatusManual, "tbstatus", "idstatus", 0, 1)
            ' cboStatus has no items added here, so index 0 is the first entry defined in the
            ' designer.
            cboStatus.SelectedIndex = 0
            cboStatusManual.Items.Add("Todos")
            If cboStatusManual.Items.Count > 0 Then cboStatusManual.SelectedIndex = cboStatusManual.Items.Count - 1
        End If
        Refresh()

        ' The default range covers the 30 days up to today; for example, opened on the 31st of a
        ' month, the start is the 1st.
        dtInicial.Text = DateTime.Today.AddDays(-30)
        dtFinal.Text = DateTime.Today

    End Sub

    Private Sub ImprimeRel()

        ' Both texts must parse as dates and the start must not come after the end; equal dates
        ' pass and give a one-day range. On failure a message is shown and no report opens.
        If IsDate(dtInicial.Text) And IsDate(dtFinal.Text) Then
            If CDate(dtInicial.Text) > CDate(dtFinal.Text) Then
                MsgBox("A data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation, Text)
                Exit Sub
            End If
        Else
            MsgBox("Informe datas válidas", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        ' frmImp receives its title, owner and dates by having its own controls written before it
        ' is shown.
        frmImp.Text = lblTitulo.Text
        frmImp.Owner = Me

        frmImp.dpDataInicial.Text = dtInicial.Text
        frmImp.dpDataFinal.Text = dtFinal.Text

        ' When RadioButton2 is not checked, lblQtd keeps whatever text frmImp already holds.
        If RadioButton2.Checked Then frmImp.lblQtd.Text = "9999"

        If vServico Then

            ' All four field, operator and value slots, and lbltipo, are reset first so that
            ' filters from an earlier print do not carry over to this one.
            frmImp.lblcampo.Text = ""
            frmImp.lblparametro.Text = ""
            frmImp.lblvalor.Text = ""
            frmImp.lbltipo.Text = ""
            frmImp.lblcampo2.Text = ""
            frmImp.lblparametro2.Text = ""
            frmImp.lblvalor2.Text = ""
            frmImp.lblcampo3.Text = ""
            frmImp.lblparametro3.Text = ""
            frmImp.lblvalor3.Text = ""
            frmImp.lblcampo4.Text = ""
            frmImp.lblparametro4.Text = ""
            frmImp.lblvalor4.Text = ""

            If cboStatus.Text <> "" And cboStatus.Text.ToUpper <> "TODOS" Then
                frmImp.lblcampo2.Text = "statusdaos"
                frmImp.lblparametro2.Text = "="
                frmImp.lblvalor2.Text = "'" & cboStatus.Text.Trim & "'"

                ' These three display texts are replaced by other stored texts; for example,
                ' "Serviço/Bem Entregue" becomes 'Entregue', and the others pass through as typed.
                If cboStatus.Text = "Serviço/Bem Entregue" Then frmImp.lblvalor2.Text = "'Entregue'"
                If cboStatus.Text = "Orçamento não Iniciado" Then frmImp.lblvalor2.Text = "'Orçamento não Realizado'"
                If cboStatus.Text = "Aguardando Peças/Componentes para Conclusão" Then frmImp.lblvalor2.Text = "'Conclusão Dependendo Peças'"

                ' The late-service option replaces the equality test with two conditions:
                ' prometidopara on or before today, formatted by FormatoDataSql, and dataentrega
                ' null, whose value is a single space.
                If cboStatus.Text = "Serviço em Atraso" Then

                    frmImp.lblcampo2.Text = "prometidopara"
                    frmImp.lblparametro2.Text = "<="
                    frmImp.lblvalor2.Text = "" & FormatoDataSql(Date.Today) & ""

                    frmImp.lblcampo3.Text = "dataentrega"
                    frmImp.lblparametro3.Text = "is null"
                    frmImp.lblvalor3.Text = " "

                End If

            End If

            ' Writes the same null-delivery condition into slot 3, so combined with the
            ' late-service option both set identical text.
            If chkNaoEntregues.Checked = True Then
                frmImp.lblcampo3.Text = "dataentrega"
                frmImp.lblparametro3.Text = "is null"
                frmImp.lblvalor3.Text = " "
            End If

            If cboStatusManual.Text.ToUpper <> "TODAS" And IsNumeric(lblidstatus.Text) Then
                frmImp.lblcampo4.Text = "idstatus"
                frmImp.lblparametro4.Text = "= "
                frmImp.lblvalor4.Text = lblidstatus.Text
            End If

        End If

        ' ShowDialog blocks until frmImp closes, so frmImp sees exactly the label values set
        ' above.
        frmImp.ShowDialog()

    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click

        ImprimeRel()

    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click

        Close()

    End Sub

    Private Sub cboVendas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendas.SelectedIndexChanged
        ' The index order must match the designer items of cboVendas and the indexes 3 to 8 chosen
        ' in Load; any other index leaves the title unchanged.
        Select Case cboVendas.SelectedIndex

            Case 0
                lblTitulo.Text = "Vendas por Período"
            Case 1
                lblTitulo.Text = "Orçamentos por Período"
            Case 2
                lblTitulo.Text = "Vendas/Orçamentos por Período"
            Case 3
                lblTitulo.Text = "Vendas/Lucro Obtido"
            Case 4
                lblTitulo.Text = "Vendas/Lucro Obtido por Cliente"
            Case 5
                lblTitulo.Text = "Vendas/Lucro Obtido por Produto"
            Case 6
                lblTitulo.Text = "Vendas/Lucro Obtido por Vendedor"
            Case 7
                lblTitulo.Text = "Vendas/Lucro Obtido por Departamento"
            Case 8
                lblTitulo.Text = "Vendas/Lucro Obtido por Grupo"

        End Select
    End Sub

    Private Sub dtInicial_ValueChanged(sender As Object, e As EventArgs) Handles dtInicial.ValueChanged

    End Sub

    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged

    End Sub

    Private Sub cboStatusManual_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatusManual.SelectedIndexChanged

        If sender.Name = "cmdIncluir" Or Trim(cboStatusManual.Text) = "" Then Exit Sub
        If Trim(cboStatusManual.Text) = "Todos" Then
            lblidstatus.Text = ""
        Else
            If Not BuscaCodigoLabel(lblidstatus, "Tbstatus", "descricao", cboStatusManual.Text, "idstatus") Then
                MsgBox("Status não cadastrado", MsgBoxStyle.Information, Text)
                cboStatusManual.Text = ""
            End If
        End If

    End Sub

    Private Sub cboStatusManual_LostFocus(sender As Object, e As EventArgs) Handles cboStatusManual.LostFocus

        ' Runs the same check when the combo loses focus, so typed text is validated as well as
        ' picked items; a failed lookup clears lblidstatus, resets the combo to index 0 and
        ' returns focus to it.
        If cboStatusManual.Text = "" Or Trim(cboStatusManual.Text) = "Todos" Then
            lblidstatus.Text = ""
        Else
            If Not BuscaCodigoLabel(lblidstatus, "tbstatus", "descricao", cboStatusManual.Text, "idstatus") And cboStatusManual.Text <> "" Then
                MsgBox("Status não cadastrado", MsgBoxStyle.Exclamation, Text)
                lblidstatus.Text = ""
                cboStatusManual.SelectedIndex = 0
                cboStatusManual.Focus()
            End If
        End If

    End Sub

    Private Sub dtFinal_ValueChanged(sender As Object, e As EventArgs) Handles dtFinal.ValueChanged

    End Sub
End Class
