Partial Public Class frmConsultaServicos
    Inherits System.Windows.Forms.Form

    Friend WithEvents AlterarStatusManualToolStripMenuItem As ToolStripMenuItem

    ''' <summary>Runs on the serial port's thread: it only appends the modem's reply to vTextoModem.</summary>
    Private Sub PortaSerialCR_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles PortaSerialCR.DataReceived
        vTextoModem += PortaSerialCR.ReadExisting() & vbCrLf
    End Sub

    ''' <summary>The status of the selected service order by SMS to the client's mobile (Single/Pro editions).</summary>
    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        If Not IsNumeric(lblCodigo.Text) Or dgvOs.CurrentRow Is Nothing Then Exit Sub
        If versaoComercial() = "FREE" Then
            MsgBox("Adquira a versão Single ou a Pro e envie mensagens SMS para seu cliente a cada movimentação da OS!." _
                   & Chr(13) & "contato@sistema.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If
        My.Forms.frmSMS.Owner = Me
        My.Forms.frmSMS.lblCodCliente.Text = lblcodcliente.Text
        My.Forms.frmSMS.txtNumero.Text = dgvOs.CurrentRow.Cells("celularcliente").Value.ToString
        My.Forms.frmSMS.txtMensagem.Text = vNomeFantasia & Chr(13) & "OS: " & lblCodigo.Text & vbNewLine & "Status: " & dgvOs.CurrentRow.Cells("status").Value.ToString.ToUpper
        My.Forms.frmSMS.ShowDialog()
    End Sub

    ''' <summary>The chosen manual status filters the search ("Todos" does not filter).</summary>
    Private Sub cboStatusManual_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatusManual.SelectedIndexChanged
        cboStatusManual_LostFocus(sender, e)
        cmdPesquisaSimilar_Click(sender, e)
    End Sub

    Private Sub cboStatusManual_LostFocus(sender As Object, e As EventArgs) Handles cboStatusManual.LostFocus
        lblidstatus.Text = ""
        If cboStatusManual.Text <> "Todos" And cboStatusManual.Text.Trim <> "" Then BuscaCodigoLabel(lblidstatus, "tbstatus", "descricao", cboStatusManual.Text, "idstatus")
    End Sub

    Private Sub lblCodigo_Click(sender As Object, e As EventArgs) Handles lblCodigo.Click

    End Sub

    ''' <summary>Changes the manual status of the selected service order (frmStatusManual) and searches again.</summary>
    Private Sub AlterarStatusManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlterarStatusManualToolStripMenuItem.Click
        If Not IsNumeric(lblCodigo.Text) Then Exit Sub
        frmStatusManual.lblOS.Text = lblCodigo.Text
        frmStatusManual.Owner = Me
        frmStatusManual.ShowDialog()
        cmdPesquisaSimilar_Click(sender, e)
    End Sub

End Class
