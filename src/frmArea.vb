''' <summary>
''' Quantity of a product sold by area (frmPDV, units with unidadedearea): height and width give
''' the quantity, and all three go back to the sale on screen (the owner).
''' </summary>
Public Class frmArea

    Private Sub frmArea_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        mskAltura.Text = "0,00"
        mskLargura.Text = "0,00"
        lblArea.Text = "0,00"
    End Sub

    Private Sub mskMedida_GotFocus(sender As Object, e As EventArgs) Handles mskAltura.GotFocus, mskLargura.GotFocus
        apagaValorZero(sender)
        sender.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskMedida_LostFocus(sender As Object, e As EventArgs) Handles mskAltura.LostFocus, mskLargura.LostFocus
        geraValorZero(sender)
        sender.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>Height and width are typed as money (2 decimals) and the area follows them: 2,50 x 1,20 = 3,00.</summary>
    Private Sub mskMedida_KeyUp(sender As Object, e As KeyEventArgs) Handles mskAltura.KeyUp, mskLargura.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        sender.Text = FormataNum(sender, 6, e, 2)
        sender.SelectionStart = Len(sender.Text)
        If IsNumeric(mskAltura.Text) And IsNumeric(mskLargura.Text) Then lblArea.Text = FormatNumber(CDec(mskAltura.Text) * CDec(mskLargura.Text), 2)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If Not IsNumeric(mskAltura.Text) OrElse Not IsNumeric(mskLargura.Text) OrElse CDec(mskAltura.Text) = 0 OrElse CDec(mskLargura.Text) = 0 Then
            MsgBox("Informe a altura e a largura", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vPDV As frmPDV = CType(Owner, frmPDV)
        vPDV.lblaltura.Text = FormatNumber(mskAltura.Text, 2)
        vPDV.lblLargura.Text = FormatNumber(mskLargura.Text, 2)
        vPDV.mskQtdProduto.Text = FormatNumber(CDec(mskAltura.Text) * CDec(mskLargura.Text), 2)
        Close()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
