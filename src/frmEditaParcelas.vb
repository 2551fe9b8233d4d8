''' <summary>
''' Edits the instalments (receivables, tbcontacorrente "R") just written for a sale
''' (lblidorcamento), a service order (lblidos) or a call (lblidchamado): due dates and values,
''' and the cheque number of each when they are cheques (lblcheque "SIM"). The values must still
''' add up to the total.
''' </summary>
Public Class frmEditaParcelas

    ''' <summary>
    ''' This is the sum of the instalment values as loaded. Saving is refused unless the edited
    ''' values add up to exactly this amount.
    ''' </summary>
    Private vTotalOriginal As Decimal

    Private Sub frmEditaParcelas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        ' The call id is the default key. A numeric sale id takes precedence over an OS id, and an
        ' OS id over the call id. For example, lblidorcamento "12" with lblidos "7" filters on
        ' idorcamento = 12.
        Dim vCampo As String = "tbcontacorrente.idchamado"
        Dim vValor As String = lblidchamado.Text
        If IsNumeric(lblidorcamento.Text) Then
            vCampo = "tbcontacorrente.idorcamento"
            vValor = lblidorcamento.Text
        ElseIf IsNumeric(lblidos.Text) Then
            vCampo = "tbcontacorrente.idos"
            vValor = lblidos.Text
        End If
        numcheque.Visible = (lblcheque.Text = "SIM")
        dgvParcelas.Rows.Clear()
        vTotalOriginal = 0
        ' With no numeric key the grid stays empty, the total stays 0 and both total labels keep
        ' their previous text.
        If Not IsNumeric(vValor) Then Exit Sub
        Dim vContas As New clnContacorrente
        For Each vLinha As DataRow In vContas.PesquisarAReceber(vCampo, "=", vValor, "System.Integer", "", "", "vencimento", False).Tables(0).Rows
            ' The cells are added in grid column order: idcc, parcela, vencimento, valor,
            ' numcheque. Rows arrive ordered by vencimento.
            dgvParcelas.Rows.Add(vLinha("idcc"), vLinha("parcela"), Format(vLinha("vencimento"), "dd/MM/yyyy"), FormatNumber(vLinha("valor"), 2), vLinha("numcheque").ToString)
            vTotalOriginal += vLinha("valor")
        Next
        lblValorTotal.Text = FormatNumber(vTotalOriginal, 2)
        lblTotalParcelas.Text = FormatNumber(vTotalOriginal, 2)
    End Sub

    Private Sub dgvParcelas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvParcelas.CellEndEdit
        ' Recomputes the sum after every cell edit, so the user sees it next to lblValorTotal
        ' before saving.
        lblTotalParcelas.Text = FormatNumber(SomaParcelas(), 2)
    End Sub

    Private Function SomaParcelas() As Decimal
        Dim vSoma As Decimal = 0
        For Each vLinha As DataGridViewRow In dgvParcelas.Rows
            ' An empty or non-numeric value cell counts as zero instead of raising an error.
            If IsNumeric(vLinha.Cells("valor").Value) Then vSoma += CDec(vLinha.Cells("valor").Value)
        Next
        Return vSoma
    End Function

    ''' <summary>Saves every instalment once each has a date and a value and together they make the total.</summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        For Each vLinha As DataGridViewRow In dgvParcelas.Rows
            ' Every row is checked before anything is written, so a single bad row stops the whole
            ' save.
            If Not IsDate(vLinha.Cells("vencimento").Value) Or Not IsNumeric(vLinha.Cells("valor").Value) Then
                MsgBox("Informe o vencimento e o valor da parcela " & vLinha.Cells("parcela").Value, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        Next
        ' The comparison is exact on Decimal. For example, an original total of 300.00 split as
        ' 100 + 100 + 99.99 sums to 299.99 and is refused.
        If SomaParcelas() <> vTotalOriginal Then
            MsgBox("A soma das parcelas (" & FormatNumber(SomaParcelas(), 2) & ") deve ser igual ao total (" & FormatNumber(vTotalOriginal, 2) & ")", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        For Each vLinha As DataGridViewRow In dgvParcelas.Rows
            Dim vConta As New clnContacorrente
            ' Each row is reloaded as a receivable ("R") by its idcc. A row that does not match
            ' exactly one record is skipped without a message.
            vConta.Buscar("idcc", vLinha.Cells("idcc").Value, "R")
            If vConta.NumRegistros = 1 Then
                vConta.vencimento = CDate(vLinha.Cells("vencimento").Value)
                vConta.valor = CDec(vLinha.Cells("valor").Value)
                ' The cheque number is written only when its column is shown. Appending "" turns
                ' an empty cell into an empty string.
                If numcheque.Visible Then vConta.numcheque = vLinha.Cells("numcheque").Value & ""
                vConta.Editar()
            End If
        Next
        Close()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
