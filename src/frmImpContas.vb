''' <summary>
''' Form that prints the accounts-receivable or accounts-payable report over a chosen due-date
''' range. Choosing receivable or payable reloads the accounting-code combo, and picking or typing a
''' code stores its number in lblCodContabil. On confirm, the user's print permission is checked
''' against the matching consultation form name. The date range, status initial, reference field and
''' lblCodContabil's code, or the full 0 to 9999 code range when the label is not numeric, are then
''' passed to the print routine.
''' </summary>
Public Class frmImpContas

    Private Sub BtnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub FrmImpContas_Load(sender As Object, e As EventArgs) Handles Me.Load
        ConfigForm(Me)

        ' The start date defaults to 30 days before today, so the initial range covers the last
        ' month.
        mskvencimentoinicial.Text = Date.Today.AddDays(-30)
        mskvencimentofinal.Text = Date.Today.ToShortDateString
        ' Index 0 of cboReferencia is what makes the confirm handler pass "vencimento" rather than
        ' "datapgamento".
        cboReferencia.SelectedIndex = 0
        cboStatus.SelectedIndex = 0

    End Sub

    Private Sub CmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        Dim nomeform As String = ""

        If rbAReceber.Checked = True Then
            nomeform = "frmConsultaContasAReceber"
        Else
            nomeform = "frmConsultaContasAPagar"
        End If
        If PodeImprimir(nomeform) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim pVenInicial As String = CStr(mskvencimentoinicial.Text)
            Dim pVenFinal As String = CStr(mskvencimentofinal.Text)
            Dim pCodContaInicio, pCodContaFinal As String
            ' The 0 to 9999 range selects every code unless the label holds a number. For example,
            ' a label of "15" narrows both bounds to 15..15.
            pCodContaInicio = "0"
            pCodContaFinal = "9999"

            If IsNumeric(lblCodContabil.Text) Then
                pCodContaInicio = lblCodContabil.Text
                pCodContaFinal = lblCodContabil.Text
            End If

            If rbAReceber.Checked = True Then
                ' Only the first character of the status text is passed, so each status option is
                ' identified by its initial.
                imprimecontasareceber(pVenInicial, pVenFinal, CInt(pCodContaInicio), CInt(pCodContaFinal), 1, 9999, Mid(cboStatus.Text, 1, 1), Me, CStr(IIf(cboReferencia.SelectedIndex = 0, "vencimento", "datapgamento")), "", "", "", "", False, "")
            Else
                imprimecontasapagar(pVenInicial, pVenFinal, CInt(pCodContaInicio), CInt(pCodContaFinal), 1, 9999, Mid(cboStatus.Text, 1, 1), Me, CStr(IIf(cboReferencia.SelectedIndex = 0, "vencimento", "datapgamento")), "", "", "", "", False, "")
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub rbAReceber_CheckedChanged(sender As Object, e As EventArgs) Handles rbAReceber.CheckedChanged

        cboCodContabil.Items.Clear()
        If rbAReceber.Checked = True Then
            ' Receivable lists only codes whose tipo is 'C ', and payable lists those with 'D '.
            ' The trailing space is part of the compared literal.
            EncheComboCondicao(cboCodContabil, "tbcodcontabil", "descricao", 0, 1, "tipo", "=", "'C '")
        Else
            EncheComboCondicao(cboCodContabil, "tbcodcontabil", "descricao", 0, 1, "tipo", "=", "'D '")
        End If
        cboCodContabil.Items.Add("TODOS")
        cboCodContabil.SelectedIndex = cboCodContabil.Items.Count - 1
    End Sub

    Private Sub cboCodContabil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodContabil.SelectedIndexChanged
        Dim retorno As Boolean
        If cboCodContabil.Text = "" Or cboCodContabil.Text = "TODOS" Then
            lblCodContabil.Text = ""
            Exit Sub
        End If
        If sender.Name = "cmdIncluir" Or Trim(cboCodContabil.Text) = "" Then
            Exit Sub
        End If

        ' On a match, the lookup writes the code into lblCodContabil. On a miss, both the combo
        ' and the label are cleared.
        retorno = BuscaCodigoLabel(lblCodContabil, "tbcodcontabil", "descricao", cboCodContabil.Text, "codcontabil")
        If retorno = False Then
            MsgBox("Item nao cadastrado", vbInformation, Me.Text)
            lblCodContabil.Text = ""
            cboCodContabil.Text = ""
        Else
            Exit Sub
        End If
    End Sub

    Private Sub cboCodContabil_LostFocus(sender As Object, e As EventArgs) Handles cboCodContabil.LostFocus
        cboCodContabil.BackColor = vCorPadraoCampo
        If cboCodContabil.Text = "" Or cboCodContabil.Text = "TODOS" Then
            lblCodContabil.Text = ""
            Exit Sub
        End If

        Dim retorno As Boolean = BuscaDescricao(lblCodContabil, "tbcodcontabil", "descricao", cboCodContabil.Text, "codcontabil")
        If retorno = False Then
            MsgBox("Código contábil não cadastrado", vbInformation, Me.Text)
            lblCodContabil.Text = ""
            cboCodContabil.Text = ""
            cboCodContabil.Focus()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub rbAPagar_CheckedChanged(sender As Object, e As EventArgs) Handles rbAPagar.CheckedChanged

    End Sub
End Class
