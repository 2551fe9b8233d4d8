' Event handlers for the point-of-sale form's discount and surcharge fields, its
' payment-conditions panel, and the buttons that open customer, printer and price-lookup dialogs.
' The payment discount and surcharge fields share one input cycle: GotFocus clears a zero and
' highlights the field, KeyUp reformats the text and calls CalculaPercentual, and LostFocus writes
' a zero back and restores the colour. Dialogs are opened modally with this form as Owner, and
' their results are read back from labels on this form. The direct-print checkbox is saved to user
' settings and copied into vOsCupom. qtdTesteAtingido limits the FREE edition to a fixed number of
' saved records.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports FluentFTP
Imports Telegram.Bot
Imports CefSharp

Partial Public Class frmPDV
    Inherits System.Windows.Forms.Form

    Private Sub mskDescontoProduto_LostFocus(sender As Object, e As EventArgs) Handles mskDescontoProduto.LostFocus
    End Sub
    Private Sub mskDescontoProduto_KeyUp(sender As Object, e As KeyEventArgs) Handles mskDescontoProduto.KeyUp
        ' A Tab key-up reaches the field that has just gained focus, so skipping it leaves the
        ' field's text unchanged when the user tabs in.
        If e.KeyCode = Keys.Tab Then Exit Sub

        ' FormataNum rebuilds the text from the key just released, and the caret is then moved to
        ' the end so the next digit is appended.
        mskDescontoProduto.Text = FormataNum(mskDescontoProduto, 6, e, 2).ToString
        mskDescontoProduto.SelectionStart = Len(mskDescontoProduto.Text)

    End Sub


    Private Sub RectangleShape2_Click(sender As Object, e As EventArgs) Handles RectangleShape2.Click

    End Sub

    Private Sub cmdConfigurar_Click(sender As Object, e As EventArgs) Handles cmdConfigurar.Click
        frmImpressoraCupom.Owner = Me
        frmImpressoraCupom.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns True only in the FREE edition once the record count reaches 10. Other editions get
    ''' False and no message. The FREE edition shows a warning on every call.
    ''' </summary>
    Private Function qtdTesteAtingido() As Boolean
        ' The result defaults to False, so every edition other than FREE returns without a
        ' message.
        qtdTesteAtingido = False
        If versaoComercial() = "FREE" Then
            Dim vOs As New clnOrcamentos
            Dim vQtd As Integer = 0
            ' The count comes from clnOrcamentos.qtDRegistros; the object is only used for this
            ' count and is released on both branches.
            vQtd = vOs.qtDRegistros
            ' 10 saved records block the caller; fewer only warn, e.g. 7 records gives "Restam
            ' apenas 3".
            If vQtd >= 10 Then
                MsgBox("Desculpe, a versão FREE do Cat possui apenas Ordem de Serviço ilimitada. " & Chr(13) & "Os orçamentos/vendas estão limitados a 10 registros." & Chr(13) & "Caso deseje adquirir uma versao paga, contacte: suporte@vendas.example", vbExclamation, "Adquira a Versão Completa do Sistema!")
                vOs = Nothing
                qtdTesteAtingido = True
            Else
                MsgBox("A versão FREE do Cat possui apenas Ordem de Serviço ilimitada. " & _
                       "Restam apenas " & 10 - vQtd & " registros de orçamentos/vendas para teste." & Chr(13) & _
                       "Caso deseje adquirir uma versao paga, contacte: " & _
                       "suporte@vendas.example", vbExclamation, "Adquira a Versão Completa do Sistema!")
                vOs = Nothing

            End If
        End If
    End Function
    Private Sub BtnCondPgto_Click(sender As Object, e As EventArgs) Handles btnCondPgto.Click
        ' The panel's visibility is toggled. The discount field's Enabled state is reset from
        ' vPodeDarDesconto on every toggle, so it never keeps an earlier value.
        habCondicaoPgto(Not (gbCondicoesPgto.Visible))
        mskDescontoPg.Enabled = vPodeDarDesconto

    End Sub
    Private Sub MskDescontoPg_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskDescontoPg.MaskInputRejected

    End Sub
    Private Sub mskDescontoPg_GotFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.GotFocus
        ' apagaValorZero runs here and geraValorZero runs on LostFocus, so an emptied field is
        ' presumably written back as zero when the user leaves it.
        apagaValorZero(mskDescontoPg)
        mskDescontoPg.SelectAll()
        mskDescontoPg.BackColor = vCorDestaqueCampo

    End Sub
    Private Sub mskDescontoPg_KeyUp(sender As Object, e As KeyEventArgs) Handles mskDescontoPg.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub

        mskDescontoPg.Text = FormataNum(mskDescontoPg, 6, e, 2).ToString
        mskDescontoPg.SelectionStart = Len(mskDescontoPg.Text)

        ' The recalculation is skipped while the text is "0,", so a half-typed decimal does not
        ' trigger CalculaPercentual.
        If IsNumeric(mskDescontoPg.Text) And mskDescontoPg.Text <> "0," Then
            CalculaPercentual()
        End If
    End Sub
    Private Sub mskDescontoPg_LostFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.LostFocus
        geraValorZero(mskDescontoPg)
        mskDescontoPg.BackColor = vCorPadraoCampo
    End Sub
    Private Sub mskAcrescimoPg_GotFocus(sender As Object, e As EventArgs) Handles mskAcrescimoPg.GotFocus
        apagaValorZero(mskAcrescimoPg)
        mskAcrescimoPg.SelectAll()
        mskAcrescimoPg.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub mskAcrescimoPg_KeyUp(sender As Object, e As KeyEventArgs) Handles mskAcrescimoPg.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub

        mskAcrescimoPg.Text = FormataNum(mskAcrescimoPg, 6, e, 2).ToString
        mskAcrescimoPg.SelectionStart = Len(mskAcrescimoPg.Text)

        ' This field has no "0," check, so any numeric text, including "0,", recalculates.
        If IsNumeric(mskAcrescimoPg.Text) Then
            CalculaPercentual()
        End If
    End Sub
    Private Sub mskAcrescimoPg_LostFocus(sender As Object, e As EventArgs) Handles mskAcrescimoPg.LostFocus
        geraValorZero(mskAcrescimoPg)
        mskAcrescimoPg.BackColor = vCorPadraoCampo
    End Sub

    Private Sub LblEstoqueAtual_Click(sender As Object, e As EventArgs) Handles lblEstoqueAtual.Click

    End Sub

    Private Sub LblCodCondicaoPg_Click(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.Click

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        frmClienteResumido.Tag = Me.Name
        frmClienteResumido.Owner = Me
        frmClienteResumido.ShowDialog()
        ' If the dialog left no customer, or left "0", the code falls back to the consumer
        ' customer vCodClienteConsumidor.
        If lblCodCliente.Text = "" Or lblCodCliente.Text = "0" Then lblCodCliente.Text = vCodClienteConsumidor
        ' The handler is called directly because TextChanged is not raised when the dialog leaves
        ' the code unchanged, yet the customer details still need refreshing.
        lblCodCliente_TextChanged(sender, e)

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If lblCodCliente.Text.Trim = "" Then
            MsgBox("Informe o cliente que deseja alterar", vbInformation, Me.Text)
            If txtPesqCliente.Enabled Then txtPesqCliente.Focus()
        Else

            FrmClientes.Owner = Me
            ' The Tag passes the current customer code to the edit dialog.
            FrmClientes.Tag = lblCodCliente.Text
            FrmClientes.ShowDialog()
            ' The details are reloaded after editing, because the code itself usually does not
            ' change.
            lblCodCliente_TextChanged(sender, e)
        End If

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        frmConsultaPrecos.Owner = Me
        frmConsultaPrecos.ShowDialog()

    End Sub

    Private Sub chkImpressora_CheckedChanged(sender As Object, e As EventArgs) Handles chkImpressora.CheckedChanged
        ' The designer's default (checked) must not overwrite the user's saved choice.
        If Not IsHandleCreated Then Exit Sub
        Try
            My.Settings.impdiretopdv = chkImpressora.Checked
            My.Settings.Save()
            ' vOsCupom mirrors the saved setting so that other code reads the current choice
            ' without going back to My.Settings.
            vOsCupom = chkImpressora.Checked
        Catch ex As Exception
            ' If saving fails, only a message is shown, and the checkbox keeps the new state.
            MsgBox("Ocorreu o erro: " & ex.Message & _
                   "Gravando o arquivo de configuração no Windows ", vbCritical, Me.Text)
        End Try

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged
    End Sub
End Class
