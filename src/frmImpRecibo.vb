''' <summary>
''' A receipt not tied to a sale or order (menu "Recibo Avulso"): who paid, chosen among the
''' customers (frmConsultaPessoas writes the code back into lblCodCliente) or typed, the amount,
''' what it refers to and the date; printed by frmImp as "Recibo Avulso".
''' </summary>
Public Class frmImpRecibo

    Private Sub frmImpRecibo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        dtpData.Value = Date.Today
    End Sub

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        frmConsultaPessoas.Owner = Me
        frmConsultaPessoas.Text = "Pesquisa Clientes"
        frmConsultaPessoas.Tag = ""
        frmConsultaPessoas.lblTabela.Text = "TBCLIENTES"
        frmConsultaPessoas.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs whenever the search writes a code back into lblCodCliente. A blank or non-numeric code,
    ''' or one with no customer, leaves the typed name and document untouched.
    ''' </summary>
    Private Sub lblCodCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCodCliente.TextChanged
        If Not IsNumeric(lblCodCliente.Text) Then Exit Sub
        Dim objCliente As New clnclientes
        objCliente.codcliente = CInt(lblCodCliente.Text)
        objCliente.buscar()
        If objCliente.NumRegistros = 0 Then Exit Sub
        txtNome.Text = objCliente.nomerazao
        ' A legal nature of "1" takes the CNPJ and masks it as one; any other value takes the CPF.
        txtCpfCnpj.Text = MascaraCpfCnpj(IIf(objCliente.naturezajuridica = "1", objCliente.cnpj, objCliente.cpf), objCliente.naturezajuridica)
    End Sub

    ''' <summary>
    ''' Tab is let through unformatted so leaving the field doesn't rewrite it, and the caret goes
    ''' back to the end so typing continues there.
    ''' </summary>
    Private Sub mskValor_KeyUp(sender As Object, e As KeyEventArgs) Handles mskValor.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskValor.Text = FormataNum(mskValor, 12, e, 2)
        mskValor.SelectionStart = Len(mskValor.Text)
    End Sub

    Private Sub mskValor_TextChanged(sender As Object, e As EventArgs) Handles mskValor.TextChanged
        lblExtenso.Text = IIf(IsNumeric(mskValor.Text), Extenso(mskValor.Text, "reais", "real"), "")
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        If Not PodeImprimir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
        ElseIf txtNome.Text.Trim = "" Or Not IsNumeric(mskValor.Text) OrElse CDec(mskValor.Text) <= 0 Then
            MsgBox("Informe quem pagou e o valor", MsgBoxStyle.Exclamation, Me.Text)
        Else
            ' frmImp picks the loose receipt by this caption and reads its payer, document,
            ' reference, date and amount from this form's fields while the dialog is open.
            frmImp.Text = "Recibo Avulso"
            frmImp.Owner = Me
            frmImp.ShowDialog()
        End If
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
