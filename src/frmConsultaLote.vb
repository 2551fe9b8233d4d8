''' <summary>
''' Picks the lot of a perishable product being sold (frmPDV): its active lots, the one expiring
''' first at the top, with what is left of each; the lot chosen goes to the owner's lblIdLote.
''' </summary>
Public Class frmConsultaLote

    Private Sub frmConsultaLote_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        dgvLotes.Rows.Clear()
        If Not IsNumeric(lblcodproduto.Text) Then Exit Sub
        Dim vLote As New clnLotes
        Dim vDs As DataSet = vLote.PesquisarRDP("a.codproduto", "=", lblcodproduto.Text)
        For Each vLinha As DataRow In vDs.Tables(0).Select("", "datavalidade")
            If CBool(vLinha("ativo")) Then dgvLotes.Rows.Add(vLinha("idlote"), vLinha("numerolote").ToString, Format(vLinha("datavalidade"), "dd/MM/yyyy"),
                              FormatNumber(vLote.estoqueAtual(vLinha("idlote")), 2))
        Next
    End Sub

    Private Sub dgvLotes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvLotes.CellDoubleClick
        If e.RowIndex >= 0 Then btnOk_Click(sender, e)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If dgvLotes.CurrentRow Is Nothing Then
            MsgBox("Escolha o lote", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        CType(Owner, frmPDV).lblIdLote.Text = dgvLotes.CurrentRow.Cells("idlote").Value.ToString
        Close()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
