''' <summary>
''' Prints a sale or quote (its id in Tag; from frmPDV, frmFechaVenda and frmSaidaEstoque): on the
''' coupon printer (rbCupom) or on a sheet, through frmImp as the sale document, whose model follows
''' the operation (a sale its receipt, a quote the quote's).
''' </summary>
Public Class frmImprimeVenda

    Private Sub frmImprimeVenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        lblidorcamento.Text = Tag & ""
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If Not IsNumeric(Tag & "") Then Exit Sub
        Dim vOrcamento As New clnOrcamentos
        vOrcamento.Buscar("idorcamento", Tag)
        If vOrcamento.NumRegistros = 0 Then
            MsgBox("Operação não encontrada", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        frmImp.Text = IIf(vOrcamento.tipooperacao = 2, "Documento Auxiliar de Venda - Draft", "Documento Auxiliar de Venda - High")
        frmImp.lblCod1.Text = Tag
        frmImp.Owner = Me
        frmImp.ShowDialog()
        Close()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
