''' <summary>
''' A promissory note (from the receivables or typed here): number, issuer and document, address,
''' amount (in words too), issue and due dates, city and guarantor; printed by frmImp as "Nota
''' Promissória" with a QR code of the note.
''' </summary>
Public Class frmImpPromissoria

    Private Sub frmImpPromissoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        If txtCidade.Text = "" Then txtCidade.Text = vCidade
    End Sub

    Private Sub mskValor_KeyUp(sender As Object, e As KeyEventArgs) Handles mskValor.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskValor.Text = FormataNum(mskValor, 12, e, 2)
        mskValor.SelectionStart = Len(mskValor.Text)
    End Sub

    Private Sub mskValor_TextChanged(sender As Object, e As EventArgs) Handles mskValor.TextChanged
        lblExtenso.Text = IIf(IsNumeric(mskValor.Text), Extenso(mskValor.Text, "reais", "real").ToUpper, "")
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        If txtNome.Text.Trim = "" Or Not IsNumeric(mskValor.Text) OrElse CDec(mskValor.Text) <= 0 Then
            MsgBox("Informe o emitente e o valor", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Without the caller's legal nature, a complete CNPJ makes the issuer a company ("1").
        If lblnaturezajuridica.Text = "" Then lblnaturezajuridica.Text = IIf(mskCNPJ.MaskCompleted, "1", "2")
        picImagem.Image = New MessagingToolkit.QRCode.Codec.QRCodeEncoder().Encode("Nota Promissória Nº " & txtNumero.Text & " Emitente: " & txtNome.Text.Trim &
            " Vencimento: " & dtpVencimento.Text & " Valor: " & FormatNumber(mskValor.Text, 2))
        frmImp.Text = "Nota Promissória"
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
