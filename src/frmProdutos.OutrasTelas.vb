''' <summary>
''' The product form's buttons that open forms of other parts: the search (FrmConsulta), the log
''' (frmConsultaLog), the charges form (frmEncargos), the unit items (frmProdutosGradePesquisa, which reads the
''' sale and service order forms) and the stock history (frmLotes).
''' </summary>
Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa Produtos"
        FrmConsulta.Tag = "TBPRODUTOS"
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodProduto.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    ''' <summary>Opens the charges form for a new charge and reloads the list on return.</summary>
    Private Sub btnAddEncargo_Click(sender As Object, e As EventArgs) Handles btnAddEncargo.Click
        frmEncargos.Owner = Me
        frmEncargos.ShowDialog()
        EncheCombo(cboidencargo, "tbencargos", "descricao", 0, 1)
    End Sub

    ''' <summary>Opens the search of the product's unit items; the item chosen is marked in the list.</summary>
    Private Sub btnDetalhes_Click(sender As Object, e As EventArgs) Handles btnDetalhes.Click
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        frmProdutosGradePesquisa.Owner = Me
        frmProdutosGradePesquisa.lbltipo.Text = "0"
        frmProdutosGradePesquisa.lblcodproduto.Text = txtCodProduto.Text
        frmProdutosGradePesquisa.ShowDialog()
        atualizaGridGrade()
    End Sub

    Private Sub btnEditarGrade_Click(sender As Object, e As EventArgs) Handles btnEditarGrade.Click
        btnDetalhes_Click(sender, e)
    End Sub

    ''' <summary>The product's stock history, the same one the lots form shows.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        Using vLotes As New frmLotes
            vLotes.lblcodproduto.Text = txtCodProduto.Text
            vLotes.cbocodproduto.Text = txtDescricao.Text
            vLotes.Button1_Click(sender, e)
        End Using
    End Sub

End Class
