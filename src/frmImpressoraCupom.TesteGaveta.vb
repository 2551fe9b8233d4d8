Partial Class frmImpressoraCupom

    ''' <summary>
    ''' Tests the coupon printer and its drawer: the commands of the boxes (each a character code,
    ''' e.g. 27 112 0 25 250) go raw to the printer, by its network share name when one is given.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim vComando As String = ""
        For Each vCaixa As TextBox In {txtComando1, txtComando2, txtComando3, txtComando4, txtComando5, txtComando6}
            If IsNumeric(vCaixa.Text) Then vComando &= ChrW(CInt(vCaixa.Text))
        Next
        Dim vImpressora As String = IIf(txtnomecompimpcupom.Text.Trim <> "", txtnomecompimpcupom.Text.Trim, cboImpCupom.Text)
        If vImpressora = "" Or vComando = "" Then
            MsgBox("Informe a impressora e os comandos para abertura da gaveta", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If Not RawPrinterHelper.SendStringToPrinter(vImpressora, vComando) Then
            MsgBox("Não foi possível enviar os comandos para a impressora " & vImpressora, MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

End Class
